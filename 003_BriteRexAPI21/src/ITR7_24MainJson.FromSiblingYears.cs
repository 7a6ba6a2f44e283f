// Nested classes that ITR7_24MainJson's own classes use but only sibling years declare; each is
// copied from the nearest year of the same return that has it.
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Converters;

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        partial class ITR7Json
        {
            partial class PartB_TI2Json
            {
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                /// <summary>
                /// These nested types produce the same JSON shape as the CapGainJson classes in the
                /// other parts. ShortTermJson and LongTermJson here are siblings rather than
                /// nested, which only changes the C# type names, not the JSON output.
                /// </summary>
                public class CapGainJson
                {
                    public ShortTermJson ShortTerm { get; set; }
                    public LongTermJson LongTerm { get; set; }
                    public long ShortTermLongTermTotal { get; set; }
                    public long CapGains30Per115BBH { get; set; }
                    public long TotalCapGains { get; set; }
                }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                public class IncFromOSJson
                {
                    public long TotIncFromOS { get; set; }
                }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                /// <summary>
                /// These nested types repeat the shape of the classes in PartB_TIJson and
                /// PartB_TI3Json, but they are distinct CLR types. An instance built for one part
                /// cannot be assigned to another part's property. Values must be copied field by
                /// field.
                /// </summary>
                public class ProfBusGainJson
                {
                    public long ProfGainNoSpecBus { get; set; }
                }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the nearest year that declares it.
                public class ShortTermJson
                {
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
        /// <summary>
        /// Root of the return as written: {"ITR": {"ITR7": {...}}}. Reading a filing file back
        /// fills this same tree.
        /// </summary>
        public ITRJson ITR { get; set; }
        // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
        public class ITRJson
        {
            public ITR7Json ITR7 { get; set; }
        }
        partial class ITR7Json
        {
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the same year's other return, which declares it.
            public class PartB_TI3Json
            {
                public ComputationIncChargeableJson ComputationIncChargeable { get; set; }

                public class ComputationIncChargeableJson
                {
                    public long TotIncPrevYr { get; set; }
                    public long TotExpIncur { get; set; }
                    public ExpDisallowedJson ExpDisallowed { get; set; }
                    public AdditionsJson Additions { get; set; }
                    public long IncChargSec114 { get; set; }
                    public long SumTotal { get; set; }
                    public IncNotFormingJson IncNotForming { get; set; }
                    public long LossCurYrToBeSetOff { get; set; }
                    public long TotalInc { get; set; }
                    public long IncIncludedChargRateSpec { get; set; }
                    /// <summary>
                    /// AnonymousDonation here is a separate field from AnonymousDonationVC in
                    /// PartB_TIJson. Setting one does not fill the other.
                    /// </summary>
                    public long AnonymousDonation { get; set; }
                    public long IncChargSec115BBI { get; set; }
                    /// <summary>
                    /// The spelling of IncChagrgSec13 is the JSON key that gets written. Changing
                    /// it changes the output.
                    /// </summary>
                    public long IncChagrgSec13 { get; set; }

                }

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
                    public long TotExpDisall { get; set; }
                }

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

                public class IncNotFormingJson
                {
                    public long IncFromHP { get; set; }
                    public long ProfitGainsBP { get; set; }
                    public CapGainJson CapGain { get; set; }
                    public long IncOS { get; set; }
                    public long Total { get; set; }

                }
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
                    public long ShortTerm15Per { get; set; }
                    public long ShortTerm30Per { get; set; }
                    public long ShortTermAppRate { get; set; }
                    public long ShortTermSplRateDTAA { get; set; }
                    public long TotalShortTerm { get; set; }
                }
                public class LongTermJson
                {
                    public long LongTerm10Per { get; set; }
                    public long LongTerm20Per { get; set; }
                    public long LongTermSplRateDTAA { get; set; }
                    public long TotalLongTerm { get; set; }
                }

            }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the same year's other return, which declares it.
            public class PartB_TTIJson
            {
                public ComputationOfTaxLiabilityJson ComputationOfTaxLiability { get; set; }
                public TaxPaidJson TaxPaid { get; set; }
                public RefundJson Refund { get; set; }
                /// <summary>
                /// AssetOutsideIndiaFlg is a string with no ShouldSerialize method, so a null value
                /// is still written unless the serializer's settings drop nulls.
                /// </summary>
                public string AssetOutsideIndiaFlg { get; set; }

                public class ComputationOfTaxLiabilityJson
                {
                    public TaxPayableOnTIJson TaxPayableOnTI { get; set; }
                    public long Surcharge25ofSI { get; set; }
                    public long SurchargeOnTaxPayable { get; set; }
                    public long TotalSurcharge { get; set; }
                    public long EducationCess { get; set; }
                    public long GrossTaxLiability { get; set; }
                    public TaxReliefJson TaxRelief { get; set; }
                    /// <summary>
                    /// NetTaxLiability is not derived from GrossTaxLiability and TaxRelief here.
                    /// The caller supplies it.
                    /// </summary>
                    public long NetTaxLiability { get; set; }
                    public IntrstPayJson IntrstPay { get; set; }
                    public long AggregateTaxInterestLiability { get; set; }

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
                    public class TaxReliefJson
                    {
                        public long Section90 { get; set; }
                        public long Section91 { get; set; }
                        public long TotTaxRelief { get; set; }
                    }
                    public class IntrstPayJson
                    {
                        public long IntrstPayUs234A { get; set; }
                        public long IntrstPayUs234B { get; set; }
                        public long IntrstPayUs234C { get; set; }
                        public long LateFilingFee234F { get; set; }
                        public long TotalIntrstPay { get; set; }
                    }
                }
                public class TaxPaidJson
                {
                    public TaxesPaidJson TaxesPaid { get; set; }
                    /// <summary>
                    /// BalTaxPayable is stored as set, with no link to TaxesPaid or to the
                    /// liability figures.
                    /// </summary>
                    public long BalTaxPayable { get; set; }

                    public class TaxesPaidJson
                    {
                        public long AdvanceTax { get; set; }
                        public long TDS { get; set; }
                        public long TCS { get; set; }
                        public long SelfAssessmentTax { get; set; }
                        public long TotalTaxesPaid { get; set; }
                    }
                }
                public class RefundJson
                {
                    /// <summary>
                    /// RefundDue is not computed from the other values. Both it and BalTaxPayable
                    /// are always written, even when 0.
                    /// </summary>
                    public long RefundDue { get; set; }
                    public long NetTaxPyblOn115TDInc { get; set; }
                    public BankAccountDtlsJson BankAccountDtls { get; set; }

                    public class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// BankDtlsFlag is written as given. No check ties it to whether
                        /// AddtnlBankDetails holds any entries.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }

                        /// <summary>
                        /// A null ForeignBankDetails list leaves the key out. AddtnlBankDetails
                        /// above has no such attribute, so a null list there follows the
                        /// serializer's default null handling.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }

                        public class BankDetailTypeJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo
                            {
                                get; set;
                            }

                            /// <summary>
                            /// Json.NET calls ShouldSerializeBankAccountNo before writing
                            /// BankAccountNo. Both null and "" leave the key out, so an account row
                            /// can appear in the output without an account number.
                            /// </summary>
                            public bool ShouldSerializeBankAccountNo()
                            {
                                if (string.IsNullOrEmpty(this.BankAccountNo))
                                    return false;
                                return true;
                            }

                            /// <summary>
                            /// Only null is dropped here. An empty AccountType is still written as
                            /// "", unlike BankAccountNo above, which also drops "".
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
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
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the same year's other return, which declares it.
            public class ScheduleITJson
            {
                /// <summary>
                /// A null list leaves the TaxPayment key out, while TotalTaxPayments below is still
                /// written.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                /// <summary>
                /// TotalTaxPayments is not computed from the TaxPayment list. It is written exactly
                /// as the caller sets it, including 0 when the list is null and left out.
                /// </summary>
                public long TotalTaxPayments { get; set; }
                public class TaxPaymentJson
                {
                    /// <summary>
                    /// BSRCode is written as given, even when null, because it has no null-ignore
                    /// attribute or ShouldSerialize method.
                    /// </summary>
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is a string and is written exactly as given. No date format is
                    /// applied or checked here.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
            }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the same year's other return, which declares it.
            public class ScheduleTDS2Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                /// <summary>
                /// TotalTDSonOthThanSals is stored, not summed from the list, and is always
                /// written.
                /// </summary>
                public long TotalTDSonOthThanSals { get; set; }
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }

                    /// <summary>
                    /// A PANofOtherPerson that is null or "" leaves the key out. The value is
                    /// written as given, with no format check.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.PANofOtherPerson))
                            return false;
                        return true;
                    }
                    public long AadhaarOfOtherPerson { get; set; }

                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        // A value of 0 stands for "no Aadhaar given" and leaves the key out. Any
                        // non-zero number is written, with no check on its length.
                        if (this.AadhaarOfOtherPerson != 0)
                            return true;
                        return false;
                    }
                    public string TANOfDeductor { get; set; }
                    /// <summary>
                    /// DeductedYr is an int here and a long in ScheduleTDS3Json. Both serialize as
                    /// plain JSON numbers, so the output shape is the same.
                    /// </summary>
                    public int DeductedYr { get; set; }

                    /// <summary>
                    /// A value of 0 means "year not given" and leaves the key out. Any non-zero
                    /// value, including a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }

                    /// <summary>
                    /// A BroughtFwdTDSAmt of 0 is left out of the output rather than written as 0.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (this.BroughtFwdTDSAmt != 0)
                            return true;
                        return false;
                    }
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }

                    /// <summary>
                    /// A GrossAmount of 0 is left out of the output. Non-zero amounts, including
                    /// negative ones, are written.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (this.GrossAmount != 0)
                            return true;
                        return false;
                    }

                    public string HeadOfIncome { get; set; }

                    /// <summary>
                    /// A HeadOfIncome that is null or "" leaves the key out. Any other text is
                    /// written as given, with no check against a list of heads.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(this.HeadOfIncome))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// AmtCarriedFwd is always written, including 0, because it has no
                    /// ShouldSerialize method.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                    public class TaxDeductCreditDtlsJson
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        /// <summary>
                        /// Each deducted or claimed amount with a ShouldSerialize method is left
                        /// out when it is exactly 0.
                        /// </summary>
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {
                            if (this.TaxDeductedOwnHands != 0)
                                return true;
                            return false;
                        }
                        public long TaxDeductedIncome { get; set; }

                        public bool ShouldSerializeTaxDeductedIncome()
                        {
                            if (this.TaxDeductedIncome != 0)
                                return true;
                            return false;
                        }
                        public long TaxDeductedTDS { get; set; }
                        public bool ShouldSerializeTaxDeductedTDS()
                        {
                            if (this.TaxDeductedTDS != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// TaxClaimedOwnHands has no ShouldSerialize method, so it is always
                        /// written, even when 0. Its sibling amounts are left out at 0.
                        /// </summary>
                        public long TaxClaimedOwnHands { get; set; }

                        public long TaxClaimedIncome { get; set; }

                        public bool ShouldSerializeTaxClaimedIncome()
                        {
                            if (this.TaxClaimedIncome != 0)
                                return true;
                            return false;
                        }
                        public long TaxClaimedTDS { get; set; }

                        public bool ShouldSerializeTaxClaimedTDS()
                        {
                            if (this.TaxClaimedTDS != 0)
                                return true;
                            return false;
                        }
                        public string TaxClaimedSpouseOthPrsnPAN { get; set; }

                        /// <summary>
                        /// Here the PAN is a string and is left out when null or "". Compare the
                        /// long field with the same name in ScheduleTDS3Json.
                        /// </summary>
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {
                            if (string.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN))
                                return false;
                            return true;
                        }
                    }
                }

            }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the same year's other return, which declares it.
            public class ScheduleTDS3Json
            {
                /// <summary>
                /// This list has no null-ignore attribute, unlike the lists in the TDS2, TCS and
                /// tax-payment schedules. A null list here follows the serializer's default null
                /// handling.
                /// </summary>
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }
                public class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }

                    public string PANofOtherPerson { get; set; }

                    public bool ShouldSerializePANofOtherPerson()
                    { if (string.IsNullOrEmpty(this.PANofOtherPerson)) return false; return true; }
                    public long AadhaarOfOtherPerson { get; set; }

                    /// <summary>
                    /// A value of 0 leaves AadhaarOfOtherPerson out of the output. Any non-zero
                    /// number is written unchecked.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (this.AadhaarOfOtherPerson != 0)
                            return true;
                        return false;
                    }
                    public string PANOfBuyerTenant { get; set; }
                    public long AadhaarOfBuyerTenant { get; set; }

                    /// <summary>
                    /// A value of 0 leaves AadhaarOfBuyerTenant out. PANOfBuyerTenant above has no
                    /// ShouldSerialize method, so it is written even when null.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {

                        if (this.AadhaarOfBuyerTenant != 0)
                            return true;
                        return false;
                    }
                    public long DeductedYr { get; set; }

                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }

                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (this.BroughtFwdTDSAmt != 0)
                            return true;
                        return false;
                    }
                    public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }

                    public bool ShouldSerializeGrossAmount()
                    {
                        if (this.GrossAmount != 0)
                            return true;
                        return false;
                    }
                    public string HeadOfIncome { get; set; }

                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(this.HeadOfIncome))
                            return false;

                        return true;
                    }

                    /// <summary>
                    /// AmtCarriedFwd is always written, including 0, because it has no
                    /// ShouldSerialize method.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                    public class Taxdeductcreditdtls1
                    {
                        public long TaxDeductedOwnHands { get; set; }
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {
                            if (this.TaxDeductedOwnHands != 0)
                                return true;
                            return false;
                        }
                        public long TaxDeductedIncome { get; set; }
                        public bool ShouldSerializeTaxDeductedIncome()
                        {
                            if (this.TaxDeductedIncome != 0)
                                return true;
                            return false;
                        }
                        public long TaxDeductedTDS { get; set; }
                        public bool ShouldSerializeTaxDeductedTDS()
                        {
                            if (this.TaxDeductedTDS != 0)
                                return true;
                            return false;
                        }
                        /// <summary>
                        /// TaxClaimedOwnHands has no ShouldSerialize method, so it is always
                        /// written, even when 0, while the other claimed and deducted amounts are
                        /// left out at 0.
                        /// </summary>
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; }

                        public bool ShouldSerializeTaxClaimedIncome()
                        {
                            if (this.TaxClaimedIncome != 0)
                                return true;
                            return false;
                        }
                        public long TaxClaimedTDS { get; set; }

                        public bool ShouldSerializeTaxClaimedTDS()
                        {
                            if (this.TaxClaimedTDS != 0)
                                return true;
                            return false;
                        }
                        public long TaxClaimedSpouseOthPrsnPAN { get; set; }

                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {

                            // In this schedule the field is a long and is left out when 0. In
                            // ScheduleTDS2Json the field with the same name is a string and is
                            // left out when null or "". The JSON value type for this key therefore
                            // differs between the two schedules.
                            if (this.TaxClaimedSpouseOthPrsnPAN != 0)
                                return true;
                            return false;
                        }

                        /// <summary>
                        /// A null or empty value leaves the key out. Any other string, including
                        /// whitespace, is written as given.
                        /// </summary>
                        public string SpouseOthPrsnAadhaar { get; set; }

                        public bool ShouldSerializeSpouseOthPrsnAadhaar()
                        {
                            if (string.IsNullOrEmpty(this.SpouseOthPrsnAadhaar))
                                return false;
                            return true;
                        }
                    }

                }

            }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the same year's other return, which declares it.
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                /// <summary>
                /// TotalSchTCS is stored, not summed from TCSDetails, and is always written.
                /// </summary>
                public long TotalSchTCS { get; set; }
                public class TCSDetailsJson
                {
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }

                        public string PANofOtherPerson { get; set; }

                        /// <summary>
                        /// PANofOtherPerson is written only when it is non-empty. TCSCreditName and
                        /// TAN are always written, even when null.
                        /// </summary>
                        public bool ShouldSerializePANofOtherPerson()
                        { if (!string.IsNullOrEmpty(this.PANofOtherPerson)) return true; return false; }

                    }

                    public int DeductedYr { get; set; }

                    public bool ShouldSerializeDeductedYr()
                    {
                        // Only a positive year is written. A zero or negative DeductedYr leaves
                        // the key out here, while the TDS schedules below use != 0 and would write
                        // a negative year.
                        if (this.DeductedYr > 0)
                            return true;
                        return false;
                    }
                    /// <summary>
                    /// BroughtFwdTCSAmt has no zero check, unlike BroughtFwdTDSAmt in the TDS
                    /// schedules. A 0 here is written as 0.
                    /// </summary>
                    public long BroughtFwdTCSAmt { get; set; }
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }

                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }

                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }

                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }

                            public bool ShouldSerializeTaxClaimedTCS()
                            {
                                // Only a positive claimed amount is written. Zero and negative
                                // values both leave TaxClaimedTCS out of the output.
                                if (this.TaxClaimedTCS > 0)
                                    return true;
                                return false;
                            }

                            public string PANOfOthrPrsn { get; set; }
                            /// <summary>
                            /// PANOfOthrPrsn is written only when it is non-empty.
                            /// </summary>
                            public bool ShouldSerializePANOfOthrPrsn()
                            { if (!string.IsNullOrEmpty(this.PANOfOthrPrsn)) return true; return false; }

                        }

                    }
                    /// <summary>
                    /// AmtCarriedFwd is always written, including 0. So are BroughtFwdTCSAmt and
                    /// both current-year amounts, since none of them has a ShouldSerialize method.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                }
            }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.9.cs), the same year's other return, which declares it.
            public class VerificationJson
            {
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                    public string Capacity { get; set; }

                }
                public DeclarationJson Declaration { get; set; }
                /// <summary>
                /// Date and Place belong to the verification itself, beside the signer's
                /// declaration details rather than inside them.
                /// </summary>
                public string Date { get; set; }
                public string Place { get; set; }

            }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            /// <summary>
            /// CreationInfo, Form_ITR7, the PartA_GEN blocks, PartA_139_8A, PartB_TTI, PartB-ATI
            /// and Verification carry no NullValueHandling.Ignore, so each is written as null when
            /// unset; the schedules below are left out entirely when null.
            /// </summary>
            public CreationInfoJson CreationInfo { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            public Form_ITR7Json Form_ITR7 { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            public PartA_GEN1Json PartA_GEN1 { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            public PartA_GEN2Json PartA_GEN2 { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            /// <summary>
            /// A schedule left null is omitted from the output, so a return that has no use for a
            /// schedule simply does not set it.
            /// </summary>
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleIJson ITRScheduleI { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleIAJson ITRScheduleIA { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleDJson ITRScheduleD { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleDAJson ITRScheduleDA { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleJJson ITRScheduleJ { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PARTA_BSJson PARTA_BS { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ITRScheduleRJson ITRScheduleR { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleVDAJson ScheduleVDA { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleLAJson ScheduleLA { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleETJson ScheduleET { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleVCJson ScheduleVC { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleAIJson ScheduleAI { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleAJson ScheduleA { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IJson ScheduleIE_I { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IIJson ScheduleIE_II { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IIIJson ScheduleIE_III { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleIE_IVJson ScheduleIE_IV { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleHPJson ScheduleHP { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleCGJson ScheduleCG { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleOSJson ScheduleOS { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleOAJson ScheduleOA { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public CorpScheduleBPJson CorpScheduleBP { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleCYLAJson ScheduleCYLA { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public SchedulePTIJson SchedulePTI { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleSIJson ScheduleSI { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Schedule115TDJson Schedule115TD { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public Schedule115BBIJson Schedule115BBI { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFSIJson ScheduleFSI { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTR1Json ScheduleTR1 { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleFAJson ScheduleFA { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleSHJson ScheduleSH { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TIJson PartB_TI { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            public PartB_TTIJson PartB_TTI { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TI2Json PartB_TI2 { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public PartB_TI3Json PartB_TI3 { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleITJson ScheduleIT { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS2Json ScheduleTDS2 { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTDS3Json ScheduleTDS3 { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public ScheduleTCSJson ScheduleTCS { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            public VerificationJson Verification { get; set; }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            /// <summary>
            /// Header fields are all plain strings with no omission rules, so every key is written
            /// even when null.
            /// </summary>
            public class CreationInfoJson
            {
                /// <summary>
                /// Every field of this block is written, as null when unset.
                /// </summary>
                public string SWVersionNo { get; set; }
                public string SWCreatedBy { get; set; }
                public string JSONCreatedBy { get; set; }
                public string JSONCreationDate { get; set; }
                public string IntermediaryCity { get; set; }
                public string Digest { get; set; }
            }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            public class Form_ITR7Json
            {
                public string FormName { get; set; }
                public string Description { get; set; }
                public string AssessmentYear { get; set; }
                public string SchemaVer { get; set; }
                public string FormVer { get; set; }
            }
            // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
            public class PartA_GEN1Json
            {
                public OrgFirmInfoJson OrgFirmInfo { get; set; }

                public string ProjectOrInstDtlsFlg { get; set; }
                /// <summary>
                /// Json.NET calls ShouldSerialize&lt;Name&gt; while writing and leaves the property
                /// out when it returns false, so a null or empty flag produces no key at all rather
                /// than "ProjectOrInstDtlsFlg": "" in the filing file.
                /// </summary>
                public bool ShouldSerializeProjectOrInstDtlsFlg()
                {
                    if (string.IsNullOrEmpty(ProjectOrInstDtlsFlg))
                        return false;
                    else
                        return true;
                }

                /// <summary>
                /// A null list is omitted; an empty list is still written as [], since
                /// NullValueHandling only tests for null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ProjectOrInstDtlsJson> ProjectOrInstDtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<RegApprUnderITADtlsJson> RegApprUnderITADtls { get; set; }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<RegApprUnderOthITADtlsJson> RegApprUnderOthITADtls { get; set; }

                /// <summary>
                /// FilingStatus has no Ignore setting, so it is written as null when unset.
                /// </summary>
                public FilingStatusJson FilingStatus { get; set; }

                public class OrgFirmInfoJson
                {
                    public AssesseeNameJson AssesseeName { get; set; }
                    public string PAN { get; set; }
                    public AddressJson Address { get; set; }

                    /// <summary>
                    /// Dates are kept as strings, so their format is whatever the caller puts in;
                    /// nothing here parses or checks them.
                    /// </summary>
                    public string DateOFFormOrIncorp { get; set; }
                    public string StatusOrCompanyType { get; set; }

                    public string SubStatus { get; set; }
                    /// <summary>
                    /// SubStatus is written only when it holds text.
                    /// </summary>
                    public bool ShouldSerializeSubStatus()
                    {
                        if (string.IsNullOrEmpty(SubStatus))
                            return false;
                        else
                            return true;
                    }

                    public string ReturnFurnishedSec { get; set; }
                    public string SecExemptionClaimed { get; set; }

                    public class AssesseeNameJson
                    {
                        public string SurNameOrOrgName { get; set; }
                    }

                    public class AddressJson
                    {
                        public string ResidenceNo { get; set; }
                        /// <summary>
                        /// Unlike ResidenceName, this goes straight to Shared.IsValidText with no
                        /// empty check first, so whatever IsValidText does with null or an empty
                        /// string decides whether ResidenceNo is written.
                        /// </summary>
                        public bool ShouldSerializeResidenceNo()
                        {
                            if (Shared.IsValidText(ResidenceNo))
                                return true;
                            else
                                return false;
                        }

                        public string ResidenceName { get; set; }
                        /// <summary>
                        /// Null or empty is rejected before Shared.IsValidText is consulted, so
                        /// IsValidText only ever sees a non-empty ResidenceName here; the key is
                        /// written only when both tests pass.
                        /// </summary>
                        public bool ShouldSerializeResidenceName()
                        {
                            if (string.IsNullOrEmpty(ResidenceName))
                                return false;
                            else if (Shared.IsValidText(ResidenceName))
                                return true;
                            else
                                return false;
                        }

                        public string RoadOrStreet { get; set; }
                        /// <summary>
                        /// RoadOrStreet follows the ResidenceName rule: empty is dropped first,
                        /// then the text must also pass Shared.IsValidText.
                        /// </summary>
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
                        /// <summary>
                        /// Same rule as ResidenceNo: only Shared.IsValidText decides, with no
                        /// separate null or empty test.
                        /// </summary>
                        public bool ShouldSerializeLocalityOrArea()
                        {
                            if (Shared.IsValidText(LocalityOrArea))
                                return true;
                            else
                                return false;
                        }

                        /// <summary>
                        /// CityOrTownOrDistrict and StateCode have no ShouldSerialize method, so
                        /// they are always written, as null when unset, since no
                        /// NullValueHandling.Ignore is set on them.
                        /// </summary>
                        public string CityOrTownOrDistrict { get; set; }
                        public string StateCode { get; set; }
                        public string CountryCode { get; set; }
                        public bool ShouldSerializeCountryCode()
                        {
                            if (string.IsNullOrEmpty(CountryCode))
                                return false;
                            else
                                return true;
                        }

                        public int PinCode { get; set; }
                        /// <summary>
                        /// PinCode is an int, so an unset value reads as 0 and 0 is taken to mean
                        /// absent; a real pin of 0 could not be written.
                        /// </summary>
                        public bool ShouldSerializePinCode()
                        {
                            if (PinCode != 0)
                                return true;
                            else
                                return false;
                        }

                        public string ZipCode { get; set; }
                        /// <summary>
                        /// ZipCode is a string alongside the numeric PinCode; each is written only
                        /// when it holds a value, so both, either or neither can appear.
                        /// </summary>
                        public bool ShouldSerializeZipCode()
                        {
                            if (string.IsNullOrEmpty(ZipCode))
                                return false;
                            else
                                return true;
                        }
                        /// <summary>
                        /// Null Phone is left out entirely; when present, its STDcode and PhoneNo
                        /// are always written, including zeros.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public PhoneJson Phone { get; set; }
                        public long Fax { get; set; }
                        /// <summary>
                        /// Fax is a long with 0 meaning absent, so an unset fax never appears as
                        /// "Fax": 0.
                        /// </summary>
                        public bool ShouldSerializeFax()
                        {
                            if (Fax != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// CountryCodeMobile and MobileNo have no ShouldSerialize method, so they
                        /// are always written, as 0 when unset.
                        /// </summary>
                        public int CountryCodeMobile { get; set; }
                        public long MobileNo { get; set; }

                        public int CountryCodeMobileNoSec { get; set; }
                        /// <summary>
                        /// The secondary mobile country code and number are each dropped when 0 and
                        /// checked on their own, so one can be written without the other.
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
                        /// EmailAddress is always written; only EmailAddressSecondary is dropped
                        /// when empty.
                        /// </summary>
                        public string EmailAddress { get; set; }

                        public string EmailAddressSecondary { get; set; }
                        public bool ShouldSerializeEmailAddressSecondary()
                        {
                            if (string.IsNullOrEmpty(EmailAddressSecondary))
                                return false;
                            else
                                return true;
                        }

                        public class PhoneJson
                        {
                            public int STDcode { get; set; }
                            public long PhoneNo { get; set; }
                        }
                    }
                }


                public class ProjectOrInstDtlsJson
                {
                    public string NameOfProjectOrInst { get; set; }
                    public string ActivityNature { get; set; }
                    public string ClassificationCode { get; set; }
                }

                public class RegApprUnderITADtlsJson
                {
                    public string SectionRegistered { get; set; }
                    public string RegSecExmpClaimed { get; set; }
                    public string RegApprovalDate { get; set; }
                    public string ApprovalRegistrationNo { get; set; }
                    public string ApprovingAuthority { get; set; }

                    public string EffectiveDate { get; set; }
                    /// <summary>
                    /// EffectiveDate is optional within each registration entry and is dropped when
                    /// empty; the other fields of the entry are always written.
                    /// </summary>
                    public bool ShouldSerializeEffectiveDate()
                    {
                        if (string.IsNullOrEmpty(EffectiveDate))
                            return false;
                        else
                            return true;
                    }
                }

                public class RegApprUnderOthITADtlsJson
                {
                    public string LawRegistered { get; set; }
                    public string OtherLawDesc { get; set; }
                    /// <summary>
                    /// OtherLawDesc is dropped when empty and written whenever it holds text,
                    /// whatever LawRegistered holds.
                    /// </summary>
                    public bool ShouldSerializeOtherLawDesc()
                    {
                        if (string.IsNullOrEmpty(OtherLawDesc))
                            return false;
                        else
                            return true;
                    }
                    public string RegApprDate { get; set; }

                    public string ApprovalRegistrationNo { get; set; }
                    public string ApprovingAuthority { get; set; }

                    public string EffectiveDate { get; set; }
                    public bool ShouldSerializeEffectiveDate()
                    {
                        if (string.IsNullOrEmpty(EffectiveDate))
                            return false;
                        else
                            return true;
                    }
                }

                public class FilingStatusJson
                {
                    public ReturnFileSecJson ReturnFileSec { get; set; }
                    /// <summary>
                    /// ReceiptNo is a long with 0 meaning absent, so it appears only when a nonzero
                    /// number is set.
                    /// </summary>
                    public long ReceiptNo { get; set; }
                    public bool ShouldSerializeReceiptNo()
                    {
                        if (ReceiptNo != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// The original-filing date and the notice number and date are each dropped
                    /// when empty and tested separately, so any mix of them can be written.
                    /// </summary>
                    public string OrigRetFiledDate { get; set; }
                    public bool ShouldSerializeOrigRetFiledDate()
                    {
                        if (string.IsNullOrEmpty(OrigRetFiledDate))
                            return false;
                        else
                            return true;
                    }

                    public string UniqueNumNoticeUs { get; set; }
                    public bool ShouldSerializeUniqueNumNoticeUs()
                    {
                        if (string.IsNullOrEmpty(UniqueNumNoticeUs))
                            return false;
                        else
                            return true;
                    }
                    public string NoticeDateUnderSec { get; set; }
                    public bool ShouldSerializeNoticeDateUnderSec()
                    {
                        if (string.IsNullOrEmpty(NoticeDateUnderSec))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// ResidentialStatus has no omission rule and is always written.
                    /// </summary>
                    public string ResidentialStatus { get; set; }

                    public string ClaimUS9090A91Flg { get; set; }
                    public bool ShouldSerializeClaimUS9090A91Flg()
                    {
                        if (string.IsNullOrEmpty(ClaimUS9090A91Flg))
                            return false;
                        else
                            return true;
                    }

                    public string AsseseeRepFlg { get; set; }
                    public bool ShouldSerializeAsseseeRepFlg()
                    {
                        if (string.IsNullOrEmpty(AsseseeRepFlg))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// AssesseeRep is omitted when null; nothing here ties it to AsseseeRepFlg, so
                    /// the flag and the block must be set together by the caller.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public AssesseeRepJson AssesseeRep { get; set; }

                    /// <summary>
                    /// PartnerInFirmFlg and HeldUnlistedEqShrPrYrFlg are always written, even when
                    /// empty, unlike AsseseeRepFlg.
                    /// </summary>
                    public string PartnerInFirmFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public PartnerInFirmJson PartnerInFirm { get; set; }

                    public string HeldUnlistedEqShrPrYrFlg { get; set; }

                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public HeldUnlistedEqShrPrYrJson HeldUnlistedEqShrPrYr { get; set; }

                    /// <summary>
                    /// LEIDtls is omitted when null; when set, each of its two strings is dropped
                    /// separately when empty, so an empty block can still be written as {}.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public LEIDtlsJSon LEIDtls { get; set; }
                    public class LEIDtlsJSon
                    {
                        public string LEINumber { get; set; }
                        public bool ShouldSerializeLEINumber()
                        {
                            if (string.IsNullOrEmpty(LEINumber))
                                return false;
                            else
                                return true;
                        }

                        public string ValidUptoDate { get; set; }

                        public bool ShouldSerializeValidUptoDate()
                        {
                            if (string.IsNullOrEmpty(ValidUptoDate))
                                return false;
                            else
                                return true;
                        }
                    }

                    public class ReturnFileSecJson
                    {
                        /// <summary>
                        /// IncomeTaxSec is an int and always written, so an unset section goes out
                        /// as 0.
                        /// </summary>
                        public int IncomeTaxSec { get; set; }
                    }

                    public class AssesseeRepJson
                    {
                        public string RepName { get; set; }
                        public string RepCapacity { get; set; }
                        public string RepAddress { get; set; }

                        public string RepPAN { get; set; }
                        /// <summary>
                        /// The representative's PAN and Aadhaar are each optional and dropped when
                        /// empty; name, capacity and address are always written.
                        /// </summary>
                        public bool ShouldSerializeRepPAN()
                        {
                            if (string.IsNullOrEmpty(RepPAN))
                                return false;
                            else
                                return true;
                        }

                        public string RepAadhaar { get; set; }
                        public bool ShouldSerializeRepAadhaar()
                        {
                            if (string.IsNullOrEmpty(RepAadhaar))
                                return false;
                            else
                                return true;
                        }
                    }

                    public class PartnerInFirmJson
                    {
                        /// <summary>
                        /// Inside a non-null PartnerInFirm the list has no Ignore setting, so a
                        /// null list is written as null.
                        /// </summary>
                        public List<PartnerInFirmDtlsJson> PartnerInFirmDtls { get; set; }

                        public class PartnerInFirmDtlsJson
                        {
                            public string NameOfFirm { get; set; }
                            public string PAN { get; set; }
                        }
                    }

                    public class HeldUnlistedEqShrPrYrJson
                    {
                        public List<HeldUnlistedEqShrPrYrDtlsJson> HeldUnlistedEqShrPrYrDtls { get; set; }

                        public class HeldUnlistedEqShrPrYrDtlsJson
                        {
                            public string NameOfCompany { get; set; }
                            public string CompanyType { get; set; }

                            public string PAN { get; set; }
                            public bool ShouldSerializePAN()
                            {
                                if (string.IsNullOrEmpty(PAN))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// Opening and closing balances are always written, even as 0; only the
                            /// movements during the year below are dropped at 0.
                            /// </summary>
                            public long OpngBalNumberOfShares { get; set; }
                            public long OpngBalCostOfAcquisition { get; set; }

                            public long ShrAcqDurYrNumberOfShares { get; set; }

                            /// <summary>
                            /// Acquisition fields are each dropped at 0 and tested separately, so a
                            /// row with shares bought shows only the nonzero prices.
                            /// </summary>
                            public bool ShouldSerializeShrAcqDurYrNumberOfShares()
                            {
                                if (ShrAcqDurYrNumberOfShares != 0)
                                    return true;
                                else
                                    return false;
                            }

                            public long FaceValuePerShare { get; set; }

                            public bool ShouldSerializeFaceValuePerShare()
                            {
                                if (FaceValuePerShare != 0)
                                    return true;
                                else
                                    return false;
                            }

                            public long IssuePricePerShare { get; set; }

                            public bool ShouldSerializeIssuePricePerShare()
                            {
                                if (IssuePricePerShare != 0)
                                    return true;
                                else
                                    return false;
                            }

                            public long PurchasePricePerShare { get; set; }

                            public bool ShouldSerializePurchasePricePerShare()
                            {
                                if (PurchasePricePerShare != 0)
                                    return true;
                                else
                                    return false;
                            }

                            public long ShrTrnfNumberOfShares { get; set; }

                            /// <summary>
                            /// A row with no transfer leaves out both count and consideration,
                            /// since each is 0.
                            /// </summary>
                            public bool ShouldSerializeShrTrnfNumberOfShares()
                            {
                                if (ShrTrnfNumberOfShares != 0)
                                    return true;
                                else
                                    return false;
                            }

                            public long ShrTrnfSaleConsideration { get; set; }

                            public bool ShouldSerializeShrTrnfSaleConsideration()
                            {
                                if (ShrTrnfSaleConsideration != 0)
                                    return true;
                                else
                                    return false;
                            }

                            /// <summary>
                            /// Closing balances are stored, not derived; nothing here checks that
                            /// opening plus acquired minus transferred equals closing, e.g. 100 +
                            /// 50 - 30 = 120.
                            /// </summary>
                            public long ClsngBalNumberOfShares { get; set; }
                            public long ClsngBalCostOfAcquisition { get; set; }
                        }
                    }
                }

            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        partial class ITR7Json
        {
            partial class PartB_TI2Json
            {
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.8.cs), the same year's other return, which declares it.
                public long IncChrgbleMaxMarginalRates { get; set; }
            }
            partial class PartA_GEN2Json
            {
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                /// <summary>
                /// OtherDetailsFor7 is omitted when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public OtherDetailsFor7Json OtherDetailsFor7 { get; set; }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                /// <summary>
                /// LiableSec44ABflg and LiableAnyOthThnINTActflg are always written; their detail
                /// lists are omitted only when null, not when the flag says no.
                /// </summary>
                public string LiableSec44ABflg { get; set; }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuditDetailsJson> AuditDetails { get; set; }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                public string LiableAnyOthThnINTActflg { get; set; }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<LiableAnyOthThnINTActDetailsJson> LiableAnyOthThnINTActDetails { get; set; }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<PartnerOrMemberInfoJson> PartnerOrMemberInfo { get; set; }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuthorFounderDtls5percentJson> AuthorFounderDtls5percent { get; set; }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<AuthorFounderDtls5percentNonIndJson> AuthorFounderDtls5percentNonInd { get; set; }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionUs13_3bDtlsJson> ContributionUs13_3bDtls { get; set; }
                // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ContributionHUFDtlsJson> ContributionHUFDtls { get; set; }
            }
        }
    }
}

namespace BriteRex.API21
{
    public partial class ITR7_24MainJson
    {
        partial class ITR7Json
        {
            partial class PartA_GEN2Json
            {
                partial class OtherDetailsFor7Json
                {
                    // Taken from ITR7U_24MainJson (ITR7U_24MainJson.2.cs), the same year's other return, which declares it.
                    public string DateOfFreshReg { get; set; }
                    // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                    public OtherDetailsUs2_15Json OtherDetailsUs2_15 { get; set; }
                    // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                    public string ChangeInActivitiesDuringYr { get; set; }
                    // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                    public string DateOfChange { get; set; }
                    // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                    /// <summary>
                    /// Ignore on a string drops only null; an empty string is still written as "",
                    /// unlike the ShouldSerialize fields above.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FreshRegSec12A { get; set; }
                    // Taken from ITR7U_24MainJson (ITR7U_24MainJson.cs), the same year's other return, which declares it.
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string FreshRegGrantedUs12AA { get; set; }
                }
            }
        }
    }
}
