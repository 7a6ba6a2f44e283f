/*
 * Holds the Json.NET data shapes for the Part B income computation, the tax liability, the tax
 * payment, TDS and TCS schedules, and the refund bank details, as get/set classes nested inside
 * ITR7_26MainJson.ITR7Json. None of these classes computes or checks an amount: totals such as
 * TotalTI, TotalCapGains or TotalTaxesPaid hold whatever the caller stores, so whoever fills a
 * part must add up its children first. Output is trimmed in two ways. Json.NET calls public
 * ShouldSerializeX methods by name to drop zero numbers or null and empty strings, and
 * NullValueHandling.Ignore attributes drop null members. Neither affects reading: a key missing on
 * input leaves a number at 0 and a string, list or object at null.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_26MainJson
    {
        public partial class ITR7Json
        {

            public partial class PartB_TIJson
            {
                /// <summary>
                /// This and the other plain longs in PartB_TIJson have no ShouldSerialize method.
                /// The class therefore never asks Json.NET to drop them, and whether a 0 is written
                /// depends only on the serializer's own default-value settings.
                /// </summary>
                public long AggregateIncomeUs1112 { get; set; }
                public long AmtForCharitableUs111 { get; set; }
                /// <summary>
                /// Optional number. The unset default 0 is treated as absent, so the key appears
                /// only when a non-zero value such as 1500 is stored.
                /// </summary>
                public long AmtForCharitableUs111Number { get; set; }
                /// <summary>
                /// Json.NET finds this method by the exact name ShouldSerialize plus the property
                /// name. Renaming the property or the method alone silently stops the suppression,
                /// and the key is written again even at 0.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Number() { if (AmtForCharitableUs111Number != 0) return true; else return false; }
                /// <summary>
                /// Kept as text and never parsed. No date format is checked, so any non-empty
                /// value, even one made only of spaces, is written exactly as given.
                /// </summary>
                public string AmtForCharitableUs111Date { get; set; }
                /// <summary>
                /// String.IsNullOrEmpty treats null and "" alike, so either one leaves the key out.
                /// A value holding only spaces is still written.
                /// </summary>
                public bool ShouldSerializeAmtForCharitableUs111Date() { if (String.IsNullOrEmpty(AmtForCharitableUs111Date)) return false; else return true; }
                public long IncToBeApplied { get; set; }
                /// <summary>
                /// The class does not create its nested objects. A null TIDeductions or TIAdditions
                /// is passed to the serializer's null handling rather than written as an empty
                /// object.
                /// </summary>
                public TIDeductionsJson TIDeductions { get; set; }
                public TIAdditionsJson TIAdditions { get; set; }
                public long IncChargeableUs11_4 { get; set; }
                public long TotalTI { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// ProfBusGainJson, CapGainJson and IncFromOSJson resolve here to the types nested
                /// in PartB_TIJson. PartB_TI2Json and PartB_TI3Json declare separate types with the
                /// same names, so values can only move between these parts by copying fields.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }
                public long TotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long DonationsUs115BBC { get; set; }
                public long IncChargUs115BBIIncld13 { get; set; }
                public long AggIncothSpecInc115BBI { get; set; }

                #region -   ITR7JsonClasses  -
                public class VoluntaryContributionsJson
                {
                    public long TotIncFromVC { get; set; }
                    public long CorpusDonationUS80G { get; set; }
                    public long CorpusOtherThan80G { get; set; }
                }

                /// <summary>
                /// The two date strings here are dropped when null or empty. The flag strings
                /// beside them have no such method, so a null flag goes to the serializer's null
                /// handling.
                /// </summary>
                public class TIDeductionsJson
                {
                    public long AmtAppliedtForCharitablePurpose { get; set; }
                    public long AmtAppForCharitablePurposeRepayment { get; set; }
                    public long AmtAppliedSpecifiedMode { get; set; }
                    public long AmtDeemedForCharitable { get; set; }
                    /// <summary>
                    /// Free text. No set of allowed values is enforced here, and the same holds for
                    /// IsForm10Furnished.
                    /// </summary>
                    public string ExercisedBfDueDateFlag { get; set; }
                    public string DateOfFurnishing { get; set; }
                    /// <summary>
                    /// Example: DateOfFurnishing = "" leaves the key out of the output, while any
                    /// non-empty text is written unchanged.
                    /// </summary>
                    public bool ShouldSerializeDateOfFurnishing() { if (String.IsNullOrEmpty(DateOfFurnishing)) return false; else return true; }
                    public long AmtAccumulatedForCharitable { get; set; }
                    public long AmtFulfilledUs11_2 { get; set; }
                    public string IsForm10Furnished { get; set; }
                    public string DateOfFurnishingForm10 { get; set; }
                    /// <summary>
                    /// Uses the same null-or-empty rule as DateOfFurnishing, but each date is
                    /// tested on its own, so one can be written while the other is left out.
                    /// </summary>
                    public bool ShouldSerializeDateOfFurnishingForm10() { if (String.IsNullOrEmpty(DateOfFurnishingForm10)) return false; else return true; }
                    /// <summary>
                    /// Nothing here adds up the amounts above. With AmtAppliedSpecifiedMode = 400
                    /// and every other amount at 0, TotalDeductions stays 0 until the caller sets
                    /// it to 400.
                    /// </summary>
                    public long TotalDeductions { get; set; }
                }

                public class TIAdditionsJson
                {
                    public long IncChargeableUs115BBI { get; set; }

                    /// <summary>
                    /// A nested object with a single amount. When it is null, no empty object is
                    /// built in its place.
                    /// </summary>
                    public ExemptionUs11_13DtlJson ExemptionUs11_13Dtl { get; set; }

                    public long IncChargeableUs12_2 { get; set; }
                    public long AmtDsllwblUs111RWS40AIA { get; set; }
                    public long AmtDsllwblUs111RWS40A3 { get; set; }
                    public long IncExp3BUS80G { get; set; }
                    public long IncExp1BUS80G { get; set; }
                    public long AnyOthrIncome { get; set; }
                    /// <summary>
                    /// Stored as set. Changing IncExp3BUS80G or any other addition does not change
                    /// TotalAdditions.
                    /// </summary>
                    public long TotalAdditions { get; set; }

                    #region -   ITR7JsonClasses  -
                    /// <summary>
                    /// Declared inside TIAdditionsJson, so outside code must reach it as
                    /// PartB_TIJson.TIAdditionsJson.ExemptionUs11_13DtlJson.
                    /// </summary>
                    public class ExemptionUs11_13DtlJson
                    {
                        public long AnonymousDonationVC { get; set; }
                    }

                    #endregion

                }
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }
                public class CapGainJson
                {

                    /// <summary>
                    /// Here ShortTermJson and LongTermJson are nested inside CapGainJson, so their
                    /// full names go through PartB_TIJson.CapGainJson. PartB_TI2Json and
                    /// PartB_TI3Json instead declare them as siblings of CapGainJson.
                    /// </summary>
                    public ShortTermJson ShortTerm { get; set; }

                    public LongTermJson LongTerm { get; set; }
                    /// <summary>
                    /// ShortTermLongTermTotal, CapGains30Per115BBH and TotalCapGains are
                    /// independent fields. Filling ShortTerm or LongTerm updates none of them.
                    /// </summary>
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }

                    #region -   ITR7JsonClasses  -
                    /// <summary>
                    /// Each rate bucket is its own long. Example: ShortTerm20Per = 100 and
                    /// ShortTerm30Per = 200 still leave TotalShortTerm at 0 until the caller stores
                    /// 300.
                    /// </summary>
                    public class ShortTermJson
                    {
                        public long ShortTerm20Per { get; set; }
                        public long ShortTerm30Per { get; set; }
                        public long ShortTermAppRate { get; set; }
                        public long ShortTermSplRateDTAA { get; set; }
                        public long TotalShortTerm { get; set; }
                    }

                    /// <summary>
                    /// Same pattern as ShortTermJson. TotalLongTerm is stored as set and is not
                    /// derived from LongTerm12_5Per or LongTermSplRateDTAA.
                    /// </summary>
                    public class LongTermJson
                    {
                        public long LongTerm12_5Per { get; set; }
                        public long LongTermSplRateDTAA { get; set; }
                        public long TotalLongTerm { get; set; }
                    }
                    #endregion

                }
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }
                #endregion
            }
            /// <summary>
            /// A flat list of amounts with no ShouldSerialize methods or attributes, so every long
            /// goes to the serializer whatever its value. The two Tot fields are separate values,
            /// not sums that the class maintains.
            /// </summary>
            public class PartB_TI2Json
            {
                /// <summary>
                /// Setting ExemptionUs1021 to 500 and ExemptionUs10_23A to 300 leaves this at 0.
                /// Nothing here adds the lines below it.
                /// </summary>
                public long TotExemptionUs10_21to29 { get; set; }
                public long ExemptionUs1021 { get; set; }
                public long ExemptionUs10_23A { get; set; }
                public long ExemptionUs10_23AAA { get; set; }
                public long ExemptionUs10_23B { get; set; }
                public long ExemptionUs10_23EC { get; set; }
                public long ExemptionUs10_23ED { get; set; }
                public long ExemptionUs10_23EE { get; set; }
                public long ExemptionUs10_29A { get; set; }
                /// <summary>
                /// Like TotExemptionUs10_21to29, this is a stored number that the exemption fields
                /// after it do not feed.
                /// </summary>
                public long TotExemptionUs10_23Cto10_47 { get; set; }
                public long ExemptionUs10_23Ciiiab { get; set; }
                public long ExemptionUs10_23Ciiiac { get; set; }
                public long ExemptionUs10_23Ciiiad { get; set; }
                public long ExemptionUs10_23Ciiiae { get; set; }
                public long ExemptionUs10_23D { get; set; }
                public long ExemptionUs10_23DA { get; set; }
                public long ExemptionUs10_23FB { get; set; }
                public long ExemptionUs10_24 { get; set; }
                public long ExemptionUs10_46 { get; set; }
                public long ExemptionUs10_46A { get; set; }
                public long ExemptionUs10_46B { get; set; }
                public long ExemptionUs10_47 { get; set; }
                public long IncomeChargeable11_3 { get; set; }
                public long ExemptionUs13_A { get; set; }
                public long ExemptionUs13_B { get; set; }
                public long VoluntaryContributions { get; set; }
                public long IncomeFromHP { get; set; }
                /// <summary>
                /// These four properties use PartB_TI2Json's own nested types, declared below.
                /// Objects built for PartB_TIJson cannot be assigned here.
                /// </summary>
                public ProfBusGainJson ProfBusGain { get; set; }
                public CapGainJson CapGain { get; set; }
                public IncFromOSJson IncFromOS { get; set; }
                public long TotIncNotPart7And11Abv { get; set; }
                public long GrossIncome { get; set; }
                public long CurrentYearLoss { get; set; }
                /// <summary>
                /// Unlike PartB_TIJson, this part names its main total GrossTotalIncome and also
                /// carries AggregateIncome. Each is set on its own.
                /// </summary>
                public long GrossTotalIncome { get; set; }
                public long IncChargeableTaxSplRates { get; set; }
                public long NetAgricultureIncomeOrOtherIncomeForRate { get; set; }
                public long AggregateIncome { get; set; }
                public long IncChrgbleMaxMarginalRates { get; set; }

                #region -   ITR7JsonClasses  -
                /// <summary>
                /// Copies the shape of the PartB_TIJson types but is a distinct type. ShortTermJson
                /// and LongTermJson sit beside CapGainJson instead of inside it, so code names them
                /// PartB_TI2Json.ShortTermJson and PartB_TI2Json.LongTermJson.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }
                /// <summary>
                /// Its ShortTerm and LongTerm properties refer to the sibling types below. Each
                /// total field is stored independently of them.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }
                public class ShortTermJson
                {
                    public long ShortTerm20Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
                public class LongTermJson
                {
                    public long LongTerm12_5Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }

                #endregion
            }
            /// <summary>
            /// Holds one computation object. All of the nested types it uses are flat siblings
            /// inside PartB_TI3Json.
            /// </summary>
            public class PartB_TI3Json
            {
                /// <summary>
                /// Null unless the caller creates it. When it is null, none of the nested
                /// computation is written.
                /// </summary>
                public ComputationIncChargeableJson ComputationIncChargeable { get; set; }

                #region -   ITR7JsonClasses  -
                /// <summary>
                /// Each amount and sub-object is independent. SumTotal and TotalInc are stored
                /// values, and changing ExpDisallowed or Additions does not change them.
                /// </summary>
                public class ComputationIncChargeableJson
                {
                    public long TotIncPrevYr { get; set; }
                    public long TotExpIncur { get; set; }
                    /// <summary>
                    /// ExpDisallowed and Additions are separate objects, each carrying its own
                    /// total field.
                    /// </summary>
                    public ExpDisallowedJson ExpDisallowed { get; set; }
                    public AdditionsJson Additions { get; set; }
                    public long IncChargSec114 { get; set; }
                    public long SumTotal { get; set; }
                    /// <summary>
                    /// IncNotForming holds its own CapGain, which is PartB_TI3Json.CapGainJson and
                    /// distinct from the CapGain types of the other parts.
                    /// </summary>
                    public IncNotFormingJson IncNotForming { get; set; }
                    public long LossCurYrToBeSetOff { get; set; }
                    public long TotalInc { get; set; }
                    public long IncIncludedChargRateSpec { get; set; }
                    public long AnonymousDonation { get; set; }
                    public long IncChargSec115BBI { get; set; }
                    public long IncChagrgSec13 { get; set; }
                }
                /// <summary>
                /// Nine separate disallowance amounts and a total. Nothing here computes the total.
                /// </summary>
                public class ExpDisallowedJson
                {
                    public long ExpCorpusStandingCredit { get; set; }
                    public long ExpLoanBorrow { get; set; }
                    public long DeprRespAsset { get; set; }
                    public long ExpFormContri { get; set; }
                    public long CapExp { get; set; }
                    public long AmtDisallSubClauseiaSec40 { get; set; }
                    public long AmtDisallSubSec3Sec40A { get; set; }
                    public long AmtDisallSubSec3ASec40A { get; set; }
                    public long AnyOthDisall { get; set; }
                    /// <summary>
                    /// Example: CapExp = 250 and ExpLoanBorrow = 150 leave this at 0 until the
                    /// caller stores 400.
                    /// </summary>
                    public long TotExpDisall { get; set; }
                }
                /// <summary>
                /// Same pattern as ExpDisallowedJson. TotAdditions is never derived from the six
                /// fields above it.
                /// </summary>
                public class AdditionsJson
                {
                    public long IncChargSec115BBI { get; set; }
                    public long IncExemptNotAvail { get; set; }
                    public long IncChargSec122 { get; set; }
                    public long IncExpl3B { get; set; }
                    public long IncExpl1B { get; set; }
                    public long AnyOthrIncome { get; set; }
                    public long TotAdditions { get; set; }
                }
                /// <summary>
                /// The three income longs and CapGain are not summed into Total here. Each one is
                /// set separately.
                /// </summary>
                public class IncNotFormingJson
                {
                    public long IncFromHP { get; set; }
                    public long ProfitGainsBP { get; set; }
                    public CapGainJson CapGain { get; set; }
                    public long IncOS { get; set; }
                    public long Total { get; set; }
                }
                /// <summary>
                /// References the sibling ShortTermJson and LongTermJson of PartB_TI3Json.
                /// TotalCapGains is stored, not computed.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }
                public class ShortTermJson
                {
                    public long ShortTerm20Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
                public class LongTermJson
                {
                    public long LongTerm12_5Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }
                #endregion
            }
            /// <summary>
            /// Groups the tax liability, the taxes paid and the refund as three nested objects,
            /// plus one flag string. Every nested object is null until the caller assigns one.
            /// </summary>
            public class PartB_TTIJson
            {
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public TaxPaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// Plain string with no ShouldSerialize method or attribute. Whatever is stored,
                /// null included, goes to the serializer unchanged.
                /// </summary>
                public string AssetOutsideIndiaFlg { get; set; }

                #region -   ITR7JsonClasses  -
                /// <summary>
                /// The tax, surcharge, cess, relief and interest figures are stored side by side.
                /// GrossTaxLiability, NetTaxLiability and AggregateTaxInterestLiability do not
                /// follow from the others here.
                /// </summary>
                public class ComputationOfTaxLiabilityJson
                {
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public long Surcharge25ofSI { get; set; }
                    public long SurchargeOnTaxPayable { get; set; }
                    public long TotalSurcharge { get; set; }
                    public long EducationCess { get; set; }
                    /// <summary>
                    /// Example: filling TaxPayableOnTI, TotalSurcharge and EducationCess leaves
                    /// this at 0 until it is set directly.
                    /// </summary>
                    public long GrossTaxLiability { get; set; }
                    public TaxReliefJson TaxRelief { get; set; }
                    public long NetTaxLiability { get; set; }
                    public IntrstPayJson IntrstPay { get; set; }
                    public long AggregateTaxInterestLiability { get; set; }

                    #region -   ITR7JsonClasses  -
                    /// <summary>
                    /// Seven independent amounts. TaxPayableOnTotInc is not computed from the rate
                    /// lines above it.
                    /// </summary>
                    public class TaxPayableOnTIJson
                    {
                        public long TaxAtNormalRates { get; set; }
                        public long TaxAtSpecialRates { get; set; }
                        public long DonationUs115BC { get; set; }
                        public long TaxIncChargUs115BBI { get; set; }
                        public long TaxAtMarginalRate { get; set; }
                        public long RebateOnAgricultureInc { get; set; }
                        public long TaxPayableOnTotInc { get; set; }
                    }
                    /// <summary>
                    /// TotTaxRelief is stored as set, not as Section90 plus Section91.
                    /// </summary>
                    public class TaxReliefJson
                    {
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    /// <summary>
                    /// The three interest amounts and the fee are separate longs, and
                    /// TotalIntrstPay is not derived from them.
                    /// </summary>
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }
                    #endregion
                }
                /// <summary>
                /// BalTaxPayable is a stored number. No code here compares it with
                /// TaxesPaid.TotalTaxesPaid or any liability figure.
                /// </summary>
                public class TaxPaidJson
                {
                    public TaxesPaidJson TaxesPaid { get; set; }
                    public long BalTaxPayable { get; set; }

                    #region -   ITR7JsonClasses  -
                    /// <summary>
                    /// TotalTaxesPaid is kept separately from AdvanceTax, TDS, TCS and
                    /// SelfAssessmentTax. Callers set it themselves.
                    /// </summary>
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        public long TotalTaxesPaid { get; set; }
                    }
                    #endregion
                }
                /// <summary>
                /// RefundDue and NetTaxPyblOn115TDInc are plain stored amounts. BankAccountDtls is
                /// null until assigned.
                /// </summary>
                public class RefundJson
                {
                    public long RefundDue { get; set; }
                    public long NetTaxPyblOn115TDInc { get; set; }
                    public BankAccountDtlsJson BankAccountDtls { get; set; }

                    #region -   ITR7JsonClasses  -
                    /// <summary>
                    /// Of the two bank lists, only ForeignBankDetails carries an attribute. A null
                    /// AddtnlBankDetails therefore still goes to the serializer's null handling.
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        public string BankDtlsFlag { get; set; }

                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                        /// <summary>
                        /// Ignore drops only null, so an empty list is still written as []. On
                        /// input, a JSON null for this key is skipped, leaving the property
                        /// unchanged.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                        #region -   ITR7JsonClasses  -
                        /// <summary>
                        /// BankAccountNo is conditional and AccountType is dropped only when null.
                        /// IFSCCode, BankName and UseForRefund have no rule and always reach the
                        /// serializer.
                        /// </summary>
                        public class BankDetailTypeJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            /// <summary>
                            /// Both null and "" leave the account number out, while IFSCCode and
                            /// BankName are still written beside it.
                            /// </summary>
                            public bool ShouldSerializeBankAccountNo() { if (String.IsNullOrEmpty(BankAccountNo)) return false; else return true; }

                            public string UseForRefund { get; set; }

                            /// <summary>
                            /// Unlike BankAccountNo, an empty AccountType "" is still written,
                            /// because only null is ignored.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string AccountType { get; set; }
                        }

                        /// <summary>
                        /// Four plain strings with no suppression rules. Each is written as stored,
                        /// null included.
                        /// </summary>
                        public class ForeignBankDetailsJson
                        {
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            public string CountryCode { get; set; }
                            public string IBAN { get; set; }
                        }

                        #endregion
                    }
                    #endregion
                }
                #endregion
            }
            /// <summary>
            /// TaxPayment is left out when null. TotalTaxPayments is a separate stored value that
            /// is not summed from the Amt of each entry.
            /// </summary>
            public class ScheduleITJson
            {
                /// <summary>
                /// An empty list is not null, so it is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }

                #region -   ITR7JsonClasses  -
                /// <summary>
                /// DateDep is unparsed text. SrlNoOfChaln is a long, so any leading zeros in a
                /// source value cannot be kept.
                /// </summary>
                public class TaxPaymentJson
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                #endregion
            }
            /// <summary>
            /// Same list-and-total pattern as ScheduleITJson. TotalTDSonOthThanSals is not computed
            /// from the Amt-like fields of the entries.
            /// </summary>
            public class ScheduleTDS2Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }

                #region -   ITR7JsonClasses  -
                /// <summary>
                /// Most members are written only when non-zero or non-empty. TDSCreditName,
                /// TANOfDeductor, AmtCarriedFwd and TaxDeductCreditDtls have no such method and
                /// always reach the serializer.
                /// </summary>
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson() { if (String.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    /// <summary>
                    /// A long compared with 0, so an unset value leaves the key out and any
                    /// non-zero value is written.
                    /// </summary>
                    public long AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (AadhaarOfOtherPerson != 0) return true; else return false; }
                    public string TANOfDeductor { get; set; }
                    /// <summary>
                    /// An int here, while ScheduleTDS3Json uses a long for the same name. Values
                    /// copied between the two schedules must fit an int.
                    /// </summary>
                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                    /// <summary>
                    /// Declared as the nested TaxDeductCreditDtlsJson below. ScheduleTDS3Json uses
                    /// its own type, Taxdeductcreditdtls1, so the two cannot be swapped.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome() { if (String.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                    /// <summary>
                    /// No ShouldSerialize method, unlike the amounts around it, so 0 is not dropped
                    /// by this class.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                    public string TDSSection { get; set; }
                    public bool ShouldSerializeTDSSection() { if (String.IsNullOrEmpty(TDSSection)) return false; else return true; }

                    /// <summary>
                    /// Every amount except TaxClaimedOwnHands is dropped at 0. TaxClaimedOwnHands
                    /// has no method and always goes to the serializer.
                    /// </summary>
                    public class TaxDeductCreditDtlsJson
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        public bool ShouldSerializeTaxDeductedOwnHands() { if (TaxDeductedOwnHands != 0) return true; else return false; }
                        public long TaxDeductedIncome { get; set; }
                        public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                        public long TaxDeductedTDS { get; set; }
                        public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                        /// <summary>
                        /// Example: with TaxClaimedOwnHands = 0 and TaxClaimedTDS = 0, only
                        /// TaxClaimedOwnHands is written.
                        /// </summary>
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; }
                        public bool ShouldSerializeTaxClaimedIncome() { if (TaxClaimedIncome != 0) return true; else return false; }
                        public long TaxClaimedTDS { get; set; }
                        public bool ShouldSerializeTaxClaimedTDS() { if (TaxClaimedTDS != 0) return true; else return false; }
                        /// <summary>
                        /// A string here, dropped when null or empty. The same-named field in
                        /// Taxdeductcreditdtls1 is a long that is dropped at 0.
                        /// </summary>
                        public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true; }
                    }
                }
                #endregion
            }
            /// <summary>
            /// Unlike ScheduleTDS2Json, the list has no NullValueHandling attribute, so a null
            /// TDS3onOthThanSalDtls goes to the serializer's null handling instead of being left
            /// out.
            /// </summary>
            public class ScheduleTDS3Json
            {
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }

                #region -   ITR7JsonClasses  -
                /// <summary>
                /// Follows the TDS2 entry rules and adds two buyer or tenant identifiers, which are
                /// handled differently from each other.
                /// </summary>
                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson() { if (String.IsNullOrEmpty(PANofOtherPerson)) return false; else return true; }
                    public long AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (AadhaarOfOtherPerson != 0) return true; else return false; }
                    /// <summary>
                    /// Has no ShouldSerialize method, so null or "" is still passed on.
                    /// AadhaarOfBuyerTenant, by contrast, is dropped at 0.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public long AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant() { if (AadhaarOfBuyerTenant != 0) return true; else return false; }
                    /// <summary>
                    /// A long here, where the TDS2 entry uses an int. Both are omitted at 0.
                    /// </summary>
                    public long DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr != 0) return true; else return false; }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) return true; else return false; }
                    /// <summary>
                    /// Uses Taxdeductcreditdtls1, declared inside this entry. Its field types
                    /// differ from TaxDeductCreditDtlsJson in ScheduleTDS2Json.
                    /// </summary>
                    public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) return true; else return false; }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome() { if (String.IsNullOrEmpty(HeadOfIncome)) return false; else return true; }
                    public long AmtCarriedFwd { get; set; }
                    public string TDSSection { get; set; }
                    public bool ShouldSerializeTDSSection() { if (String.IsNullOrEmpty(TDSSection)) return false; else return true; }

                    #region - ITR7JsonClasses

                    /// <summary>
                    /// Same amount rules as the TDS2 version, with TaxClaimedOwnHands always
                    /// written. It also adds SpouseOthPrsnAadhaar, and the PAN field here is
                    /// numeric.
                    /// </summary>
                    public class Taxdeductcreditdtls1
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        public bool ShouldSerializeTaxDeductedOwnHands() { if (TaxDeductedOwnHands != 0) return true; else return false; }
                        public long TaxDeductedIncome { get; set; }
                        public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                        public long TaxDeductedTDS { get; set; }
                        public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; }
                        public bool ShouldSerializeTaxClaimedIncome() { if (TaxClaimedIncome != 0) return true; else return false; }
                        public long TaxClaimedTDS { get; set; }
                        public bool ShouldSerializeTaxClaimedTDS() { if (TaxClaimedTDS != 0) return true; else return false; }
                        /// <summary>
                        /// Numeric and compared with 0. An unset value is left out, and a string
                        /// PAN from a TDS2 entry cannot be assigned here directly.
                        /// </summary>
                        public long TaxClaimedSpouseOthPrsnPAN { get; set; }
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (TaxClaimedSpouseOthPrsnPAN != 0) return true; else return false; }
                        /// <summary>
                        /// A string, dropped when null or empty. This is the reverse of the two
                        /// schedules' PAN and Aadhaar types, where PAN is a string and Aadhaar is a
                        /// long.
                        /// </summary>
                        public string SpouseOthPrsnAadhaar { get; set; }
                        public bool ShouldSerializeSpouseOthPrsnAadhaar() { if (String.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false; else return true; }
                    }

                    #endregion
                }
                #endregion
            }
            public partial class ScheduleTCSJson
            {
                /// <summary>
                /// Left out when null. An empty list is written as [], and a JSON null on input
                /// leaves the property unchanged.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                /// <summary>
                /// Always reaches the serializer and is stored as set. Nothing here sums it from
                /// the TCSDetails entries.
                /// </summary>
                public long TotalSchTCS { get; set; }
            }

        }
    }
}
