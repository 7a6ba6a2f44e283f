// Nested classes that ITR3_25MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the nearest year that declares it.
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }

                public string StateCode { get; set; }

                /// <summary>
                /// AddressDetail80GJson has no ShouldSerializePinCode, so a PinCode of 0 is written
                /// as 0 here, unlike the other address types.
                /// </summary>
                public long PinCode { get; set; }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the nearest year that declares it.
            public class OthersIncDtlsExemptJson
            {
                public string NatureofDescDivName { get; set; }

                /// <summary>
                /// OthDividendAmt and NatureofDescDivName are always written, even when they are 0
                /// or null.
                /// </summary>
                public long OthDividendAmt { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsEIJson
                {
                    public string NatureDesc { get; set; }
                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// Newtonsoft.Json calls this by name before writing OthNatOfInc, so a null or
                    /// empty value leaves the key out of the JSON entirely rather than writing ""
                    /// or null. Renaming the property without renaming this method silently turns
                    /// the check off.
                    /// </summary>
                    public Boolean ShouldSerializeOthNatOfInc()
                    {
                        if (string.IsNullOrEmpty(OthNatOfInc))
                            return false;
                        else
                            return true;
                    }
                    public long OthAmount { get; set; }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the nearest year that declares it.
            public class OthersIncJson
            {
                /// <summary>
                /// A null OthersIncDtls omits the key, but a non-null empty list is written as an
                /// empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }

                    public long OthAmount { get; set; }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the nearest year that declares it.
            public class UnutilizedCgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }

                    public string SectionClmd { get; set; }

                    public string YrInWhichAssetAcq { get; set; }
                    /// <summary>
                    /// YrInWhichAssetAcq and DateofWithdrawalBE are omitted when null or empty, so
                    /// a row claiming one section need not supply fields that belong to another.
                    /// </summary>
                    public bool ShouldSerializeYrInWhichAssetAcq()
                    {
                        if (!String.IsNullOrEmpty(YrInWhichAssetAcq))
                            return true;
                        else
                            return false;
                    }


                    public long AmtUtilized { get; set; }

                    public long AmtUnutilized { get; set; }

                    public string DateofWithdrawalBE { get; set; }

                    public bool ShouldSerializeDateofWithdrawalBE()
                    {
                        if (!String.IsNullOrEmpty(DateofWithdrawalBE))
                            return true;
                        else
                            return false;
                    }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
        /// <summary>
        /// Root wrapper whose single property produces the outer "ITR" object of the e-filing JSON.
        /// It is partial, so more members can be declared in other files.
        /// </summary>
        public ITRJSon ITR { get; set; }
        partial class ITRJSon
        {
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.10.cs), the same year's other return, which declares it.
            public class PartB_TTIJson {
                public PartB_TTIJson.ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public PartB_TTIJson.TaxPaidJson TaxPaid { get; set; }
                public PartB_TTIJson.RefundJSon Refund { get; set; }
                public string AssetOutIndiaFlag { get; set; }
                public class ComputationOfTaxLiabilityJson {
                    public PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                    public PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    /// <summary>
                    /// GrossTaxPayable is always written; the GrossTaxPay breakdown below is
                    /// written only when it is non-null.
                    /// </summary>
                    public long GrossTaxPayable { get; set; }
                    /// <summary>
                    /// A null GrossTaxPay object is left out entirely rather than written as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ComputationOfTaxLiabilityJson.GrossTaxPayJSon GrossTaxPay { get; set; }
                    public long CreditUS115JD { get; set; }
                    public long TaxPayAfterCreditUs115JD { get; set; }
                    /// <summary>
                    /// A null TaxRelief block is omitted; when present, all of its fields are
                    /// written, zeros included.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ComputationOfTaxLiabilityJson.TaxReliefJson TaxRelief { get; set; }
                    public long NetTaxLiability { get; set; }
                    public ComputationOfTaxLiabilityJson.IntrstPayJson IntrstPay { get; set; }
                    public long AggregateTaxInterestLiability { get; set; }
                    public class TaxPayableOnDeemedTIJson {
                        public long TaxDeemedTISec115JC { get; set; }
                        public long SurchargeOnAboveCrore { get; set; }
                        public long EducationCess { get; set; }
                        public long TotalTax { get; set; }
                    }
                    public class TaxPayableOnTIJson {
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
                        public long TotalSurcharge { get; set; }
                        public long EducationCess { get; set; }
                        public long GrossTaxLiability { get; set; }
                    }
                    public class TaxReliefJson {
                        public long Section89 { get; set; }
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    public class IntrstPayJson {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }
                    /// <summary>
                    /// All three deferral amounts are plain longs with no ShouldSerialize method,
                    /// so each is written even when it is zero once this object exists.
                    /// </summary>
                    public class GrossTaxPayJSon {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                        public long TaxDeferredPayableCY { get; set; }
                    }
                }
                public class TaxPaidJson {
                    public PartB_TTIJson.TaxPaidJson.TaxesPaidJson TaxesPaid { get; set; }
                    public long BalTaxPayable { get; set; }
                    public class TaxesPaidJson {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        public long TotalTaxesPaid { get; set; }
                    }
                }
                public class RefundJSon {
                    public long RefundDue { get; set; }
                    /// <summary>
                    /// With no bank details the BankAccountDtls property is dropped instead of
                    /// being sent as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RefundJSon.BankAccountDtlsJson BankAccountDtls { get; set; }
                    public class BankAccountDtlsJson {
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// Unlike ForeignBankDetails, this list has no null handling, so a null
                        /// list is written as null.
                        /// </summary>
                        public List<RefundJSon.BankAccountDtlsJson.BankDetailTypeJson> AddtnlBankDetails { get; set; }
                        /// <summary>
                        /// ForeignBankDetails is left out when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<RefundJSon.BankAccountDtlsJson.ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                        public class BankDetailTypeJson {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            /// <summary>
                            /// An account number that is null or empty is omitted, while IFSCCode
                            /// and BankName are always written.
                            /// </summary>
                            public bool ShouldSerializeBankAccountNo() { if (string.IsNullOrEmpty(BankAccountNo)) return false; else return true; }
                            public string UseForRefund { get; set; }
                            /// <summary>
                            /// AccountType is omitted only when null; an empty string is still
                            /// written as "".
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string AccountType { get; set; }
                        }
                        public class ForeignBankDetailsJson {
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            public string CountryCode { get; set; }
                            public string IBAN { get; set; }
                        }
                    }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.10.cs), the same year's other return, which declares it.
            public class TaxReturnPreparerJson {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.10.cs), the same year's other return, which declares it.
            public class ScheduleITJson {
                /// <summary>
                /// A null payment list is omitted; TotalTaxPayments is still written, so with no
                /// payments it appears as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleITJson.TaxPaymentJson> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }
                public class TaxPaymentJson {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// PaymentType is dropped when blank.
                    /// </summary>
                    public bool ShouldSerializePaymentType() { if (string.IsNullOrEmpty(PaymentType)) return false; else return true; }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.10.cs), the same year's other return, which declares it.
            public class ScheduleTDS1Json {
                /// <summary>
                /// A null TDSonSalary list is left out; TotalTDSonSalaries is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTDS1Json.TDSonSalaryJson> TDSonSalary { get; set; }
                public long TotalTDSonSalaries { get; set; }
                public class TDSonSalaryJson {
                    public ScheduleTDS1Json.TDSonSalaryJson.EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                    public class EmployerOrDeductorOrCollectDetlJson {
                        public string TAN { get; set; }
                        public string EmployerOrDeductorOrCollecterName { get; set; }
                    }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.10.cs), the same year's other return, which declares it.
            public class ScheduleTDS2Json {
                /// <summary>
                /// A null list of non-salary TDS rows is left out; the total is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTDS2Json.TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                public class TDSOthThanSalaryDtlsJson {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    /// <summary>
                    /// In this schedule the Aadhaar number is a long, so 0 marks it as absent;
                    /// ScheduleTDS3 holds it as a string and tests for blank instead.
                    /// </summary>
                    public long AadhaarOfOtherPerson { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (AadhaarOfOtherPerson != 0) return true; else return false; }
                    public string TANOfDeductor { get; set; }
                    public string TDSSection { get; set; }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// A zero deduction year means "not given" and is omitted.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                    /// <summary>
                    /// BroughtFwdTDSAmt has no ShouldSerialize here and is always written, unlike
                    /// the same field in ScheduleTDS3.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// A zero gross amount is omitted here, so a genuine zero is indistinguishable
                    /// from "not supplied".
                    /// </summary>
                    public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                    /// <summary>
                    /// AmtCarriedFwd is always written, including when it is 0.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.10.cs), the same year's other return, which declares it.
            public class ScheduleTDS3Json {
                /// <summary>
                /// A null list is left out; TotalTDS3OnOthThanSal is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTDS3Json.TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
                public class TDS3onOthThanSalDtlsJson {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    /// <summary>
                    /// A string here, unlike the long in ScheduleTDS2, so absence is tested with
                    /// IsNullOrEmpty rather than against 0.
                    /// </summary>
                    public string AadhaarOfOtherPerson { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (string.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
                    /// <summary>
                    /// PANOfBuyerTenant has no ShouldSerialize method and is written even when null
                    /// or empty.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializeAadhaarOfBuyerTenant() { if (string.IsNullOrEmpty(AadhaarOfBuyerTenant)) return false; else return true; }
                    public string TDSSection { get; set; }
                    public long DeductedYr { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                    public long BroughtFwdTDSAmt { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                    public string HeadOfIncome { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                    public long AmtCarriedFwd { get; set; }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.10.cs), the same year's other return, which declares it.
            public class ScheduleTCSJson {
                /// <summary>
                /// A null TCS list is left out; TotalSchTCS is always written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTCSJson.TCSJson> TCS { get; set; }
                public long TotalSchTCS { get; set; }
                public class TCSJson {
                    public string TCSCreditOwner { get; set; }
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    /// <summary>
                    /// Same rule as elsewhere, only the condition is negated: a non-blank value is
                    /// written and a blank one is dropped.
                    /// </summary>
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn() { if (!String.IsNullOrEmpty(PANOfSpouseOrOthrPrsn)) return true; else return false; }
                    /// <summary>
                    /// A null TAN is omitted, but an empty string is still written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    /// <summary>
                    /// DeductedYr is an int here but a long in the TDS schedules; the serialized
                    /// value does not change because of this.
                    /// </summary>
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// The test is &gt; 0 rather than != 0, so negative years are dropped as well
                    /// as zero.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr > 0) return true; else return false; }
                    public long BroughtFwdTDSAmt { get; set; }
                    public ScheduleTCSJson.TCSJson.TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public ScheduleTCSJson.TCSJson.TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public long AmtCarriedFwd { get; set; }
                    public class TCSCurrFYDtlsJson {
                        public long TCSAmtCollOwnHand { get; set; }
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                    }
                    public class TCSClaimedThisYearDtlsJson {
                        public long TCSAmtCollOwnHand { get; set; }
                        /// <summary>
                        /// The other-hands amount and PAN sit in a nested object here, whereas
                        /// TCSCurrFYDtls holds the other-hands amount directly.
                        /// </summary>
                        public ScheduleTCSJson.TCSJson.TCSClaimedThisYearDtlsJson.TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        public class TCSAmtCollOthrHandsJson {
                            public long TCSAmtCollSpouseOrOthrHand { get; set; }
                            public string PANOfSpouseOrOthrPrsn { get; set; }
                            // Added to protect the json when this is not passed
                            public bool ShouldSerializePANOfSpouseOrOthrPrsn() { if (!String.IsNullOrEmpty(PANOfSpouseOrOthrPrsn)) return true; else return false; }
                        }
                    }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.10.cs), the same year's other return, which declares it.
            public class VerificationJSon {
                public VerificationJSon.DeclarationJSon Declaration { get; set; }
                public string Capacity { get; set; }
                /// <summary>
                /// Date is a plain string and is written exactly as given; no formatting is applied
                /// here.
                /// </summary>
                public string Date { get; set; }
                public string Place { get; set; }
                public class DeclarationJSon {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.10.cs), the same year's other return, which declares it.
            public partial class ScheduleESOPJson {
                public string PanofStartUp { get; set; }
                // Added to protect the json when this is not passed
                public bool ShouldSerializePanofStartUp() { if (String.IsNullOrEmpty(PanofStartUp)) return false; else return true; }
                public string DPIITRegNo { get; set; }
                // Added to protect the json when this is not passed
                public bool ShouldSerializeDPIITRegNo() { if (String.IsNullOrEmpty(DPIITRegNo)) return false; else return true; }
                /// <summary>
                /// Each assessment-year block has no null handling, so any one left unset is
                /// written as null.
                /// </summary>
                public ScheduleESOPJson.ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
                public ScheduleESOPJson.ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
                public ScheduleESOPJson.ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }
                public ScheduleESOPJson.ScheduleESOP2425_TypeJson ScheduleESOP2425_Type { get; set; }
                public ScheduleESOPJson.ScheduleESOP2526_TypeJson ScheduleESOP2526_Type { get; set; }
                /// <summary>
                /// TotalTaxAttributedAmt is always written, including when it is 0.
                /// </summary>
                public long TotalTaxAttributedAmt { get; set; }
                public partial class ScheduleESOP2122_TypeJson {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPJson.ScheduleESOP2122_TypeJson.ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    /// <summary>
                    /// This per-year total sits beside the schedule-wide TotalTaxAttributedAmt;
                    /// both are written unconditionally.
                    /// </summary>
                    public long TotalTaxAttributedAmt21 { get; set; }
                }
            }
            // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the same year's other return, which declares it.
            public partial class ScheduleESOPJson
            {
                public partial class ScheduleESOP2122_TypeJson
                {
                    public long TaxPayableCurrentAY { get; set; }

                    public long BalanceTaxCF { get; set; }

                    /// <summary>
                    /// The event-detail class is declared here but this type has no property of its
                    /// type, so nothing from it is serialized for this year.
                    /// </summary>
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }

                        /// <summary>
                        /// NullValueHandling.Ignore on the list only drops the key when the list is
                        /// null. An empty list is still written as [].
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
                }

                /// <summary>
                /// Each assessment-year type repeats its own nested event-detail classes. The
                /// nested types are distinct per year, so one year's instance cannot be assigned to
                /// another year's property.
                /// </summary>
                public class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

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


                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    /// <summary>
                    /// The property keeps the name TotalTaxAttributedAmt22 in every year's type,
                    /// because the JSON key comes from the property name.
                    /// </summary>
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                }

                public class ScheduleESOP2324_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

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

                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                }

                public class ScheduleESOP2425_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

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
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                }

                /// <summary>
                /// This year carries only the assessment year and the balance brought forward, with
                /// no event details.
                /// </summary>
                public class ScheduleESOP2526_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long BalanceTaxCF { get; set; }
                }


            }
            // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
            public partial class ITR3JSon
            {
                /// <summary>
                /// Schedules without NullValueHandling.Ignore are always written. When left null
                /// they appear as explicit JSON nulls rather than being dropped. Only the
                /// attributed ones vanish when null.
                /// </summary>
                public CreationinfoJSon CreationInfo { get; set; }
                public Form_ITR3JSon Form_ITR3 { get; set; }
                public Parta_GEN1JSon PartA_GEN1 { get; set; }
                public Parta_GEN2JSon PartA_GEN2 { get; set; }
                public PARTA_BSJSon PARTA_BS { get; set; }
                /// <summary>
                /// Ignore omits the key only when the reference is null. An allocated but empty
                /// object is still written as {} with its non-suppressed members.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ManufacturingaccountJSon ManufacturingAccount { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TradingaccountJSon TradingAccount { get; set; }
                public PARTA_PLJSon PARTA_PL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_OIJSon PARTA_OI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PARTA_QDJSon PARTA_QD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSJson ScheduleS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleHPJson ScheduleHP { get; set; }
                public Itr3scheduleBPJSon ITR3ScheduleBP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDPMJSon ScheduleDPM { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDOAJSon ScheduleDOA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDEPJSon ScheduleDEP { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleDCGJson ScheduleDCG { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESRJSon ScheduleESR { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCGFor23JSon ScheduleCGFor23 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule112AJSon Schedule112A { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule115ADJSon Schedule115AD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleVDAJson ScheduleVDA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleOSJSon ScheduleOS { get; set; }
                public ScheduleCYLAJSon ScheduleCYLA { get; set; }
                public ScheduleBFLAJSon ScheduleBFLA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleCFLJSon ScheduleCFL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ITR3ScheduleUDJSon ITR3ScheduleUD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleICDSJSon ScheduleICDS { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule10AAJSon Schedule10AA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GJSon Schedule80G { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGAJson Schedule80GGA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80GGCJson Schedule80GGC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DDJson Schedule80DD { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80UJson Schedule80U { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80DJson Schedule80D { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80RAJson Schedule80RA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IAJSon Schedule80_IA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_IBJSon Schedule80_IB { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule80_ICJSon Schedule80_IC { get; set; }
                public ScheduleVIAJSon ScheduleVIA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleAMTJSon ScheduleAMT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleAMTCJSon ScheduleAMTC { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSIJson ScheduleSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleSPIJSon ScheduleSPI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleIFJSon ScheduleIF { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleEIJSon ScheduleEI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public SchedulePTIJson SchedulePTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTPSAJson ScheduleTPSA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFSIJson ScheduleFSI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTR1Json ScheduleTR1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleFAJson ScheduleFA { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public Schedule5A2014Json Schedule5A2014 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleALJson ScheduleAL { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleGSTJson ScheduleGST { get; set; }
                /// <summary>
                /// The JSON key contains a hyphen, which is not legal in a C# identifier. The
                /// attribute maps the underscore name back to "PartB-TI". Renaming the property
                /// without keeping this attribute changes the emitted key.
                /// </summary>
                [Newtonsoft.Json.JsonProperty("PartB-TI")]
                public PartB_TIJson PartB_TI { get; set; }
                /// <summary>
                /// This property has no rename attribute, so it is written under its property name
                /// "PartB_TTI", with an underscore.
                /// </summary>
                public PartB_TTIJson PartB_TTI { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public TaxReturnPreparerJson TaxReturnPreparer { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleITJson ScheduleIT { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS1Json ScheduleTDS1 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS2Json ScheduleTDS2 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTDS3Json ScheduleTDS3 { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleTCSJson ScheduleTCS { get; set; }
                /// <summary>
                /// Verification is always emitted; a null value is written as null.
                /// </summary>
                public VerificationJSon Verification { get; set; }
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public ScheduleESOPJson ScheduleESOP { get; set; }
            }
            // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// Metadata block for the JSON file itself. Every string here is written even when
            /// null, because none has an Ignore attribute or a ShouldSerialize method.
            /// </summary>
            public class CreationinfoJSon
            {
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string Digest { get; set; }
                /// <summary>
                /// This initializer gives every new instance the value "Delhi", so the key is
                /// always present unless a caller overwrites it. Assigning null writes an explicit
                /// null.
                /// </summary>
                public string IntermediaryCity { get; set; } = "Delhi";
            }
            // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// Form identification block. All five strings are always serialized.
            /// </summary>
            public class Form_ITR3JSon
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
            public class Parta_GEN1JSon
            {
                public PersonalinfoJSon PersonalInfo { get; set; }
                public FilingstatusJSon FilingStatus { get; set; }
            }
            // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// Json.NET calls a public bool method named ShouldSerialize plus the exact property
            /// name to decide whether to write that property. The suffix must match the property
            /// name character for character, or the method is ignored and the property is always
            /// written.
            /// </summary>
            public class PersonalinfoJSon
            {
                public AssesseenameJSon AssesseeName { get; set; }
                /// <summary>
                /// PAN, DOB and Status have no suppression, so they are written even when null or
                /// empty.
                /// </summary>
                public string PAN { get; set; }
                public AddressJSon Address { get; set; }
                public string DOB { get; set; }
                public string Status { get; set; }
                public string DateofBusCommencement { get; set; }
                /// <summary>
                /// Null and "" are both treated as absent and the key is dropped. Whitespace-only
                /// text is still written.
                /// </summary>
                public bool ShouldSerializeDateofBusCommencement()
                {
                    if (string.IsNullOrEmpty(DateofBusCommencement))
                        return false;
                    else
                        return true;
                }
                public string AadhaarCardNo { get; set; }
                public bool ShouldSerializeAadhaarCardNo()
                {
                    if (string.IsNullOrEmpty(AadhaarCardNo))
                        return false;
                    else
                        return true;
                }
                public string AadhaarEnrolmentId { get; set; }
                public bool ShouldSerializeAadhaarEnrolmentId()
                {
                    if (string.IsNullOrEmpty(AadhaarEnrolmentId))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// SurNameOrOrgName is always written. FirstName and MiddleName are dropped when null
            /// or empty, so a name with a single part emits only the surname key.
            /// </summary>
            public class AssesseenameJSon
            {
                public string FirstName { get; set; }
                public bool ShouldSerializeFirstName()
                {
                    if (string.IsNullOrEmpty(FirstName))
                        return false;
                    else
                        return true;
                }
                public string MiddleName { get; set; }
                public bool ShouldSerializeMiddleName()
                {
                    if (string.IsNullOrEmpty(MiddleName))
                        return false;
                    else
                        return true;
                }
                public string SurNameOrOrgName { get; set; }
            }
            // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
            public class AddressJSon
            {
                public string ResidenceNo { get; set; }
                /// <summary>
                /// Unlike the fields below, this check has no IsNullOrEmpty guard in front of it.
                /// Shared.IsValidText therefore receives null and "" for this field, and whatever
                /// it returns for them decides inclusion.
                /// </summary>
                public bool ShouldSerializeResidenceNo()
                {
                    if (Shared.IsValidText(ResidenceNo))
                        return true;
                    else
                        return false;
                }
                public string ResidenceName { get; set; }
                public bool ShouldSerializeResidenceName()
                {
                    // The IsNullOrEmpty check runs first, so Shared.IsValidText is called only
                    // with non-empty text. Text it rejects is silently left out of the JSON rather
                    // than reported.
                    if (string.IsNullOrEmpty(ResidenceName))
                        return false;
                    else if (Shared.IsValidText(ResidenceName))
                        return true;
                    else
                        return false;
                    }
                public string RoadOrStreet { get; set; }
                public bool ShouldSerializeRoadOrStreet()
                {
                    if (string.IsNullOrEmpty(RoadOrStreet))
                        return false;
                    else if (Shared.IsValidText(RoadOrStreet))
                        return true;
                    else
                        return false;
                }
                public string LocalityOrArea { get; set; }
                public bool ShouldSerializeLocalityOrArea()
                {
                    if (string.IsNullOrEmpty(LocalityOrArea))
                        return false;
                    else if (Shared.IsValidText(LocalityOrArea))
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// City, state code and country code are always written, even when null.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// Zero is the "not supplied" marker because a long cannot be null. A PinCode of 0
                /// is therefore never emitted, and any non-zero value, including a negative one,
                /// is. Foreign addresses can leave PinCode at 0 and fill ZipCode instead.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode != 0)
                        return true;
                    else
                        return false;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Phone is dropped only when the reference is null. Once a PhoneJSon exists, both
                /// STDcode and PhoneNo are written, even if 0 and null.
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public PhoneJSon Phone { get; set; }
                /// <summary>
                /// The primary mobile fields have no zero check, so an unset value is written as 0.
                /// Only the secondary number pair below is suppressed at zero.
                /// </summary>
                public long CountryCodeMobile { get; set; }
                public long MobileNo { get; set; }
                public long CountryCodeMobileNoSec { get; set; }
                /// <summary>
                /// The secondary country code and the secondary number are checked independently.
                /// Setting only one of them emits that key alone, for example MobileNoSec without
                /// CountryCodeMobileNoSec.
                /// </summary>
                public bool ShouldSerializeCountryCodeMobileNoSec()
                {
                    if (CountryCodeMobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                public long MobileNoSec { get; set; }
                public bool ShouldSerializeMobileNoSec()
                {
                    if (MobileNoSec != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// The primary email is always written, even when null. Only EmailAddressSec is
                /// suppressed when empty.
                /// </summary>
                public string EmailAddress { get; set; }
                public string EmailAddressSec { get; set; }
                public bool ShouldSerializeEmailAddressSec()
                {
                    if (string.IsNullOrEmpty(EmailAddressSec))
                        return false;
                    else
                        return true;
                }
            }
            // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// Landline details are used only through AddressJSon.Phone. Neither member is
            /// suppressed.
            /// </summary>
            public class PhoneJSon
            {
                public long STDcode { get; set; }
                public string PhoneNo { get; set; }
            }
            partial class TrnsfImmblPrprtyJson
            {
                // Taken from ITR3U_25MainJson (ITR3U_25MainJson.11.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]

                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        partial class ITRJSon
        {
            // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
            /// <summary>
            /// The "ITR3" object sits directly under "ITR", so the payload nests as { "ITR": {
            /// "ITR3": { ... } } }.
            /// </summary>
            public ITR3JSon ITR3 { get; set; }
            partial class FilingstatusJSon
            {
                // Taken from ITR3U_25MainJson (ITR3U_25MainJson.cs), the same year's other return, which declares it.
                public string NriSEPinIndia { get; set; }
                // Taken from ITR3U_25MainJson (ITR3U_25MainJson.cs), the same year's other return, which declares it.
                /// <summary>
                /// A long with no ShouldSerialize method is always written, so 0 appears in the
                /// output as 0 rather than being omitted.
                /// </summary>
                public long AggrPaymentTransac { get; set; }
                // Taken from ITR3U_25MainJson (ITR3U_25MainJson.cs), the same year's other return, which declares it.
                public string ForeignExchangeFlag { get; set; }
                // Taken from ITR3U_25MainJson (ITR3U_25MainJson.cs), the same year's other return, which declares it.
                public string FiiFpiFlag { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// ReturnFileSec has no zero check, so an unset value is written as 0.
                /// </summary>
                public long ReturnFileSec { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string Form10IEADate { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// The acknowledgement number is kept only when non-zero; the date above is kept
                /// only when non-empty. The two are checked separately, so one can appear without
                /// the other.
                /// </summary>
                public long Form10IEAAckNo { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// SeventhProvisio139 is always written. It also controls clauseiv7provisio139i
                /// further down.
                /// </summary>
                public string SeventhProvisio139 { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string DepAmtAggAmtExcd1CrPrYrFlg { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// Each seventh-proviso amount is paired with the flag just above it but filtered
                /// on its own. A value of 0 is dropped even when the matching flag is set.
                /// </summary>
                public long AmtSeventhProvisio139i { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string IncrExpAggAmt2LkTrvFrgnCntryFlg { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public long AmtSeventhProvisio139ii { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string IncrExpAggAmt1LkElctrctyPrYrFlg { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public long AmtSeventhProvisio139iii { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string clauseiv7provisio139i { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// The list is omitted only when null. An empty list is written as [].
                /// </summary>
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public List<clauseiv7provisio139iTypeJson> clauseiv7provisio139iDtls { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// The notice number, notice date, receipt number and original filing date are each
                /// dropped independently when null or empty. No cross-check ties them together.
                /// </summary>
                public string NoticeNo { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string NoticeDate { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string ReceiptNo { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string OrigRetFiledDate { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// ResidentialStatus is always written. ConditionsResStatus is dropped when null or
                /// empty.
                /// </summary>
                public string ResidentialStatus { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string ConditionsResStatus { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public JurisdictionresprevyrJSon JurisdictionResPrevYr { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// The two stay-in-India counts have no zero check and are always written, so an
                /// unset count appears as 0.
                /// </summary>
                public long TotalPrStayIndiaPrevYr { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public long TotalPrStayIndia4PrecYr { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string BenefitUs115HFlg { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string PortugeseCC5A { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// AsseseeRepFlg is always written, and AssesseeRep is dropped only when null.
                /// Nothing here links the flag to the presence of the object.
                /// </summary>
                public string AsseseeRepFlg { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public AssesseeRepJSon AssesseeRep { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                /// <summary>
                /// Each flag/detail pair below is filtered separately. The flag disappears when
                /// empty and the detail object disappears when null, so either can be emitted
                /// without the other.
                /// </summary>
                public string CompDirectorPrvYrFlg { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public CompDirectorPrvYrJSon CompDirectorPrvYr { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string HeldUnlistedEqShrPrYrFlg { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                [Newtonsoft.Json.JsonProperty(NullValueHandling = Newtonsoft.Json.NullValueHandling.Ignore)]
                public HeldunlistedeqshrpryrJSon HeldUnlistedEqShrPrYr { get; set; }
                // Taken from ITR3_24MainJson (ITR3_24MainJson.cs), the nearest year that declares it.
                public string NriPEinIndia { get; set; }
            }
            partial class ITR3JSon
            {
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80CJson Schedule80C { get; set; }
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EJson Schedule80E { get; set; }
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEJson Schedule80EE { get; set; }
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEAJson Schedule80EEA { get; set; }
                // Taken from ITR3_26MainJson (ITR3_26MainJson.cs), the nearest year that declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public Schedule80EEBJson Schedule80EEB { get; set; }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        partial class ITRJSon
        {
            partial class FilingstatusJSon
            {
                // Taken from ITR5_25MainJson (ITR5_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                /// <summary>
                /// These two strings rely on NullValueHandling.Ignore rather than a
                /// ShouldSerialize method, so "" is still written as an empty string
                /// and only null is dropped.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string OptOutNewTaxRegime_Method { get; set; }
                // Taken from ITR5_25MainJson (ITR5_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string OptOutNewTaxRegime_Form10IEA_AY24_25 { get; set; }
                // Taken from ITR5_25MainJson (ITR5_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                public string Form10IEADate_AY24_25 { get; set; }
                // Taken from ITR5_25MainJson (ITR5_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                public long Form10IEAAckNo_AY24_25 { get; set; }
                // Taken from ITR5_25MainJson (ITR5_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                /// <summary>
                /// The Yes, No and NA opt-out strings are each filtered independently.
                /// The code does not stop more than one of them from being written.
                /// </summary>
                public string Yes_ContOptOutNewTaxReg { get; set; }
                // Taken from ITR5_25MainJson (ITR5_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                public string No_OptOutNewTaxReg { get; set; }
                // Taken from ITR5_25MainJson (ITR5_25MainJson.cs), the same year's sibling return, where it stands in ITRJson.ITR5Json.PartA_GEN1Json.FilingStatusJson.ReturnFileSecJson.
                public string NA_OptOutNewTaxReg { get; set; }
            }
        }
    }
}
