/*
 * Declares nested data classes that Json.NET turns into nested JSON objects, with each class
 * mapped to an object and each List mapped to an array. The classes only store values and decide
 * which members get left out. ShouldSerialize methods and NullValueHandling.Ignore attributes are
 * checked at serialization time and remove members judged blank. Members with no such rule are
 * written whatever their value, so null is written as null and zero as 0. Callers build the object
 * tree and pass it to the serializer; nothing here validates the values or adds any of them up.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
namespace BriteRex.API21 {
    public partial class ITR3U_25MainJson {
        public partial class ITRJSon {
            public partial class ScheduleALJson {
                public partial class ImmovableDetailsJson { }
                /// <summary>
                /// Describes one holding. AddressAL reuses the sibling AddressALJson type, so that
                /// type's omission rules apply inside it. AssesseInvestment has no guard, so a zero
                /// value is still written as 0.
                /// </summary>
                public class InterestHeldInaAssetJson {
                    public string NameOfFirm { get; set; }
                    public ScheduleALJson.AddressALJson AddressAL { get; set; }
                    public string PanOfFirm { get; set; }
                    public long AssesseInvestment { get; set; }
                }
                /// <summary>
                /// Address object whose optional members vanish when blank. Json.NET looks for a
                /// public bool method named ShouldSerialize plus the property name and skips the
                /// property when that method returns false. ResidenceNo, LocalityOrArea,
                /// CityOrTownOrDistrict, StateCode and CountryCode have no such method and are
                /// written even when null.
                /// </summary>
                public class AddressALJson {
                    public string ResidenceNo { get; set; }
                    public string ResidenceName { get; set; }
                    /// <summary>
                    /// Null and empty both count as blank here. A string of spaces is neither, so "
                    /// " would still be written.
                    /// </summary>
                    public bool ShouldSerializeResidenceName() { if (string.IsNullOrEmpty(ResidenceName)) return false; else return true; }
                    public string RoadOrStreet { get; set; }
                    // Added to protect the json when RoadorStreet is blank
                    public bool ShouldSerializeRoadOrStreet() { if (string.IsNullOrEmpty(RoadOrStreet)) return false; else return true; }
                    public string LocalityOrArea { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// PinCode is a long and cannot be null, so 0 serves as the unset value. For
                    /// example, PinCode = 0 removes the key entirely and PinCode = 123456 writes it
                    /// as a number. A negative value is also written, because only zero is tested.
                    /// </summary>
                    public bool ShouldSerializePinCode() { if (PinCode != 0) return true; else return false; }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// ZipCode and PinCode are guarded separately, so one address can emit both,
                    /// either one, or neither, depending on which is set.
                    /// </summary>
                    public bool ShouldSerializeZipCode() { if (String.IsNullOrEmpty(ZipCode)) return false; else return true; }
                }
            }
            public class ScheduleGSTJson {
                /// <summary>
                /// NullValueHandling.Ignore drops the TurnoverGrsRcptForGSTIN key only when the
                /// list reference is null. An empty list is not null and is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleGSTJson.TurnoverGrsRcptForGSTINJson> TurnoverGrsRcptForGSTIN { get; set; }
                /// <summary>
                /// Neither member of an element has an omission rule, so a null GSTINNo is written
                /// as null and a zero amount as 0.
                /// </summary>
                public class TurnoverGrsRcptForGSTINJson {
                    public string GSTINNo { get; set; }
                    public long AmtTurnGrossRcptGSTIN { get; set; }
                }
            }
            /// <summary>
            /// Holds a flat set of long fields plus three nested groups. No long here has a guard,
            /// so unset fields are written as 0 rather than omitted. A null nested group such as
            /// ProfBusGain is written as null, since no NullValueHandling attribute covers it.
            /// Values such as TotalTI are stored as given and are not checked against the other
            /// fields.
            /// </summary>
            public class PartB_TIJson {
                public long Salaries { get; set; }
                public long IncomeFromHP { get; set; }
                public PartB_TIJson.ProfBusGainJson ProfBusGain { get; set; }
                public PartB_TIJson.CapGainJson CapGain { get; set; }
                public PartB_TIJson.IncFromOSJson IncFromOS { get; set; }
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }
                public PartB_TIJson.DeductionsUndSchVIADtlJson DeductionsUndSchVIADtl { get; set; }
                public long DeductionsUnder10Aor10AA { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                public long DeemedIncomeUs115JC { get; set; }
                /// <summary>
                /// ProfGainSpecBus and ProfGainSpecifiedBus are separate properties with separate
                /// JSON keys, so setting one does not fill the other.
                /// </summary>
                public class ProfBusGainJson {
                    public long ProfGainNoSpecBus { get; set; }
                    public long ProfGainSpecBus { get; set; }
                    public long ProfGainSpecifiedBus { get; set; }
                    public long ProfIncome115BBF { get; set; }
                    public long TotProfBusGain { get; set; }
                }
                /// <summary>
                /// ShortTermLongTermTotal and TotalCapGains are independent fields. For example,
                /// ShortTerm.TotalShortTerm = 100 and LongTerm.TotalLongTerm = 50 leave
                /// ShortTermLongTermTotal at 0 unless the caller sets it to 150.
                /// </summary>
                public class CapGainJson {
                    public PartB_TIJson.CapGainJson.ShortTermJson ShortTerm { get; set; }
                    public PartB_TIJson.CapGainJson.LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                    public class ShortTermJson {
                        public long ShortTerm15Per { get; set; }
                        public long ShortTerm20Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }
                    public class LongTermJson {
                        public long LongTerm10Per { get; set; }
                        /// <summary>
                        /// The JSON key keeps the underscore, LongTerm12_5Per, because Json.NET
                        /// uses the property name unchanged when no JsonProperty name is given.
                        /// </summary>
                        public long LongTerm12_5Per { get; set; }
                        public long LongTerm20Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                }
                public class IncFromOSJson {
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    public long IncChargblSplRate { get; set; }
                    public long FromOwnRaceHorse { get; set; }
                    public long TotIncFromOS { get; set; }
                }
                public class DeductionsUndSchVIADtlJson {
                    public long PartBchapterVIA { get; set; }
                    public long PartCchapterVIA { get; set; }
                    public long TotDeductUndSchVIA { get; set; }
                }
            }
            /// <summary>
            /// Groups three nested objects and one string flag. AssetOutIndiaFlag has no guard, so
            /// it is written as null when unset.
            /// </summary>
            public class PartB_TTIJson {
                public PartB_TTIJson.ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public PartB_TTIJson.TaxPaidJson TaxPaid { get; set; }
                public PartB_TTIJson.RefundJSon Refund { get; set; }
                public string AssetOutIndiaFlag { get; set; }
                /// <summary>
                /// Mixes children that are always present with optional ones. TaxPayableOnDeemedTI,
                /// TaxPayableOnTI and IntrstPay are written even when null, while GrossTaxPay and
                /// TaxRelief are left out when null.
                /// </summary>
                public class ComputationOfTaxLiabilityJson {
                    public PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                    public PartB_TTIJson.ComputationOfTaxLiabilityJson.TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public long GrossTaxPayable { get; set; }
                    /// <summary>
                    /// When GrossTaxPay is null the key is absent. When it holds an object, all
                    /// three of its long members are written, zeros included.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ComputationOfTaxLiabilityJson.GrossTaxPayJSon GrossTaxPay { get; set; }
                    public long CreditUS115JD { get; set; }
                    public long TaxPayAfterCreditUs115JD { get; set; }
                    /// <summary>
                    /// Like GrossTaxPay, TaxRelief is left out only when the reference is null. An
                    /// object with all four fields at 0 is still written in full.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ComputationOfTaxLiabilityJson.TaxReliefJson TaxRelief { get; set; }
                    public long NetTaxLiability { get; set; }
                    public ComputationOfTaxLiabilityJson.IntrstPayJson IntrstPay { get; set; }
                    public long AggregateTaxInterestLiability { get; set; }
                    /// <summary>
                    /// Four unguarded long fields. TotalTax is stored as given, not worked out from
                    /// the other three.
                    /// </summary>
                    public class TaxPayableOnDeemedTIJson {
                        public long TaxDeemedTISec115JC { get; set; }
                        public long SurchargeOnAboveCrore { get; set; }
                        public long EducationCess { get; set; }
                        public long TotalTax { get; set; }
                    }
                    /// <summary>
                    /// Keeps the before-marginal and final surcharge values as separate keys with
                    /// no link between them, so a caller must set each one it needs.
                    /// </summary>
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
                    /// Reaches the JSON only through the GrossTaxPay property, which is omitted
                    /// when null.
                    /// </summary>
                    public class GrossTaxPayJSon {
                        public long TaxInc17 { get; set; }
                        public long TaxDeferred17 { get; set; }
                        public long TaxDeferredPayableCY { get; set; }
                    }
                }
                /// <summary>
                /// BalTaxPayable sits beside TaxesPaid rather than inside it, so it is written at
                /// this level even when TaxesPaid is null.
                /// </summary>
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
                /// <summary>
                /// RefundDue is written even when zero, while BankAccountDtls is dropped only when
                /// it is null.
                /// </summary>
                public class RefundJSon {
                    public long RefundDue { get; set; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public RefundJSon.BankAccountDtlsJson BankAccountDtls { get; set; }
                    /// <summary>
                    /// AddtnlBankDetails has no NullValueHandling attribute, so a null list is
                    /// written as null, whereas a null ForeignBankDetails list is omitted. Both are
                    /// written as [] when empty.
                    /// </summary>
                    public class BankAccountDtlsJson {
                        public string BankDtlsFlag { get; set; }
                        public List<RefundJSon.BankAccountDtlsJson.BankDetailTypeJson> AddtnlBankDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<RefundJSon.BankAccountDtlsJson.ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                        /// <summary>
                        /// Two omission styles meet here. BankAccountNo is skipped when null or
                        /// empty through its ShouldSerialize method. AccountType is skipped only
                        /// when null, so an empty AccountType is written as "".
                        /// </summary>
                        public class BankDetailTypeJson {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            public bool ShouldSerializeBankAccountNo() { if (string.IsNullOrEmpty(BankAccountNo)) return false; else return true; }
                            public string UseForRefund { get; set; }
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string AccountType { get; set; }
                        }
                        /// <summary>
                        /// All four strings are unguarded and written as null when unset.
                        /// </summary>
                        public class ForeignBankDetailsJson {
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            public string CountryCode { get; set; }
                            public string IBAN { get; set; }
                        }
                    }
                }
            }
            /// <summary>
            /// Only ScheduleIT1 and ScheduleIT2 are optional here. Every long is written, zeros
            /// included, and HeadOfInc is written as null when unset.
            /// </summary>
            public class PartB_ATIJson {
                public PartB_ATIJson.HeadOfIncJson HeadOfInc { get; set; }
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
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartB_ATIJson.ScheduleIT1Json ScheduleIT1 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public PartB_ATIJson.ScheduleIT2Json ScheduleIT2 { get; set; }
                public long ReleifUS89 { get; set; }
                /// <summary>
                /// ScheduleIT1Json and ScheduleIT2Json have the same shape but are distinct types.
                /// Their wrapper properties, TaxPayment1 and TaxPayment2, give them different keys
                /// in the JSON. Both lists share the TaxPaymentsJson element type.
                /// </summary>
                public class ScheduleIT1Json {
                    public PartB_ATIJson.ScheduleIT1Json.TaxPayment1Json TaxPayment1 { get; set; }
                    public long Total { get; set; }
                    public class TaxPayment1Json {
                        public List<PartB_ATIJson.TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                /// <summary>
                /// Mirrors ScheduleIT1Json. Total is stored separately and is not summed from the
                /// TaxPayments amounts.
                /// </summary>
                public class ScheduleIT2Json {
                    public PartB_ATIJson.ScheduleIT2Json.TaxPayment2Json TaxPayment2 { get; set; }
                    public long Total { get; set; }
                    public class TaxPayment2Json {
                        public List<PartB_ATIJson.TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                /// <summary>
                /// Element type shared by both payment lists. DateDep is a plain string, so its
                /// text is written exactly as the caller supplies it. The slno key stays lower case
                /// because the property name is used as is.
                /// </summary>
                public class TaxPaymentsJson {
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public class HeadOfIncJson {
                    public long Salaries { get; set; }
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    public long Total { get; set; }
                }
            }
            /// <summary>
            /// Two strings and a long, all unguarded, so each is written even when null or zero.
            /// </summary>
            public class TaxReturnPreparerJson {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }
            /// <summary>
            /// TaxPaymentJson here is not the same type as TaxPaymentsJson under PartB_ATIJson. It
            /// has PaymentType and no slno, so elements of one cannot be placed in the other's
            /// list.
            /// </summary>
            public class ScheduleITJson {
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
                    /// PaymentType is optional: null or empty removes the key from that element.
                    /// </summary>
                    public bool ShouldSerializePaymentType() { if (string.IsNullOrEmpty(PaymentType)) return false; else return true; }
                }
            }
            /// <summary>
            /// The TDSonSalary list is omitted when null. TotalTDSonSalaries is a separate long and
            /// is written even when the list is absent.
            /// </summary>
            public class ScheduleTDS1Json {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTDS1Json.TDSonSalaryJson> TDSonSalary { get; set; }
                public long TotalTDSonSalaries { get; set; }
                public class TDSonSalaryJson {
                    /// <summary>
                    /// Has no guard, so an element without deductor details carries
                    /// "EmployerOrDeductorOrCollectDetl": null.
                    /// </summary>
                    public ScheduleTDS1Json.TDSonSalaryJson.EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                    public class EmployerOrDeductorOrCollectDetlJson {
                        public string TAN { get; set; }
                        public string EmployerOrDeductorOrCollecterName { get; set; }
                    }
                }
            }

            /// <summary>
            /// Element members mostly treat zero or blank as not given and drop the key.
            /// TDSCreditName, TANOfDeductor, TDSSection, BroughtFwdTDSAmt and AmtCarriedFwd are
            /// written regardless.
            /// </summary>
            public class ScheduleTDS2Json {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTDS2Json.TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                public class TDSOthThanSalaryDtlsJson {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    /// <summary>
                    /// AadhaarOfOtherPerson is a long here, so its blank test is != 0. In
                    /// ScheduleTDS3Json the same name is a string tested with IsNullOrEmpty, so the
                    /// JSON value is a number in one list and a string in the other.
                    /// </summary>
                    public long AadhaarOfOtherPerson { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (AadhaarOfOtherPerson != 0) return true; else return false; }
                    public string TANOfDeductor { get; set; }
                    public string TDSSection { get; set; }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// Uses != 0, so any nonzero value is written, negatives included. The TCS
                    /// element uses &gt; 0 instead.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Unguarded, so a null TaxDeductCreditDtls is written as null.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome() { if (string.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                    public long AmtCarriedFwd { get; set; }
                }
            }
            /// <summary>
            /// Guards more members than ScheduleTDS2Json: BroughtFwdTDSAmt is also skipped at 0.
            /// PANOfBuyerTenant has no guard and is written even when null, while
            /// AadhaarOfBuyerTenant beside it is dropped when blank.
            /// </summary>
            public class ScheduleTDS3Json {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTDS3Json.TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
                public class TDS3onOthThanSalDtlsJson {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializePANofOtherPerson() { if (string.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    public string AadhaarOfOtherPerson { get; set; }
                    // Added to protect the json when this is not passed
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (string.IsNullOrEmpty(AadhaarOfOtherPerson)) return false; else return true; }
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
                    /// <summary>
                    /// Unguarded, so 0 is written explicitly.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }
            /// <summary>
            /// A null TCS list drops the key, while TotalSchTCS is still written.
            /// </summary>
            public class ScheduleTCSJson {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ScheduleTCSJson.TCSJson> TCS { get; set; }
                public long TotalSchTCS { get; set; }
                public class TCSJson {
                    public string TCSCreditOwner { get; set; }
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    /// <summary>
                    /// Writes the key only when the value is non-empty. The negated test gives the
                    /// same result as the other string guards here.
                    /// </summary>
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn() { if (!String.IsNullOrEmpty(PANOfSpouseOrOthrPrsn)) return true; else return false; }
                    /// <summary>
                    /// Omitted only when null, so an empty string is still written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// DeductedYr is an int and is written only when greater than zero, so 0 and
                    /// negatives both drop the key. For example, -1 is omitted here but would be
                    /// written by the != 0 tests in the TDS element types.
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
                    /// <summary>
                    /// TCSCurrFYDtlsJson and this type both hold TCSAmtCollOwnHand. Here, though,
                    /// the other-hands amount is nested one level deeper, inside
                    /// TCSAmtCollOthrHands, together with its own optional PAN string.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson {
                        public long TCSAmtCollOwnHand { get; set; }
                        public ScheduleTCSJson.TCSJson.TCSClaimedThisYearDtlsJson.TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        /// <summary>
                        /// This PANOfSpouseOrOthrPrsn is guarded separately from the one on
                        /// TCSJson, so one can appear in the JSON while the other is left out.
                        /// </summary>
                        public class TCSAmtCollOthrHandsJson {
                            public long TCSAmtCollSpouseOrOthrHand { get; set; }
                            public string PANOfSpouseOrOthrPrsn { get; set; }
                            // Added to protect the json when this is not passed
                            public bool ShouldSerializePANOfSpouseOrOthrPrsn() { if (!String.IsNullOrEmpty(PANOfSpouseOrOthrPrsn)) return true; else return false; }
                        }
                    }
                }
            }
            /// <summary>
            /// All members are unguarded. Date is a string and is written exactly as set, and a
            /// null Declaration is written as null.
            /// </summary>
            public class VerificationJSon {
                public VerificationJSon.DeclarationJSon Declaration { get; set; }
                public string Capacity { get; set; }
                public string Date { get; set; }
                public string Place { get; set; }
                public class DeclarationJSon {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }
            public partial class ScheduleESOPJson {
                /// <summary>
                /// PanofStartUp and DPIITRegNo are dropped when null or empty. The five
                /// year-specific ScheduleESOP Type properties have no guard and are written as null
                /// when unset.
                /// </summary>
                public string PanofStartUp { get; set; }
                // Added to protect the json when this is not passed
                public bool ShouldSerializePanofStartUp() { if (String.IsNullOrEmpty(PanofStartUp)) return false; else return true; }
                public string DPIITRegNo { get; set; }
                // Added to protect the json when this is not passed
                public bool ShouldSerializeDPIITRegNo() { if (String.IsNullOrEmpty(DPIITRegNo)) return false; else return true; }
                public ScheduleESOPJson.ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
                public ScheduleESOPJson.ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
                public ScheduleESOPJson.ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }
                public ScheduleESOPJson.ScheduleESOP2425_TypeJson ScheduleESOP2425_Type { get; set; }
                public ScheduleESOPJson.ScheduleESOP2526_TypeJson ScheduleESOP2526_Type { get; set; }
                public long TotalTaxAttributedAmt { get; set; }
                public partial class ScheduleESOP2122_TypeJson {
                    /// <summary>
                    /// AssessmentYear is a free string. TotalTaxAttributedAmt21 is its own key,
                    /// separate from the outer TotalTaxAttributedAmt, and neither is derived from
                    /// the other.
                    /// </summary>
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPJson.ScheduleESOP2122_TypeJson.ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt21 { get; set; }
                }
            }
        }
    }
}
