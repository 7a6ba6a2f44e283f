/*
 * Declares Newtonsoft.Json data classes whose public properties become the keys and values of a
 * return document's JSON. Most of the classes are nested inside ITRJSon and hold only
 * auto-properties, so they just carry the values a caller fills in. What gets written is
 * controlled in two ways. A [JsonProperty(NullValueHandling = NullValueHandling.Ignore)] attribute
 * drops a list or child object when it is null. A public bool method named ShouldSerialize plus a
 * property name is found by Newtonsoft by that name and decides whether that property is written.
 * No class here computes any total or checks any format, so every amount, date and code is written
 * exactly as the caller set it.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR6_26MainJson
    {
        public partial class ITRJSon
        {
            public partial class BankAccountDtlsJSon
            {
                /// <summary>
                /// A null list is left out of the output entirely, while an empty list is still
                /// written as []. The same holds for every list marked this way in this file.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ForeignBankDetailsJSon> ForeignBankDetails { get; set; }
                /// <summary>
                /// Has no ShouldSerialize methods or attributes, so under Newtonsoft's default null
                /// handling an unset string is written as a JSON null rather than omitted.
                /// UseForRefund is a free string, and nothing here limits it to particular values.
                /// </summary>
                public class BankDetailTypeJSon
                {

                    public string IFSCCode { get; set; }

                    public string BankName { get; set; }

                    public string BankAccountNo { get; set; }

                    public string AccountType { get; set; }

                    public string UseForRefund { get; set; }

                }
                /// <summary>
                /// Foreign account entry for ForeignBankDetails; like the domestic entry, every
                /// property is always written, null strings included.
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
            /// TotalTaxPayments is a plain stored value, not the sum of TaxPayment. A caller that
            /// adds or removes payments must update it, or the document will carry a total that
            /// disagrees with its rows.
            /// </summary>
            public class ScheduleITJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJSon> TaxPayment { get; set; }
                public long TotalTaxPayments { get; set; }
                public class TaxPaymentJSon
                {

                    public string BSRCode { get; set; }

                    /// <summary>
                    /// Kept as a string, so the date is written in whatever text form the caller
                    /// supplies; no format is enforced here.
                    /// </summary>
                    public string DateDep{ get; set; }

                    public long SrlNoOfChaln{ get; set; }

                    public long Amt { get; set; }

                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this by name before writing PaymentType, so both null and
                    /// "" drop the key. Any other text, even whitespace, is written.
                    /// </summary>
                    public Boolean ShouldSerializePaymentType()
                    {
                        if (String.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                }
            }
            /// <summary>
            /// Same shape as ScheduleITJSon: a null-ignored list of entries plus a stored total
            /// that nothing here derives from the entries.
            /// </summary>
            public class ScheduleTDS2JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJSon> TDSOthThanSalaryDtls { get; set; }
                public long TotalTDSonOthThanSals { get; set; }
                /// <summary>
                /// TDS entry in which identifying strings are written only when non-empty, while
                /// the amount fields have no such method and are always written, zero included.
                /// </summary>
                public class TDSOthThanSalaryDtlsJSon
                {
                    
                    public string TDSCreditName { get; set; }
                    
                    public string PANofOtherPerson{ get; set; }
                    /// <summary>
                    /// PANofOtherPerson and AadhaarOfOtherPerson below are each checked on their
                    /// own, so an entry can carry either, both or neither.
                    /// </summary>
                    public Boolean ShouldSerializePANofOtherPerson()
                    {
                        if (String.IsNullOrEmpty(PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }

                    public string AadhaarOfOtherPerson { get; set; }
                    public Boolean ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (String.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// An empty TAN drops the TANOfDeductor key instead of writing "".
                    /// </summary>
                    public string TANOfDeductor { get; set; }
                    public Boolean ShouldSerializeTANOfDeductor()
                    {
                        if (String.IsNullOrEmpty(TANOfDeductor))
                            return false;
                        else
                            return true;
                    }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// Tests != 0, so 0 is omitted but a negative value is written. For example,
                    /// DeductedYr = -1 appears in the output, and DeductedYr = 0 does not.
                    /// </summary>
                    public Boolean ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// BroughtFwdTDSAmt, GrossAmount and AmtCarriedFwd have no ShouldSerialize
                    /// method, so a 0 is written as 0 rather than dropped.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// The shared TaxDeductCreditDtlsJSon type is declared at the bottom of ITRJSon
                    /// and is also used by the TDS3 entry. A change to it affects both schedules.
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
            /// Its entry type, TDS3onOthThanSalDtlsJSon, is declared beside this class rather than
            /// nested in it, so it is referred to as ITRJSon.TDS3onOthThanSalDtlsJSon from outside.
            /// </summary>
            public class ScheduleTDS3JSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJSon> TDS3onOthThanSalDtls { get; set; }
                public long TotalTDS3OnOthThanSal { get; set; }

            }
            /// <summary>
            /// Mirrors the TDS2 entry with an added buyer/tenant PAN and Aadhaar pair. Here
            /// DeductedYr is an int rather than a long, so values beyond the int range cannot be
            /// held.
            /// </summary>
            public class TDS3onOthThanSalDtlsJSon
            {

                
                public string TDSCreditName { get; set; }
                
                public string PANofOtherPerson { get; set; }
                public Boolean ShouldSerializePANofOtherPerson()
                {
                    if (String.IsNullOrEmpty(PANofOtherPerson))
                        return false;
                    else
                        return true;
                }

                public string AadhaarOfOtherPerson { get; set; }
                public Boolean ShouldSerializeAadhaarOfOtherPerson()
                {
                    if (String.IsNullOrEmpty(AadhaarOfOtherPerson))
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The buyer/tenant identifiers follow the same rule as the other-person pair: null
                /// or "" means the key is not written.
                /// </summary>
                public string PANOfBuyerTenant { get; set; }
                public Boolean ShouldSerializePANOfBuyerTenant()
                {
                    if (String.IsNullOrEmpty(PANOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                public string AadhaarOfBuyerTenant { get; set; }
                public Boolean ShouldSerializeAadhaarOfBuyerTenant()
                {
                    if (String.IsNullOrEmpty(AadhaarOfBuyerTenant))
                        return false;
                    else
                        return true;
                }
                public int DeductedYr { get; set; }
                /// <summary>
                /// Same != 0 test as the TDS2 entry: 0 is omitted and negatives are written.
                /// </summary>
                public Boolean ShouldSerializeDeductedYr()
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
            /// TotalSchTCS is stored as given and is not summed from TCSDetails.
            /// </summary>
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSDetailsJson> TCSDetails { get; set; }
                public long TotalSchTCS { get; set; }
                public class TCSDetailsJson
                {
                    
                    /// <summary>
                    /// Not marked with NullValueHandling.Ignore, so leaving this child unset writes
                    /// "EmployerOrDeductorOrCollectDetl": null. The same goes for TCSCurrFYDtls and
                    /// TCSClaimedThisYearDtls below.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public class EmployerOrDeductorOrCollectDetlJson
                    {
                        
                        public string TCSCreditName { get; set; }
                        
                        public string TAN { get; set; }
                        public string PANofOtherPerson { get; set; }
                        /// <summary>
                        /// Written only when non-empty; TCSCreditName and TAN have no such check
                        /// and are always written.
                        /// </summary>
                        public Boolean ShouldSerializePANofOtherPerson()
                        {
                            if (!String.IsNullOrEmpty(PANofOtherPerson))
                                return true;
                            else
                                return false;
                        }
                    }
                    public Int32 DeductedYr { get; set; }
                    /// <summary>
                    /// Unlike the TDS entries, this test is &gt; 0, so both 0 and negative years
                    /// are omitted. For example, -1 is dropped here but would be written by the
                    /// TDS2 entry.
                    /// </summary>
                    public Boolean ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTCSAmt { get; set; }
                    
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }

                    /// <summary>
                    /// Both collected amounts are always written, even when they are 0.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        
                        public long TCSAmtCollOwnHands { get; set; }
                        public long TCSAmtCollOthrHands { get; set; }
                    }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public class TCSClaimedThisYearDtlsJson
                    {
                        
                        public long TCSAmtCollOwnHands { get; set; }
                        /// <summary>
                        /// Other-hands data is a nested object here, whereas the current-year
                        /// details above hold it as a single long.
                        /// </summary>
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }
                        public class TCSAmtCollOthrHandsJson
                        {
                            
                            public long TaxClaimedTCS { get; set; }
                            /// <summary>
                            /// A claimed amount of 0 or below drops the key, so an object with no
                            /// claim and no PAN serializes as {}.
                            /// </summary>
                            public Boolean ShouldSerializeTaxClaimedTCS()
                            {
                                if (TaxClaimedTCS > 0)
                                    return true;
                                else
                                    return false;
                            }
                            public string PANOfOthrPrsn { get; set; }
                            public Boolean ShouldSerializePANOfOthrPrsn()
                            {
                                if (!String.IsNullOrEmpty(PANOfOthrPrsn))
                                    return true;
                                else
                                    return false;
                            }
                        }
                    }
                    /// <summary>
                    /// Always written, zero included.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }
            public class VerificationJSon
            {
                /// <summary>
                /// A null Declaration makes Verification serialize as {}.
                /// </summary>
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
                /// The verification date is a caller-formatted string, and no parsing or checking
                /// happens here.
                /// </summary>
                public string Date { get; set; }

            }

            /// <summary>
            /// Differs from ExciseCustomsVATJson only by the added Cess field. All fields are longs
            /// and are always written.
            /// </summary>
            public class ExciseCustomsVATWithCess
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
                /// Not computed from the other fields. The caller is responsible for making it
                /// match their sum.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }
            }

            /// <summary>
            /// Same fields as ExciseCustomsVATWithCess except Cess; TotExciseCustomsVAT is again a
            /// stored value, not a computed one.
            /// </summary>
            public class ExciseCustomsVATJson
            {
                public long UnionExciseDuty { get; set; }

                public long ServiceTax { get; set; }

                public long VATorSaleTax { get; set; }

                public long CentralGoodServiceTax { get; set; }

                public long StateGoodServiceTax { get; set; }

                public long IntegratedGoodServiceTax { get; set; }

                public long UnionTerrGoodServiceTax { get; set; }

                public long OthDutyTaxCess { get; set; }
                public long TotExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Adds CustomDuty, CounterVailDuty and SplAddDuty ahead of the shared duty fields.
            /// With Newtonsoft's default ordering, keys come out in declaration order.
            /// </summary>
            public class ExciseCustomsVATWithCustomJson
            {
                public long CustomDuty { get; set; }

                public long CounterVailDuty { get; set; }

                public long SplAddDuty { get; set; }

                public long UnionExciseDuty { get; set; }

                public long ServiceTax { get; set; }

                public long VATorSaleTax { get; set; }

                public long CentralGoodServiceTax { get; set; }

                public long StateGoodServiceTax { get; set; }

                public long IntegratedGoodServiceTax { get; set; }

                public long UnionTerrGoodServiceTax { get; set; }

                public long OthDutyTaxCess { get; set; }
                public long TotExciseCustomsVAT { get; set; }

            }
            /// <summary>
            /// Only the list is null-ignored; every field of each entry is always written.
            /// </summary>
            public class NRICgDTAAJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                public class NRIDTAADtlsJson
                {
                    
                    public long DTAAamt { get; set; }
                    
                    public string ItemNoincl { get; set; }
                    
                    public string CountryName { get; set; }
                    
                    public string CountryCodeExcludingIndia { get; set; }
                    
                    public string DTAAarticle { get; set; }

                    /// <summary>
                    /// The three rates are floats, so a value like 0.1 is held as the nearest
                    /// single-precision number, and the serializer writes that number.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }

                    public string TaxRescertifiedFlag { get; set; }
                    
                    public string SecITAct { get; set; }

                    public float RateAsPerITAct { get; set; }

                    public float ApplicableRate { get; set; }
                }
            }
            /// <summary>
            /// List of entries in which only the acquisition year is conditional; the two amounts
            /// are always written.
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
                    /// A null or empty acquisition year leaves YrInWhichAssetAcq out of that entry.
                    /// </summary>
                    public Boolean ShouldSerializeYrInWhichAssetAcq()
                    {
                        if (!String.IsNullOrEmpty(YrInWhichAssetAcq))
                            return true;
                        else
                            return false;
                    }
                    public long AmtUtilized { get; set; }

                    public long AmtUnutilized { get; set; }        

                }

            }
            /// <summary>
            /// Five always-written long amounts, one per period named by its property. A period
            /// with nothing in it is written as 0, not omitted.
            /// </summary>
            public class DateRangeTypeOSJson
            {
                
                public long Upto15Of6 { get; set; }

                public long Up16Of6To15Of9 { get; set; }

                public long Up16Of9To15Of12 { get; set; }

                public long Up16Of12To15Of3 { get; set; }

                public long Up16Of3To31Of3 { get; set; }

            }

            public class ExemptionOrDednUs54JSon
            {
                /// <summary>
                /// ExemptionGrandTotal is stored independently of ExemptionOrDednUs54Dtls, and
                /// nothing here sums the entries' ExemptionAmount values into it.
                /// </summary>
                public long ExemptionGrandTotal { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                
                public class ExemptionOrDednUs54DtlsJson
                {
                   
                    public string ExemptionSecCode { get; set; }
                    
                    public long ExemptionAmount { get; set; }
                }
            }

            /// <summary>
            /// Each entry's buyer identifiers are conditional, while name, share, amount and
            /// address fields are always written.
            /// </summary>
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                
                public class TrnsfImmblPrprtyDtlsJson
                {
                    
                    public string NameOfBuyer { get; set; }
                    
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// The method name must match the property name exactly for Newtonsoft to find
                    /// it. AaadhaarOfBuyer below is spelled that way in both places, and that
                    /// spelling is also the JSON key.
                    /// </summary>
                    public Boolean ShouldSerializePANofBuyer()
                    {
                        if (!String.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                    }
                    
                    public string AaadhaarOfBuyer { get; set; }
                    public Boolean ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!String.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// A double, so shares are written with whatever precision the caller stores,
                    /// for example 33.333333333333336 for 100/3.
                    /// </summary>
                    public double PercentageShare { get; set; }

                    public long Amount { get; set; }

                    public string AddressOfProperty { get; set; }

                    public string StateCode { get; set; }

                    /// <summary>
                    /// Held as a long, so the pin code is written as a JSON number rather than as
                    /// text.
                    /// </summary>
                    public long PinCode { get; set; }
                }
            }

            /// <summary>
            /// Shared by the TDS2 and TDS3 entries. The deducted Income and TDS amounts are dropped
            /// when 0, but all three claimed amounts and TaxDeductedOwnHands are always written.
            /// For example, TaxDeductedIncome = 0 and TaxDeductedTDS = 1500 produce
            /// TaxDeductedOwnHands, TaxDeductedTDS: 1500, TaxClaimedOwnHands, TaxClaimedIncome and
            /// TaxClaimedTDS, with no TaxDeductedIncome key.
            /// </summary>
            public class TaxDeductCreditDtlsJSon
            {
                public long TaxDeductedOwnHands { get; set; }
                public long TaxDeductedIncome { get; set; }
                public Boolean ShouldSerializeTaxDeductedIncome()
                {
                    if (TaxDeductedIncome != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxDeductedTDS { get; set; }
                /// <summary>
                /// Tests != 0, so a negative TDS amount would still be written.
                /// </summary>
                public Boolean ShouldSerializeTaxDeductedTDS()
                {
                    if (TaxDeductedTDS != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxClaimedOwnHands { get; set; }

                public long TaxClaimedIncome { get; set; }

                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// A null or empty PAN leaves the key out, so a claim with no spouse or other
                /// person involved carries no PAN field.
                /// </summary>
                public Boolean ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                        return false;
                    else
                        return true;
                }

            }

        }
    }
}
