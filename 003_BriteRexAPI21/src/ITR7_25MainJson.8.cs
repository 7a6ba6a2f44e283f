/*
 * Declares nested data classes that Json.NET writes to and reads from JSON: refund bank accounts,
 * ScheduleIT tax payments, the TDS2, TDS3 and TCS schedules, and the verification block. Each
 * class maps one JSON object and each List maps one array. No attribute sets a key name, so keys
 * match the C# property names as written. Output is trimmed in two ways: NullValueHandling.Ignore
 * drops a null value, and ShouldSerializeX methods, which Json.NET finds by name, drop a property
 * that is zero, null or empty. Reading JSON never calls these methods, so a missing key leaves the
 * default 0 or null.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7_25MainJson
    {
        public partial class ITR7Json
        {

            public partial class PartB_TTIJson
            {
                public partial class RefundJson
                {
                    public partial class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// One domestic bank account. IFSCCode, BankName and UseForRefund have no
                        /// check, so they are written even when null under default settings.
                        /// BankAccountNo and AccountType can be left out.
                        /// </summary>
                        public class BankDetailTypeJson
                        {
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }
                            public string BankAccountNo { get; set; }
                            /// <summary>
                            /// Json.NET calls this before writing BankAccountNo and skips the key
                            /// when it returns false. Null and "" are dropped, but " " is still
                            /// written. This method's name must keep matching the property name;
                            /// otherwise the check silently stops applying.
                            /// </summary>
                            public bool ShouldSerializeBankAccountNo()
                            {
                                if (string.IsNullOrEmpty(BankAccountNo))
                                    return false;
                                else
                                    return true;
                            }
                            public string UseForRefund { get; set; }
                            /// <summary>
                            /// Unlike the check on BankAccountNo, this drops only null, so an empty
                            /// AccountType is still written as "".
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string AccountType { get; set; }
                        }

                        /// <summary>
                        /// Has no attributes or checks, so each of the four strings is written even
                        /// when unset, unless the serializer's own settings ignore nulls.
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

            public class ScheduleITJson
            {
                /// <summary>
                /// A null list leaves the TaxPayment key out entirely, but an empty list is still
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; } 
                /// <summary>
                /// Has no check, so it is written even when 0. Nothing in this class sums the Amt
                /// values into it; it holds whatever the caller sets.
                /// </summary>
                public long TotalTaxPayments { get; set; } 
                public class TaxPaymentJson
                {
                    public string BSRCode { get; set; } 
                    /// <summary>
                    /// Kept as a string, so the date text passes through unchanged in either
                    /// direction with no format check.
                    /// </summary>
                    public string DateDep { get; set; } 
                    /// <summary>
                    /// SrlNoOfChaln and Amt have no ShouldSerialize methods, so every payment row
                    /// writes both, even when they are 0.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; } 
                    public long Amt { get; set; } 
                }
            }

            public class ScheduleTDS2Json
            {
                /// <summary>
                /// Same rule as the TaxPayment list: a null list is dropped, and an empty list is
                /// written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; } 
                public long TotalTDSonOthThanSals { get; set; } 
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; } 
                    public string PANofOtherPerson { get; set; } 
                    /// <summary>
                    /// Returns false for null or "", so a row without another person's PAN has no
                    /// PANofOtherPerson key. A value such as "X" is written as is.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {

                        if (string.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;

                    }
                    public long AadhaarOfOtherPerson { get; set; } 
                    /// <summary>
                    /// Any non-zero value is written, including a negative one. A value of 0, which
                    /// is also what an unread property holds, leaves the key out. For example, 0
                    /// gives no key and 12 gives "AadhaarOfOtherPerson":12.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {

                        if (AadhaarOfOtherPerson != 0)
                            return true;
                        else
                            return false;
                    }
                    public string TANOfDeductor { get; set; } 
                    /// <summary>
                    /// An int here but a long in the TDS3 row, so a JSON number beyond int range
                    /// cannot be read into this property.
                    /// </summary>
                    public int DeductedYr { get; set; } 
                    public bool ShouldSerializeDeductedYr()
                    {

                        // With DeductedYr = 0 the key is dropped; with 5, or even -1, it is
                        // written, because the test is != 0 rather than > 0.
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; } 
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {

                        if (BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Has no attribute or check, so a null TaxDeductCreditDtls is written as null
                    /// under default serializer settings instead of being left out.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    /// <summary>
                    /// Each amount here pairs with a != 0 check that drops 0 but keeps negatives,
                    /// except TaxClaimedOwnHands, which has no check.
                    /// </summary>
                    public class TaxDeductCreditDtlsJson
                    {
                        public long TaxDeductedOwnHands { get; set; } 
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {

                            if (TaxDeductedOwnHands != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TaxDeductedIncome { get; set; } 
                        public bool ShouldSerializeTaxDeductedIncome()
                        {

                            if (TaxDeductedIncome != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TaxDeductedTDS { get; set; } 
                        public bool ShouldSerializeTaxDeductedTDS()
                        {

                            if (TaxDeductedTDS != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Has no ShouldSerialize method, so it is written even when 0, unlike the
                        /// other amounts beside it. Adding a check would change the shape of the
                        /// output.
                        /// </summary>
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; } 
                        public bool ShouldSerializeTaxClaimedIncome()
                        {

                            if (TaxClaimedIncome != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TaxClaimedTDS { get; set; } 
                        public bool ShouldSerializeTaxClaimedTDS()
                        {

                            if (TaxClaimedTDS != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// In this class the PAN is a string and is dropped when null or empty. The
                        /// TDS3 class holds a long under the same name.
                        /// </summary>
                        public string TaxClaimedSpouseOthPrsnPAN { get; set; } 
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {

                            if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                                return false;
                            else
                                return true;
                        }

                    }
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// Drops a GrossAmount of 0 and writes any other value, so a row whose gross
                    /// amount is unset carries no key.
                    /// </summary>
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
                    /// <summary>
                    /// Has no check, so AmtCarriedFwd is written on every row even when 0.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; } 
                    public string TDSSection { get; set; }
                    public bool ShouldSerializeTDSSection()
                    {

                        if (string.IsNullOrEmpty(TDSSection))
                            return false;
                        else
                            return true;
                    }

                }
            }

            /// <summary>
            /// Holds TDS3 rows. Their shape and zero/empty checks follow the TDS2 rows, with extra
            /// buyer/tenant identifiers and some types changed.
            /// </summary>
            public class ScheduleTDS3Json
            {

                /// <summary>
                /// Has no NullValueHandling, unlike the TDS2 list, so a null TDS3onOthThanSalDtls
                /// falls to the serializer's own null setting and is written as null by default.
                /// </summary>
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; } 
                public long TotalTDS3OnOthThanSal { get; set; } 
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
                    public long AadhaarOfOtherPerson { get; set; } 
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {

                        if (AadhaarOfOtherPerson != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PANOfBuyerTenant has no check and is written even when null or empty. The
                    /// Aadhaar field beside it is dropped at 0.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; } 
                    public long AadhaarOfBuyerTenant { get; set; } 
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {

                        if (AadhaarOfBuyerTenant != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// A long here, where the TDS2 row uses int. The != 0 check works the same way
                    /// for both types.
                    /// </summary>
                    public long DeductedYr { get; set; } 
                    public bool ShouldSerializeDeductedYr()
                    {

                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; } 
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {

                        if (BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    public Taxdeductcreditdtls1 TaxDeductCreditDtls { get; set; }
                    /// <summary>
                    /// Has the same fields as the TDS2 credit details, except that
                    /// TaxClaimedSpouseOthPrsnPAN is a long checked against 0 and
                    /// SpouseOthPrsnAadhaar is an added string.
                    /// </summary>
                    public class Taxdeductcreditdtls1
                    {
                        public long TaxDeductedOwnHands { get; set; } 
                        public bool ShouldSerializeTaxDeductedOwnHands()
                        {

                            if (TaxDeductedOwnHands != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TaxDeductedIncome { get; set; } 
                        public bool ShouldSerializeTaxDeductedIncome()
                        {

                            if (TaxDeductedIncome != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TaxDeductedTDS { get; set; } 
                        public bool ShouldSerializeTaxDeductedTDS()
                        {

                            if (TaxDeductedTDS != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TaxClaimedOwnHands { get; set; }
                        public long TaxClaimedIncome { get; set; } 
                        public bool ShouldSerializeTaxClaimedIncome()
                        {

                            if (TaxClaimedIncome != 0)
                                return true;
                            else
                                return false;
                        }
                        public long TaxClaimedTDS { get; set; } 
                        public bool ShouldSerializeTaxClaimedTDS()
                        {

                            if (TaxClaimedTDS != 0)
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// Numeric here, so the key is dropped at 0. A JSON string value for this
                        /// key would have to parse as a number to be read.
                        /// </summary>
                        public long TaxClaimedSpouseOthPrsnPAN { get; set; } 
                        public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                        {

                            if (TaxClaimedSpouseOthPrsnPAN != 0)
                                return true;
                            else
                                return false;
                        }
                        public string SpouseOthPrsnAadhaar { get; set; } 
                        /// <summary>
                        /// Null and "" drop the key, and any other text is written unchanged.
                        /// </summary>
                        public bool ShouldSerializeSpouseOthPrsnAadhaar()
                        {

                            if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                                return false;
                            else
                                return true;
                        }

                    }
                    public long GrossAmount { get; set; } 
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
                    /// <summary>
                    /// Like the TDS2 row, AmtCarriedFwd is written even when 0 because it has no
                    /// check.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; } 
                    public string TDSSection { get; set; } 
                    public bool ShouldSerializeTDSSection()
                    {

                        if (string.IsNullOrEmpty(TDSSection))
                            return false;
                        else
                            return true;
                    }
                }
            }

            /// <summary>
            /// Holds TCS rows. Each row nests collector details, current-year amounts and claimed
            /// amounts as sub-objects instead of flat fields.
            /// </summary>
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }
                public class TCSDetailsJson
                {
                    /// <summary>
                    /// Has no check or attribute, so a null value here is written as null under
                    /// default settings.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TCSCreditName { get; set; }
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; }
                        public bool ShouldSerializePANofOtherPerson()
                        {
                            // Uses the same rule as the TDS rows with the test inverted: null or
                            // "" drops the key.
                            if (!string.IsNullOrEmpty(PANofOtherPerson))
                                return true;
                            else
                                return false;
                        }
                    }
                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        // Writes only positive years, so 0 and any negative value leave the key
                        // out. The TDS rows' != 0 test would write -1.
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// BroughtFwdTCSAmt has no check and is written even when 0.
                    /// </summary>
                    public long BroughtFwdTCSAmt { get; set; }
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }

                    /// <summary>
                    /// Both amounts are plain longs with no checks, so each is written even when 0.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }

                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }

                    /// <summary>
                    /// The key TCSAmtCollOthrHands appears twice. It is a long in TCSCurrFYDtls and
                    /// this nested object here, so the same name holds a number in one place and an
                    /// object in the other.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {

                        /// <summary>
                        /// Has no check, so it is written even when 0.
                        /// </summary>
                        public long TCSAmtCollOwnHands { get; set; }

                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }

                        public class TCSAmtCollOthrHandsJson
                        {
                            public long TaxClaimedTCS { get; set; }
                            public bool ShouldSerializeTaxClaimedTCS()
                            {
                                // Writes only positive values. For example, 500 is written, while
                                // 0 or -10 drops the key.
                                if (TaxClaimedTCS > 0)
                                    return true;
                                else
                                    return false;
                            }
                            public string PANOfOthrPrsn { get; set; }
                            public bool ShouldSerializePANOfOthrPrsn()
                            {
                                // Null or "" drops the key, and any other string is written.
                                if (!string.IsNullOrEmpty(PANOfOthrPrsn))
                                    return true;
                                else
                                    return false;
                            }
                        }
                    }

                    /// <summary>
                    /// Has no check, so it is written even when 0.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }

            /// <summary>
            /// Holds the declaration and where it was signed. Each string is written even when null
            /// under default settings.
            /// </summary>
            public class VerificationJson
            {
                public DeclarationJson Declaration { get; set; }

                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                    public string Capacity { get; set; }
                }

                /// <summary>
                /// Stored as a string, so the date and place text pass through unchanged with no
                /// format check.
                /// </summary>
                public string Date { get; set; }
                public string Place { get; set; }
            }

        }
    }

}
