/*
 * Defines the classes that Newtonsoft.Json serializes to, and reads from, the nested JSON of a
 * return. They cover refund bank accounts, the preparer, tax payment, deduction and collection
 * schedules, ESOP year schedules, addresses, income and capital gain lists, and date-range
 * buckets. The classes only store values: every total, balance and deduction sum is its own
 * settable property that callers must fill, and nothing here computes it from the related members.
 * Output shape is controlled two ways. A property-level NullValueHandling.Ignore drops a key only
 * when its value is null. A public ShouldSerializeX method, which Json.NET finds by name and calls
 * before writing X, drops the key for null or empty strings, or for zero (or non-positive)
 * numbers. Members with neither rule follow the serializer's settings, so under default settings a
 * null string or a zero amount is still written.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class PartB_TTIJson
            {
                public partial class RefundJSon
                {
                    /// <summary>
                    /// Groups refund bank data: domestic accounts in AddtnlBankDetails and foreign
                    /// accounts in ForeignBankDetails. Only the foreign list carries
                    /// NullValueHandling.Ignore. Under default settings a null domestic list is
                    /// written as null, while a null foreign list loses its key. An empty foreign
                    /// list is not null and is still written as [].
                    /// </summary>
                    public class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// Plain string with no attribute and no ShouldSerialize method, so it is
                        /// written even when null under default settings; no value is checked here.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                        /// <summary>
                        /// One domestic account entry. Its members use two different omission
                        /// rules, shown on BankAccountNo and AccountType, so an entry can serialize
                        /// with fewer keys than it declares.
                        /// </summary>
                        public class BankDetailTypeJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            /// <summary>
                            /// Json.NET calls this before writing BankAccountNo and skips the key
                            /// when it returns false. Null and empty both give false: BankAccountNo
                            /// = "" serializes with no BankAccountNo key at all, while "12345" is
                            /// written as is. The if/else just returns the negation of
                            /// string.IsNullOrEmpty.
                            /// </summary>
                            public bool ShouldSerializeBankAccountNo()
                            {
                                if (string.IsNullOrEmpty(this.BankAccountNo))
                                    return false;
                                else
                                    return true;
                            }
                            public string UseForRefund { get; set; }
                            /// <summary>
                            /// Ignore drops AccountType only when it is null; an empty string still
                            /// produces "AccountType": "", unlike BankAccountNo, whose check also
                            /// drops empty strings.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string AccountType { get; set; }
                        }

                        /// <summary>
                        /// Foreign account entry made of four plain strings with no omission rules,
                        /// so each list item writes every key, null or not, under default settings.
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
            /// ReImbFrmGov is an Int64 with no ShouldSerialize check, so an unset value is written
            /// as 0 rather than dropped.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public Int64 ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// TotalTaxPayments is an ordinary settable property and is not summed from TaxPayment
            /// here. For example, two payments of 5000 and 2500 still need TotalTaxPayments set to
            /// 7500 by the caller.
            /// </summary>
            public class ScheduleITJson
            {
                /// <summary>
                /// Ignore omits the key only for a null list; an empty list serializes as [], so
                /// set the list to null if the key must disappear.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                public Int64 TotalTaxPayments { get; set; }

                public class TaxPaymentJson
                {
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is a free string; this class neither parses nor enforces a date
                    /// format.
                    /// </summary>
                    public string DateDep { get; set; }
                    public Int64 SrlNoOfChaln { get; set; }
                    public Int64 Amt { get; set; }
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// PaymentType is written only when it is non-null and non-empty; SrlNoOfChaln
                    /// and Amt have no such check and are written even when 0.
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
            /// As in the payment schedule, TotalTDSonSalaries is set independently of the
            /// TDSonSalary items, and the list key is dropped only when the list is null.
            /// </summary>
            public class ScheduleTDS1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                public Int64 TotalTDSonSalaries { get; set; }

                public class TDSonSalaryJson
                {
                    /// <summary>
                    /// Nested object reference with no attribute, so a null detail object is
                    /// written as null under default settings rather than omitted.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public Int64 IncChrgSal { get; set; }
                    public Int64 TotalTDSSal { get; set; }

                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TAN { get; set; }
                        public string EmployerOrDeductorOrCollecterName { get; set; }
                    }
                }
            }

            public class ScheduleTDS2Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                public Int64 TotalTDSonOthThanSals { get; set; }

                /// <summary>
                /// One entry of the second deduction schedule. Several Int64 members have
                /// ShouldSerialize checks that treat 0 as absent; members without a check, such as
                /// BroughtFwdTDSAmt and AmtCarriedFwd, are always written.
                /// </summary>
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// PANofOtherPerson is skipped when null or empty, the same string rule used by
                    /// the other checks in these classes.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// AadhaarOfOtherPerson is numeric here but a string in
                    /// TDS3onOthThanSalDtlsJson, so a value moved between the two schedules needs
                    /// an explicit conversion.
                    /// </summary>
                    public Int64 AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// Writes any non-zero number, negatives included; only exactly 0, the Int64
                    /// default for an unset property, is omitted.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (this.AadhaarOfOtherPerson != 0)
                            return true;
                        else
                            return false;
                    }
                    public string TANOfDeductor { get; set; }
                    public string TDSSection { get; set; }
                    public Int64 DeductedYr { get; set; }
                    /// <summary>
                    /// Uses != 0, so a negative year is still written; the TCS entry's DeductedYr
                    /// check uses &gt; 0 and would drop it.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This class has no ShouldSerialize method for BroughtFwdTDSAmt, so 0 is
                    /// written; the TDS3 entry does drop a zero BroughtFwdTDSAmt.
                    /// </summary>
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// TaxDeductCreditDtls has no attribute, so a null reference is written as null
                    /// under default settings.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public Int64 GrossAmount { get; set; }
                    /// <summary>
                    /// A GrossAmount of 0 is left out of the output; any other value, such as
                    /// 150000, is written.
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
                        if (string.IsNullOrEmpty(this.HeadOfIncome))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// AmtCarriedFwd has no check and is written even when 0.
                    /// </summary>
                    public Int64 AmtCarriedFwd { get; set; }
                }
            }

            /// <summary>
            /// Third deduction schedule with the same list and total rules as ScheduleTDS2Json: the
            /// list key drops only on null, and TotalTDS3OnOthThanSal is set by the caller.
            /// </summary>
            public class ScheduleTDS3Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public Int64 TotalTDS3OnOthThanSal { get; set; }

                /// <summary>
                /// Mirrors TDSOthThanSalaryDtlsJson, with differences that matter when copying
                /// between them. AadhaarOfOtherPerson is a string, there is no TANOfDeductor, buyer
                /// or tenant PAN and Aadhaar members are added, and BroughtFwdTDSAmt is dropped
                /// when 0.
                /// </summary>
                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// String form of the Aadhaar check: null and empty are omitted, whereas the
                    /// TDS2 version compares a number with 0.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// PANOfBuyerTenant has no ShouldSerialize method, so unlike
                    /// AadhaarOfBuyerTenant below it is written even when null or empty.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }                    
                    public string AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarOfBuyerTenant))
                            return false;
                        else
                            return true;
                    }
                    public string TDSSection { get; set; }
                    public Int64 DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// A zero BroughtFwdTDSAmt is omitted here, so an entry with no earlier-year
                    /// amount serializes without the key; the TDS2 entry writes 0 instead.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (this.BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public Int64 GrossAmount { get; set; }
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
                        if (string.IsNullOrEmpty(this.HeadOfIncome))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// AmtCarriedFwd has no check and is written even when 0.
                    /// </summary>
                    public Int64 AmtCarriedFwd { get; set; }
                }
            }


            /// <summary>
            /// Collection schedule. The TCS list key drops only when the list is null, and
            /// TotalSchTCS is an independent value, not a sum of the entries.
            /// </summary>
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
                public Int64 TotalSchTCS { get; set; }
                
                public class TCSJson
                {
                    public string TCSCreditOwner { get; set; }
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    /// <summary>
                    /// Same null-or-empty rule as elsewhere, written as a negated condition; the
                    /// result is true only for a non-empty PAN.
                    /// </summary>
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                    {
                        if (!string.IsNullOrEmpty(this.PANOfSpouseOrOthrPrsn))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Ignore removes the TAN only when it is null; an empty string is still
                    /// written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    /// <summary>
                    /// DeductedYr is an int here, while both TDS entries use Int64, so copying a
                    /// TDS year into it needs a narrowing cast.
                    /// </summary>
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Uses &gt; 0, so both 0 and any negative value are omitted. For example, -1
                    /// gives false and no key, where the TDS checks (!= 0) would write -1.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Neither detail object has an omission rule, so a null object is written as
                    /// null under default settings.
                    /// </summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public Int64 AmtCarriedFwd { get; set; }

                    /// <summary>
                    /// Two amounts split between own hand and spouse or other hand; both are
                    /// written even when 0.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        public Int64 TCSAmtCollOwnHand { get; set; }
                        public Int64 TCSAmtCollSpouseOrOthrHand { get; set; }
                    }

                    /// <summary>
                    /// The claimed amounts nest the other-hand part in its own object so that it
                    /// carries its own PAN. That PAN follows the same omission rule as the
                    /// entry-level PANOfSpouseOrOthrPrsn.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public Int64 TCSAmtCollOwnHand { get; set; }
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }

                        public class TCSAmtCollOthrHandsJson
                        {
                            public Int64 TCSAmtCollSpouseOrOthrHand { get; set; }
                            public string PANOfSpouseOrOthrPrsn { get; set; }
                            public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                            {
                                if (!string.IsNullOrEmpty(this.PANOfSpouseOrOthrPrsn))
                                    return true;
                                else
                                    return false;
                            }
                        }
                    }
                }
            }

            /// <summary>
            /// Verification block. Date and Place are free strings, and no member here has an
            /// omission rule, so every key is written.
            /// </summary>
            public class VerificationJSon
            {
                public DeclarationJSon Declaration { get; set; }
                public string Capacity { get; set; }
                public string Date { get; set; }
                public string Place { get; set; }

                /// <summary>
                /// Three strings with no checks; a null name or PAN is written as null under
                /// default settings.
                /// </summary>
                public class DeclarationJSon
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }
            /// <summary>
            /// ESOP schedule made of two identifying strings that are omitted when null or empty,
            /// one object per year type, and a grand total set independently of the yearly figures.
            /// </summary>
            public class ScheduleESOPJson
            {
                public string PanofStartUp { get; set; }
                public bool ShouldSerializePanofStartUp()
                {
                    if (string.IsNullOrEmpty(this.PanofStartUp))
                        return false;
                    else
                        return true;
                }
                public string DPIITRegNo { get; set; }
                public bool ShouldSerializeDPIITRegNo()
                {
                    if (string.IsNullOrEmpty(this.DPIITRegNo))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// Each year property has its own class with its own nested event classes, so an
                /// object of one year cannot be assigned to another year's property; copying
                /// between years means mapping each member by hand. None of these properties has an
                /// omission rule, so an unused year is written as null under default settings.
                /// </summary>
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
                public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }
                public ScheduleESOP2425_TypeJson ScheduleESOP2425_Type { get; set; }
                public ScheduleESOP2526_TypeJson ScheduleESOP2526_Type { get; set; }
                public ScheduleESOP2627_TypeJson ScheduleESOP2627_Type { get; set; }
                public Int64 TotalTaxAttributedAmt { get; set; }


                /// <summary>
                /// This year type names its total TotalTaxAttributedAmt21, while the next four year
                /// types name the same position TotalTaxAttributedAmt22, so code reading totals
                /// must use each class's own name. BalanceTaxCF is set by the caller; it is not
                /// computed from TaxDeferredBFEarlierAY and TaxPayableCurrentAY here.
                /// </summary>
                public class ScheduleESOP2122_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public Int64 TotalTaxAttributedAmt21 { get; set; }
                    public Int64 TaxPayableCurrentAY { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                    /// <summary>
                    /// The event list key is dropped only when the list is null; CeasedEmployee and
                    /// DateOfCeasing are strings written even when null or empty.
                    /// </summary>
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        /// <summary>
                        /// Date is a string, and TaxAttributedAmt is written even when 0; nothing
                        /// here sums these amounts into the year's total.
                        /// </summary>
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Same members as ScheduleESOP2122_TypeJson except that the total is named
                /// TotalTaxAttributedAmt22; its nested event classes are separate types from those
                /// of the other years.
                /// </summary>
                public class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public Int64 TotalTaxAttributedAmt22 { get; set; }
                    public Int64 TaxPayableCurrentAY { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Same shape as ScheduleESOP2223_TypeJson, including the TotalTaxAttributedAmt22
                /// name, but with distinct nested event types of its own.
                /// </summary>
                public class ScheduleESOP2324_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public Int64 TotalTaxAttributedAmt22 { get; set; }
                    public Int64 TaxPayableCurrentAY { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Same shape again, with its own nested event types, so events cannot be moved
                /// from another year without rebuilding them member by member.
                /// </summary>
                public class ScheduleESOP2425_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public Int64 TotalTaxAttributedAmt22 { get; set; }
                    public Int64 TaxPayableCurrentAY { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Same shape as the previous year types, with the total named
                /// TotalTaxAttributedAmt22 and its own nested event types.
                /// </summary>
                public class ScheduleESOP2526_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public Int64 TotalTaxAttributedAmt22 { get; set; }
                    public Int64 TaxPayableCurrentAY { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                    }
                }
                /// <summary>
                /// Carries only AssessmentYear and BalanceTaxCF, with no event details or tax
                /// amounts; both are always written.
                /// </summary>
                public class ScheduleESOP2627_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                }
            }

            /// <summary>
            /// PinCode is a long written even when 0, while ZipCode is omitted when null or empty,
            /// so the output has PinCode alone or both keys.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(this.ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// List of nature and amount pairs; the list key drops only when the list is null, and
            /// items have no omission rules.
            /// </summary>
            public class OthersIncJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsJson
                {
                    public string OthNatOfInc { get; set; }
                    public Int64 OthAmount { get; set; }
                }
            }
            /// <summary>
            /// Its list property uses the same JSON name, OthersIncDtls, as OthersIncJson but holds
            /// OthersIncDtlsEIJson items, so the two types are not interchangeable when
            /// deserializing.
            /// </summary>
            public class OthersIncDtlsExemptJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }

                public class OthersIncDtlsEIJson
                {
                    public string Category { get; set; }
                    public string SubCategory { get; set; }
                    /// <summary>
                    /// SubCategory and Description are each left out when null or empty; Category
                    /// and OthAmount are always written.
                    /// </summary>
                    public bool ShouldSerializeSubCategory()
                    {
                        if (string.IsNullOrEmpty(this.SubCategory))
                            return false;
                        else
                            return true;
                    }
                    public string Description { get; set; }
                    public bool ShouldSerializeDescription()
                    {
                        if (string.IsNullOrEmpty(this.Description))
                            return false;
                        else
                            return true;
                    }
                    public long OthAmount { get; set; }
                }
            }

            /// <summary>
            /// Holds capital gain entries carried from earlier years; the list key drops only when
            /// the list is null.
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
                    /// <summary>
                    /// YrInWhichAssetAcq is the only member of an entry with an omission rule;
                    /// AmtUtilized and AmtUnutilized are written even when 0.
                    /// </summary>
                    public bool ShouldSerializeYrInWhichAssetAcq()
                    {
                        if (!string.IsNullOrEmpty(this.YrInWhichAssetAcq))
                            return true;
                        else
                            return false;
                    }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }
            }
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                /// <summary>
                /// Property transfer entry. The buyer PAN, buyer Aadhaar, pin and zip each have
                /// their own omission check, and the remaining members are always written.
                /// </summary>
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.PANofBuyer))
                            return true;
                        else
                            return false;
                    }
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PercentageShare is a float, so a value such as 33.33 is held in single
                    /// precision and may not round-trip as an exact decimal.
                    /// </summary>
                    public float PercentageShare { get; set; }
                    public Int64 Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public Int64 PinCode { get; set; }
                    /// <summary>
                    /// Unlike AddressDetail80GJson, a zero PinCode is omitted here, so an entry
                    /// with only a ZipCode serializes without any PinCode key.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (this.PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(this.ZipCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// CountryCode starts as "91" for every new entry. Json.NET constructs the
                    /// object before setting values, so the default survives deserialization when
                    /// the input has no CountryCode key; an explicit null in the input replaces it.
                    /// </summary>
                    public string CountryCode { get; set; } = "91";
                }
            }

            /// <summary>
            /// The list key drops only when the list is null; each entry is written with all of its
            /// members.
            /// </summary>
            public class NRICgDTAAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                public class NRIDTAADtlsJson
                {
                    public Int64 DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// Rates are floats, and no relation between RateAsPerTreaty, RateAsPerITAct
                    /// and ApplicableRate is computed or checked here; ApplicableRate is whatever
                    /// the caller sets.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }

            /// <summary>
            /// BalanceCG and CapgainonAssets are stored values, not derived here from
            /// FullConsideration, DeductSec48 or LossSec94of7Or94of8.
            /// </summary>
            public class EquityOrUnitSec94TypeMFonSTTJson
            {
                public Int64 FullConsideration { get; set; }
                /// <summary>
                /// Ignore drops DeductSec48 only when it is null; a present object is always
                /// written with all four members, zeros included.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }
            /// <summary>
            /// TotalDedn is independent of the three cost members. For example, costs of 50000,
            /// 5000 and 1000 give 56000 only if the caller sets TotalDedn to that.
            /// </summary>
            public class DeductSec48Json
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }

                public Int64 ExpOnTrans { get; set; }

                public Int64 TotalDedn { get; set; }
            }
            /// <summary>
            /// A single Int64 that is written even when 0.
            /// </summary>
            public class Sch80DeductAmtDtlsJson
            {
                public Int64 DeductAmountSec80 { get; set; }
            }
            /// <summary>
            /// Five amount buckets split at the date boundaries in the member names. Each is an
            /// independent Int64 written even when 0, and nothing here totals them.
            /// </summary>
            public class DateRangeTypeJson
            {
                public Int64 Upto15Of6 { get; set; }
                public Int64 Upto15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
                public Int64 Up16Of3To31Of3 { get; set; }
            }
            public partial class DateRangeTypeOSJson
            {
                /// <summary>
                /// Four buckets whose boundaries differ from DateRangeTypeJson: Upto15Of6 is
                /// followed by Up16Of6To15Of9, and nothing comes after Up16Of12To15Of3. Values
                /// therefore cannot be copied across by matching positions, and every member is
                /// written even when 0.
                /// </summary>
                public Int64 Upto15Of6 { get; set; }
                public Int64 Up16Of6To15Of9 { get; set; }
                public Int64 Up16Of9To15Of12 { get; set; }
                public Int64 Up16Of12To15Of3 { get; set; }
            }
        }
    }
}
