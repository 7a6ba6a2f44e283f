/*
 * Holds the data-only types that Json.NET writes to and reads from the nested JSON blocks under
 * ITR6_25MainJson.ITRJSon, such as schedules, income and tax computation tables, tax payments,
 * bank details and verification. A parent class holds child objects and lists as properties, so
 * serializing a parent writes its children in the same pass. Properties marked with
 * NullValueHandling.Ignore are dropped from the output when null. The ShouldSerialize methods let
 * Json.NET drop a property when its string is null or empty, or when its number is zero or, in
 * some classes, not positive. Amounts are whole-number long values, and no type computes or checks
 * a total, so whatever fills these objects must keep each total in step with its parts.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class ScheduleALJSon
            {
                public partial class AsstLiabilitiesUnlistedCompanyJSon
                {
                    public partial class DtlsBldLandNotResHouseUCJson
                    {
                        /// <summary>
                        /// AcquisitionDate is a plain string, so no date format is checked here and
                        /// the text goes into the JSON exactly as set.
                        /// </summary>
                        public string AcquisitionDate { get; set; }
                        /// <summary>
                        /// A long holds whole amounts only and defaults to 0. Nothing on this
                        /// property asks for a 0 to be skipped, so unless the serializer settings
                        /// skip default values, an unset cost is written as 0.
                        /// </summary>
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                    /// <summary>
                    /// Repeats the three fields of DtlsBldLandNotResHouseUCJson and adds Address
                    /// and PinCode. The two are separate types, so a field added to one does not
                    /// appear in the other.
                    /// </summary>
                    public class DtlsBldLandResHouseUCJson
                    {
                        public string Address { get; set; }
                        /// <summary>
                        /// PinCode is numeric, so a leading zero cannot be kept: an input of 012345
                        /// is held and written as 12345.
                        /// </summary>
                        public long PinCode { get; set; }
                        public string AcquisitionDate { get; set; }
                        public long AcquisitionCost { get; set; }
                        public string Purpose { get; set; }
                    }
                }
            }
            /// <summary>
            /// A flat record with no nested objects, so every member is written from its own value
            /// and nothing ties AmountDedSchedule10AA to the flag or date.
            /// </summary>
            public class DeductionUs10AAJSon
            {
                public string UndrtakAsPrSchedule10AA { get; set; }
                public long AmountDedSchedule10AA { get; set; }
                public string DateSEZAct { get; set; }
                /// <summary>
                /// The flag is a string, not a bool, so the JSON carries whatever text is set
                /// rather than true or false.
                /// </summary>
                public string DeductionUs10AAFlg { get; set; }
            }
            /// <summary>
            /// Each instance is one row pairing a Section string with two amounts. Section is free
            /// text, and nothing here checks it against a set of allowed values or stops two rows
            /// from naming the same section.
            /// </summary>
            public class DeductionUndChapVIAJSon
            {
                public string Section { get; set; }
                public long EligibleAmount { get; set; }
                public long DeductionAttribute { get; set; }
            }
            /// <summary>
            /// LongTermCapitalGainJSon has the same three members as ShortTermCapitalGainJSon but
            /// is a distinct type, so an instance of one cannot be passed where the other is
            /// expected.
            /// </summary>
            public class LongTermCapitalGainJSon
            {
                public string Section { get; set; }
                /// <summary>
                /// AmountUtilizedCG and AmountUtilized are two independent amounts. Setting one
                /// does not change the other, and both become separate JSON keys.
                /// </summary>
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
                /// When the list is null, the TurnoverGrsRcptForGSTIN key is left out entirely. An
                /// empty list is not null, so it is still written, as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TurnoverGrsRcptForGSTINJSon> TurnoverGrsRcptForGSTIN
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// One list entry per GSTINNo. The list type does not stop the same GSTINNo from
            /// appearing in two entries.
            /// </summary>
            public class TurnoverGrsRcptForGSTINJSon
            {
                public string GSTINNo { get; set; }
                public long AmtTurnGrossRcptGSTIN { get; set; }
            }
            /// <summary>
            /// Four separate capital and revenue amounts with no total member. A sum, if one is
            /// needed, has to be worked out by the caller.
            /// </summary>
            public class ScheduleFDJSon
            {
                public long PaymntMadeOnCapitalAcc { get; set; }
                public long PaymntMadeOnRevenueAcc { get; set; }
                public long ReceiptsOnCapitalAcc { get; set; }
                public long ReceiptsOnRevenueAcc { get; set; }
            }
            /// <summary>
            /// Mixes plain long amounts, which default to 0 and have no rule to skip them, with
            /// nested objects that drop out of the JSON when null. Nothing here adds the parts into
            /// TotalTI, GrossTotalIncome or TotalIncome, so the caller must set every figure.
            /// </summary>
            public class PartB_TIJson
            {
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// Left null, ProfBusGain is omitted. Set to a new ProfBusGainJSon with nothing
                /// filled in, it is written with every amount as 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ProfBusGainJSon ProfBusGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CapGainJSon CapGain { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IncFromOSJSon IncFromOS { get; set; }
                public long TotalTI { get; set; }
                public long CurrentYearLoss { get; set; }
                public long BalanceAfterSetoffLosses { get; set; }
                public long BroughtFwdLossesSetoff { get; set; }
                public long GrossTotalIncome { get; set; }
                public long IncChargeTaxSplRate111A112 { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductionsUndSchVIADtlJSon DeductionsUndSchVIADtl { get; set; }
                /// <summary>
                /// Stored separately from DeductionsUndSchVIADtl, so setting the nested deduction
                /// totals does not feed this figure or TotalIncome.
                /// </summary>
                public long DeductionsUnder10Aor10AA { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long IncChargeableTaxNormalRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long LossesOfCurrentYearCarriedFwd { get; set; }
                public long DeemedTotIncSec115JB { get; set; }
            }
            /// <summary>
            /// ProfGainSpecBus and ProfGainSpecifiedBus are two distinct properties with
            /// near-identical names. By default each becomes its own JSON key, so filling one
            /// leaves the other at 0.
            /// </summary>
            public class ProfBusGainJSon
            {
                public long ProfGainNoSpecBus { get; set; }
                public long IncmForeignCompRule10TIA { get; set; }
                public long ProfGainSpecBus { get; set; }
                public long ProfGainSpecifiedBus { get; set; }
                public long IncChrgblTaxSplRate { get; set; }
                public long TotProfBusGain { get; set; }
            }
            /// <summary>
            /// ShortTerm and LongTerm can each be null and omitted. TotalCapGains and
            /// ShortTermLongTermTotal are stored values, not derived from them.
            /// </summary>
            public class CapGainJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ShortTermJSon ShortTerm { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public LongTermJSon LongTerm { get; set; }
                public long TotalCapGains { get; set; }
                public long ShortTermLongTermTotal { get; set; }
                public long CapGains30Per115BBH { get; set; }
            }
            /// <summary>
            /// Each rate bucket is its own field, and TotalShortTerm is not computed from them. For
            /// example, 1000 in ShortTerm15Per and 500 in ShortTerm30Per still leave TotalShortTerm
            /// at 0 unless the caller sets it to 1500.
            /// </summary>
            public class ShortTermJSon
            {
                public long ShortTerm15Per { get; set; }
                public long ShortTerm20Per { get; set; }
                public long ShortTerm30Per { get; set; }
                public long ShortTermAppRate { get; set; }
                public long ShortTermSplRateDTAA { get; set; }
                public long TotalShortTerm { get; set; }
            }
            public class LongTermJSon
            {
                public long LongTerm10Per { get; set; }
                /// <summary>
                /// By default Json.NET uses the property name as the key, so the underscore stays
                /// in the output as LongTerm12_5Per. Renaming the property changes the key unless a
                /// JsonProperty name is added.
                /// </summary>
                public long LongTerm12_5Per { get; set; }
                public long LongTerm20Per { get; set; }
                public long LongTermSplRateDTAA { get; set; }
                public long TotalLongTerm { get; set; }
            }
            /// <summary>
            /// TotIncFromOS is held alongside its parts and is not summed from
            /// OtherSrcThanOwnRaceHorse, IncChargblSplRate or FromOwnRaceHorse here.
            /// </summary>
            public class IncFromOSJSon
            {
                public long OtherSrcThanOwnRaceHorse { get; set; }
                public long IncChargblSplRate { get; set; }
                public long FromOwnRaceHorse { get; set; }
                public long TotIncFromOS { get; set; }
            }
            /// <summary>
            /// TotDeductUndSchVIA is not derived from PartBchapterVIA and PartCchapterVIA. With
            /// 3000 and 2000 set, it stays 0 until set to 5000.
            /// </summary>
            public class DeductionsUndSchVIADtlJSon
            {
                public long PartBchapterVIA { get; set; }
                public long PartCchapterVIA { get; set; }
                public long TotDeductUndSchVIA { get; set; }
            }

            /// <summary>
            /// The three nested blocks drop out when null. AssetOutsideIndiaFlg is a string with no
            /// attribute, so how a null is written depends on the serializer settings in use.
            /// </summary>
            public class PartB_TTIJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ComputationOfTaxLiabilityJSon ComputationOfTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPaidJSon TaxPaid { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public RefundJSon Refund { get; set; }
                public string AssetOutsideIndiaFlg { get; set; }
            }
            /// <summary>
            /// Holds the steps of the liability computation as stored values. No step here is
            /// calculated from an earlier one, so changing a nested figure leaves NetTaxLiability
            /// and AggregateTaxInterestLiability as they were.
            /// </summary>
            public class ComputationOfTaxLiabilityJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnDeemedTIJSon TaxPayableOnDeemedTI { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxPayableOnTIJSon TaxPayableOnTI { get; set; }
                /// <summary>
                /// GrossTaxPayable, CredUs115JAATaxPaid and TaxPayableAfterCredUs115JAA are
                /// independent. The class does not subtract the credit from the gross amount.
                /// </summary>
                public long GrossTaxPayable { get; set; }
                public long CredUs115JAATaxPaid { get; set; }
                public long TaxPayableAfterCredUs115JAA { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxReliefJSon TaxRelief { get; set; }
                public long NetTaxLiability { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public IntrstPayJSon IntrstPay { get; set; }
                public long AggregateTaxInterestLiability { get; set; }
            }
            public class TaxPayableOnDeemedTIJSon
            {
                public long TaxDeemedTISec115JB { get; set; }
                public long Surcharge { get; set; }
                public long EducationCess { get; set; }
                public long TotalTax { get; set; }
            }
            /// <summary>
            /// Surcharge25ofSI, SurchargeOnTaxPayable and TotalSurcharge are three separate
            /// members. TotalSurcharge is not summed from the other two here.
            /// </summary>
            public class TaxPayableOnTIJSon
            {
                public long TaxAtNormalRates { get; set; }
                public long TaxAtSpecialRates { get; set; }
                public long TaxPayableOnTotInc { get; set; }
                public long Surcharge25ofSI { get; set; }
                public long SurchargeOnTaxPayable { get; set; }
                public long TotalSurcharge { get; set; }
                public long EducationCess { get; set; }
                public long GrossTaxLiability { get; set; }
            }
            /// <summary>
            /// TotTaxRelief is stored, not derived. Section90 of 400 and Section91 of 100 leave it
            /// at 0 unless it is set to 500.
            /// </summary>
            public class TaxReliefJSon
            {
                public long Section90 { get; set; }
                public long Section91 { get; set; }
                public long TotTaxRelief { get; set; }
            }
            /// <summary>
            /// LateFilingFee234F sits in the same object as the interest amounts, and
            /// TotalIntrstPay is whatever the caller sets, not a sum computed here.
            /// </summary>
            public class IntrstPayJSon
            {
                public long IntrstPayUs234A { get; set; }
                public long IntrstPayUs234B { get; set; }
                public long IntrstPayUs234C { get; set; }
                public long LateFilingFee234F { get; set; }
                public long TotalIntrstPay { get; set; }
            }
            public class TaxPaidJSon
            {
                /// <summary>
                /// Unlike most nested objects in this file, TaxesPaid carries no NullValueHandling
                /// attribute, so whether a null here is written as null or skipped depends on the
                /// serializer settings.
                /// </summary>
                public TaxesPaidJSon TaxesPaid { get; set; }
                public long BalTaxPayable { get; set; }
                public long NetTaxPayable115TD { get; set; }
                public long TaxPayable115TD { get; set; }
                public long NetRefundAdjust { get; set; }
            }
            /// <summary>
            /// TotalTaxesPaid is held next to AdvanceTax, TDS, TCS and SelfAssessmentTax and is not
            /// computed from them.
            /// </summary>
            public class TaxesPaidJSon
            {
                public long AdvanceTax { get; set; }
                public long TDS { get; set; }
                public long TCS { get; set; }
                public long SelfAssessmentTax { get; set; }
                public long TotalTaxesPaid { get; set; }
            }
            /// <summary>
            /// RefundDue is always a number, while BankAccountDtls is omitted when null.
            /// </summary>
            public class RefundJSon
            {
                public long RefundDue { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJSon BankAccountDtls { get; set; }
            }
            public class BankAccountDtlsJSon
            {
                /// <summary>
                /// BankDtlsFlag is a string, and nothing here ties its value to whether either bank
                /// list is filled.
                /// </summary>
                public string BankDtlsFlag { get; set; }
                /// <summary>
                /// A null list drops the AddtnlBankDetails key, while an empty list is still
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
				public List<BankDetailTypeJSon> AddtnlBankDetails { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }
                /// <summary>
                /// Declared inside BankAccountDtlsJSon, so code outside refers to it as
                /// BankAccountDtlsJSon.BankDetailTypeJSon.
                /// </summary>
                public class BankDetailTypeJSon
                {
                    public string IFSCCode { get; set; }
                    public string BankName { get; set; }
                    public string BankAccountNo { get; set; }
                    public string AccountType { get; set; }
                    /// <summary>
                    /// UseForRefund is a string per account, and nothing here limits how many
                    /// accounts in the list may carry the same value.
                    /// </summary>
                    public string UseForRefund { get; set; }
                }
                /// <summary>
                /// Foreign accounts use SWIFTCode and IBAN in place of IFSCCode. All values are
                /// plain strings with no format checks.
                /// </summary>
                public class ForeignBankDetailsJSon
                {
                    public string SWIFTCode { get; set; }
                    public string BankName { get; set; }
                    public string CountryCode { get; set; }
                    public string IBAN { get; set; }
                }
            }
            /// <summary>
            /// TotalTaxPayments is not summed from the TaxPayment list. Two payments of 1000 and
            /// 2500 still leave it at 0 unless it is set to 3500.
            /// </summary>
            public class ScheduleITJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }

                public class TaxPaymentJSon
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    /// <summary>
                    /// SrlNoOfChaln is a long, so a serial with leading zeros such as 00042 is held
                    /// and written as 42.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Json.NET finds this method by name, ShouldSerialize plus the property name,
                    /// and calls it before writing PaymentType. If either name changes without the
                    /// other, the check stops applying. A null or "" leaves the key out, while " "
                    /// is written because whitespace is not treated as empty.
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
            /// Holds a list of detail rows declared inside this class, plus TotalTDSonOthThanSals,
            /// which is not computed from the rows.
            /// </summary>
            public class ScheduleTDS2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                public class TDSOthThanSalaryDtlsJSon
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Same naming rule as the other ShouldSerialize methods: a null or empty
                    /// PANofOtherPerson drops the key from the output. It only affects writing; on
                    /// reading, the key is still accepted if present.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }

                    public string AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// A null or empty AadhaarOfOtherPerson is left out, so a row can carry either
                    /// identifier, both or neither without empty keys appearing.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }

                    public string TANOfDeductor { get; set; }
                    /// <summary>
                    /// A null or empty TANOfDeductor drops the key, while any other text, even a
                    /// single space, is written.
                    /// </summary>
                    public bool ShouldSerializeTANOfDeductor()
                    {
                        if (string.IsNullOrEmpty(TANOfDeductor))
                            return false;
                        else
                            return true;
                    }

                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// The test is != 0, so 0 is omitted, 2021 is written, and a negative value
                    /// such as -1 is also written. The TCS details below use &gt; 0 instead, which
                    /// would drop -1.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }

                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// When null, TaxDeductCreditDtls is omitted while the surrounding amounts are
                    /// still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public long AmtCarriedFwd { get; set; }
                    public string TDSSection { get; set; }
                }
            }
            /// <summary>
            /// Its row type, TDS3onOthThanSalDtlsJSon, is declared beside this class rather than
            /// inside it, unlike the TDS2 rows. TotalTDS3OnOthThanSal is not summed from the rows.
            /// </summary>
            public class ScheduleTDS3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
            }
            /// <summary>
            /// Repeats the TDS2 row fields and adds the buyer or tenant identifiers. The two row
            /// types are independent, so a field added to one is not added to the other.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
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

                /// <summary>
                /// A null or empty PANOfBuyerTenant keeps the key out of the JSON. Json.NET finds
                /// the method by its exact name.
                /// </summary>
                public string PANOfBuyerTenant { get; set; }
                public bool ShouldSerializePANOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(PANOfBuyerTenant))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Same rule for AadhaarOfBuyerTenant: null or "" means the key is not written.
                /// </summary>
                public string AadhaarOfBuyerTenant { get; set; }
                public bool ShouldSerializeAadhaarOfBuyerTenant()
                {
                    if (string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// DeductedYr here is Int32, unlike the long in the TDS2 rows, so it holds values
                /// up to 2,147,483,647. The != 0 test below drops only 0.
                /// </summary>
                public Int32 DeductedYr { get; set; }
                public bool ShouldSerializeDeductedYr()
                {
                    if (DeductedYr != 0)
                        return true;
                    else
                        return false;
                }

                public long BroughtFwdTDSAmt { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public TaxDeductCreditDtlsJSon TaxDeductCreditDtls { get; set; }
                public long GrossAmount { get; set; }
                public string HeadOfIncome { get; set; }
                public long AmtCarriedFwd { get; set; }
                public string TDSSection { get; set; }
            }
            /// <summary>
            /// A null TCSDetails list is omitted. TotalSchTCS is stored separately and not summed
            /// from the rows.
            /// </summary>
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails
                {
                    get;
                    set;
                }
                public long TotalSchTCS { get; set; }
                public class TCSDetailsJson
                {
                    /// <summary>
                    /// The nested objects in a TCS row carry no NullValueHandling attribute, so a
                    /// null one is handled by the serializer settings.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl
                    {
                        get;
                        set;
                    }
                    public int DeductedYr
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// Uses &gt; 0, so both 0 and negative years such as -1 are left out, and only
                    /// positive years like 2022 are written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTCSAmt { get; set; }
                    public TCSCurrFYDtlsJson TCSCurrFYDtls
                    {
                        get;
                        set;
                    }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls
                    {
                        get;
                        set;
                    }
                    public long AmtCarriedFwd { get; set; }
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// The condition is written the other way round from the TDS methods but
                        /// gives the same result: written only when not null or empty.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            if (!string.IsNullOrEmpty(PANofOtherPerson))
                                return true;
                            else
                                return false;
                        }
                    }
                    /// <summary>
                    /// Here TCSAmtCollOthrHands is a number. In TCSClaimedThisYearDtlsJson below,
                    /// the same key name holds a nested object, so the two blocks read and write
                    /// differently shaped JSON under that key.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands
                        {
                            get;
                            set;
                        }
                        /// <summary>
                        /// Holds the claimed amount together with the other person's PAN, and each
                        /// is written only when its own ShouldSerialize check passes.
                        /// </summary>
                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }
                            /// <summary>
                            /// TaxClaimedTCS is written only when above 0. Both 0 and a negative
                            /// amount are left out.
                            /// </summary>
                            public bool ShouldSerializeTaxClaimedTCS()
                            {
                                if (TaxClaimedTCS > 0)
                                    return true;
                                else
                                    return false;
                            }
                            public string PANOfOthrPrsn
                            {
                                get;
                                set;
                            }
                            /// <summary>
                            /// A null or empty PANOfOthrPrsn drops the key. If TaxClaimedTCS is
                            /// also 0, this object is written as {}.
                            /// </summary>
                            public bool ShouldSerializePANOfOthrPrsn()
                            {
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
            /// Declaration is omitted when null, so a VerificationJSon with nothing set serializes
            /// as {}.
            /// </summary>
            public class VerificationJSon
            {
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
                /// Date is a plain string, so any format the caller sets is passed through
                /// unchecked.
                /// </summary>
                public string Date { get; set; }
            }
            /// <summary>
            /// ExciseCustomsVATWithCess has the same members as ExciseCustomsVATJson plus Cess.
            /// They are separate types, so one cannot be used where the other is declared.
            /// </summary>
            public class ExciseCustomsVATWithCess
            {
                public long UnionExciseDuty
                {
                    get;
                    set;
                }
                public long ServiceTax
                {
                    get;
                    set;
                }
                public long VATorSaleTax
                {
                    get;
                    set;
                }
                public long Cess
                {
                    get;
                    set;
                }
                public long CentralGoodServiceTax
                {
                    get;
                    set;
                }
                public long StateGoodServiceTax
                {
                    get;
                    set;
                }
                public long IntegratedGoodServiceTax
                {
                    get;
                    set;
                }
                public long UnionTerrGoodServiceTax
                {
                    get;
                    set;
                }
                public long OthDutyTaxCess
                {
                    get;
                    set;
                }
                /// <summary>
                /// TotExciseCustomsVAT is stored, not computed. UnionExciseDuty 100 and ServiceTax
                /// 50 leave it at 0 unless it is set to 150.
                /// </summary>
                public long TotExciseCustomsVAT
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// The cess-free counterpart of ExciseCustomsVATWithCess, with the same property names,
            /// so the JSON keys match except that Cess is absent.
            /// </summary>
            public class ExciseCustomsVATJson
            {
                public long UnionExciseDuty
                {
                    get;
                    set;
                }
                public long ServiceTax
                {
                    get;
                    set;
                }
                public long VATorSaleTax
                {
                    get;
                    set;
                }
                public long CentralGoodServiceTax
                {
                    get;
                    set;
                }
                public long StateGoodServiceTax
                {
                    get;
                    set;
                }
                public long IntegratedGoodServiceTax
                {
                    get;
                    set;
                }
                public long UnionTerrGoodServiceTax
                {
                    get;
                    set;
                }
                public long OthDutyTaxCess
                {
                    get;
                    set;
                }
                public long TotExciseCustomsVAT
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// Adds CustomDuty, CounterVailDuty and SplAddDuty in front of the shared fields and
            /// has no Cess member.
            /// </summary>
            public class ExciseCustomsVATWithCustomJson
            {
                public long CustomDuty
                {
                    get;
                    set;
                }
                public long CounterVailDuty
                {
                    get;
                    set;
                }
                public long SplAddDuty
                {
                    get;
                    set;
                }
                public long UnionExciseDuty
                {
                    get;
                    set;
                }
                public long ServiceTax
                {
                    get;
                    set;
                }
                public long VATorSaleTax
                {
                    get;
                    set;
                }
                public long CentralGoodServiceTax
                {
                    get;
                    set;
                }
                public long StateGoodServiceTax
                {
                    get;
                    set;
                }
                public long IntegratedGoodServiceTax
                {
                    get;
                    set;
                }
                public long UnionTerrGoodServiceTax
                {
                    get;
                    set;
                }
                public long OthDutyTaxCess
                {
                    get;
                    set;
                }
                public long TotExciseCustomsVAT
                {
                    get;
                    set;
                }
            }
            /// <summary>
            /// A null NRIDTAADtls list drops the key, while an empty list is written as [].
            /// </summary>
            public class NRICgDTAAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls
                {
                    get;
                    set;
                }
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt
                    {
                        get;
                        set;
                    }
                    public string ItemNoincl
                    {
                        get;
                        set;
                    }
                    public string CountryName
                    {
                        get;
                        set;
                    }
                    public string CountryCodeExcludingIndia
                    {
                        get;
                        set;
                    }
                    public string DTAAarticle
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// The rates are float, which keeps about seven significant digits, so a value
                    /// such as 0.1 is stored as the nearest single-precision number and not
                    /// exactly.
                    /// </summary>
                    public float RateAsPerTreaty
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// TaxRescertifiedFlag is a string, so the JSON carries whatever text is set
                    /// rather than a boolean.
                    /// </summary>
                    public string TaxRescertifiedFlag
                    {
                        get;
                        set;
                    }
                    public string SecITAct
                    {
                        get;
                        set;
                    }
                    public float RateAsPerITAct
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// ApplicableRate is stored on its own and is not chosen here from
                    /// RateAsPerTreaty or RateAsPerITAct.
                    /// </summary>
                    public float ApplicableRate
                    {
                        get;
                        set;
                    }
                }
            }
            /// <summary>
            /// Each list entry describes one earlier-year asset. A null list is left out of the
            /// JSON.
            /// </summary>
            public class UnutilizedCgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls
                {
                    get;
                    set;
                }
                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd
                    {
                        get;
                        set;
                    }
                    public string SectionClmd
                    {
                        get;
                        set;
                    }
                    public string YrInWhichAssetAcq
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// A null or empty YrInWhichAssetAcq is left out, while AmtUtilized and
                    /// AmtUnutilized are written even when 0.
                    /// </summary>
                    public bool ShouldSerializeYrInWhichAssetAcq()
                    {
                        if(!string.IsNullOrEmpty(YrInWhichAssetAcq))
                            return true;
                        else
                            return false;
                    }
                    public long AmtUtilized
                    {
                        get;
                        set;
                    }
                    public long AmtUnutilized
                    {
                        get;
                        set;
                    }
                    public string DateofWithdrawalBE
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// DateofWithdrawalBE is written only when it holds text, so a row can omit
                    /// this key.
                    /// </summary>
                    public bool ShouldSerializeDateofWithdrawalBE()
                    {
                        if (string.IsNullOrEmpty(DateofWithdrawalBE))
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// Five separate amounts, one per bucket named in its property, with no total member
            /// and no check that they add up to anything.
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
            /// ExemptionGrandTotal is stored, not summed from ExemptionOrDednUs54Dtls. Two entries
            /// of 200 and 300 leave it at 0 unless it is set to 500.
            /// </summary>
            public class ExemptionOrDednUs54JSon
            {
                public long ExemptionGrandTotal
                {
                    get;
                    set;
                }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls
                {
                    get;
                    set;
                }
                public class ExemptionOrDednUs54DtlsJson
                {
                    /// <summary>
                    /// ExemptionSecCode is free text, and nothing stops two entries from naming the
                    /// same code.
                    /// </summary>
                    public string ExemptionSecCode
                    {
                        get;
                        set;
                    }
                    public long ExemptionAmount
                    {
                        get;
                        set;
                    }
                }

            }
            public partial class TrnsfImmblPrprtyJson
            {
                /// <summary>
                /// A null TrnsfImmblPrprtyDtls list is omitted, while an empty one is written as
                /// [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls
                {
                    get;
                    set;
                }
                public partial class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer
                    {
                        get;
                        set;
                    }
                    /// <summary>
                    /// PANofBuyer has no ShouldSerialize method, unlike the PAN fields in the TDS
                    /// rows, so an empty string is still written as "".
                    /// </summary>
                    public string PANofBuyer
                    {
                        get;
                        set;
                    }
                }
            }
        }
    }
}
