using System;
using System.Collections.Generic;
using System.ComponentModel.DataAnnotations;
using System.Linq;
using System.Net.Http;
using System.Xml.Serialization;
using System.Xml.Schema;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Linq;

namespace BriteRex.API21 
{
    public partial class ITR2U_23MainJson
    {
        public partial class ITRJson
        {

            public partial class PartB_TTIJson
            {
            public partial class RefundJson
            {

                /// <summary>
                /// Assessee’s Bank Details
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public BankAccountDtlsJson BankAccountDtls { get; set; }
            }
            public partial class RefundJson
            {
                /// <summary>
                /// Assessee’s Bank Details
                /// </summary>
                public partial class BankAccountDtlsJson
                {

                    /// <summary>
                    /// Assessee’s Primary Bank Account Details
                    /// </summary>
                    public string BankDtlsFlag { get; set; }

                    /// <summary>
                    /// Assessee’s Additional Bank Account Details
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                    /// <summary>
                    /// Assessee’s Foreign Bank Account Details
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
                }
            }

            /// <summary>
            /// Assessee’s Primary Bank Account Details
            /// </summary>
            public partial class RefundJson
            {
                public partial class BankDetailTypeJson
                {

                    /// <summary>
                    /// Account’s IFSC Code.IFSC code should either contains nine characters(i.e. first 4 and
                    /// the last 6 are alphabetic and numeric respectively and fifth character should be
                    /// mandatorily 0) OR IFSC should be 11 digits only numeric if MICR code is mentioned as 9
                    /// digits.
                    /// </summary>
                    public string IFSCCode { get; set; }

                    /// <summary>
                    /// Bank Account Name
                    /// </summary>
                    public string BankName { get; set; }

                    /// <summary>
                    /// Account Number as appearing in
                    /// passbook/Bank Statement
                    /// </summary>
                    public string BankAccountNo { get; set; }

                    /// <summary>
                    /// Whether use for refund?
                    /// </summary>
                    public string UseForRefund { get; set; }
                }
            }
            public partial class RefundJson
            {
                public partial class ForeignBankDtlsJson
                {

                    /// <summary>
                    /// Bank's SWIFT code. SWIFT code should contains exactly 11 alphanumeric characters and does not have any special/sepecific characters.(Eg: "ARTBFRTY452")
                    /// </summary>
                    public string SWIFTCode { get; set; }

                    /// <summary>
                    /// Foreign Bank Name
                    /// </summary>
                    public string BankName { get; set; }

                    /// <summary>
                    /// International Banking/AccountNo.(Max leangth 34 charcters and atleast three character shuld be alphanumeric)
                    /// </summary>
                    public string IBAN { get; set; }

                    /// <summary>
                    /// Country Code as per ISO 3166. Country code ranges from AA to ZZ only. TEL=>"AA-Test Country 1;AD-Test Country 2"
                    /// </summary>
                    public string CountryCode { get; set; }
                }
            }
            }
        }

        public partial class ITRJson
        {
            public partial class ScheduleITJson
            {

                /// <summary>
                /// Details of TAX PAIDS
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }

                /// <summary>
                /// Total amount of taxes paid by the assessee. This amount should be same as entered in 'Total' field of Table A of this Schedule 5
                /// </summary>
                public long TotalTaxPayments { get; set; }
            }

            /// <summary>
            /// Details of TAX PAIDS
            /// </summary>
            public partial class ScheduleITJson
            {
                public partial class TaxPaymentJson
                {

                    /// <summary>
                    /// Type of payment(TAX/SAT/FEE) whether payment is for Tax OR Surcharge OR Education Cess OR Others OR 234F OR 1314B
                    /// </summary>
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Json.NET calls this by naming convention before writing PaymentType.
                    /// Returning false drops the key when the value is null or "", so a blank type
                    /// never reaches the output as an empty string. Renaming the property without
                    /// renaming this method silently stops the check.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        // Null and empty are treated alike here. A string of spaces still passes
                        // and is written out.
                        if (string.IsNullOrEmpty(this.PaymentType))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// 7 digit Bank BSR code
                    /// </summary>
                    public string BSRCode { get; set; }

                    /// <summary>
                    /// Date on which deposited. Formatted in (“yyyy/MM/dd”) pattern.
                    /// </summary>
                    public string DateDep { get; set; }

                    /// <summary>
                    /// Serial number (seven digit) of the Challan(counter foil)
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }

                    /// <summary>
                    /// Amount in Rs
                    /// </summary>
                    public long Amt { get; set; }
                }
            }
        }



        public partial class ITRJson
        {
            public partial class ScheduleTDS1Json
            {

                /// <summary>
                /// Details of tax deducted on Salary(TDS from Salary). This amount should be same as 'Total TDS on Salary' in item 5.2 under 'Details of Tax Deducted at Source'
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }

                /// <summary>
                /// Total of Tax Deducted at Source on Salary
                /// </summary>
                public long TotalTDSonSalaries { get; set; }
            }
            public partial class ScheduleTDS1Json
            {
                public partial class TDSonSalaryJson
                {

                    /// <summary>
                    /// Details of Employer OR Deductor OR Collector (should equal to Employer/Deductor/Collector/CollectionTAN_tableCNT1 in partB_TI)
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    /// <summary>
                    /// Total Income as per (11) + Income includible in Total Income as per (14) of partB_TI
                    /// </summary>
                    public long IncChrgSal { get; set; }

                    /// <summary>
                    /// Total of Tax Deducted at source
                    /// </summary>
                    public long TotalTDSSal { get; set; }
                }
            }
            public partial class ScheduleTDS1Json
            {
            public partial class TDSonSalaryJson
            {
                /// <summary>
                /// Details of Employer OR Deductor OR Collector (should equal to Employer/Deductor/Collector/CollectionTAN_tableCNT1 in partB_TI)
                /// </summary>
                public partial class EmployerOrDeductorOrCollectDetlJson
                {

                    /// <summary>
                    /// TAN OF Employer OR Deductor OR Collector with whom the amount of TDS deducted should not be more than 5 or there should not be duplicate TAN
                    /// ``````TAN should be in standard format with regex as follows ^[A-Z]{4}[0-9]{5}[A-Z]{1}$ `````` and different TAN , e.g., ABCB12345F and ABCC23456E
                    /// </summary>
                    public string TAN { get; set; }

                    /// <summary>
                    /// Name of Employer OR Deductor OR Collector with whom the amount of TDS deducted
                    /// ``````Name line 1 should be in standard format as follows ^[a-zA-Z]+[\s]?[a-zA-Z]*$ `````` e.g, Infosys etc.,
                    /// </summary>
                    public string EmployerOrDeductorOrCollecterName { get; set; }

                }
            }
            }
        }




        public partial class ITRJson
        {
            public partial class ScheduleTDS2Json
            {

                /// <summary>
                /// Details of tax deducted on Others of Assessee (other than Salary)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }

                /// <summary>
                /// Details of Total TDS
                /// </summary>
                public long TotalTDSonOthThanSals { get; set; }
            }
            public partial class ScheduleTDS2Json
            {
                public partial class TDSOthThanSalaryDtlsJson
                {

                    /// <summary>
                    /// Name of person responsible for deducting tax
                    /// </summary>
                    public string TDSCreditName { get; set; }

                    /// <summary>
                    /// PAN of Other person should be in standrad format as appearing on the PAN card with regex as follows	^[a-zA-Z]{5}\d{4}[a-zA-Z]{1}$
                    /// </summary>
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Json.NET finds this method by its name, ShouldSerialize plus the property
                    /// name. It leaves PANofOtherPerson out when it is null or empty. That lets a
                    /// row carry either a PAN or an Aadhaar without emitting an empty value for the
                    /// other.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        // A non-empty value is written as is; no format check against the
                        // documented PAN pattern happens here.
                        if (!string.IsNullOrEmpty(this.PANofOtherPerson))
                            return true;
                        else
                            return false;
                    }


                    /// <summary>
                    /// Aadhaar of Other person 
                    /// </summary>
                    public string AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// This pairs with the PAN check above. The Aadhaar key appears only when a
                    /// value is present, so an entry identified by PAN alone writes no Aadhaar
                    /// field.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        // The rule matches the PAN check: only null and "" suppress the key.
                        if (!string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// TAN OF Deductor should be in standrad format with regex as follows	^[A-Z]{4}[0-9]{5}[A-Z]{1}$
                    /// e.g., ABCB12345F and ABCC23456E
                    /// </summary>
                    public string TANOfDeductor { get; set; }

                    /// <summary>
                    /// Deducted year Applicable for AY2020-21
                    /// </summary>
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// DeductedYr is an int, so unset it is 0. Without this check every row would
                    /// carry "DeductedYr": 0. Any value above zero is written, and zero or negative
                    /// values are dropped.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        // The comparison is strictly greater than zero. A negative year is omitted
                        // just like the default 0, not written.
                        if (this.DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Brought Forward TDS Amount
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }

                    /// <summary>
                    /// Tax Deducted and consequent Credit claimed for the year
                    /// Both table under Schedule TDS2 in partB_TI
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    /// <summary>
                    /// Gross Amount on which tax is deducted
                    /// </summary>
                    public long GrossAmount { get; set; }

                    /// <summary>
                    /// Head Of Income
                    /// </summary>
                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// HeadOfIncome is omitted when null or empty, so rows without a head
                    /// classification produce no key at all.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        // Only null and "" suppress the key; the text is not checked against the
                        // list of allowed head values.
                        if (!string.IsNullOrEmpty(this.HeadOfIncome))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// TDS amount Carried Forward to 'tds'
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                }
            }
        }



        public partial class ITRJson
        {
            public partial class ScheduleTDS3Json
            {

                /// <summary>
                /// Details of tax deducted under section 194M on Others of Assessee (other than Salary)
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }

                /// <summary>
                /// Details of Total TDS
                /// </summary>
                public long TotalTDS3OnOthThanSal { get; set; }
            }
            public partial class ScheduleTDS3Json
            {
                public partial class TDS3onOthThanSalDtlsJson
                {

                    /// <summary>
                    /// NAME OF TDS CREDIT
                    /// </summary>
                    public string TDSCreditName { get; set; }

                    /// <summary>
                    /// PAN OF PERSON RESPONSIBLE FOR DEDUCTING TAX
                    /// should be in standrad format as appearing on the PAN card with regex as follows	^[a-zA-Z]{5}\d{4}[a-zA-Z]{1}$
                    /// </summary>
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// This is the same naming-convention hook as in the TDS2 row. It keeps the
                    /// deductor's PAN out of the JSON when it is blank.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        // Null or empty means omit; anything else, even malformed, is serialized.
                        if (!string.IsNullOrEmpty(this.PANofOtherPerson))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Aadhaar OF PERSON RESPONSIBLE FOR DEDUCTING TAX
                    /// should be in standrad format as appearing on the PAN card with regex as follows	^[a-zA-Z]{5}\d{4}[a-zA-Z]{1}$
                    /// </summary>
                    public string AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// The deductor's Aadhaar is written only when present. The documented pattern
                    /// is not enforced by this method.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        // Only the emptiness test decides inclusion here.
                        if (!string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    ///  OF BUYER TENANT
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }

                    /// <summary>
                    ///  OF BUYER TENANT
                    /// </summary>
                    public string AadhaarOfBuyerTenant { get; set; }
                    /// <summary>
                    /// The buyer/tenant Aadhaar is suppressed when blank. PANOfBuyerTenant has no
                    /// matching method, so it is always written, including as null.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        // Null and "" both cause the key to be left out.
                        if (!string.IsNullOrEmpty(this.AadhaarOfBuyerTenant))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Deducted year Applicable for AY2020-21
                    /// </summary>
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// As in the TDS2 row, an unset int year of 0 would otherwise serialize. Only
                    /// positive years are written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        // Zero and negative values are both omitted.
                        if (this.DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Brought Forward TDS Amount
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Unlike the TDS2 row, where BroughtFwdTDSAmt is always written, this row
                    /// drops the brought-forward amount when it is exactly 0. A zero amount
                    /// therefore yields no key here.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        // The test is "not equal to zero", so negative amounts are still written.
                        // For example, -500 serializes, while 0 does not.
                        if (this.BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Tax Deducted and consequent Credit claimed for the year
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    /// <summary>
                    /// GROSS AMOUNT
                    /// </summary>
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// GrossAmount is left out when it is 0. A row for 194M deductions with no
                    /// gross figure then carries no GrossAmount key at all.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        // Negative amounts pass this test and are written; only exactly 0 is
                        // dropped.
                        if (this.GrossAmount != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Head of Income : Salaries, HP, BP, CG and OS
                    /// values : S, H, B CAPG, CapgainOnAssets, STCG, STCGOnAssets, LTCG, CapgainOnAssets, LTCG10, LTCG10OnAssets and OS
                    /// </summary>
                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// The head of income is omitted when null or empty. A value outside the
                    /// documented list is still emitted.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        // Only null and "" suppress the key.
                        if (!string.IsNullOrEmpty(this.HeadOfIncome))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Carried Fwd to next yr
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                }
            }
        }



        public partial class ITRJson
        {
            public partial class ScheduleTCSJson
            {

                /// <summary>
                /// Details of each Transactions 
                /// the amount should be same as 'Total amount of Tax Collected at Source' in item 5.3 under 'Details of Tax Collected at Source'
                /// 
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }

                /// <summary>
                /// Total of Tax Collected at Source
                /// </summary>
                public long TotalSchTCS { get; set; }
            }
            public partial class ScheduleTCSJson
            {
            /// <summary>
            /// Details of each Transactions
            /// </summary>
            public partial class TCSJson
            {

                /// <summary>
                /// Tax Collection A/c. No of person
                /// </summary>
                public string TCSCreditOwner { get; set; }

                /// <summary>
                /// pan of spouse or othr prsn
                /// </summary>
                public string PANOfSpouseOrOthrPrsn { get; set; }
                /// <summary>
                /// The spouse/other-person PAN at the TCS row level is written only when present.
                /// When the collection is in the filer's own hands, no empty PAN key appears.
                /// </summary>
                public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                {
                    // Null or empty means the key is left out.
                    if (!string.IsNullOrEmpty(this.PANOfSpouseOrOthrPrsn))
                        return true;
                    else
                        return false;
                }


                /// <summary>
                /// TAN OF Collector should be in standrad format as appearing on the PAN card with regex as follows
                /// ``` ^[A-Z]{4}[0-9]{5}[A-Z]{1}$ ```
                /// e.g., ABCB12345F and different TAN , e.g., ABCB12345F and ABCC23456E
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public string EmployerOrDeductorOrCollectTAN { get; set; }

                /// <summary>
                /// Deducted year Applicable for AY2020-21
                /// </summary>
                public int DeductedYr { get; set; }
                /// <summary>
                /// An unset int year defaults to 0. This check keeps "DeductedYr": 0 out of each
                /// TCS row; only positive values are written.
                /// </summary>
                public bool ShouldSerializeDeductedYr()
                {
                    // Zero and negative years are both omitted.
                    if (this.DeductedYr > 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// Brought Forward TDS Amount
                /// </summary>
                public long BroughtFwdTDSAmt { get; set; }

                /// <summary>
                /// Tax collected and Current Financial Year Details
                /// </summary>
                public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }

                /// <summary>
                /// TAX COLLECTION CLAIMED FY DETAILS
                /// </summary>
                public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }

                /// <summary>
                /// TCS Amount on Arrears
                /// </summary>
                public long AmtCarriedFwd { get; set; }
            }
            /// <summary>
            /// Details of each Transactions
            /// </summary>
            public partial class TCSJson
            {
                /// <summary>
                /// Tax collected and Current Financial Year Details
                /// </summary>
                public partial class TCSCurrFYDtlsJson
                {

                    /// <summary>
                    /// Amount collected Own Hands
                    /// </summary>
                    public long TCSAmtCollOwnHand { get; set; }

                    /// <summary>
                    /// Amount collected from Spouse other prsn
                    /// </summary>
                    public long TCSAmtCollSpouseOrOthrHand { get; set; }
                }
            }
            /// <summary>
            /// Details of each Transactions
            /// </summary>
            public partial class TCSJson
            {
            /// <summary>
            /// TAX COLLECTION CLAIMED FY DETAILS
            /// </summary>
            public partial class TCSClaimedThisYearDtlsJson
            {

                /// <summary>
                /// Amount collected Own Hands
                /// </summary>
                public long TCSAmtCollOwnHand { get; set; }

                /// <summary>
                /// Amount collected from Spouse other prsn
                /// </summary>
                public long TCSAmtCollSpouseOrOthrHand { get; set; }

                /// <summary>
                /// PAN Of Spouse Or Othr Prsn Whose I
                /// </summary>
                public string PANOfSpouseOrOthrPrsn { get; set; }
                /// <summary>
                /// This is separate from the row-level PAN check above. It governs the PAN inside
                /// the claimed-this-year block, which is dropped when blank.
                /// </summary>
                public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                {
                    // Only null and "" suppress the key.
                    if (!string.IsNullOrEmpty(this.PANOfSpouseOrOthrPrsn))
                        return true;
                    else
                        return false;
                }

            }
            }
            }
        }

        public partial class ITRJson
        {
            public partial class PartB_ATIJson
            {

                /// <summary>
                /// HeadOfInc has no NullValueHandling setting. Left null, it is written as
                /// "HeadOfInc": null rather than omitted, unless serializer-wide settings say
                /// otherwise.
                /// </summary>
                public HeadOfIncJson HeadOfInc { get; set; }


                /// <summary>
                /// Latest Total Income
                /// </summary>
                public long LatestTotInc { get; set; }


                /// <summary>
                /// Amount Payable after the assessment in Updated Return
                /// </summary>
                public long UpdatedTotInc { get; set; }


                /// <summary>
                /// Amount Payable at the time of filing Updated Return
                /// </summary>
                public long AmtPayable { get; set; }


                /// <summary>
                /// Amount Refundable at the time of filing Updated Return
                /// </summary>
                public long AmtRefundable { get; set; }


                /// <summary>
                /// Net Tax in the last Return/Notice
                /// </summary>
                public long LastAmtPayable { get; set; }


                /// <summary>
                /// Amount Refundable in the last Return/Notice
                /// </summary>
                public long Refund { get; set; }


                /// <summary>
                /// difference of Refund and LastAmtPayable
                /// </summary>
                public long TotRefund { get; set; }


                /// <summary>
                /// FEE_234F
                /// </summary>
                public long FeeIncUS234F { get; set; }


                /// <summary>
                /// AggrRebate
                /// </summary>
                public long RegAssessementTAX { get; set; }

                /// <summary>
                /// AggrRebate
                /// </summary>
                public long AggrLiabilityRefund { get; set; }


                /// <summary>
                /// Sum of Aggregate Liability (Refund), Interest and Fees
                /// </summary>
                public long AggrLiabilityNoRefund { get; set; }


                /// <summary>
                /// Additional Income Tax ,Surcharge and Cess
                /// </summary>
                public long AddtnlIncTax { get; set; }


                /// <summary>
                /// NetTaxLiability/IntrstPay
                /// </summary>
                public long NetPayable { get; set; }

                /// <summary>
                /// TaxUS140B is read together with TaxDue10_11. Per the rule noted on that
                /// property, the payment title is "FEE" when this value is below TaxDue10_11, and
                /// "TAX" otherwise.
                /// </summary>
                public long TaxUS140B { get; set; }

                /// <summary>
                /// Taxes paid rule 'D'< 'F'. if TaxUS140B < TaxDue10_11 then 'title' is 'FEE', else 'TAX'
                /// </summary>
                public long TaxDue10_11 { get; set; }

                /// <summary>
                /// Details of TAX PAIDS
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }

                /// <summary>
                /// Details of TAX PAIDS
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }


                /// <summary>
                /// As per the 'DeductionDetailsScheduleType' node in other sources
                /// </summary>
                public long ReleifUS89 { get; set; }

            }

            public partial class PartB_ATIJson
            {
                /// <summary>
                /// Details of TAX PAIDS
                /// </summary>
                public partial class ScheduleIT1Json
                {
                    /// <summary>
                    /// TaxPayment1 is not marked to ignore nulls. When it is unset, a null key is
                    /// written inside ScheduleIT1, unless global settings drop nulls.
                    /// </summary>
                    public TaxPayment1Json TaxPayment1 { get; set; }


                    ///Total amount of taxes paid by the assessee. This amount should be same as entered in 'Total' field of 
                    ///Table  schedule - IT1
                    public long Total { get; set; }
                }
            }
            /// <summary>
            /// Details of TAX PAIDS
            /// </summary>
            public partial class PartB_ATIJson
            {
                public partial class ScheduleIT1Json
                {
                    public partial class TaxPayment1Json
                    {
                        /// <summary>
                        /// The list of challans for schedule IT1. Because the list is not marked to
                        /// ignore nulls, an unset list is written as null, while an empty list is
                        /// written as [].
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                /// <summary>
                /// Details of TAX PAIDS
                /// </summary>
                public partial class ScheduleIT2Json
                {
                    /// <summary>
                    /// Like TaxPayment1, this is written as null when unset, unless serializer
                    /// settings say otherwise.
                    /// </summary>
                    public TaxPayment2Json TaxPayment2 { get; set; }


                    ///Total amount of taxes paid by the assessee. This amount should be same as entered in 'Total' field of 
                    ///Table  schedule - IT2
                    public long Total { get; set; }
                }

                public partial class ScheduleIT2Json
                {
                    public partial class TaxPayment2Json
                    {
                        /// <summary>
                        /// The challan list for schedule IT2. It shares TaxPaymentsJson with IT1,
                        /// so any change to that row type affects both schedules.
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                public partial class TaxPaymentsJson
                {
                    /// <summary>
                    /// The lowercase name is written to JSON exactly as spelled, since no
                    /// JsonProperty rename is applied. Renaming the property changes the output
                    /// key.
                    /// </summary>
                    public long slno { get; set; }
                    /// <summary>
                    /// BSRCODE
                    /// </summary>
                    public string BSRCode { get; set; }

                    /// <summary>
                    /// DATE ON CHALLAN
                    /// </summary>
                    public string DateDep { get; set; }

                    /// <summary>
                    /// SECIAL NUMBER ON CHALLAN
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }

                    /// <summary>
                    /// PAID AMOUNTS
                    /// </summary>
                    public long Amt { get; set; }
                }
            }
            public partial class PartB_ATIJson
            {
                public partial class HeadOfIncJson
                {
                    /// <summary>
                    /// Total Income
                    /// </summary>
                    public long Salaries { get; set; }


                    /// <summary>
                    /// Total Income
                    /// </summary>
                    public long IncomeFromHP { get; set; }


                    /// <summary>
                    /// Total Income
                    /// </summary>
                    public long IncomeFromBP { get; set; }


                    /// <summary>
                    /// Total Income
                    /// </summary>
                    public long IncomeFromCG { get; set; }


                    /// <summary>
                    /// Total Income
                    /// </summary>
                    public long IncomeFromOS { get; set; }


                    /// <summary>
                    /// Total Income
                    /// </summary>
                    public long Total { get; set; }
                }
            }
        }




        public partial class ITRJson
        {
            public partial class VerificationJson
            {
                /// <summary>
                /// Declaration is omitted when null. Capacity, Date and Place carry no such
                /// attribute, so they are written even when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }
                /// <summary>
                /// common for only verify (V)
                /// </summary>
                public string Capacity { get; set; }
                /// <summary>
                /// common for both sign and verify (S/V) formatted Date dd/MM/yyyy and Max length
                /// 10, for example "03/12/2021"
                /// </summary>
                public string Date { get; set; }
                /// <summary>
                /// common for both sign and verify (S/V)
                /// </summary>
                public string Place { get; set; }
            }
            public partial class VerificationJson
            {
                /// <summary>
                /// common for both sign and verify (S/V)
                /// </summary>
                public partial class DeclarationJson
                {
                    /// <summary>
                    /// common for both sign and verify (S/V)
                    /// </summary>
                    public string AssesseeVerName { get; set; }
                    /// <summary>
                    /// common for both sign and verify (S/V)
                    /// </summary>
                    public string FatherName { get; set; }
                    /// <summary>
                    /// common for both sign and verify (S/V)
                    /// </summary>
                    public string AssesseeVerPAN { get; set; }
                }
            }
        }


        public partial class ITRJson
        {
            public partial class TaxReturnPreparerJson
            {

                /// <summary>
                /// Identification Number of Tax Return Preparer (Govt./ Membership NUMBER)
                /// </summary>
                public string IdentificationNoOfTRP { get; set; }


                /// <summary>
                /// Name of Tax Return Preparer
                /// </summary>
                public string NameOfTRP { get; set; }


                /// <summary>
                /// ReImbFrmGov
                /// </summary>
                public long ReImbFrmGov { get; set; }

            }
        }


        public partial class ITRJson
        {
            public partial class DeductSec48Json
            {

                /// <summary>
                /// These cost fields are always written, including 0, unlike TotalImproveCost
                /// below.
                /// </summary>
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                /// <summary>
                /// The total cost of improvement is written only when non-zero. When no
                /// improvements are listed, its key disappears instead of showing 0.
                /// </summary>
                public long TotalImproveCost { get; set; }
                /// <summary>
                /// Json.NET runs this check by naming convention. Renaming TotalImproveCost
                /// requires renaming this method, or the zero check is silently lost.
                /// </summary>
                public bool ShouldSerializeTotalImproveCost()
                {
                    // Only exactly 0 suppresses the key; a negative total is still written.
                    if (this.TotalImproveCost == 0)
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// The transfer expense is always serialized, including 0.
                /// </summary>
                public long ExpOnTrans { get; set; }

                /// <summary>
                /// TotalDedn is always written. Nothing in this class computes it from the other
                /// cost fields; it holds whatever the caller sets.
                /// </summary>
                public long TotalDedn { get; set; }

                /// <summary>
                /// The improvements block is dropped when null, which keeps a sale without
                /// improvements from carrying an empty object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CostOfImprovementsJson CostOfImprovements { get; set; }

            }
            public partial class DeductSec48Json
            {
                public partial class CostOfImprovementsJson
                {
                    /// <summary>
                    /// This is omitted when null. An empty but non-null list is still written as
                    /// [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                }
            }
            public partial class DeductSec48Json
            {
            public partial class CostOfImprovementsJson
            {
                public partial class CostOfImprovementsDtlsJson
                {
                    /// <summary>
                    /// Here slno is an int, while the challan row uses long. The key is written in
                    /// lowercase exactly as named.
                    /// </summary>
                    public int slno { get; set; }
                    /// <summary>
                    /// This is the cost for one improvement entry. The class does not tie it to the
                    /// parent ImproveCost or TotalImproveCost.
                    /// </summary>
                    public long ImproveCost { get; set; }
                    /// <summary>
                    /// The date is kept as a string, so its format is whatever the caller supplies;
                    /// it is not parsed here.
                    /// </summary>
                    public string ImproveDate { get; set; }
                    /// <summary>
                    /// The indexed cost is held as a long set by the caller; no indexation is
                    /// worked out in this class.
                    /// </summary>
                    public long CostOfImpIndex { get; set; }
                }
            }
            }
        }



        public partial class ITRJson
        {
            public partial class TrnsfImmblPrprtyJson
            {

                /// <summary>
                /// The list of buyers is dropped from the JSON when null; an empty list is still
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
            }
            public partial class TrnsfImmblPrprtyJson
            {
                public partial class TrnsfImmblPrprtyDtlsJson
                {
                    /// <summary>
                    /// This is always written, including when null, since it has no ShouldSerialize
                    /// method or NullValueHandling setting.
                    /// </summary>
                    public string NameOfBuyer { get; set; }
                    /// <summary>
                    /// A buyer may be named by PAN or by Aadhaar. The matching ShouldSerialize
                    /// methods write only the one that is filled.
                    /// </summary>
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// The buyer PAN is omitted when null or empty.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        // Only null and "" suppress the key; the format is not checked.
                        if (!string.IsNullOrEmpty(this.PANofBuyer))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The property name is spelled with three a's, and Json.NET writes it under
                    /// exactly that name. The method below must keep the same spelling to take
                    /// effect.
                    /// </summary>
                    public string AaadhaarOfBuyer { get; set; }
                    /// <summary>
                    /// The buyer Aadhaar is omitted when null or empty.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        // Only null and "" suppress the key.
                        if (!string.IsNullOrEmpty(this.AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The share is a double, so fractional percentages such as 33.33 keep their
                    /// decimals in the JSON.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    /// <summary>
                    /// The amount is a whole-rupee long, unlike PercentageShare.
                    /// </summary>
                    public long Amount { get; set; }
                    /// <summary>
                    /// This and the fields below are always serialized, even when null or 0.
                    /// </summary>
                    public string AddressOfProperty { get; set; }
                    /// <summary>
                    /// The state code is kept as a string, so leading zeros such as "09" survive
                    /// serialization.
                    /// </summary>
                    public string StateCode { get; set; }
                    /// <summary>
                    /// The country code is always written, even when null.
                    /// </summary>
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// The PIN code is a long that is always written. Without a value it serializes
                    /// as 0, unlike the address types that suppress a zero PIN.
                    /// </summary>
                    public long PinCode { get; set; }
                }
            }
        }





        public partial class ITRJson
        {
            public partial class EquityOrUnitSec94TypeJson
            {

                /// <summary>
                /// Total value of consideration received or accruing as a result of the transfer of capital asset
                /// </summary>
                public long FullValueConsdRecvUnqshr { get; set; }

                /// <summary>
                /// Fair market value Eqsh
                /// </summary>
                public long FairMrktValueUnqshr { get; set; }

                /// <summary>
                /// Section 50CA Eqsh
                /// </summary>
                public long FullValueConsdSec50CA { get; set; }

                /// <summary>
                /// Other than as above(which is higher)
                /// </summary>
                public long FullValueConsdOthUnqshr { get; set; }

                /// <summary>
                /// Applicable for Updated Return as per F&Sec-10-CG-b-i(A+B+C-D+E+F)-eqsh
                /// </summary>
                public long FullConsideration { get; set; }

                /// <summary>
                /// Deduction under section 48
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }


                /// <summary>
                /// Balance /Amount eligible
                /// </summary>
                public long BalanceCG { get; set; }


                /// <summary>
                /// Amount of Loss
                /// </summary>
                public long LossSec94of7Or94of8 { get; set; }

                /// <summary>
                /// CapgainonAssets
                /// </summary>
                public long CapgainonAssets { get; set; }
            }
        }



        public partial class ITRJson
        {
            public partial class EquityOrUnitSec94TypeMFonSTTJson
            {

                /// <summary>
                /// Applicable for Updated Return as per F&Sec-10-CG-b-i(B)-eqshsttmf
                /// </summary>
                public long FullConsideration { get; set; }

                /// <summary>
                /// Deduction under section 48
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }

                /// <summary>
                /// Balance /Amount eligible
                /// </summary>
                public long BalanceCG { get; set; }

                /// <summary>
                /// Amount of Loss
                /// </summary>
                public long LossSec94of7Or94of8 { get; set; }

                /// <summary>
                /// Capgain on Assets
                /// </summary>
                public long CapgainonAssets { get; set; }
            }
        }



        public partial class ITRJson
        {
            public partial class UnutilizedCgPrvYrStcgJson
            {

                /// <summary>
                /// The list of prior-year rows is dropped when null. An empty list is still written
                /// as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
            }
            public partial class UnutilizedCgPrvYrStcgJson
            {
                public partial class UnutilizedCgPrvYrDtlsJson
                {

                    /// <summary>
                    /// Previous Year For Asset Transferred
                    /// </summary>
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }

                    /// <summary>
                    /// Section
                    /// </summary>
                    public string SectionClmd { get; set; }

                    /// <summary>
                    /// Year In Which Asset Acquired
                    /// </summary>
                    public string YrInWhichAssetAcq { get; set; }

                    /// <summary>
                    /// Amount Utilized
                    /// </summary>
                    public long AmtUtilized { get; set; }

                    /// <summary>
                    /// AmtUnutilized
                    /// </summary>
                    public long AmtUnutilized { get; set; }
                }
            }
        }




        public partial class ITRJson
        {
            public partial class NRITaxUsDTAAStcgTypeJson
            {

                /// <summary>
                /// This list has no null handling, so an unset list is written as null rather than
                /// omitted.
                /// </summary>
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
            }
            /// <summary>
            /// Applicable for Updated Return
            /// </summary>
            public partial class NRITaxUsDTAAStcgTypeJson
            {
                public partial class NRIDTAADtlsJson
                {

                    /// <summary>
                    /// DTAA Amount
                    /// </summary>
                    public long DTAAamt { get; set; }

                    /// <summary>
                    /// Item Number included
                    /// </summary>
                    public string ItemNoincl { get; set; }

                    /// <summary>
                    /// Country Name
                    /// </summary>
                    public string CountryName { get; set; }

                    /// <summary>
                    /// Country Code excluding India
                    /// </summary>
                    public string CountryCodeExcludingIndia { get; set; }

                    /// <summary>
                    /// DTAA Article
                    /// </summary>
                    public string DTAAarticle { get; set; }

                    /// <summary>
                    /// Rate as per Treaty
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }

                    /// <summary>
                    /// Is Tax rescertified flag
                    /// </summary>
                    public string TaxRescertifiedFlag { get; set; }

                    /// <summary>
                    /// Income Tax Act 
                    /// </summary>
                    public string SecITAct { get; set; }

                    /// <summary>
                    /// Rate as per Income Tax Act
                    /// </summary>
                    public float RateAsPerITAct { get; set; }

                    /// <summary>
                    /// Applicable Rate
                    /// </summary>
                    public float ApplicableRate { get; set; }

                }
            }
        }



        public partial class ITRJson
        {
            public partial class Schedule112A115ADTypeJson
            {

                /// <summary>
                /// Whether held as on 31-01-2018
                /// </summary>
                public string ShareOnOrBefore { get; set; }

                /// <summary>
                /// ISIN
                /// </summary>
                public string ISINCode { get; set; }

                /// <summary>
                /// Unit Name
                /// </summary>
                public string ShareUnitName { get; set; }

                /// <summary>
                /// No of Shares Held
                /// </summary>
                public double NumSharesUnits { get; set; }

                /// <summary>
                /// Sale Price Per Share
                /// </summary>
                public double SalePricePerShareUnit { get; set; }

                /// <summary>
                /// Total Sale Value
                /// </summary>
                public long TotSaleValue { get; set; }

                /// <summary>
                /// Without Indexation
                /// </summary>
                public long CostAcqWithoutIndx { get; set; }

                /// <summary>
                /// Cost of Acquisition
                /// </summary>
                public double AcquisitionCost { get; set; }

                /// <summary>
                /// LTCG Before lower B1 B2
                /// </summary>
                public long LTCGBeforelowerB1B2 { get; set; }

                /// <summary>
                /// Fair Market Value Per Share
                /// </summary>
                public double FairMktValuePerShareunit { get; set; }

                /// <summary>
                /// Fair Value
                /// </summary>
                public long TotFairMktValueCapAst { get; set; }

                /// <summary>
                /// Expenditure for Transfer
                /// </summary>
                public double ExpExclCnctTransfer { get; set; }

                /// <summary>
                /// Deductions
                /// </summary>
                public long TotalDeductions { get; set; }


                /// <summary>
                /// 35E2CA
                /// </summary>
                public long Balance { get; set; }
            }
        }
        public partial class ITRJson
        {
            public partial class DateRangeTypeJson
            {
                /// <summary>
                /// DateRange is not marked to ignore nulls, so an unset value serializes as
                /// "DateRange": null.
                /// </summary>
                public DateRangeJson DateRange { get; set; }
            }
            public partial class DateRangeTypeJson
            {
                public partial class DateRangeJson
                {

                    /// <summary>
                    /// Up to 15/06
                    /// </summary>
                    public long Upto15Of6 { get; set; }


                    /// <summary>
                    /// Up To 15/09
                    /// </summary>
                    public long Upto15Of9 { get; set; }


                    /// <summary>
                    /// Up To 15/12
                    /// </summary>
                    public long Up16Of9To15Of12 { get; set; }


                    /// <summary>
                    /// Up To 15/03
                    /// </summary>
                    public long Up16Of12To15Of3 { get; set; }


                    /// <summary>
                    /// Up To 31/03
                    /// </summary>
                    public long Up16Of3To31Of3 { get; set; }
                }
            }
            /// <summary>
            /// Address of Donee
            /// </summary>
            public partial class AddressDetail80GJson
            {

                /// <summary>
                /// Address Detail (Len=35)/
                /// </summary>
                public string AddrDetail { get; set; }

                /// <summary>
                /// City Or Town Or District of Donee(Len=35).
                /// Note: Kindly mention the name of city or town or district without prefix / suffix such as City, Town, Dist.
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }
                /// <summary>
                /// State Code of respective State on TIN portal as given with regex ^(0[1-9]|[12]\d|3[0-8]|99)$ AP=>28 TN=>33 OTHERS=>99 (Applicable for India)
                /// </summary>
                public string StateCode { get; set; }

                /// <summary>
                /// Pin Code of Donee-Applicable if Donee's Address Country=> INDIA and regex is ^[1-9][0-9]{5}$ (regex is applicable only for 80G and not for address details of other schedules)
                /// </summary>
                public long PinCode { get; set; }
            }

            /// <summary>
            /// Address of assessee
            /// </summary>
            public partial class AddressDetailJson
            {

                /// <summary>
                /// Premise Number/Building Name (Optional)(Len-100)-No specific regex
                /// </summary>
                public string AddrDetail { get; set; }

                /// <summary>
                /// City Or Town Or District
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }

                /// <summary>
                /// state code of respective state on TIN Portal, Applicable if Country=>INDIA
                /// </summary>
                public string StateCode { get; set; }
                /// <summary>
                /// Pin Code of Mailing Address -(INDIA) -Number ,min- 6 digits , max - 6 Digits with regex as 4 to 6 digits with "^[1-9][0-9]{5}$"
                /// e.g.  500016 and 751029
                /// </summary>
                public int PinCode { get; set; }
                /// <summary>
                /// The int PinCode defaults to 0. Dropping it when 0 lets an address outside India
                /// carry a ZipCode with no PIN key.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    // Only exactly 0 suppresses the key; any other int, even one not six digits
                    // long, is written.
                    if (this.PinCode == 0)
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Zip code of Mailing Address(outside india) (Country Code != 91) - Alphanumeric (3-7)(len 7)
                /// </summary>
                public string ZipCode { get; set; }
                /// <summary>
                /// The ZIP code is written only when present, so an address in India emits just the
                /// PIN code.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    // Null and "" both suppress the key.
                    if (string.IsNullOrEmpty(this.ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Address of assessee with zipcode
            /// </summary>
            public partial class AddressDetailWithZipCodeJson
            {

                /// <summary>
                /// Premise Number/Building Name (Optional)(Len-100)-No specific regex
                /// </summary>
                public string AddrDetail { get; set; }

                /// <summary>
                /// City Or Town Or District
                /// </summary>
                public string CityOrTownOrDistrict { get; set; }

                /// <summary>
                /// State Code of respective state on TIN Portal, Applicable if Country=>INDIA
                /// </summary>
                public string StateCode { get; set; }

                /// <summary>
                /// Country Code as per ISO 3166
                /// </summary>
                public string CountryCode { get; set; }

                /// <summary>
                /// Pin Code of Mailing Address -(INDIA) -Number ,min- 6 digits , max - 6 Digits with regex as 4 to 6 digits with "^[1-9][0-9]{5}$"
                /// e.g.  500016 and 751029
                /// </summary>
                public long PinCode { get; set; }
                /// <summary>
                /// This is the same rule as AddressDetailJson, but PinCode is a long here. A zero
                /// PIN is left out so that foreign addresses use ZipCode instead.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    // Only exactly 0 suppresses the key.
                    if (this.PinCode == 0)
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// Zip code of Mailing Address(outside india) (Country Code != 91) - Alphanumeric (3-7)(len 7)
                /// </summary>
                public string ZipCode { get; set; }
                /// <summary>
                /// The ZIP code is written only when non-empty.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    // Null and "" both mean the key is omitted.
                    if (string.IsNullOrEmpty(this.ZipCode))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// TAX DEDUCTION DETAILS
            /// </summary>
            public partial class TaxDeductCreditDtlsJson
            {

                /// <summary>
                /// Tax Deduction/Collection A/C Own Hands
                /// </summary>
                public long TaxDeductedOwnHands { get; set; }

                /// <summary>
                /// Tax Deduction/Collection Inc Other
                /// </summary>
                public long TaxDeductedIncome { get; set; }


                /// <summary>
                /// Tax Deduction/Collection TDS Total of Above
                /// </summary>
                public long TaxDeductedTDS { get; set; }


                /// <summary>
                /// Tax Claimed Own Hands
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }


                /// <summary>
                /// Tax Claimed Inc Other
                /// </summary>
                public long TaxClaimedIncome { get; set; }


                /// <summary>
                /// Tax Claimed Total of Above
                /// </summary>
                public long TaxClaimedTDS { get; set; }


                /// <summary>
                /// Tax Claimed Spouse/Other Person PAN
                /// </summary>
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The spouse/other-person PAN is omitted when blank, so tax claimed in the filer's
                /// own hands carries no empty PAN.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    // Only null and "" suppress the key.
                    if (!string.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN))
                        return true;
                    else
                        return false;
                }


                /// <summary>
                /// Tax Claimed Spouse/Other Person PAN
                /// </summary>
                public string SpouseOthPrsnAadhaar { get; set; }
                /// <summary>
                /// The Aadhaar counterpart of the PAN above is written only when a value is
                /// present.
                /// </summary>
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    // Only null and "" suppress the key.
                    if (!string.IsNullOrEmpty(this.SpouseOthPrsnAadhaar))
                        return true;
                    else
                        return false;
                }
            }

            /// <summary>
            /// Details of Deducted Till Date
            /// </summary>
            public partial class ScheduleESOPJson
            {

                /// <summary>
                /// Applicable For AY 2021-22
                /// </summary>
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }


                /// <summary>
                /// Applicable For AY 2022-23
                /// </summary>
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }


                /// <summary>
                /// Applicable For AY 2023-24
                /// </summary>
                public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }

                /// <summary>
                /// Total Tax Attributed Amount
                /// </summary>
                public long TotalTaxAttributedAmt { get; set; }
            }
            /// <summary>
            /// Applicable For AY 2021-22
            /// </summary>
            public partial class ScheduleESOPJson
            {
                public partial class ScheduleESOP2122_TypeJson
                {

                    /// <summary>
                    /// Assessment Year
                    /// </summary>
                    public string AssessmentYear { get; set; }


                    /// <summary>
                    /// Tax deferral on ESOPs payable during the previous years
                    /// </summary>
                    public long TaxDeferredBFEarlierAY { get; set; }

                    /// <summary>
                    /// This event block has no null handling, so it is written as null when unset.
                    /// </summary>
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }


                    /// <summary>
                    /// Total Tax Deferred
                    /// </summary>
                    public long TotalTaxAttributedAmt21 { get; set; }


                    /// <summary>
                    /// Tax On ESOP Payable During The Assessment Year
                    /// </summary>
                    public long TaxPayableCurrentAY { get; set; }


                    /// <summary>
                    /// Balance Tax Deferred Carry Forward
                    /// </summary>
                    public long BalanceTaxCF { get; set; }
                }

                public partial class ScheduleESOP2122_TypeJson
                {

                    public partial class ScheduleESOPEventDtlsJson
                    {

                        /// <summary>
                        /// Whether ESOPs pertain to new or existing employer
                        /// </summary>
                        public string SecurityType { get; set; }

                        /// <summary>
                        /// The list of tax-attributed events is written as null when unset, and as
                        /// [] when empty.
                        /// </summary>
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }


                        /// <summary>
                        /// Whether ceased to be employee of an eligible start-up?
                        /// </summary>
                        public string CeasedEmployee { get; set; }


                        /// <summary>
                        /// Date of Ceasing
                        /// exercise Of Option Date
                        /// Applicable if 'ExrcOprtunFlag'= 'Y'
                        /// </summary>
                        public string DateOfCeasing { get; set; }
                    }
                }

                public partial class ScheduleESOP2122_TypeJson
                {
                    public partial class ScheduleESOPEventDtlsJson
                    {
                        public partial class ScheduleESOPEventDtlsTypeJson
                        {

                            /// <summary>
                            /// Year
                            /// exercise Of Option Date
                            /// Applicable if 'ExrcOprtunFlag'= 'Y'
                            /// </summary>
                            public string Date { get; set; }


                            /// <summary>
                            /// Tax Attributed on ESOP
                            /// </summary>
                            public long TaxAttributedAmt { get; set; }
                        }
                    }

                }
            }
            /// <summary>
            /// Applicable For AY 2022-23
            /// </summary>
            public partial class ScheduleESOPJson
            {
                public partial class ScheduleESOP2223_TypeJson
                {

                    /// <summary>
                    /// Assessment Year
                    /// </summary>
                    public string AssessmentYear { get; set; }


                    /// <summary>
                    /// Tax deferral on ESOPs payable during the previous years
                    /// </summary>
                    public long TaxDeferredBFEarlierAY { get; set; }

                    /// <summary>
                    /// As with the 2021-22 block, this serializes as null when unset.
                    /// </summary>
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }


                    /// <summary>
                    /// Total Tax Deferred
                    /// </summary>
                    public long TotalTaxAttributedAmt22 { get; set; }


                    /// <summary>
                    /// Tax On ESOP Payable During The Assessment Year
                    /// </summary>
                    public long TaxPayableCurrentAY { get; set; }


                    /// <summary>
                    /// Balance Tax Deferred Carry Forward
                    /// </summary>
                    public long BalanceTaxCF { get; set; }
                }

                public partial class ScheduleESOP2223_TypeJson
                {

                    public partial class ScheduleESOPEventDtlsJson
                    {

                        /// <summary>
                        /// Whether ESOPs pertain to new or existing employer
                        /// </summary>
                        public string SecurityType { get; set; }

                        /// <summary>
                        /// The event rows here use a row type that carries only Date and no
                        /// TaxAttributedAmt, unlike the 2021-22 rows. Their JSON shape differs
                        /// accordingly.
                        /// </summary>
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }


                        /// <summary>
                        /// Whether ceased to be employee of an eligible start-up?
                        /// </summary>
                        public string CeasedEmployee { get; set; }


                        /// <summary>
                        /// Date of Ceasing
                        /// exercise Of Option Date
                        /// Applicable if 'ExrcOprtunFlag'= 'Y'
                        /// </summary>
                        public string DateOfCeasing { get; set; }
                    }
                }

                public partial class ScheduleESOP2223_TypeJson
                {
                    public partial class ScheduleESOPEventDtlsJson
                    {
                        public partial class ScheduleESOPEventDtlsTypeJson
                        {

                            /// <summary>
                            /// Year
                            /// exercise Of Option Date
                            /// Applicable if 'ExrcOprtunFlag'= 'Y'
                            /// </summary>
                            public string Date { get; set; }
                        }
                    }

                }
            }
        }
    }
}
