/*
 * Plain data classes, nested inside ITR3_22MainJson.ITRJSon, carry amounts, codes and text between
 * the program and a JSON document through Newtonsoft.Json. None of them computes anything: totals
 * such as TotalTaxesPaid, TotalDedn or TotExciseCustomsVAT hold exactly what callers assign, so
 * callers must keep them in step with their parts. The output's shape comes from omission.
 * NullValueHandling.Ignore drops a null list or sub-object, and the ShouldSerialize methods, which
 * Json.NET finds by name, drop a number at zero or a string that is null or empty. Under default
 * Json.NET settings, every other property is written even when null or zero.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3_22MainJson
    {
        public partial class ITRJSon
        {
            public partial class PartB_TTIJson
            {
                /// <summary>
                /// TaxPaidJson has no omission rules, so BalTaxPayable and a null TaxesPaid are
                /// written as they stand, by default as 0 and null.
                /// </summary>
                public class TaxPaidJson
                {
                    public TaxesPaidJson TaxesPaid { get; set; }
                    public long BalTaxPayable { get; set; }
                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        /// <summary>
                        /// TotalTaxesPaid is not derived from the four amounts above. For
                        /// AdvanceTax 100, TDS 200, TCS 0 and SelfAssessmentTax 50, the caller must
                        /// store 350 itself, or the document carries whatever value was last
                        /// assigned.
                        /// </summary>
                        public long TotalTaxesPaid { get; set; }
                    }
                }

                /// <summary>
                /// RefundDue is always written, even at 0, while the bank details object disappears
                /// from the output when null.
                /// </summary>
                public class RefundJSon
                {
                    public long RefundDue { get; set; }
                    /// <summary>
                    /// Ignore tests only for null, so an empty BankAccountDtlsJson is still
                    /// written, with BankDtlsFlag as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }
                    public class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// BankDtlsFlag has no omission rule and goes out as null by default when
                        /// unset.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// A null list is left out, but an empty list is written as an empty array,
                        /// since this attribute checks only for null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<AddtnlBankDetailsJson> AddtnlBankDetails { get; set; }
                        public class AddtnlBankDetailsJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            /// <summary>
                            /// UseForRefund is a string, not a bool, so whatever text the caller
                            /// stores is written as is.
                            /// </summary>
                            public string UseForRefund { get; set; }
                        }
                        /// <summary>
                        /// Same null-only rule as AddtnlBankDetails, and the two lists are
                        /// independent: either can be present, absent or empty.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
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
            /// All three properties are always written; ReImbFrmGov appears as 0 when never set.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }

            public class ScheduleITJson
            {

                /// <summary>
                /// Entries are written in list order and a null list is omitted, while
                /// TotalTaxPayments is always written and is not summed from the entries' Amt here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }

                public class TaxPaymentJson
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Json.NET calls a bool method named ShouldSerialize plus the property name
                    /// and skips the property when it returns false. Renaming PaymentType without
                    /// renaming this method silently ends the omission. Both null and "" count as
                    /// blank here.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(this.PaymentType)) return false;
                        else return true;
                    }
                }
            }

            /// <summary>
            /// TotalTDSonSalaries is always written and is not computed from the entries'
            /// TotalTDSSal; a null TDSonSalary list is omitted.
            /// </summary>
            public class ScheduleTDS1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public long TotalTDSonSalaries { get; set; }
                public class TDSonSalaryJson
                {
                    /// <summary>
                    /// This type is shared with TCSJson. With no NullValueHandling attribute here,
                    /// a null value is written as null by default rather than dropped.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }
                }
            }

            /// <summary>
            /// The list and TotalTDSonOthThanSals follow the same pattern as the other schedules:
            /// the list is dropped when null, and the total is stored as set.
            /// </summary>
            public class ScheduleTDS2Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                public class TDSOthThanSalaryDtlsJson
                {
                    /// <summary>
                    /// TDSCreditName and TANOfDeductor have no omission rule and are written as
                    /// null by default when unset.
                    /// </summary>
                    public string TDSCreditName { get; set; }

                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.PANofOtherPerson)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// AadhaarOfOtherPerson is a long in this class but a string in
                    /// TDS3onOthThanSalDtlsJson. Here it is omitted at 0; there it is omitted when
                    /// null or empty.
                    /// </summary>
                    public long AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (this.AadhaarOfOtherPerson == 0) return false;
                        else return true;
                    }

                    public string TANOfDeductor { get; set; }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// An unset DeductedYr of 0 is left out, and any nonzero value, negative
                    /// included, is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// BroughtFwdTDSAmt has no ShouldSerialize method in this class, unlike in
                    /// TDS3onOthThanSalDtlsJson and TCSJson, so it is written even at 0.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// The referenced object applies its own zero and empty rules to its members. A
                    /// null reference here is written as null by default, not dropped.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// For an entry with AadhaarOfOtherPerson 0, DeductedYr 0, GrossAmount 500 and
                    /// HeadOfIncome "", the output keeps GrossAmount 500 and the always-written
                    /// BroughtFwdTDSAmt and AmtCarriedFwd at 0, and drops the other three.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (this.GrossAmount != 0)
                            return true;
                        else
                            return false;
                    }

                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(this.HeadOfIncome)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// AmtCarriedFwd is always written, and nothing here checks it against
                    /// BroughtFwdTDSAmt or the claimed amounts.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }

            /// <summary>
            /// Mirrors ScheduleTDS2Json, but its detail entries add buyer or tenant identifiers and
            /// differ in which keys can be omitted.
            /// </summary>
            public class ScheduleTDS3Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.PANofOtherPerson)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// As a string, this value is omitted when null or empty, not at 0 as in
                    /// TDSOthThanSalaryDtlsJson.
                    /// </summary>
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson)) return false;
                        else return true;
                    }
                    /// <summary>
                    /// PANOfBuyerTenant has no omission rule, while the Aadhaar field after it has
                    /// one. An unset value goes out as null by default, and an empty one as an
                    /// empty string.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarOfBuyerTenant)) return false;
                        else return true;
                    }
                    public long DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// BroughtFwdTDSAmt is omitted at 0 here, which differs from
                    /// TDSOthThanSalaryDtlsJson, where the same key is always written.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (this.BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (this.GrossAmount != 0)
                            return true;
                        else
                            return false;
                    }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(this.HeadOfIncome)) return false;
                        else return true;
                    }
                    public long AmtCarriedFwd { get; set; }
                }
            }

            public class ScheduleTCSJson
            {
                /// <summary>
                /// The TCS list is dropped when null; TotalSchTCS is always written and is not
                /// summed from the entries' TotalTCS.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
                public long TotalSchTCS { get; set; }

                public class TCSJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public long DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (this.BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// TotalTCS is dropped at 0, but AmtTCSClaimedThisYear and AmtCarriedFwd have
                    /// no such rule. An entry with every amount at 0 still writes those two keys as
                    /// 0.
                    /// </summary>
                    public long TotalTCS { get; set; }
                    public bool ShouldSerializeTotalTCS()
                    {
                        if (this.TotalTCS != 0)
                            return true;
                        else
                            return false;
                    }
                    public long AmtTCSClaimedThisYear { get; set; }
                    public long AmtCarriedFwd { get; set; }
                }
            }

            /// <summary>
            /// Every property in the verification block is written; a null Declaration, Capacity or
            /// declaration field appears as null by default.
            /// </summary>
            public class VerificationJSon
            {
                public VerificationJSon.DeclarationJSon Declaration { get; set; }
                public string Capacity { get; set; }

                public class DeclarationJSon
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }

            /// <summary>
            /// Both per-year parts and TotalTaxAttributedAmt are always written, null parts as null
            /// by default. The total is not summed from the TaxAttributedAmt values in the event
            /// list.
            /// </summary>
            public class ScheduleESOPJson
            {
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
                public long TotalTaxAttributedAmt { get; set; }
                public class ScheduleESOP2122_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        /// <summary>
                        /// This list has no NullValueHandling attribute, so leaving it null writes
                        /// a null value rather than omitting the key. Entries keep their list
                        /// order.
                        /// </summary>
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            /// <summary>
                            /// Date, like DateOfCeasing, is free text written as stored; no parsing
                            /// or format check happens here.
                            /// </summary>
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }
                    }
                    public long TaxPayableCurrentAY { get; set; }
                    /// <summary>
                    /// BalanceTaxCF is stored as set and is not derived from TaxDeferredBFEarlierAY
                    /// and TaxPayableCurrentAY.
                    /// </summary>
                    public long BalanceTaxCF { get; set; }
                }
                public class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long BalanceTaxCF { get; set; }
                }
            }

            /// <summary>
            /// Unlike AddressDetailJson, this address has no ShouldSerialize method for PinCode and
            /// no ZipCode, so a PinCode of 0 is written as 0.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            public class OthersIncJson
            {
                /// <summary>
                /// Without a NullValueHandling attribute, a null OthersIncDtls list is written as
                /// null by default.
                /// </summary>
                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }
                    public long OthAmount { get; set; }
                }
            }

            public class OthersIncDtlsExemptJson
            {
                /// <summary>
                /// The list reuses the name OthersIncDtls, so its JSON key matches the one in
                /// OthersIncJson while the item type differs.
                /// </summary>
                public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
                public class OthersIncDtlsEIJson
                {
                    public string NatureDesc { get; set; }
                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// OthNatOfInc is dropped when null or empty, while NatureDesc and OthAmount
                    /// are always written.
                    /// </summary>
                    public bool ShouldSerializeOthNatOfInc()
                    {
                        if (string.IsNullOrEmpty(this.OthNatOfInc)) return false;
                        else return true;
                    }
                    public long OthAmount { get; set; }
                }
            }

            public class UnutilizedCgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                /// <summary>
                /// The year and section fields are strings written exactly as stored. AmtUtilized
                /// and AmtUnutilized are independent and are written even at 0.
                /// </summary>
                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }
            }

            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// The test is phrased the other way round from the other checks but has the
                    /// same effect: the key appears only for a non-empty string.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.PANofBuyer)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// The property name AaadhaarOfBuyer is both the JSON key and the suffix of the
                    /// ShouldSerialize method below, so the two must be renamed together.
                    /// </summary>
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer)) return true;
                        else return false;
                    }
                    /// <summary>
                    /// PercentageShare is a float written as a JSON number, and nothing here limits
                    /// its range.
                    /// </summary>
                    public float PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// CountryCode starts as "91" in every new entry, so it is written with that
                    /// value unless a caller assigns another. Assigning null writes null by
                    /// default.
                    /// </summary>
                    public string CountryCode { get; set; } = "91";
                }
            }

            public class NRICgDTAAJson
            {
                /// <summary>
                /// Without a NullValueHandling attribute, a null NRIDTAADtls list is written as
                /// null by default.
                /// </summary>
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// The three rate fields are independent floats; ApplicableRate is not chosen
                    /// from RateAsPerTreaty or RateAsPerITAct here.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }

            public class EquityOrUnitSec94TypeMFonSTTJson
            {
                public long FullConsideration { get; set; }
                /// <summary>
                /// DeductSec48 is omitted when null. BalanceCG and the other amounts are always
                /// written and are not computed from FullConsideration minus the deductions.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }

            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                /// <summary>
                /// TotalDedn is not summed here. For AquisitCost 1000, ImproveCost 200 and
                /// ExpOnTrans 50, the caller must store 1250 itself if the total is to match.
                /// </summary>
                public long TotalDedn { get; set; }
            }

            public class Sch80DeductAmtDtlsJson
            {
                public long DeductAmountSec80 { get; set; }
            }

            /// <summary>
            /// The two date-bucket classes differ only in their second property, Upto15Of9 here
            /// against Up16Of6To15Of9 in DateRangeTypeOSJson, so their JSON keys differ. All five
            /// amounts are written even at 0.
            /// </summary>
            public class DaterangeJSon
            {
                public long Upto15Of6 { get; set; }
                public long Upto15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            public class DateRangeTypeOSJson
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            public class ExciseCustomsVATJson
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
                /// TotExciseCustomsVAT is stored, not summed from the nine amounts above, and every
                /// field in this class is written even at 0.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Shared by TDSonSalaryJson and TCSJson; both strings are always written, as null by
            /// default when unset.
            /// </summary>
            public class EmployerOrDeductorOrCollectDetlJson
            {
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }

            /// <summary>
            /// Shared by both TDS detail classes, so a change to these omission rules changes the
            /// output of each.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }
                public bool ShouldSerializeTaxDeductedOwnHands()
                {
                    if (this.TaxDeductedOwnHands != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxDeductedIncome { get; set; }
                public bool ShouldSerializeTaxDeductedIncome()
                {
                    if (this.TaxDeductedIncome != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxDeductedTDS { get; set; }
                public bool ShouldSerializeTaxDeductedTDS()
                {
                    if (this.TaxDeductedTDS != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// TaxClaimedOwnHands is the only long in this class without a ShouldSerialize
                /// method, so it is written even at 0 while its five long siblings vanish at 0.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public bool ShouldSerializeTaxClaimedIncome()
                {
                    if (this.TaxClaimedIncome != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxClaimedTDS { get; set; }
                public bool ShouldSerializeTaxClaimedTDS()
                {
                    if (this.TaxClaimedTDS != 0)
                        return true;
                    else
                        return false;
                }
                /// <summary>
                /// Both strings are dropped when null or empty. An object with every long at 0 and
                /// both strings empty therefore serializes to just {"TaxClaimedOwnHands":0}.
                /// </summary>
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (string.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN)) return false;
                    else return true;
                }
                public string SpouseOthPrsnAadhaar { get; set; }
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (string.IsNullOrEmpty(this.SpouseOthPrsnAadhaar)) return false;
                    else return true;
                }
            }

            /// <summary>
            /// PinCode is omitted at 0 and ZipCode when null or empty, so an address can carry
            /// either, both or neither; nothing here requires exactly one.
            /// </summary>
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode()
                {
                    if (this.PinCode == 0) return false;
                    else return true;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(this.ZipCode)) return false;
                    else return true;
                }
            }

            /// <summary>
            /// Same PinCode and ZipCode rules as AddressDetailJson, plus a CountryCode that has no
            /// rule and is written as null by default when unset.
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
                    if (this.PinCode == 0) return false;
                    else return true;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(this.ZipCode)) return false;
                    else return true;
                }
            }

            /// <summary>
            /// SpeculativeIncJSon and SpecifiedIncJSon have identical members.
            /// IncOfCurYrAfterSetOff is stored as set and is not computed from the other two.
            /// </summary>
            public class SpeculativeIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            public class SpecifiedIncJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// Both members are always written: NOT89AAmount as 0 and NOT89ACountrycode as null by
            /// default when unset.
            /// </summary>
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }
            }
        }
    }
}
