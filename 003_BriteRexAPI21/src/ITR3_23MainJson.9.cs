/*
 * Maps a deeply nested JSON document onto C# objects for Newtonsoft.Json (Json.NET) to read and
 * write. The document covers capital gains, income and deduction summaries, the tax computation,
 * taxes paid, refund bank details, tax payment, deduction and collection schedules, ESOP deferral
 * schedules, verification and several helper records. Each nested class mirrors a nested JSON
 * object, and a parent reaches its child through a property typed as that nested class, or through
 * a List<T> for repeating rows. The JSON key always comes from the JsonProperty string, so
 * renaming a C# property leaves the wire format unchanged, while editing the string changes it. No
 * property computes or checks a value; the only logic is Json.NET's ShouldSerializeX convention
 * and NullValueHandling.Ignore, which together decide which keys are left out of written JSON.
 * Amounts are whole-number longs, a few rates and shares are floats, and dates, codes and
 * identifiers are strings passed through as text.
 */
using System.Collections.Generic;
using System;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    #region Root Object

    public partial class ITR3_23MainJson
    {
        #region ITRJSon

        public partial class ITRJSon
        {
            #region PartB_TIJson

            public partial class PartB_TIJson
            {
                #region CapGainJson

                public partial class CapGainJson
                {
                    #region LongTermJson

                    public partial class LongTermJson
                    {
                        #region LongTerm10Per
                        /// <summary>
                        /// LongTermJson holds three bucketed long-term figures and their total.
                        /// Every member is a non-nullable long with no ShouldSerialize method, so a
                        /// key absent from incoming JSON reads back as 0, and 0 is still written
                        /// out. Output therefore cannot tell "not supplied" apart from "zero".
                        /// </summary>
                        [JsonProperty("LongTerm10Per")]
                        public long LongTerm10Per { get; set; }
                        #endregion LongTerm10Per
                        #region LongTerm20Per
                        [JsonProperty("LongTerm20Per")]
                        public long LongTerm20Per { get; set; }
                        #endregion LongTerm20Per
                        #region LongTermSplRateDTAA
                        [JsonProperty("LongTermSplRateDTAA")]
                        public long LongTermSplRateDTAA { get; set; }
                        #endregion LongTermSplRateDTAA
                        #region TotalLongTerm
                        /// <summary>
                        /// TotalLongTerm is a plain auto-property and is not derived from the three
                        /// fields above. If LongTerm10Per is 100 and LongTerm20Per is 200, this
                        /// still holds 0 until a caller assigns it, and that 0 is what gets
                        /// serialized.
                        /// </summary>
                        [JsonProperty("TotalLongTerm")]
                        public long TotalLongTerm { get; set; }
                        #endregion TotalLongTerm
                    }

                    #endregion LongTermJson

                    #region ShortTermJson

                    public partial class ShortTermJson
                    {
                        #region ShortTerm15Per
                        /// <summary>
                        /// ShortTermJson follows the same pattern as LongTermJson but has four
                        /// bucket fields plus a total. All are longs that default to 0 and are
                        /// always written.
                        /// </summary>
                        [JsonProperty("ShortTerm15Per")]
                        public long ShortTerm15Per { get; set; }
                        #endregion ShortTerm15Per
                        #region ShortTerm30Per
                        [JsonProperty("ShortTerm30Per")]
                        public long ShortTerm30Per { get; set; }
                        #endregion ShortTerm30Per
                        #region ShortTermAppRate
                        [JsonProperty("ShortTermAppRate")]
                        public long ShortTermAppRate { get; set; }
                        #endregion ShortTermAppRate
                        #region ShortTermSplRateDTAA
                        [JsonProperty("ShortTermSplRateDTAA")]
                        public long ShortTermSplRateDTAA { get; set; }
                        #endregion ShortTermSplRateDTAA
                        #region TotalShortTerm
                        /// <summary>
                        /// TotalShortTerm is stored as assigned; nothing here adds up the four
                        /// short-term fields, so the caller must keep it consistent with them.
                        /// </summary>
                        [JsonProperty("TotalShortTerm")]
                        public long TotalShortTerm { get; set; }
                        #endregion TotalShortTerm
                    }

                    #endregion ShortTermJson

                    #region CapGains30Per115BBH
                    /// <summary>
                    /// This property and TotalCapGains sit directly on CapGainJson, beside the
                    /// nested LongTermJson and ShortTermJson types. Their keys therefore appear at
                    /// the CapGainJson object level, not inside a long-term or short-term
                    /// sub-object.
                    /// </summary>
                    [JsonProperty("CapGains30Per115BBH")]
                    public long CapGains30Per115BBH { get; set; }
                    #endregion CapGains30Per115BBH
                    #region TotalCapGains
                    /// <summary>
                    /// TotalCapGains is another stored total with no link in code to the long-term,
                    /// short-term or 115BBH figures.
                    /// </summary>
                    [JsonProperty("TotalCapGains")]
                    public long TotalCapGains { get; set; }
                    #endregion TotalCapGains
                }

                #endregion CapGainJson

                #region IncFromOSJson

                public partial class IncFromOSJson
                {
                    #region OtherSrcThanOwnRaceHorse
                    /// <summary>
                    /// IncFromOSJson holds three component amounts and a total, all longs that are
                    /// written even when zero.
                    /// </summary>
                    [JsonProperty("OtherSrcThanOwnRaceHorse")]
                    public long OtherSrcThanOwnRaceHorse { get; set; }
                    #endregion OtherSrcThanOwnRaceHorse
                    #region IncChargblSplRate
                    [JsonProperty("IncChargblSplRate")]
                    public long IncChargblSplRate { get; set; }
                    #endregion IncChargblSplRate
                    #region FromOwnRaceHorse
                    [JsonProperty("FromOwnRaceHorse")]
                    public long FromOwnRaceHorse { get; set; }
                    #endregion FromOwnRaceHorse
                    #region TotIncFromOS
                    /// <summary>
                    /// TotIncFromOS is not computed from the three fields above; whatever was
                    /// assigned or read is what gets written.
                    /// </summary>
                    [JsonProperty("TotIncFromOS")]
                    public long TotIncFromOS { get; set; }
                    #endregion TotIncFromOS
                }

                #endregion IncFromOSJson

                #region DeductionsUndSchVIADtlJson

                public partial class DeductionsUndSchVIADtlJson
                {
                    #region PartBchapterVIA
                    /// <summary>
                    /// DeductionsUndSchVIADtlJson splits one deduction amount into a Part B figure,
                    /// a Part C figure and a stored total, keyed exactly as the strings below.
                    /// </summary>
                    [JsonProperty("PartBchapterVIA")]
                    public long PartBchapterVIA { get; set; }
                    #endregion PartBchapterVIA
                    #region PartCchapterVIA
                    [JsonProperty("PartCchapterVIA")]
                    public long PartCchapterVIA { get; set; }
                    #endregion PartCchapterVIA
                    #region TotDeductUndSchVIA
                    /// <summary>
                    /// The total is independent of PartBchapterVIA and PartCchapterVIA in code;
                    /// setting only the parts leaves this at 0 in the output.
                    /// </summary>
                    [JsonProperty("TotDeductUndSchVIA")]
                    public long TotDeductUndSchVIA { get; set; }
                    #endregion TotDeductUndSchVIA
                }

                #endregion DeductionsUndSchVIADtlJson
            }

            #endregion PartB_TIJson

            #region PartB_TTIJson

            public partial class PartB_TTIJson
            {
                #region ComputationOfTaxLiabilityJson

                public partial class ComputationOfTaxLiabilityJson
                {
                    #region TaxPayableOnDeemedTIJson

                    public partial class TaxPayableOnDeemedTIJson
                    {
                        #region TaxDeemedTISec115JC
                        /// <summary>
                        /// TaxPayableOnDeemedTIJson is nested inside ComputationOfTaxLiabilityJson
                        /// and is reached through its TaxPayableOnDeemedTI property. Its four longs
                        /// are always serialized.
                        /// </summary>
                        [JsonProperty("TaxDeemedTISec115JC")]
                        public long TaxDeemedTISec115JC { get; set; }
                        #endregion TaxDeemedTISec115JC
                        #region SurchargeOnAboveCrore
                        /// <summary>
                        /// This key also appears in TaxPayableOnTIJson, but the two live in
                        /// different JSON objects, so they never collide during reading or writing.
                        /// </summary>
                        [JsonProperty("SurchargeOnAboveCrore")]
                        public long SurchargeOnAboveCrore { get; set; }
                        #endregion SurchargeOnAboveCrore
                        #region EducationCess
                        [JsonProperty("EducationCess")]
                        public long EducationCess { get; set; }
                        #endregion EducationCess
                        #region TotalTax
                        /// <summary>
                        /// TotalTax is stored, not summed from the tax, surcharge and cess fields
                        /// above.
                        /// </summary>
                        [JsonProperty("TotalTax")]
                        public long TotalTax { get; set; }
                        #endregion TotalTax
                    }

                    #endregion TaxPayableOnDeemedTIJson

                    #region TaxPayableOnDeemedTIJson
                    /// <summary>
                    /// This property has no NullValueHandling setting. When it is null, Json.NET's
                    /// default settings write "TaxPayableOnDeemedTI": null rather than dropping the
                    /// key, and JSON without the key leaves it null. Code that reads nested fields
                    /// must check for null first.
                    /// </summary>
                    [JsonProperty("TaxPayableOnDeemedTI")]
                    public TaxPayableOnDeemedTIJson TaxPayableOnDeemedTI { get; set; }
                    #endregion TaxPayableOnDeemedTIJson
                    #region TaxPayableOnTIJson

                    public partial class TaxPayableOnTIJson
                    {
                        #region TaxAtNormalRatesOnAggrInc
                        /// <summary>
                        /// TaxPayableOnTIJson lists the computation steps as separate stored longs:
                        /// tax at normal and special rates, rebates, surcharges, cess and the gross
                        /// liability. No property derives one step from another.
                        /// </summary>
                        [JsonProperty("TaxAtNormalRatesOnAggrInc")]
                        public long TaxAtNormalRatesOnAggrInc { get; set; }
                        #endregion TaxAtNormalRatesOnAggrInc
                        #region TaxAtSpecialRates
                        [JsonProperty("TaxAtSpecialRates")]
                        public long TaxAtSpecialRates { get; set; }
                        #endregion TaxAtSpecialRates
                        #region RebateOnAgriInc
                        /// <summary>
                        /// RebateOnAgriInc is an independent amount; nothing here subtracts it from
                        /// the tax figures above.
                        /// </summary>
                        [JsonProperty("RebateOnAgriInc")]
                        public long RebateOnAgriInc { get; set; }
                        #endregion RebateOnAgriInc
                        #region TaxPayableOnTotInc
                        /// <summary>
                        /// TaxPayableOnTotInc holds whatever value the caller assigns. The class
                        /// does not recompute it from TaxAtNormalRatesOnAggrInc, TaxAtSpecialRates
                        /// or RebateOnAgriInc.
                        /// </summary>
                        [JsonProperty("TaxPayableOnTotInc")]
                        public long TaxPayableOnTotInc { get; set; }
                        #endregion TaxPayableOnTotInc
                        #region Rebate87A
                        /// <summary>
                        /// Rebate87A and TaxPayableOnRebate that follows are kept as two separate
                        /// stored values with no relation enforced between them.
                        /// </summary>
                        [JsonProperty("Rebate87A")]
                        public long Rebate87A { get; set; }
                        #endregion Rebate87A
                        #region TaxPayableOnRebate
                        [JsonProperty("TaxPayableOnRebate")]
                        public long TaxPayableOnRebate { get; set; }
                        #endregion TaxPayableOnRebate
                        #region Surcharge25ofSI
                        /// <summary>
                        /// Surcharge25ofSI and its BeforeMarginal counterpart are two independent
                        /// longs. Both keys are always written, even when they carry the same
                        /// value.
                        /// </summary>
                        [JsonProperty("Surcharge25ofSI")]
                        public long Surcharge25ofSI { get; set; }
                        #endregion Surcharge25ofSI
                        #region Surcharge25ofSIBeforeMarginal
                        [JsonProperty("Surcharge25ofSIBeforeMarginal")]
                        public long Surcharge25ofSIBeforeMarginal { get; set; }
                        #endregion Surcharge25ofSIBeforeMarginal
                        #region SurchargeOnAboveCroreBeforeMarginal
                        /// <summary>
                        /// SurchargeOnAboveCroreBeforeMarginal pairs with SurchargeOnAboveCrore
                        /// just as the 25ofSI pair above does; each value is stored as given.
                        /// </summary>
                        [JsonProperty("SurchargeOnAboveCroreBeforeMarginal")]
                        public long SurchargeOnAboveCroreBeforeMarginal { get; set; }
                        #endregion SurchargeOnAboveCroreBeforeMarginal
                        #region SurchargeOnAboveCrore
                        [JsonProperty("SurchargeOnAboveCrore")]
                        public long SurchargeOnAboveCrore { get; set; }
                        #endregion SurchargeOnAboveCrore
                        #region TotalSurcharge
                        /// <summary>
                        /// TotalSurcharge is not the sum of the surcharge fields in code; callers
                        /// assign it directly.
                        /// </summary>
                        [JsonProperty("TotalSurcharge")]
                        public long TotalSurcharge { get; set; }
                        #endregion TotalSurcharge
                        #region EducationCess
                        /// <summary>
                        /// This EducationCess key is the same as the one in
                        /// TaxPayableOnDeemedTIJson, but it belongs to the TaxPayableOnTI object.
                        /// </summary>
                        [JsonProperty("EducationCess")]
                        public long EducationCess { get; set; }
                        #endregion EducationCess
                        #region GrossTaxLiability
                        /// <summary>
                        /// GrossTaxLiability closes this object as a stored long, written even when
                        /// zero.
                        /// </summary>
                        [JsonProperty("GrossTaxLiability")]
                        public long GrossTaxLiability { get; set; }
                        #endregion GrossTaxLiability
                    }

                    #endregion TaxPayableOnTIJson

                    #region TaxPayableOnTIJson
                    /// <summary>
                    /// Like TaxPayableOnDeemedTI, this property has no NullValueHandling setting,
                    /// so a null value is written as a JSON null under default serializer settings.
                    /// </summary>
                    [JsonProperty("TaxPayableOnTI")]
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    #endregion TaxPayableOnTIJson
                    #region GrossTaxPayableJson

                    /// <summary>
                    /// GrossTaxPayable is a plain long, while GrossTaxPay below is an object. They
                    /// are different keys; an object placed under "GrossTaxPayable" in incoming
                    /// JSON would not convert into this long.
                    /// </summary>
                    [JsonProperty("GrossTaxPayable")]
                    public long GrossTaxPayable { get; set; }

                    #endregion GrossTaxPayableJson

                    #region GrossTaxPayJSon

                    public partial class GrossTaxPayJSon
                    {
                        #region TaxInc17
                        /// <summary>
                        /// GrossTaxPayJSon groups three deferred-tax longs. It is only serialized
                        /// when the GrossTaxPay property below is non-null.
                        /// </summary>
                        [JsonProperty("TaxInc17")]
                        public long TaxInc17 { get; set; }
                        #endregion TaxInc17
                        #region TaxDeferred17
                        [JsonProperty("TaxDeferred17")]
                        public long TaxDeferred17 { get; set; }
                        #endregion TaxDeferred17
                        #region TaxDeferredPayableCY
                        /// <summary>
                        /// TaxDeferredPayableCY is stored as given, with no relation to TaxInc17 or
                        /// TaxDeferred17 enforced here.
                        /// </summary>
                        [JsonProperty("TaxDeferredPayableCY")]
                        public long TaxDeferredPayableCY { get; set; }
                        #endregion TaxDeferredPayableCY
                    }
                    #endregion GrossTaxPayJSon

                    #region GrossTaxPayJSon
                    /// <summary>
                    /// NullValueHandling.Ignore drops the whole "GrossTaxPay" key from written JSON
                    /// while the property is null. Assigning an instance makes all three of its
                    /// longs appear, including zeros.
                    /// </summary>
                    [JsonProperty("GrossTaxPay", NullValueHandling = NullValueHandling.Ignore)]
                    public GrossTaxPayJSon GrossTaxPay { get; set; }
                    #endregion GrossTaxPayJSon
                    #region CreditUS115JD
                    /// <summary>
                    /// CreditUS115JD and the after-credit figure below are independent stored
                    /// longs; no subtraction happens in this class.
                    /// </summary>
                    [JsonProperty("CreditUS115JD")]
                    public long CreditUS115JD { get; set; }
                    #endregion CreditUS115JD
                    #region TaxPayAfterCreditUs115JD
                    /// <summary>
                    /// Because long is signed, this and the other amounts can hold negative values;
                    /// nothing here restricts the range.
                    /// </summary>
                    [JsonProperty("TaxPayAfterCreditUs115JD")]
                    public long TaxPayAfterCreditUs115JD { get; set; }
                    #endregion TaxPayAfterCreditUs115JD
                    #region TaxReliefJson

                    public partial class TaxReliefJson
                    {
                        #region Section89
                        /// <summary>
                        /// TaxReliefJson holds three relief amounts and their stored total,
                        /// serialized only when TaxRelief below is assigned.
                        /// </summary>
                        [JsonProperty("Section89")]
                        public long Section89 { get; set; }
                        #endregion Section89
                        #region Section90
                        [JsonProperty("Section90")]
                        public long Section90 { get; set; }
                        #endregion Section90
                        #region Section91
                        [JsonProperty("Section91")]
                        public long Section91 { get; set; }
                        #endregion Section91
                        #region TotTaxRelief
                        /// <summary>
                        /// TotTaxRelief is not computed from Section89, Section90 and Section91;
                        /// the caller keeps it in step.
                        /// </summary>
                        [JsonProperty("TotTaxRelief")]
                        public long TotTaxRelief { get; set; }
                        #endregion TotTaxRelief
                    }

                    #endregion TaxReliefJson

                    #region TaxReliefJson
                    /// <summary>
                    /// With NullValueHandling.Ignore, a null TaxRelief leaves no "TaxRelief" key in
                    /// the output, unlike IntrstPay further down, which is written as null.
                    /// </summary>
                    [JsonProperty("TaxRelief", NullValueHandling = NullValueHandling.Ignore)]
                    public TaxReliefJson TaxRelief { get; set; }
                    #endregion TaxReliefJson
                    #region NetTaxLiability
                    /// <summary>
                    /// NetTaxLiability is another stored figure and does not depend on the fields
                    /// around it.
                    /// </summary>
                    [JsonProperty("NetTaxLiability")]
                    public long NetTaxLiability { get; set; }
                    #endregion NetTaxLiability
                    #region IntrstPayJson

                    public partial class IntrstPayJson
                    {
                        #region IntrstPayUs234A
                        /// <summary>
                        /// IntrstPayJson holds three interest amounts, a fee and their stored
                        /// total, always written as numbers.
                        /// </summary>
                        [JsonProperty("IntrstPayUs234A")]
                        public long IntrstPayUs234A { get; set; }
                        #endregion IntrstPayUs234A
                        #region IntrstPayUs234B
                        [JsonProperty("IntrstPayUs234B")]
                        public long IntrstPayUs234B { get; set; }
                        #endregion IntrstPayUs234B
                        #region IntrstPayUs234C
                        [JsonProperty("IntrstPayUs234C")]
                        public long IntrstPayUs234C { get; set; }
                        #endregion IntrstPayUs234C
                        #region LateFilingFee234F
                        [JsonProperty("LateFilingFee234F")]
                        public long LateFilingFee234F { get; set; }
                        #endregion LateFilingFee234F
                        #region TotalIntrstPay
                        /// <summary>
                        /// TotalIntrstPay is stored as assigned. If the four amounts above are 10,
                        /// 20, 30 and 0, this stays 0 unless 60 is assigned.
                        /// </summary>
                        [JsonProperty("TotalIntrstPay")]
                        public long TotalIntrstPay { get; set; }
                        #endregion TotalIntrstPay
                    }

                    #endregion IntrstPayJson

                    #region IntrstPayJson
                    /// <summary>
                    /// There is no Ignore setting here, so a null IntrstPay is written as
                    /// "IntrstPay": null under default settings.
                    /// </summary>
                    [JsonProperty("IntrstPay")]
                    public IntrstPayJson IntrstPay { get; set; }
                    #endregion IntrstPayJson
                    #region AggregateTaxInterestLiability
                    /// <summary>
                    /// AggregateTaxInterestLiability is the last member of
                    /// ComputationOfTaxLiabilityJson and is an independent stored long.
                    /// </summary>
                    [JsonProperty("AggregateTaxInterestLiability")]
                    public long AggregateTaxInterestLiability { get; set; }
                    #endregion AggregateTaxInterestLiability
                }

                #endregion ComputationOfTaxLiabilityJson

                #region ComputationOfTaxLiabilityJson
                /// <summary>
                /// This property connects PartB_TTIJson to the whole computation object. With no
                /// NullValueHandling setting, a null value is serialized as a JSON null.
                /// </summary>
                [JsonProperty("ComputationOfTaxLiability")]
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                #endregion ComputationOfTaxLiabilityJson

                #region TaxPaidJson

                public partial class TaxPaidJson
                {
                    #region TaxesPaidJson

                    public partial class TaxesPaidJson
                    {
                        #region AdvanceTax
                        /// <summary>
                        /// TaxesPaidJson holds four categories of tax paid plus a total. Each is a
                        /// long that is always serialized.
                        /// </summary>
                        [JsonProperty("AdvanceTax")]
                        public long AdvanceTax { get; set; }
                        #endregion AdvanceTax
                        #region TDS
                        [JsonProperty("TDS")]
                        public long TDS { get; set; }
                        #endregion TDS
                        #region TCS
                        [JsonProperty("TCS")]
                        public long TCS { get; set; }
                        #endregion TCS
                        #region SelfAssessmentTax
                        [JsonProperty("SelfAssessmentTax")]
                        public long SelfAssessmentTax { get; set; }
                        #endregion SelfAssessmentTax
                        #region TotalTaxesPaid
                        /// <summary>
                        /// TotalTaxesPaid is not summed from AdvanceTax, TDS, TCS and
                        /// SelfAssessmentTax; whatever was assigned is written.
                        /// </summary>
                        [JsonProperty("TotalTaxesPaid")]
                        public long TotalTaxesPaid { get; set; }
                        #endregion TotalTaxesPaid
                    }

                    #endregion TaxesPaidJson

                    #region TaxesPaidJson
                    /// <summary>
                    /// TaxesPaid has no Ignore setting, so leaving it null writes a JSON null
                    /// inside the TaxPaid object.
                    /// </summary>
                    [JsonProperty("TaxesPaid")]
                    public TaxesPaidJson TaxesPaid { get; set; }
                    #endregion TaxesPaidJson
                    #region BalTaxPayable
                    /// <summary>
                    /// BalTaxPayable is a signed long with no lower bound enforced, and it is
                    /// stored independently of TaxesPaid.
                    /// </summary>
                    [JsonProperty("BalTaxPayable")]
                    public long BalTaxPayable { get; set; }
                    #endregion BalTaxPayable
                }
                #endregion TaxPaidJson

                #region TaxPaidJson
                /// <summary>
                /// TaxPaid is reached from PartB_TTIJson; a null value is written as null under
                /// default serializer settings.
                /// </summary>
                [JsonProperty("TaxPaid")]
                public TaxPaidJson TaxPaid { get; set; }
                #endregion TaxPaidJson
                #region RefundJSon

                public partial class RefundJSon
                {
                    #region RefundDue
                    /// <summary>
                    /// RefundJSon pairs the RefundDue amount with optional bank details. RefundDue
                    /// is always written, even when it is 0.
                    /// </summary>
                    [JsonProperty("RefundDue")]
                    public long RefundDue { get; set; }
                    #endregion RefundDue
                    #region BankAccountDtlsJson

                    public partial class BankAccountDtlsJson
                    {
                        #region BankDtlsFlag
                        /// <summary>
                        /// BankDtlsFlag is free text; no set of allowed values is enforced here.
                        /// </summary>
                        [JsonProperty("BankDtlsFlag")]
                        public string BankDtlsFlag { get; set; }
                        #endregion BankDtlsFlag
                        #region AddtnlBankDetailsJson

                        public partial class AddtnlBankDetailsJson
                        {
                            #region IFSCCode
                            /// <summary>
                            /// AddtnlBankDetailsJson keeps every field as a string. Codes and
                            /// account numbers stay exactly as typed, including any leading zeros,
                            /// which a numeric type would lose.
                            /// </summary>
                            [JsonProperty("IFSCCode")]
                            public string IFSCCode { get; set; }
                            #endregion IFSCCode
                            #region BankName
                            [JsonProperty("BankName")]
                            public string BankName { get; set; }
                            #endregion BankName
                            #region BankAccountNo
                            [JsonProperty("BankAccountNo")]
                            public string BankAccountNo { get; set; }
                            #endregion BankAccountNo
                            #region UseForRefund
                            /// <summary>
                            /// UseForRefund is a per-row string. Nothing in the list stops several
                            /// rows from carrying the same value.
                            /// </summary>
                            [JsonProperty("UseForRefund")]
                            public string UseForRefund { get; set; }
                            #endregion UseForRefund
                        }

                        #endregion AddtnlBankDetailsJson

                        #region AddtnlBankDetailsJson
                        /// <summary>
                        /// NullValueHandling.Ignore omits the key only when the list reference is
                        /// null. An empty list is still written as "AddtnlBankDetails": [].
                        /// </summary>
                        [JsonProperty("AddtnlBankDetails", NullValueHandling = NullValueHandling.Ignore)]
                        public List<AddtnlBankDetailsJson> AddtnlBankDetails
                        {
                            get; set;
                        }
                        #endregion AddtnlBankDetailsJson
                        #region ForeignBankDetailsJson

                        public partial class ForeignBankDetailsJson
                        {
                            #region SWIFTCode
                            /// <summary>
                            /// ForeignBankDetailsJson mirrors the domestic row but uses SWIFT,
                            /// country and IBAN strings instead of an IFSC code and account number.
                            /// </summary>
                            [JsonProperty("SWIFTCode")]
                            public string SWIFTCode { get; set; }
                            #endregion SWIFTCode
                            #region BankName
                            [JsonProperty("BankName")]
                            public string BankName { get; set; }
                            #endregion BankName
                            #region CountryCode
                            [JsonProperty("CountryCode")]
                            public string CountryCode { get; set; }
                            #endregion CountryCode
                            #region IBAN
                            [JsonProperty("IBAN")]
                            public string IBAN { get; set; }
                            #endregion IBAN
                        }

                        #endregion ForeignBankDetailsJson

                        #region ForeignBankDetailsJson
                        /// <summary>
                        /// This list follows the same rule as AddtnlBankDetails: a null reference
                        /// is omitted, while an empty list is written as [].
                        /// </summary>
                        [JsonProperty("ForeignBankDetails", NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails
                        {
                            get; set;
                        }
                        #endregion ForeignBankDetailsJson
                    }

                    #endregion BankAccountDtlsJson

                    #region BankAccountDtlsJson
                    /// <summary>
                    /// When BankAccountDtls is null the key disappears from the Refund object
                    /// entirely, leaving only RefundDue.
                    /// </summary>
                    [JsonProperty("BankAccountDtls", NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls
                    {
                        get; set;
                    }
                    #endregion BankAccountDtlsJson
                }

                #endregion RefundJSon

                #region RefundJSon
                /// <summary>
                /// Refund itself has no Ignore setting, so an unassigned Refund is written as
                /// "Refund": null.
                /// </summary>
                [JsonProperty("Refund")]
                public RefundJSon Refund { get; set; }
                #endregion RefundJSon
                #region AssetOutIndiaFlag
                /// <summary>
                /// AssetOutIndiaFlag is a plain string written even when null, which appears as a
                /// JSON null under default settings.
                /// </summary>
                [JsonProperty("AssetOutIndiaFlag")]
                public string AssetOutIndiaFlag { get; set; }
                #endregion AssetOutIndiaFlag
            }

            #endregion PartB_TTIJson

            #region TaxReturnPreparerJson

            public partial class TaxReturnPreparerJson
            {
                #region IdentificationNoOfTRP
                /// <summary>
                /// TaxReturnPreparerJson carries two identifying strings and one long amount. The
                /// strings are written as-is, or as null.
                /// </summary>
                [JsonProperty("IdentificationNoOfTRP")]
                public string IdentificationNoOfTRP { get; set; }
                #endregion IdentificationNoOfTRP
                #region NameOfTRP
                [JsonProperty("NameOfTRP")]
                public string NameOfTRP { get; set; }
                #endregion NameOfTRP
                #region ReImbFrmGov
                /// <summary>
                /// ReImbFrmGov is a long that defaults to 0 and is always serialized.
                /// </summary>
                [JsonProperty("ReImbFrmGov")]
                public long ReImbFrmGov { get; set; }
                #endregion ReImbFrmGov
            }

            #endregion TaxReturnPreparerJson

            #region ScheduleITJson

            public partial class ScheduleITJson
            {
                #region TaxPaymentJson

                public partial class TaxPaymentJson
                {
                    #region BSRCode
                    /// <summary>
                    /// TaxPaymentJson is one payment row. BSRCode is a string, so leading zeros are
                    /// kept exactly as given.
                    /// </summary>
                    [JsonProperty("BSRCode")]
                    public string BSRCode { get; set; }
                    #endregion BSRCode
                    #region DateDep
                    /// <summary>
                    /// DateDep is stored as text and never parsed, so whatever date format the
                    /// caller supplies goes into the JSON unchanged.
                    /// </summary>
                    [JsonProperty("DateDep")]
                    public string DateDep { get; set; }
                    #endregion DateDep
                    #region SrlNoOfChaln
                    /// <summary>
                    /// SrlNoOfChaln and Amt are longs that are written even when zero, unlike
                    /// PaymentType below.
                    /// </summary>
                    [JsonProperty("SrlNoOfChaln")]
                    public long SrlNoOfChaln { get; set; }
                    #endregion SrlNoOfChaln
                    #region Amt
                    [JsonProperty("Amt")]
                    public long Amt { get; set; }
                    #endregion Amt
                    #region PaymentType
                    /// <summary>
                    /// Json.NET calls a public bool ShouldSerialize&lt;PropertyName&gt;() method
                    /// before writing that property. This one drops "PaymentType" when it is null
                    /// or "", but a single space " " is not empty and is still written. The check
                    /// affects writing only; reading fills PaymentType normally.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty("PaymentType")]
                    public string PaymentType { get; set; }
                    #endregion PaymentType
                }

                #endregion TaxPaymentJson

                #region TaxPaymentJson
                /// <summary>
                /// The TaxPayment list is omitted when null and written as [] when empty. Each
                /// row's PaymentType may or may not appear depending on its own ShouldSerialize
                /// check.
                /// </summary>
                [JsonProperty("TaxPayment", NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment
                {
                    get; set;
                }
                #endregion TaxPaymentJson
                #region TotalTaxPayments
                /// <summary>
                /// TotalTaxPayments is not computed from the TaxPayment rows. With rows of 500 and
                /// 700 it still holds 0 until 1200 is assigned.
                /// </summary>
                [JsonProperty("TotalTaxPayments")]
                public long TotalTaxPayments { get; set; }
                #endregion TotalTaxPayments
            }

            #endregion ScheduleITJson

            #region ScheduleTDS1Json

            public partial class ScheduleTDS1Json
            {
                #region TDSonSalaryJson

                public partial class TDSonSalaryJson
                {
                    #region EmployerOrDeductorOrCollectDetlJson

                    public partial class EmployerOrDeductorOrCollectDetlJson
                    {
                        #region TAN
                        /// <summary>
                        /// EmployerOrDeductorOrCollectDetlJson holds two strings. Both are always
                        /// written, so unset values appear as JSON nulls.
                        /// </summary>
                        [JsonProperty("TAN")]
                        public string TAN { get; set; }
                        #endregion TAN
                        #region EmployerOrDeductorOrCollecterName
                        [JsonProperty("EmployerOrDeductorOrCollecterName")]
                        public string EmployerOrDeductorOrCollecterName { get; set; }
                        #endregion EmployerOrDeductorOrCollecterName
                    }

                    #endregion EmployerOrDeductorOrCollectDetlJson

                    #region EmployerOrDeductorOrCollectDetlJson
                    /// <summary>
                    /// This property has no NullValueHandling setting, so a salary row without
                    /// details writes "EmployerOrDeductorOrCollectDetl": null.
                    /// </summary>
                    [JsonProperty("EmployerOrDeductorOrCollectDetl")]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    #endregion EmployerOrDeductorOrCollectDetlJson
                    #region IncChrgSal
                    /// <summary>
                    /// IncChrgSal and TotalTDSSal are per-row longs that are always serialized.
                    /// </summary>
                    [JsonProperty("IncChrgSal")]
                    public long IncChrgSal { get; set; }
                    #endregion IncChrgSal
                    #region TotalTDSSal
                    [JsonProperty("TotalTDSSal")]
                    public long TotalTDSSal { get; set; }
                    #endregion TotalTDSSal
                }

                #endregion TDSonSalaryJson

                #region TDSonSalaryJson
                /// <summary>
                /// TDSonSalary is dropped from the output when the list is null. Its rows are
                /// TDSonSalaryJson objects with their own nested detail object.
                /// </summary>
                [JsonProperty("TDSonSalary", NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary
                {
                    get; set;
                }
                #endregion TDSonSalaryJson
                #region TotalTDSonSalaries
                /// <summary>
                /// TotalTDSonSalaries is stored, not summed from the TotalTDSSal values of the
                /// rows.
                /// </summary>
                [JsonProperty("TotalTDSonSalaries")]
                public long TotalTDSonSalaries { get; set; }
                #endregion TotalTDSonSalaries
            }

            #endregion ScheduleTDS1Json

            #region ScheduleTDS2Json

            public partial class ScheduleTDS2Json
            {
                #region TDSOthThanSalaryDtlsJson

                public partial class TDSOthThanSalaryDtlsJson
                {
                    #region TDSCreditName
                    /// <summary>
                    /// TDSOthThanSalaryDtlsJson is one deduction row. Several fields here are
                    /// written only when set, through ShouldSerialize methods, while the rest
                    /// always appear.
                    /// </summary>
                    [JsonProperty("TDSCreditName")]
                    public string TDSCreditName { get; set; }
                    #endregion TDSCreditName
                    #region PANofOtherPerson
                    /// <summary>
                    /// This drops "PANofOtherPerson" when it is null or "", so rows for the
                    /// taxpayer's own credit carry no empty identifier key.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty("PANofOtherPerson")]
                    public string PANofOtherPerson { get; set; }
                    #endregion PANofOtherPerson
                    #region AadhaarOfOtherPerson
                    /// <summary>
                    /// In this class AadhaarOfOtherPerson is a long, so "unset" means 0. A value of
                    /// 0 is omitted, while any non-zero value, negatives included, is written as a
                    /// JSON number.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (AadhaarOfOtherPerson != 0)
                            return true;
                        else
                            return false;
                    }
                    [JsonProperty("AadhaarOfOtherPerson")]
                    public long AadhaarOfOtherPerson { get; set; }
                    #endregion AadhaarOfOtherPerson
                    #region TANOfDeductor
                    /// <summary>
                    /// TANOfDeductor has no ShouldSerialize method, so it is always written, as
                    /// null when unset.
                    /// </summary>
                    [JsonProperty("TANOfDeductor")]
                    public string TANOfDeductor { get; set; }
                    #endregion TANOfDeductor
                    #region DeductedYr
                    /// <summary>
                    /// DeductedYr is omitted only when exactly 0, so any other value is written,
                    /// including a negative one.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    [JsonProperty("DeductedYr")]
                    public long DeductedYr { get; set; }
                    #endregion DeductedYr
                    #region BroughtFwdTDSAmt
                    /// <summary>
                    /// In this row type BroughtFwdTDSAmt is always written, even when 0. The TDS3
                    /// row below instead omits it when it is zero.
                    /// </summary>
                    [JsonProperty("BroughtFwdTDSAmt")]
                    public long BroughtFwdTDSAmt { get; set; }
                    #endregion BroughtFwdTDSAmt
                    #region TaxDeductCreditDtlsJson
                    /// <summary>
                    /// TaxDeductCreditDtls has no NullValueHandling setting, so a null value is
                    /// written as a JSON null under default settings.
                    /// </summary>
                    [JsonProperty("TaxDeductCreditDtls")]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    #endregion TaxDeductCreditDtlsJson
                    #region GrossAmount
                    /// <summary>
                    /// GrossAmount is left out when it is 0 and written for any other value.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0)
                            return true;
                        else
                            return false;
                    }
                    [JsonProperty("GrossAmount")]
                    public long GrossAmount { get; set; }
                    #endregion GrossAmount
                    #region HeadOfIncome
                    /// <summary>
                    /// HeadOfIncome is omitted when null or "", the same string test used for
                    /// PANofOtherPerson.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(HeadOfIncome))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty("HeadOfIncome")]
                    public string HeadOfIncome { get; set; }
                    #endregion HeadOfIncome
                    #region AmtCarriedFwd
                    /// <summary>
                    /// AmtCarriedFwd has no condition and is always written as a number.
                    /// </summary>
                    [JsonProperty("AmtCarriedFwd")]
                    public long AmtCarriedFwd { get; set; }
                    #endregion AmtCarriedFwd
                }

                #endregion TDSOthThanSalaryDtlsJson

                #region TDSOthThanSalaryDtlsJson
                /// <summary>
                /// The TDSOthThanSalaryDtls list is omitted when null. The conditional keys inside
                /// each row are decided separately for every row.
                /// </summary>
                [JsonProperty("TDSOthThanSalaryDtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls
                {
                    get; set;
                }
                #endregion TDSOthThanSalaryDtlsJson
                #region TotalTDSonOthThanSals
                /// <summary>
                /// TotalTDSonOthThanSals is a stored long, independent of the rows in the list.
                /// </summary>
                [JsonProperty("TotalTDSonOthThanSals")]
                public long TotalTDSonOthThanSals { get; set; }
                #endregion TotalTDSonOthThanSals
            }

            #endregion ScheduleTDS2Json

            #region ScheduleTDS3Json

            public partial class ScheduleTDS3Json
            {
                #region TDS3onOthThanSalDtlsJson

                public partial class TDS3onOthThanSalDtlsJson
                {
                    #region TDSCreditName
                    /// <summary>
                    /// TDS3onOthThanSalDtlsJson has a similar shape to TDSOthThanSalaryDtlsJson,
                    /// but here the identifier fields are strings, it adds buyer/tenant fields, and
                    /// BroughtFwdTDSAmt is conditional.
                    /// </summary>
                    [JsonProperty("TDSCreditName")]
                    public string TDSCreditName { get; set; }
                    #endregion TDSCreditName
                    #region PANofOtherPerson
                    /// <summary>
                    /// As in the TDS2 row, "PANofOtherPerson" is dropped when it is null or "".
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty("PANofOtherPerson")]
                    public string PANofOtherPerson { get; set; }
                    #endregion PANofOtherPerson
                    #region AadhaarOfOtherPerson
                    /// <summary>
                    /// Here AadhaarOfOtherPerson is a string, so the omission test is null or ""
                    /// rather than 0. The same JSON key therefore carries a string in this row and
                    /// a number in the TDS2 row.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty("AadhaarOfOtherPerson")]
                    public string AadhaarOfOtherPerson { get; set; }
                    #endregion AadhaarOfOtherPerson
                    #region PANOfBuyerTenant
                    /// <summary>
                    /// PANOfBuyerTenant has no ShouldSerialize method, so it is always written, as
                    /// null when unset. Only the Aadhaar field beside it is conditional.
                    /// </summary>
                    [JsonProperty("PANOfBuyerTenant")]
                    public string PANOfBuyerTenant { get; set; }
                    #endregion PANOfBuyerTenant
                    #region AadhaarOfBuyerTenant
                    /// <summary>
                    /// AadhaarOfBuyerTenant is dropped when null or "". A value of whitespace only
                    /// still passes and is written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty("AadhaarOfBuyerTenant")]
                    public string AadhaarOfBuyerTenant { get; set; }
                    #endregion AadhaarOfBuyerTenant
                    #region DeductedYr
                    /// <summary>
                    /// DeductedYr is omitted only when exactly 0, matching the TDS2 row.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    [JsonProperty("DeductedYr")]
                    public long DeductedYr { get; set; }
                    #endregion DeductedYr
                    #region BroughtFwdTDSAmt
                    /// <summary>
                    /// Unlike the TDS2 row, BroughtFwdTDSAmt here is omitted when it is 0. A value
                    /// of 5 is written; 0 produces no key.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    [JsonProperty("BroughtFwdTDSAmt")]
                    public long BroughtFwdTDSAmt { get; set; }
                    #endregion BroughtFwdTDSAmt
                    #region TaxDeductCreditDtlsJson
                    /// <summary>
                    /// TaxDeductCreditDtls uses the same type as in the TDS2 row, and a null value
                    /// is written as null.
                    /// </summary>
                    [JsonProperty("TaxDeductCreditDtls")]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    #endregion TaxDeductCreditDtlsJson
                    #region GrossAmount
                    /// <summary>
                    /// GrossAmount follows the same non-zero rule as in the TDS2 row.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0)
                            return true;
                        else
                            return false;
                    }
                    [JsonProperty("GrossAmount")]
                    public long GrossAmount { get; set; }
                    #endregion GrossAmount
                    #region HeadOfIncome
                    /// <summary>
                    /// HeadOfIncome is omitted when null or "".
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(HeadOfIncome))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty("HeadOfIncome")]
                    public string HeadOfIncome { get; set; }
                    #endregion HeadOfIncome
                    #region AmtCarriedFwd
                    /// <summary>
                    /// AmtCarriedFwd is always written.
                    /// </summary>
                    [JsonProperty("AmtCarriedFwd")]
                    public long AmtCarriedFwd { get; set; }
                    #endregion AmtCarriedFwd
                }

                #endregion TDS3onOthThanSalDtlsJson

                #region TDS3onOthThanSalDtlsJson
                /// <summary>
                /// TDS3onOthThanSalDtls is omitted while null and written as [] when empty.
                /// </summary>
                [JsonProperty("TDS3onOthThanSalDtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls
                {
                    get; set;
                }
                #endregion TDS3onOthThanSalDtlsJson
                #region TotalTDS3OnOthThanSal
                /// <summary>
                /// TotalTDS3OnOthThanSal is stored independently of the rows.
                /// </summary>
                [JsonProperty("TotalTDS3OnOthThanSal")]
                public long TotalTDS3OnOthThanSal { get; set; }
                #endregion TotalTDS3OnOthThanSal
            }

            #endregion ScheduleTDS3Json

            #region ScheduleTCSJson

            public partial class ScheduleTCSJson
            {
                #region TCSJson

                public partial class TCSJson
                {
                    #region TCSCreditOwner
                    /// <summary>
                    /// TCSJson is one collection row. Its conditional keys use ShouldSerialize
                    /// methods and one NullValueHandling attribute, and it holds two nested amount
                    /// objects.
                    /// </summary>
                    [JsonProperty("TCSCreditOwner")]
                    public string TCSCreditOwner { get; set; }
                    #endregion TCSCreditOwner
                    #region PANOfSpouseOrOthrPrsn
                    /// <summary>
                    /// PANOfSpouseOrOthrPrsn is written only when it is non-null and non-empty;
                    /// this is the same test as elsewhere with the condition inverted.
                    /// </summary>
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                    {
                        if (!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
                            return true;
                        else return false;
                    }
                    [JsonProperty("PANOfSpouseOrOthrPrsn")]
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    #endregion PANOfSpouseOrOthrPrsn
                    #region EmployerOrDeductorOrCollectTAN
                    /// <summary>
                    /// NullValueHandling.Ignore drops this key only when the value is null. An
                    /// empty string "" is still written, unlike the ShouldSerialize-guarded strings
                    /// in this class.
                    /// </summary>
                    [JsonProperty("EmployerOrDeductorOrCollectTAN", NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    #endregion EmployerOrDeductorOrCollectTAN
                    #region DeductedYr
                    /// <summary>
                    /// DeductedYr here is an int, not a long, and the test is &gt; 0 rather than !=
                    /// 0. Both 0 and negative values such as -1 are omitted.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else return false;
                    }
                    [JsonProperty("DeductedYr")]
                    public int DeductedYr { get; set; }
                    #endregion DeductedYr
                    #region BroughtFwdTDSAmt
                    /// <summary>
                    /// BroughtFwdTDSAmt is always written in TCS rows, even when it is 0.
                    /// </summary>
                    [JsonProperty("BroughtFwdTDSAmt")]
                    public long BroughtFwdTDSAmt { get; set; }
                    #endregion BroughtFwdTDSAmt
                    #region TCSCurrFYDtlsJson

                    public partial class TCSCurrFYDtlsJson
                    {
                        #region TCSAmtCollOwnHand
                        /// <summary>
                        /// TCSCurrFYDtlsJson splits the current amount into an own-hand figure and
                        /// a spouse-or-other figure. Both are always written.
                        /// </summary>
                        [JsonProperty("TCSAmtCollOwnHand")]
                        public long TCSAmtCollOwnHand { get; set; }
                        #endregion TCSAmtCollOwnHand
                        #region TCSAmtCollSpouseOrOthrHand
                        [JsonProperty("TCSAmtCollSpouseOrOthrHand")]
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                        #endregion TCSAmtCollSpouseOrOthrHand
                    }
                    #endregion TCSCurrFYDtlsJson

                    #region TCSCurrFYDtlsJson
                    /// <summary>
                    /// TCSCurrFYDtls has no Ignore setting, so a row without it writes
                    /// "TCSCurrFYDtls": null.
                    /// </summary>
                    [JsonProperty("TCSCurrFYDtls")]
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    #endregion TCSCurrFYDtlsJson
                    #region TCSClaimedThisYearDtlsJson

                    public partial class TCSClaimedThisYearDtlsJson
                    {
                        #region TCSAmtCollOwnHand
                        /// <summary>
                        /// TCSClaimedThisYearDtlsJson has an own-hand amount and a nested object
                        /// for amounts in other hands, instead of a flat second long.
                        /// </summary>
                        [JsonProperty("TCSAmtCollOwnHand")]
                        public long TCSAmtCollOwnHand { get; set; }
                        #endregion TCSAmtCollOwnHand
                        #region TCSAmtCollOthrHandsJson

                        public partial class TCSAmtCollOthrHandsJson
                        {
                            #region TCSAmtCollSpouseOrOthrHand
                            /// <summary>
                            /// TCSAmtCollOthrHandsJson pairs an amount with an optional identifier,
                            /// so the other-hand figure and whose credit it is travel together.
                            /// </summary>
                            [JsonProperty("TCSAmtCollSpouseOrOthrHand")]
                            public long TCSAmtCollSpouseOrOthrHand { get; set; }
                            #endregion TCSAmtCollSpouseOrOthrHand
                            #region PANOfSpouseOrOthrPrsn
                            /// <summary>
                            /// This drops "PANOfSpouseOrOthrPrsn" from the inner object when it is
                            /// null or "". It is the same test as the row-level property of the
                            /// same name.
                            /// </summary>
                            public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                            {
                                if (!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
                                    return true;
                                else
                                    return false;
                            }
                            [JsonProperty("PANOfSpouseOrOthrPrsn")]
                            public string PANOfSpouseOrOthrPrsn { get; set; }
                            #endregion PANOfSpouseOrOthrPrsn
                        }

                        #endregion TCSAmtCollOthrHandsJson

                        #region TCSAmtCollOthrHandsJson
                        /// <summary>
                        /// TCSAmtCollOthrHands is written as null when unset under default
                        /// serializer settings.
                        /// </summary>
                        [JsonProperty("TCSAmtCollOthrHands")]
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        #endregion TCSAmtCollOthrHandsJson
                    }

                    #endregion TCSClaimedThisYearDtlsJson

                    #region TCSClaimedThisYearDtlsJson
                    /// <summary>
                    /// TCSClaimedThisYearDtls has no Ignore setting, so null is serialized as a
                    /// JSON null.
                    /// </summary>
                    [JsonProperty("TCSClaimedThisYearDtls")]
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    #endregion TCSClaimedThisYearDtlsJson
                    #region AmtCarriedFwd
                    /// <summary>
                    /// AmtCarriedFwd is always written for each TCS row.
                    /// </summary>
                    [JsonProperty("AmtCarriedFwd")]
                    public long AmtCarriedFwd { get; set; }
                    #endregion AmtCarriedFwd
                }

                #endregion TCSJson

                #region TCSJson
                /// <summary>
                /// The TCS list is omitted while null. Each row decides its conditional keys on its
                /// own.
                /// </summary>
                [JsonProperty("TCS", NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS
                {
                    get; set;
                }
                #endregion TCSJson
                #region TotalSchTCS
                /// <summary>
                /// TotalSchTCS is stored, not derived from the TCS rows.
                /// </summary>
                [JsonProperty("TotalSchTCS")]
                public long TotalSchTCS { get; set; }
                #endregion TotalSchTCS
            }

            #endregion ScheduleTCSJson

            #region VerificationJSon

            public partial class VerificationJSon
            {
                #region DeclarationJSon

                public partial class DeclarationJSon
                {
                    #region AssesseeVerName
                    /// <summary>
                    /// DeclarationJSon holds three strings that are always written, as nulls when
                    /// unset.
                    /// </summary>
                    [JsonProperty("AssesseeVerName")]
                    public string AssesseeVerName { get; set; }
                    #endregion AssesseeVerName
                    #region FatherName
                    [JsonProperty("FatherName")]
                    public string FatherName { get; set; }
                    #endregion FatherName
                    #region AssesseeVerPAN
                    [JsonProperty("AssesseeVerPAN")]
                    public string AssesseeVerPAN { get; set; }
                    #endregion AssesseeVerPAN
                }

                #endregion DeclarationJSon

                #region DeclarationJSon
                /// <summary>
                /// Declaration has no Ignore setting, so a null value appears as "Declaration":
                /// null.
                /// </summary>
                [JsonProperty("Declaration")]
                public DeclarationJSon Declaration { get; set; }
                #endregion DeclarationJSon
                #region Capacity
                /// <summary>
                /// Capacity is free text with no enforced set of values.
                /// </summary>
                [JsonProperty("Capacity")]
                public string Capacity { get; set; }
                #endregion Capacity
                #region Date
                /// <summary>
                /// Date is an unparsed string; its format is whatever the caller puts in.
                /// </summary>
                [JsonProperty("Date")]
                public string Date { get; set; }
                #endregion Date
                #region Place
                /// <summary>
                /// Place is written as given, or as null.
                /// </summary>
                [JsonProperty("Place")]
                public string Place { get; set; }
                #endregion Place
            }
            #endregion VerificationJSon
            
            #region ScheduleESOPJson

            public partial class ScheduleESOPJson
            {
                #region ScheduleESOP2122_TypeJson

                public partial class ScheduleESOP2122_TypeJson
                {
                    #region AssessmentYear
                    /// <summary>
                    /// ScheduleESOP2122_TypeJson is one year's deferral block: a year label, an
                    /// amount brought forward, event details and three stored totals.
                    /// </summary>
                    [JsonProperty("AssessmentYear")]
                    public string AssessmentYear { get; set; }
                    #endregion AssessmentYear
                    #region TaxDeferredBFEarlierAY
                    /// <summary>
                    /// TaxDeferredBFEarlierAY is a long that is always serialized.
                    /// </summary>
                    [JsonProperty("TaxDeferredBFEarlierAY")]
                    public long TaxDeferredBFEarlierAY { get; set; }
                    #endregion TaxDeferredBFEarlierAY
                    #region ScheduleESOPEventDtlsJson

                    public partial class ScheduleESOPEventDtlsJson
                    {
                        #region ScheduleESOPEventDtlsTypeJson

                        public partial class ScheduleESOPEventDtlsTypeJson
                        {
                            #region Date
                            /// <summary>
                            /// ScheduleESOPEventDtlsTypeJson is one event row: a date string, never
                            /// parsed, and a long amount.
                            /// </summary>
                            [JsonProperty("Date")]
                            public string Date { get; set; }
                            #endregion Date
                            #region TaxAttributedAmt
                            [JsonProperty("TaxAttributedAmt")]
                            public long TaxAttributedAmt { get; set; }
                            #endregion TaxAttributedAmt
                        }

                        #endregion ScheduleESOPEventDtlsTypeJson

                        #region SecurityType
                        /// <summary>
                        /// SecurityType, CeasedEmployee and DateOfCeasing are free strings that are
                        /// always written.
                        /// </summary>
                        [JsonProperty("SecurityType")]
                        public string SecurityType { get; set; }
                        #endregion SecurityType
                        #region ScheduleESOPEventDtlsType
                        /// <summary>
                        /// This list has no NullValueHandling setting, so a null list is written as
                        /// "ScheduleESOPEventDtlsType": null rather than omitted.
                        /// </summary>
                        [JsonProperty("ScheduleESOPEventDtlsType")]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType
                        {
                            get; set;
                        }
                        #endregion ScheduleESOPEventDtlsTypeJson
                        #region CeasedEmployee
                        /// <summary>
                        /// CeasedEmployee is text rather than bool, so any value the caller gives
                        /// is written through unchanged.
                        /// </summary>
                        [JsonProperty("CeasedEmployee")]
                        public string CeasedEmployee { get; set; }
                        #endregion CeasedEmployee
                        #region DateOfCeasing
                        /// <summary>
                        /// DateOfCeasing is a string that is always written, even when
                        /// CeasedEmployee holds a value that would make it irrelevant.
                        /// </summary>
                        [JsonProperty("DateOfCeasing")]
                        public string DateOfCeasing { get; set; }
                        #endregion DateOfCeasing
                    }

                    #endregion ScheduleESOPEventDtlsJson

                    #region ScheduleESOPEventDtlsJson
                    /// <summary>
                    /// ScheduleESOPEventDtls is written as null when unset.
                    /// </summary>
                    [JsonProperty("ScheduleESOPEventDtls")]
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    #endregion ScheduleESOPEventDtlsJson
                    #region TotalTaxAttributedAmt21
                    /// <summary>
                    /// This total key ends in "21", while the matching key in
                    /// ScheduleESOP2223_TypeJson ends in "22". That key name is the only difference
                    /// in the serialized shape of the two blocks.
                    /// </summary>
                    [JsonProperty("TotalTaxAttributedAmt21")]
                    public long TotalTaxAttributedAmt21 { get; set; }
                    #endregion TotalTaxAttributedAmt21
                    #region TaxPayableCurrentAY
                    /// <summary>
                    /// TaxPayableCurrentAY and BalanceTaxCF are stored longs. Nothing here
                    /// subtracts one amount from another to produce the balance.
                    /// </summary>
                    [JsonProperty("TaxPayableCurrentAY")]
                    public long TaxPayableCurrentAY { get; set; }
                    #endregion TaxPayableCurrentAY
                    #region BalanceTaxCF
                    [JsonProperty("BalanceTaxCF")]
                    public long BalanceTaxCF { get; set; }
                    #endregion BalanceTaxCF
                }

                #endregion ScheduleESOP2122_TypeJson

                #region ScheduleESOP2122_TypeJson
                /// <summary>
                /// ScheduleESOP2122_Type is written as null when unset under default serializer
                /// settings.
                /// </summary>
                [JsonProperty("ScheduleESOP2122_Type")]
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type
                {
                    get; set;
                }
                #endregion ScheduleESOP2122_TypeJson
                #region ScheduleESOP2223_TypeJson

                public partial class ScheduleESOP2223_TypeJson
                {
                    #region AssessmentYear
                    /// <summary>
                    /// ScheduleESOP2223_TypeJson repeats the 2122 layout with its own nested types.
                    /// An event object built for one block is a different C# type and cannot be
                    /// assigned to the other.
                    /// </summary>
                    [JsonProperty("AssessmentYear")]
                    public string AssessmentYear { get; set; }
                    #endregion AssessmentYear
                    #region TaxDeferredBFEarlierAY
                    [JsonProperty("TaxDeferredBFEarlierAY")]
                    public long TaxDeferredBFEarlierAY { get; set; }
                    #endregion TaxDeferredBFEarlierAY
                    #region ScheduleESOPEventDtlsJson

                    public partial class ScheduleESOPEventDtlsJson
                    {
                        #region ScheduleESOPEventDtlsTypeJson

                        public partial class ScheduleESOPEventDtlsTypeJson
                        {
                            #region Date
                            /// <summary>
                            /// This event row has the same shape as the 2122 row: a text date and a
                            /// long amount.
                            /// </summary>
                            [JsonProperty("Date")]
                            public string Date { get; set; }
                            #endregion Date
                            #region TaxAttributedAmt
                            [JsonProperty("TaxAttributedAmt")]
                            public long TaxAttributedAmt { get; set; }
                            #endregion TaxAttributedAmt
                        }

                        #endregion ScheduleESOPEventDtlsTypeJson

                        #region SecurityType
                        [JsonProperty("SecurityType")]
                        public string SecurityType { get; set; }
                        #endregion SecurityType
                        #region ScheduleESOPEventDtlsType
                        /// <summary>
                        /// This event list is written as null when unset, as in the 2122 block.
                        /// </summary>
                        [JsonProperty("ScheduleESOPEventDtlsType")]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType
                        {
                            get; set;
                        }
                        #endregion ScheduleESOPEventDtlsTypeJson
                        #region CeasedEmployee
                        [JsonProperty("CeasedEmployee")]
                        public string CeasedEmployee { get; set; }
                        #endregion CeasedEmployee
                        #region DateOfCeasing
                        [JsonProperty("DateOfCeasing")]
                        public string DateOfCeasing { get; set; }
                        #endregion DateOfCeasing
                    }

                    #endregion ScheduleESOPEventDtlsJson

                    #region ScheduleESOPEventDtlsJson
                    [JsonProperty("ScheduleESOPEventDtls")]
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    #endregion ScheduleESOPEventDtlsJson
                    #region TotalTaxAttributedAmt22
                    /// <summary>
                    /// The "22" suffix gives this total its own JSON key, distinct from
                    /// TotalTaxAttributedAmt21.
                    /// </summary>
                    [JsonProperty("TotalTaxAttributedAmt22")]
                    public long TotalTaxAttributedAmt22 { get; set; }
                    #endregion TotalTaxAttributedAmt22
                    #region TaxPayableCurrentAY
                    /// <summary>
                    /// These per-year amounts are stored independently of each other.
                    /// </summary>
                    [JsonProperty("TaxPayableCurrentAY")]
                    public long TaxPayableCurrentAY { get; set; }
                    #endregion TaxPayableCurrentAY
                    #region BalanceTaxCF
                    [JsonProperty("BalanceTaxCF")]
                    public long BalanceTaxCF { get; set; }
                    #endregion BalanceTaxCF
                }

                #endregion ScheduleESOP2223_TypeJson

                #region ScheduleESOP2223_TypeJson
                /// <summary>
                /// ScheduleESOP2223_Type is written as null when unset.
                /// </summary>
                [JsonProperty("ScheduleESOP2223_Type")]
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type
                {
                    get; set;
                }
                #endregion ScheduleESOP2223_TypeJson
                #region ScheduleESOP2324_TypeJson

                public partial class ScheduleESOP2324_TypeJson
                {
                    #region AssessmentYear
                    /// <summary>
                    /// ScheduleESOP2324_TypeJson keeps only a year label and a balance, with no
                    /// event details or totals.
                    /// </summary>
                    [JsonProperty("AssessmentYear")]
                    public string AssessmentYear { get; set; }
                    #endregion AssessmentYear
                    #region BalanceTaxCF
                    [JsonProperty("BalanceTaxCF")]
                    public long BalanceTaxCF { get; set; }
                    #endregion BalanceTaxCF
                }

                #endregion ScheduleESOP2324_TypeJson

                #region ScheduleESOP2324_TypeJson
                /// <summary>
                /// ScheduleESOP2324_Type is written as null when unset.
                /// </summary>
                [JsonProperty("ScheduleESOP2324_Type")]
                public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type
                {
                    get; set;
                }
                #endregion ScheduleESOP2324_TypeJson
                #region TotalTaxAttributedAmt
                /// <summary>
                /// TotalTaxAttributedAmt is stored on ScheduleESOPJson itself and is not summed
                /// from the per-year totals.
                /// </summary>
                [JsonProperty("TotalTaxAttributedAmt")]
                public long TotalTaxAttributedAmt { get; set; }
                #endregion TotalTaxAttributedAmt
            }

            #endregion ScheduleESOPJson

            #region AddressDetail80GJson

            public partial class AddressDetail80GJson
            {
                #region AddrDetail
                /// <summary>
                /// AddressDetail80GJson is a flat address record: three strings and a numeric
                /// PinCode.
                /// </summary>
                [JsonProperty("AddrDetail")]
                public string AddrDetail { get; set; }
                #endregion AddrDetail
                #region CityOrTownOrDistrict
                [JsonProperty("CityOrTownOrDistrict")]
                public string CityOrTownOrDistrict { get; set; }
                #endregion CityOrTownOrDistrict
                #region StateCode
                [JsonProperty("StateCode")]
                public string StateCode { get; set; }
                #endregion StateCode
                #region PinCode
                /// <summary>
                /// PinCode is a long, so any long is accepted and no digit count is checked.
                /// </summary>
                [JsonProperty("PinCode")]
                public long PinCode { get; set; }
                #endregion PinCode
            }

            #endregion AddressDetail80GJson

            #region OthersIncJson

            public partial class OthersIncJson
            {
                #region OthersIncDtlsJson

                public partial class OthersIncDtlsJson
                {
                    #region OthNatOfInc
                    /// <summary>
                    /// OthersIncDtlsJson is a nature/amount pair. Both values are always written.
                    /// </summary>
                    [JsonProperty("OthNatOfInc")]
                    public string OthNatOfInc { get; set; }
                    #endregion OthNatOfInc
                    #region OthAmount
                    [JsonProperty("OthAmount")]
                    public long OthAmount { get; set; }
                    #endregion OthAmount
                }

                #endregion OthersIncDtlsJson

                #region OthersIncDtlsJson
                /// <summary>
                /// OthersIncDtls has no Ignore setting, so a null list is written as
                /// "OthersIncDtls": null.
                /// </summary>
                [JsonProperty("OthersIncDtls")]
                public List<OthersIncDtlsJson> OthersIncDtls
                {
                    get; set;
                }
                #endregion OthersIncDtlsJson
            }

            #endregion OthersIncJson

            #region OthersIncDtlsExemptJson

            public partial class OthersIncDtlsExemptJson
            {
                #region OthersIncDtlsEIJson

                public partial class OthersIncDtlsEIJson
                {
                    #region NatureDesc
                    /// <summary>
                    /// OthersIncDtlsEIJson adds NatureDesc to the nature/amount pair and makes
                    /// OthNatOfInc conditional, unlike the plain OthersIncDtlsJson row.
                    /// </summary>
                    [JsonProperty("NatureDesc")]
                    public string NatureDesc { get; set; }
                    #endregion NatureDesc
                    #region OthNatOfInc
                    /// <summary>
                    /// OthNatOfInc is dropped when null or "". NatureDesc is always written.
                    /// </summary>
                    public bool ShouldSerializeOthNatOfInc()
                    {
                        if (string.IsNullOrEmpty(OthNatOfInc))
                            return false;
                        else
                            return true;
                    }
                    [JsonProperty("OthNatOfInc")]
                    public string OthNatOfInc { get; set; }
                    #endregion OthNatOfInc
                    #region OthAmount
                    [JsonProperty("OthAmount")]
                    public long OthAmount { get; set; }
                    #endregion OthAmount
                }

                #endregion OthersIncDtlsEIJson

                #region OthersIncDtlsEIJson
                /// <summary>
                /// This list uses the same "OthersIncDtls" key as OthersIncJson but holds
                /// OthersIncDtlsEIJson rows. The key is shared, while the row shape differs.
                /// </summary>
                [JsonProperty("OthersIncDtls")]
                public List<OthersIncDtlsEIJson> OthersIncDtls
                {
                    get; set;
                }
                #endregion OthersIncDtlsEIJson
            }

            #endregion OthersIncDtlsExemptJson

            #region UnutilizedCgJson

            public partial class UnutilizedCgJson
            {
                #region UnutilizedCgPrvYrDtlsJson

                public partial class UnutilizedCgPrvYrDtlsJson
                {
                    #region PrvYrInWhichAsstTrnsfrd
                    /// <summary>
                    /// UnutilizedCgPrvYrDtlsJson keeps the year and section fields as strings and
                    /// the two amounts as longs.
                    /// </summary>
                    [JsonProperty("PrvYrInWhichAsstTrnsfrd")]
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    #endregion PrvYrInWhichAsstTrnsfrd
                    #region SectionClmd
                    [JsonProperty("SectionClmd")]
                    public string SectionClmd { get; set; }
                    #endregion SectionClmd
                    #region YrInWhichAssetAcq
                    [JsonProperty("YrInWhichAssetAcq")]
                    public string YrInWhichAssetAcq { get; set; }
                    #endregion YrInWhichAssetAcq
                    #region AmtUtilized
                    /// <summary>
                    /// AmtUtilized and AmtUnutilized are stored separately; no relation between
                    /// them is computed here.
                    /// </summary>
                    [JsonProperty("AmtUtilized")]
                    public long AmtUtilized { get; set; }
                    #endregion AmtUtilized
                    #region AmtUnutilized
                    [JsonProperty("AmtUnutilized")]
                    public long AmtUnutilized { get; set; }
                    #endregion AmtUnutilized
                }

                #endregion UnutilizedCgPrvYrDtlsJson

                #region UnutilizedCgPrvYrDtlsJson
                /// <summary>
                /// The UnutilizedCgPrvYrDtls list is omitted when null and written as [] when
                /// empty.
                /// </summary>
                [JsonProperty("UnutilizedCgPrvYrDtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls
                {
                    get; set;
                }
                #endregion UnutilizedCgPrvYrDtlsJson
            }

            #endregion UnutilizedCgJson

            #region TrnsfImmblPrprtyJson

            public partial class TrnsfImmblPrprtyJson
            {
                #region TrnsfImmblPrprtyDtlsJson

                public partial class TrnsfImmblPrprtyDtlsJson
                {
                    #region NameOfBuyer
                    /// <summary>
                    /// TrnsfImmblPrprtyDtlsJson is one buyer row. Two of its identifier keys are
                    /// conditional, and CountryCode starts with a default value.
                    /// </summary>
                    [JsonProperty("NameOfBuyer")]
                    public string NameOfBuyer { get; set; }
                    #endregion NameOfBuyer
                    #region PANofBuyer
                    /// <summary>
                    /// "PANofBuyer" appears only when it is non-null and non-empty.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else return false;
                    }
                    [JsonProperty("PANofBuyer")]
                    public string PANofBuyer { get; set; }
                    #endregion PANofBuyer
                    #region AaadhaarOfBuyer
                    /// <summary>
                    /// "AaadhaarOfBuyer" is spelled as shown, and the key must match that spelling.
                    /// It is dropped when null or "".
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    [JsonProperty("AaadhaarOfBuyer")]
                    public string AaadhaarOfBuyer { get; set; }
                    #endregion AaadhaarOfBuyer
                    #region PercentageShare
                    /// <summary>
                    /// PercentageShare is a float, so a value such as 33.33 is held in single
                    /// precision, with about seven significant digits.
                    /// </summary>
                    [JsonProperty("PercentageShare")]
                    public float PercentageShare { get; set; }
                    #endregion PercentageShare
                    #region Amount
                    /// <summary>
                    /// Amount is always written as a long.
                    /// </summary>
                    [JsonProperty("Amount")]
                    public long Amount { get; set; }
                    #endregion Amount
                    #region AddressOfProperty
                    [JsonProperty("AddressOfProperty")]
                    public string AddressOfProperty { get; set; }
                    #endregion AddressOfProperty
                    #region StateCode
                    [JsonProperty("StateCode")]
                    public string StateCode { get; set; }
                    #endregion StateCode
                    #region PinCode
                    /// <summary>
                    /// PinCode is numeric, just as in AddressDetail80GJson.
                    /// </summary>
                    [JsonProperty("PinCode")]
                    public long PinCode { get; set; }
                    #endregion PinCode
                    #region CountryCode
                    /// <summary>
                    /// The initializer runs when the object is constructed, so a new row writes
                    /// "91" unless changed. During deserialization an absent key keeps "91", while
                    /// an explicit JSON null replaces it with null.
                    /// </summary>
                    [JsonProperty("CountryCode")]
                    public string CountryCode { get; set; } = "91";
                    #endregion CountryCode
                }

                #endregion TrnsfImmblPrprtyDtlsJson

                #region TrnsfImmblPrprtyDtlsJson
                /// <summary>
                /// The TrnsfImmblPrprtyDtls list is omitted while null.
                /// </summary>
                [JsonProperty("TrnsfImmblPrprtyDtls", NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls
                {
                    get; set;
                }
                #endregion TrnsfImmblPrprtyDtlsJson
            }

            #endregion TrnsfImmblPrprtyJson

            #region NRICgDTAAJson

            public partial class NRICgDTAAJson
            {
                #region NRIDTAADtlsJson

                public partial class NRIDTAADtlsJson
                {
                    #region DTAAamt
                    /// <summary>
                    /// NRIDTAADtlsJson holds one treaty row. Rates are floats, and the names,
                    /// codes, article and flags are strings.
                    /// </summary>
                    [JsonProperty("DTAAamt")]
                    public long DTAAamt { get; set; }
                    #endregion DTAAamt
                    #region ItemNoincl
                    [JsonProperty("ItemNoincl")]
                    public string ItemNoincl { get; set; }
                    #endregion ItemNoincl
                    #region CountryName
                    [JsonProperty("CountryName")]
                    public string CountryName { get; set; }
                    #endregion CountryName
                    #region CountryCodeExcludingIndia
                    [JsonProperty("CountryCodeExcludingIndia")]
                    public string CountryCodeExcludingIndia { get; set; }
                    #endregion CountryCodeExcludingIndia
                    #region DTAAarticle
                    [JsonProperty("DTAAarticle")]
                    public string DTAAarticle { get; set; }
                    #endregion DTAAarticle
                    #region RateAsPerTreaty
                    /// <summary>
                    /// RateAsPerTreaty, RateAsPerITAct and ApplicableRate are separate floats.
                    /// Nothing here picks ApplicableRate from the other two.
                    /// </summary>
                    [JsonProperty("RateAsPerTreaty")]
                    public float RateAsPerTreaty { get; set; }
                    #endregion RateAsPerTreaty
                    #region TaxRescertifiedFlag
                    /// <summary>
                    /// TaxRescertifiedFlag is free text with no enforced values.
                    /// </summary>
                    [JsonProperty("TaxRescertifiedFlag")]
                    public string TaxRescertifiedFlag { get; set; }
                    #endregion TaxRescertifiedFlag
                    #region SecITAct
                    [JsonProperty("SecITAct")]
                    public string SecITAct { get; set; }
                    #endregion SecITAct
                    #region RateAsPerITAct
                    [JsonProperty("RateAsPerITAct")]
                    public float RateAsPerITAct { get; set; }
                    #endregion RateAsPerITAct
                    #region ApplicableRate
                    /// <summary>
                    /// ApplicableRate is stored as given and is written even when it is 0.
                    /// </summary>
                    [JsonProperty("ApplicableRate")]
                    public float ApplicableRate { get; set; }
                    #endregion ApplicableRate
                }

                #endregion NRIDTAADtlsJson

                #region NRIDTAADtlsJson
                /// <summary>
                /// NRIDTAADtls has no Ignore setting, so a null list is written as null.
                /// </summary>
                [JsonProperty("NRIDTAADtls")]
                public List<NRIDTAADtlsJson> NRIDTAADtls
                {
                    get; set;
                }
                #endregion NRIDTAADtlsJson
            }

            #endregion NRICgDTAAJson

            #region EquityOrUnitSec94TypeMFonSTTJson

            public partial class EquityOrUnitSec94TypeMFonSTTJson
            {
                #region FullConsideration
                /// <summary>
                /// EquityOrUnitSec94TypeMFonSTTJson records a consideration, an optional deduction
                /// block and three stored results.
                /// </summary>
                [JsonProperty("FullConsideration")]
                public long FullConsideration { get; set; }
                #endregion FullConsideration
                #region DeductSec48Json
                /// <summary>
                /// DeductSec48Json is declared as a sibling type within ITRJSon, so the simple name
                /// resolves here. A null value drops the key from the output.
                /// </summary>
                [JsonProperty("DeductSec48", NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                #endregion DeductSec48Json
                #region BalanceCG
                /// <summary>
                /// BalanceCG is a stored long; nothing here derives it from FullConsideration and
                /// DeductSec48.
                /// </summary>
                [JsonProperty("BalanceCG")]
                public long BalanceCG { get; set; }
                #endregion BalanceCG
                #region LossSec94of7Or94of8
                /// <summary>
                /// LossSec94of7Or94of8 and CapgainonAssets are also independent stored amounts.
                /// </summary>
                [JsonProperty("LossSec94of7Or94of8")]
                public long LossSec94of7Or94of8 { get; set; }
                #endregion LossSec94of7Or94of8
                #region CapgainonAssets
                [JsonProperty("CapgainonAssets")]
                public long CapgainonAssets { get; set; }
                #endregion CapgainonAssets
            }

            #endregion EquityOrUnitSec94TypeMFonSTTJson

            #region DeductSec48Json

            public partial class DeductSec48Json
            {
                #region AquisitCost
                /// <summary>
                /// DeductSec48Json lists three cost components and a stored TotalDedn, all longs
                /// that are always written.
                /// </summary>
                [JsonProperty("AquisitCost")]
                public long AquisitCost { get; set; }
                #endregion AquisitCost
                #region ImproveCost
                [JsonProperty("ImproveCost")]
                public long ImproveCost { get; set; }
                #endregion ImproveCost
                #region ExpOnTrans
                [JsonProperty("ExpOnTrans")]
                public long ExpOnTrans { get; set; }
                #endregion ExpOnTrans
                #region TotalDedn
                /// <summary>
                /// TotalDedn is not summed from the three costs. With 100, 50 and 10 it stays 0
                /// until 160 is assigned.
                /// </summary>
                [JsonProperty("TotalDedn")]
                public long TotalDedn { get; set; }
                #endregion TotalDedn
            }

            #endregion DeductSec48Json
            
            #region Sch80DeductAmtDtlsJson

            public partial class Sch80DeductAmtDtlsJson
            {
                #region DeductAmountSec80
                /// <summary>
                /// Sch80DeductAmtDtlsJson wraps a single long, so this value is nested one level
                /// inside its own JSON object.
                /// </summary>
                [JsonProperty("DeductAmountSec80")]
                public long DeductAmountSec80 { get; set; }
                #endregion DeductAmountSec80
            }

            #endregion Sch80DeductAmtDtlsJson

            #region DaterangeJSon

            public partial class DaterangeJSon
            {
                #region Upto15Of6
                /// <summary>
                /// DaterangeJSon holds five period buckets as longs. Its second key is "Upto15Of9",
                /// while DateRangeTypeOSJson uses "Up16Of6To15Of9", so the two types do not read
                /// each other's JSON fully.
                /// </summary>
                [JsonProperty("Upto15Of6")]
                public long Upto15Of6 { get; set; }
                #endregion Upto15Of6
                #region Upto15Of9
                [JsonProperty("Upto15Of9")]
                public long Upto15Of9 { get; set; }
                #endregion Upto15Of9
                #region Up16Of9To15Of12
                [JsonProperty("Up16Of9To15Of12")]
                public long Up16Of9To15Of12 { get; set; }
                #endregion Up16Of9To15Of12
                #region Up16Of12To15Of3
                [JsonProperty("Up16Of12To15Of3")]
                public long Up16Of12To15Of3 { get; set; }
                #endregion Up16Of12To15Of3
                #region Up16Of3To31Of3
                [JsonProperty("Up16Of3To31Of3")]
                public long Up16Of3To31Of3 { get; set; }
                #endregion Up16Of3To31Of3
            }

            #endregion DaterangeJSon

            #region DateRangeTypeOSJson

            public partial class DateRangeTypeOSJson
            {
                #region Upto15Of6
                /// <summary>
                /// DateRangeTypeOSJson has the same five-bucket shape and shares four of its keys
                /// with DaterangeJSon.
                /// </summary>
                [JsonProperty("Upto15Of6")]
                public long Upto15Of6 { get; set; }
                #endregion Upto15Of6
                #region Up16Of6To15Of9
                /// <summary>
                /// This is the one key that differs from DaterangeJSon. A JSON object carrying
                /// "Upto15Of9" leaves this property at 0 when read into this type.
                /// </summary>
                [JsonProperty("Up16Of6To15Of9")]
                public long Up16Of6To15Of9 { get; set; }
                #endregion Up16Of6To15Of9
                #region Up16Of9To15Of12
                [JsonProperty("Up16Of9To15Of12")]
                public long Up16Of9To15Of12 { get; set; }
                #endregion Up16Of9To15Of12
                #region Up16Of12To15Of3
                [JsonProperty("Up16Of12To15Of3")]
                public long Up16Of12To15Of3 { get; set; }
                #endregion Up16Of12To15Of3
                #region Up16Of3To31Of3
                [JsonProperty("Up16Of3To31Of3")]
                public long Up16Of3To31Of3 { get; set; }
                #endregion Up16Of3To31Of3
            }

            #endregion DateRangeTypeOSJson

            #region ExciseCustomsVATJson

            public partial class ExciseCustomsVATJson
            {
                #region UnionExciseDuty
                /// <summary>
                /// ExciseCustomsVATJson wraps a single long that is always written, even when it is
                /// 0.
                /// </summary>
                [JsonProperty("UnionExciseDuty")]
                public long UnionExciseDuty { get; set; }
                #endregion UnionExciseDuty
            }

            #endregion ExciseCustomsVATJson
        }

        #endregion ITRJSon
    }

    #endregion Root Object
}
