/*
 * Maps the sections of a return document to C# classes that Newtonsoft Json.NET reads and writes,
 * with each property name becoming a JSON key exactly as spelled. Callers fill an object graph
 * rooted in ITRJSon's nested section types, and the serializer walks it property by property. The
 * only logic is the ShouldSerializeX predicates, which Json.NET finds by name and calls while
 * writing to drop empty strings and zero numbers, and the NullValueHandling.Ignore attributes,
 * which drop null properties and lists. Reading is unaffected by the predicates, so a key that was
 * left out comes back as the type's default (null or 0). No state is shared between instances.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    #region For ITR3_24
    public partial class ITR3_24MainJson
    {
        public partial class ITRJSon
        {
            #region For PartB_TTI
            public partial class PartB_TTIJson
            {
                #region For Refund
                public partial class RefundJSon
                {
                    #region For BankAccountDtls
                    public partial class BankAccountDtlsJson
                    {

                        /// <summary>
                        /// Holds the nested bank types and the list of foreign bank entries; the
                        /// explicit empty constructor gives Json.NET a public parameterless
                        /// constructor to create instances when reading.
                        /// </summary>
                        public BankAccountDtlsJson()
                        {
                        }

                        #region For BankDetailType

                        public partial class BankDetailTypeJson
                        {
                            /// <summary>
                            /// These have no attribute and no predicate, so whether a null value is
                            /// written as a JSON null is left to the serializer's own
                            /// NullValueHandling setting.
                            /// </summary>
                            public string IFSCCode { get; set; }
                            public string BankName { get; set; }

                            public string BankAccountNo { get; set; }
                            /// <summary>
                            /// Json.NET pairs this method with BankAccountNo by its name, so
                            /// renaming the property without renaming the method silently stops the
                            /// check. Both null and "" return false, so an account number of ""
                            /// leaves the key out entirely.
                            /// </summary>
                            public bool ShouldSerializeBankAccountNo()
                            {
                                if (string.IsNullOrEmpty(this.BankAccountNo))
                                    return false;
                                else
                                    return true;
                            }

                            /// <summary>
                            /// Unlike the predicate above, this attribute drops only null:
                            /// AccountType = "" is still written as "AccountType": "", while null
                            /// leaves the key out.
                            /// </summary>
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public string AccountType { get; set; }

                            /// <summary>
                            /// Initialises nothing, so every string starts as null and is written
                            /// or dropped by the rules on each property.
                            /// </summary>
                            public BankDetailTypeJson()
                            {
                            }
                        }

                        #endregion For BankDetailType

                        #region For ForeignBankDetails

                        public partial class ForeignBankDetailsJson
                        {
                            /// <summary>
                            /// None of these has a predicate or attribute, so each key is written
                            /// for every list entry even when the value is empty.
                            /// </summary>
                            public string SWIFTCode { get; set; }
                            public string BankName { get; set; }
                            public string CountryCode { get; set; }

                            public string IBAN { get; set; }

                            public ForeignBankDetailsJson()
                            {
                            }
                        }

                        #endregion For ForeignBankDetails

                        /// <summary>
                        /// Ignore drops the key only when the list reference is null; an empty List
                        /// is still written as [], so callers wanting no key must leave it null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDetailsJson> ForeignBankDetails { get; set; }
                    }
                    #endregion For BankAccountDtls
                }
               
                #endregion For Refund
            }
            #endregion For PartB_TTI



            #region For TaxReturnPreparer
            public partial class TaxReturnPreparerJson
            {
                /// <summary>
                /// Both strings are written whenever the object is written, with null handling left
                /// to serializer settings.
                /// </summary>
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                /// <summary>
                /// A long with no predicate, so 0 is written as 0 rather than omitted.
                /// </summary>
                public long ReImbFrmGov { get; set; }
                public TaxReturnPreparerJson()
                {
                }
            }
            #endregion For TaxReturnPreparer


            #region For Verification
            public partial class VerificationJSon
            {

                /// <summary>
                /// The section object always writes Capacity, Date and Place; it has no predicates.
                /// </summary>
                public VerificationJSon()
                {
                }

                #region For Declaration

                public partial class DeclarationJSon
                {
                    /// <summary>
                    /// All three declaration strings are written as assigned, including empty ones.
                    /// </summary>
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }

                    public string AssesseeVerPAN { get; set; }

                    public DeclarationJSon()
                    {
                    }
                }

                #endregion For Declaration
                /// <summary>
                /// No attribute here, so a null Declaration follows the serializer's null setting
                /// instead of always being dropped.
                /// </summary>
                public DeclarationJSon Declaration { get; set; }
                public string Capacity { get; set; }
                /// <summary>
                /// Kept as a plain string, so Json.NET applies no date formatting on write; the
                /// caller decides the text format.
                /// </summary>
                public string Date { get; set; }
                public string Place { get; set; }
            }
            #endregion For Verification


            #region For ScheduleIT
            public partial class ScheduleITJson
            {
                
                /// <summary>
                /// A plain auto-property: it is written as assigned and is not summed from the
                /// TaxPayment entries, so a caller changing the list must update it too.
                /// </summary>
                public long TotalTaxPayments { get; set; }
                public ScheduleITJson()
                {
                }

                #region For TaxPayment

                public partial class TaxPaymentJson
                {
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    /// <summary>
                    /// Being a long, a serial number entered with leading zeros loses them: "00123"
                    /// parsed to 123 is written as 123.
                    /// </summary>
                    public long SrlNoOfChaln { get; set; }
                    /// <summary>
                    /// Always written, so an entry with no amount still shows "Amt": 0.
                    /// </summary>
                    public long Amt { get; set; }

                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Drops PaymentType for both null and "", which the class-level attribute
                    /// style would not do for "".
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(this.PaymentType))
                            return false;
                        else
                            return true;
                    }

                    public TaxPaymentJson()
                    {
                    }
                }

                #endregion For TaxPayment

                /// <summary>
                /// Omitted only when null; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
            }
            #endregion For ScheduleIT


            #region For ScheduleTDS1
            public partial class ScheduleTDS1Json
            {
                
                /// <summary>
                /// Written as assigned; it is not computed from the TDSonSalary entries.
                /// </summary>
                public long TotalTDSonSalaries { get; set; }
                public ScheduleTDS1Json()
                {
                }

                #region For TDSonSalary

                public partial class TDSonSalaryJson
                {
                    /// <summary>
                    /// Uses the nested type declared further down in this class; C# allows a member
                    /// to refer to a nested type before its declaration.
                    /// </summary>
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    /// <summary>
                    /// Both amounts have no predicate, so zeros are written.
                    /// </summary>
                    public long IncChrgSal { get; set; }
                    public long TotalTDSSal { get; set; }

                    public TDSonSalaryJson()
                    {
                    }


                    #region For EmployerOrDeductorOrCollectDetl

                    public partial class EmployerOrDeductorOrCollectDetlJson
                    {
                        public string TAN { get; set; }
                        public string EmployerOrDeductorOrCollecterName { get; set; }
                        public EmployerOrDeductorOrCollectDetlJson()
                        {
                        }
                    }

                    #endregion For EmployerOrDeductorOrCollectDetl
                }

                #endregion For TDSonSalary

                /// <summary>
                /// A null list is left out; an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
            }
            #endregion For ScheduleTDS1


            #region For ScheduleTDS2
            public partial class ScheduleTDS2Json
            {
                
                /// <summary>
                /// Holds the schedule total as assigned by the caller, not derived from
                /// TDSOthThanSalaryDtls.
                /// </summary>
                public long TotalTDSonOthThanSals { get; set; }
                public ScheduleTDS2Json()
                {
                }

                #region For TDSOthThanSalaryDtls

                public partial class TDSOthThanSalaryDtlsJson
                {
                    /// <summary>
                    /// Written for every entry; there is no predicate on it.
                    /// </summary>
                    public string TDSCreditName { get; set; }

                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Drops the PAN key when it is null or "".
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// Stored as a long here, so "not given" is 0, which the predicate below drops;
                    /// a negative value is still written because the test is != 0.
                    /// </summary>
                    public long AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (this.AadhaarOfOtherPerson != 0)
                            return true;
                        else
                            return false;
                    }

                    public string TANOfDeductor { get; set; }
                    public long DeductedYr { get; set; }
                    /// <summary>
                    /// Example: DeductedYr = 0 leaves the key out, while any nonzero year,
                    /// including a negative one, is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// No predicate in this entry type, so 0 is written; the matching field in the
                    /// TDS3 entry is dropped at 0.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Shares the TaxDeductCreditDtlsJson type with the TDS3 entries, so its own
                    /// per-amount predicates apply wherever it is nested.
                    /// </summary>
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// Drops GrossAmount only at exactly 0.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (this.GrossAmount != 0)
                            return true;
                        else
                            return false;
                    }

                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// Drops HeadOfIncome for null or "".
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (string.IsNullOrEmpty(this.HeadOfIncome))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Always written and not calculated from the deducted and claimed amounts; the
                    /// caller supplies it.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                    public TDSOthThanSalaryDtlsJson()
                    {
                    }
                }

                #endregion For TDSOthThanSalaryDtls

                /// <summary>
                /// Left out only when the list itself is null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
            }
            #endregion For ScheduleTDS2


            #region For ScheduleTDS3
            public partial class ScheduleTDS3Json
            {
                
                /// <summary>
                /// Written as assigned, independent of the entries below.
                /// </summary>
                public long TotalTDS3OnOthThanSal { get; set; }
                public ScheduleTDS3Json()
                {
                }

                #region For TDS3onOthThanSalDtls

                public partial class TDS3onOthThanSalDtlsJson
                {
                    /// <summary>
                    /// Shaped like the TDS2 entry but with the Aadhaar as a string, extra buyer or
                    /// tenant fields, no deductor TAN, and a predicate on BroughtFwdTDSAmt.
                    /// </summary>
                    public string TDSCreditName { get; set; }

                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.PANofOtherPerson))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// A string here, so the predicate tests for null or "" instead of 0.
                    /// </summary>
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (string.IsNullOrEmpty(this.AadhaarOfOtherPerson))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// PANOfBuyerTenant has no predicate and is written even when empty, while the
                    /// Aadhaar beside it is dropped when empty.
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
                    /// Here a zero brought-forward amount is left out, unlike in the TDS2 entry.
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
                        if (string.IsNullOrEmpty(this.HeadOfIncome))
                            return false;
                        else
                            return true;
                    }

                    /// <summary>
                    /// Always written, zero included.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                    public TDS3onOthThanSalDtlsJson()
                    {
                    }
                }

                #endregion For TDS3onOthThanSalDtls

                /// <summary>
                /// Dropped only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
            }
            #endregion For ScheduleTDS3


            #region For ScheduleTCS


            public partial class ScheduleTCSJson
            {
                
                /// <summary>
                /// Holds the schedule total exactly as assigned.
                /// </summary>
                public long TotalSchTCS { get; set; }
                public ScheduleTCSJson()
                {
                }

                #region For TCS

                public partial class TCSJson
                {
                    /// <summary>
                    /// Written for every TCS entry, with no predicate.
                    /// </summary>
                    public string TCSCreditOwner { get; set; }
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    /// <summary>
                    /// The test is negated compared with the other predicates, but the result is
                    /// the same: written only when neither null nor "".
                    /// </summary>
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                    {
                        if (!string.IsNullOrEmpty(this.PANOfSpouseOrOthrPrsn))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Only a null TAN is dropped; an empty string is still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    /// <summary>
                    /// An int tested with &gt; 0, so both 0 and negative values are dropped; for
                    /// example -1 is left out here, whereas the long DeductedYr fields elsewhere
                    /// write -1 because they test != 0.
                    /// </summary>
                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (this.DeductedYr > 0 )
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// No predicate, so 0 is written in TCS entries.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }

                    #region For TCSCurrFYDtls

                    public partial class TCSCurrFYDtlsJson
                    {
                        /// <summary>
                        /// Both current-year amounts are always written, including zeros.
                        /// </summary>
                        public long TCSAmtCollOwnHand { get; set; }

                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                        public TCSCurrFYDtlsJson()
                        {
                        }
                    }

                    #endregion For TCSCurrFYDtls

                    /// <summary>
                    /// A single nested object, not a list; with no attribute, a null value follows
                    /// the serializer's null setting.
                    /// </summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }

                    #region For TCSClaimedThisYearDtls

                    public partial class TCSClaimedThisYearDtlsJson
                    {
                        /// <summary>
                        /// Always written, even at 0.
                        /// </summary>
                        public long TCSAmtCollOwnHand { get; set; }

                        #region For TCSAmtCollOthrHands

                        public partial class TCSAmtCollOthrHandsJson
                        {
                            public long TCSAmtCollSpouseOrOthrHand { get; set; }
                            public string PANOfSpouseOrOthrPrsn { get; set; }
                            /// <summary>
                            /// Drops this nested PAN when null or "", independently of the PAN on
                            /// the outer TCS entry.
                            /// </summary>
                            public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                            {
                                if (!string.IsNullOrEmpty(this.PANOfSpouseOrOthrPrsn))
                                    return true;
                                else
                                    return false;
                            }

                            public TCSAmtCollOthrHandsJson()
                            {
                            }
                        }
                        #endregion For TCSAmtCollOthrHands

                        /// <summary>
                        /// One object per entry, so amounts for other persons cannot be given as
                        /// several items here.
                        /// </summary>
                        public TCSAmtCollOthrHandsJson TCSAmtCollOthrHands { get; set; }

                        public TCSClaimedThisYearDtlsJson()
                        {
                        }
                    }

                    #endregion For TCSClaimedThisYearDtls

                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    /// <summary>
                    /// Supplied by the caller and written as is.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }

                    public TCSJson()
                    {
                    }
                }
                #endregion For TCS
                /// <summary>
                /// Null list dropped; empty list written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
            }
            #endregion For ScheduleTCS


            #region For ScheduleESOP
            public partial class ScheduleESOPJson
            {
               
                public string PanofStartUp { get; set; }
                /// <summary>
                /// Reads the property without this., which makes no difference; null or "" drops
                /// the key.
                /// </summary>
                public bool ShouldSerializePanofStartUp()
                {
                    if (string.IsNullOrEmpty(PanofStartUp))
                        return false;
                    else
                        return true;
                }

                public string DPIITRegNo { get; set; }
                /// <summary>
                /// Drops DPIITRegNo for null or "".
                /// </summary>
                public bool ShouldSerializeDPIITRegNo()
                {
                    if (string.IsNullOrEmpty(this.DPIITRegNo))
                        return false;
                    else
                        return true;
                }

                #region For ScheduleESOP2122_Type

                public partial class ScheduleESOP2122_TypeJson
                {
                    /// <summary>
                    /// Each year type nests its own ScheduleESOPEventDtlsJson, so identically named
                    /// event classes in different year types are distinct types that cannot be
                    /// assigned to each other.
                    /// </summary>
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

                    #region For ScheduleESOPEventDtls

                    public partial class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }

                        #region For ScheduleESOPEventDtlsType

                        public partial class ScheduleESOPEventDtlsTypeJson
                        {
                            /// <summary>
                            /// Written as the given text; no date conversion happens.
                            /// </summary>
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }

                            public ScheduleESOPEventDtlsTypeJson()
                            {
                            }
                        }

                        #endregion For ScheduleESOPEventDtlsType

                        /// <summary>
                        /// Omitted when null; an empty list becomes [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        /// <summary>
                        /// Neither string has a predicate, so both are written for each event
                        /// block.
                        /// </summary>
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public ScheduleESOPEventDtlsJson()
                        {
                        }
                    }

                    #endregion For ScheduleESOPEventDtls
                    /// <summary>
                    /// A single event-details object per year type, not a list.
                    /// </summary>
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }

                    /// <summary>
                    /// These three are plain values written as assigned; none is computed from the
                    /// event amounts.
                    /// </summary>
                    public long TotalTaxAttributedAmt21 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                    public ScheduleESOP2122_TypeJson()
                    {
                    }
                }


                #endregion For ScheduleESOP2122_Type

                /// <summary>
                /// Accepts only the 2122 nested type; the later year types need their own
                /// instances.
                /// </summary>
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }

                #region For ScheduleESOP2223_Type

                public partial class ScheduleESOP2223_TypeJson
                {
                    /// <summary>
                    /// Same shape as the 2122 type except that its total key is
                    /// TotalTaxAttributedAmt22.
                    /// </summary>
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

                    #region For ScheduleESOPEventDtls

                    public partial class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }

                        #region For ScheduleESOPEventDtlsType

                        public partial class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }

                            public ScheduleESOPEventDtlsTypeJson()
                            {
                            }
                        }

                        #endregion For ScheduleESOPEventDtlsType

                        /// <summary>
                        /// Dropped only when null.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public ScheduleESOPEventDtlsJson()
                        {
                        }
                    }

                    #endregion For ScheduleESOPEventDtls
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }

                    /// <summary>
                    /// The key is written exactly as spelled, TotalTaxAttributedAmt22.
                    /// </summary>
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                    public ScheduleESOP2223_TypeJson()
                    {
                    }
                }

                #endregion For ScheduleESOP2223_Type

                /// <summary>
                /// Holds only the 2223 type's instances.
                /// </summary>
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }

                #region For ScheduleESOP2324_Type

                public partial class ScheduleESOP2324_TypeJson
                {
                    /// <summary>
                    /// Its properties and keys match the 2223 type one for one, but the classes
                    /// remain distinct, so data must be copied field by field.
                    /// </summary>
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }

                    #region For ScheduleESOPEventDtls

                    public partial class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }

                        #region For ScheduleESOPEventDtlsType

                        public partial class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }

                            public ScheduleESOPEventDtlsTypeJson()
                            {
                            }
                        }

                        #endregion For ScheduleESOPEventDtlsType

                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        public ScheduleESOPEventDtlsJson()
                        {
                        }
                    }

                    #endregion For ScheduleESOPEventDtls
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }

                    /// <summary>
                    /// Serialized under the key TotalTaxAttributedAmt22, the same key the 2223 type
                    /// writes.
                    /// </summary>
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                    public ScheduleESOP2324_TypeJson()
                    {
                    }
                }

                #endregion For ScheduleESOP2324_Type

                /// <summary>
                /// Holds only 2324 instances.
                /// </summary>
                public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }

                #region For ScheduleESOP2425_Type

                public partial class ScheduleESOP2425_TypeJson
                {
                    /// <summary>
                    /// Carries just the year and the balance, with no event details; having no
                    /// explicit constructor, it gets the compiler's default one.
                    /// </summary>
                    public string AssessmentYear { get; set; }
                    public long BalanceTaxCF { get; set; }
                }

                #endregion For ScheduleESOP2425_Type

                /// <summary>
                /// Like the other year properties it has no attribute, so null follows the
                /// serializer's setting.
                /// </summary>
                public ScheduleESOP2425_TypeJson ScheduleESOP2425_Type { get; set; }
                /// <summary>
                /// A schedule-level total written as assigned, not summed across the year types.
                /// </summary>
                public long TotalTaxAttributedAmt { get; set; }
            }
            #endregion For ScheduleESOP

            #region For AddressDetail80G
            public partial class AddressDetail80GJson
            {
               
                /// <summary>
                /// Unlike AddressDetailJson, this address has no predicates, so PinCode 0 is
                /// written and there is no ZipCode key.
                /// </summary>
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }

                public long PinCode { get; set; }
            }
            #endregion For AddressDetail80G

            #region For OthersInc
            public partial class OthersIncJson
            {
                

                #region For OthersIncDtls

                public partial class OthersIncDtlsJson
                {
                    /// <summary>
                    /// Both fields are always written for each item.
                    /// </summary>
                    public string OthNatOfInc { get; set; }
                    public long OthAmount { get; set; }
                }

                #endregion For OthersIncDtls

                /// <summary>
                /// Dropped only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlsJson> OthersIncDtls { get; set; }
            }
            #endregion For OthersInc

            #region For OthersIncDtlsExempt
            public partial class OthersIncDtlsExemptJson
            {
               
                /// <summary>
                /// Both fields are written whenever the object is written.
                /// </summary>
                public string NatureofDescDivName { get; set; }
                public long OthDividendAmt { get; set; }

                #region For OthersIncDtlsEI

                public partial class OthersIncDtlsEIJson
                {
                    public string NatureDesc { get; set; }

                    public string OthNatOfInc { get; set; }
                    /// <summary>
                    /// Drops OthNatOfInc when null or "", while NatureDesc and OthAmount are always
                    /// written.
                    /// </summary>
                    public bool ShouldSerializeOthNatOfInc()
                    {
                        if (string.IsNullOrEmpty(this.OthNatOfInc))
                            return false;
                        else
                            return true;
                    }
                    public long OthAmount { get; set; }
                }

                #endregion For OthersIncDtlsEI

                /// <summary>
                /// Shares the key OthersIncDtls with OthersIncJson, but its items are
                /// OthersIncDtlsEIJson, so the two lists hold different shapes.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<OthersIncDtlsEIJson> OthersIncDtls { get; set; }
            }
            #endregion For OthersIncDtlsExempt

            #region For UnutilizedCg
            public partial class UnutilizedCgJson
            {
                

                #region For UnutilizedCgPrvYrDtls

                public partial class UnutilizedCgPrvYrDtlsJson
                {
                    /// <summary>
                    /// All five fields are always written, with zero amounts included.
                    /// </summary>
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }

                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }

                #endregion For UnutilizedCgPrvYrDtls

                /// <summary>
                /// Omitted only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
            }
            #endregion For UnutilizedCg

            #region For TrnsfImmblPrprty
            public partial class TrnsfImmblPrprtyJson
            {
                

                #region For TrnsfImmblPrprtyDtls

                public partial class TrnsfImmblPrprtyDtlsJson
                {
                    /// <summary>
                    /// Always written for each property item.
                    /// </summary>
                    public string NameOfBuyer { get; set; }

                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// Drops PANofBuyer for null or "".
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// The key is written with the property's spelling, AaadhaarOfBuyer, and the
                    /// predicate below is paired to that exact name.
                    /// </summary>
                    public string AaadhaarOfBuyer { get; set; }

                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// A float holds about seven significant digits, so a share is stored as the
                    /// nearest single-precision value.
                    /// </summary>
                    public float PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// A zero PinCode is left out and any other value is written.
                    /// </summary>
                    public bool ShouldSerializePinCode()
                    {
                        if (this.PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// Drops ZipCode for null or "", so an address can carry a PinCode, a ZipCode,
                    /// both or neither.
                    /// </summary>
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(this.ZipCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The initialiser sets "91" on every new instance, so the key is written even
                    /// if never assigned; when reading, a value in the JSON replaces it and a
                    /// missing key keeps "91".
                    /// </summary>
                    public string CountryCode { get; set; } = "91";

                }
                #endregion For TrnsfImmblPrprtyDtls

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
            }
            #endregion For TrnsfImmblPrprty

            #region For NRICg
            public partial class NRICgDTAAJson
            {
                #region For NRIDTAADtls

                public partial class NRIDTAADtlsJson
                {
                    /// <summary>
                    /// No predicates in this class, so every field is written for each item, zeros
                    /// and nulls included.
                    /// </summary>
                    public long DTAAamt { get; set; }

                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// The three rates are floats, written as single-precision values.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }

                #endregion For NRIDTAADtls

                /// <summary>
                /// Dropped only when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
            }
            #endregion For NRICg

            #region For EquityOrUnitSec94TypeMFonSTT
            public partial class EquityOrUnitSec94TypeMFonSTTJson
            {
                /// <summary>
                /// FullConsideration, BalanceCG, the loss and the gain are plain values written as
                /// assigned; none is derived from DeductSec48.
                /// </summary>
                public long FullConsideration { get; set; }

                /// <summary>
                /// A null DeductSec48 drops the whole nested object.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            #endregion For EquityOrUnitSec94TypeMFonSTT

            #region For DeductSec48
            public partial class DeductSec48Json
            {
                /// <summary>
                /// All four are always written. TotalDedn is not computed: with costs 100, 20 and 5
                /// the caller must set 125 itself.
                /// </summary>
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            #endregion For DeductSec48

            #region For Sch80DeductAmtDtls
            public partial class Sch80DeductAmtDtlsJson
            {
                
                /// <summary>
                /// A single amount, always written.
                /// </summary>
                public long DeductAmountSec80 { get; set; }
            }
            #endregion For Sch80DeductAmtDtls

            #region For DateRangeType
            public partial class DateRangeTypeJson
            {
                
                /// <summary>
                /// All five buckets are always written, zeros included; this type differs from
                /// DateRangeTypeOSJson only in its second key, Upto15Of9.
                /// </summary>
                public long Upto15Of6 { get; set; }
                public long Upto15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            #endregion For DateRangeType

            #region For DateRangeTypeOS
            public partial class DateRangeTypeOSJson
            {
                /// <summary>
                /// Same five-bucket layout with Up16Of6To15Of9 as the second key, so the two types
                /// produce different JSON even when holding equal numbers.
                /// </summary>
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            #endregion For DateRangeTypeOS

            #region For ExciseCustomsVAT
            public partial class ExciseCustomsVATJson
            {
                /// <summary>
                /// Every field is always written.
                /// </summary>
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
                /// Written as assigned and not summed from the fields above.
                /// </summary>
                public long TotExciseCustomsVAT { get; set; }
            }
            #endregion For ExciseCustomsVAT

            #region For TaxDeductCreditDtls
            public partial class TaxDeductCreditDtlsJson
            {
                /// <summary>
                /// Each amount here with a predicate is dropped at exactly 0 and written when
                /// nonzero, negatives included.
                /// </summary>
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
                /// Has no predicate, so unlike the other amounts in this class it is written even
                /// when 0.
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
                /// Drops the PAN when null or "".
                /// </summary>
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (string.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN))
                        return false;
                    else
                        return true;
                }
                public string SpouseOthPrsnAadhaar { get; set; }
                /// <summary>
                /// Drops the Aadhaar when null or "".
                /// </summary>
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (string.IsNullOrEmpty(this.SpouseOthPrsnAadhaar))
                        return false;
                    else
                        return true;
                }
            }
            #endregion For TaxDeductCreditDtls

            #region For AddressDetail
            public partial class AddressDetailJson
            {
                /// <summary>
                /// AddrDetail, CityOrTownOrDistrict and StateCode are always written; only the two
                /// postal fields below have predicates.
                /// </summary>
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
                public bool ShouldSerializePinCode()
                {
                    // PinCode 0 is treated as not given and left out.
                    if (this.PinCode == 0)
                        return false;
                    else
                        return true;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    // ZipCode is dropped for null or "".
                    if (string.IsNullOrEmpty(this.ZipCode) )
                        return false;
                    else
                        return true;
                }
            }
            #endregion For AddressDetail

            #region For AddressDetailWithZipCode
            public partial class AddressDetailWithZipCodeJson
            {
                /// <summary>
                /// Unlike the property-transfer address, CountryCode here has no default and starts
                /// as null.
                /// </summary>
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// A zero PinCode is dropped, any other value written.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (this.PinCode == 0)
                        return false;
                    else
                        return true;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// Dropped for null or "".
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(this.ZipCode))
                        return false;
                    else
                        return true;
                }
            }
            #endregion For AddressDetailWithZipCode

            #region For BusLossCurrYearSetoffType
            public partial class BusLossCurrYearSetoffTypeJSon
            {
                /// <summary>
                /// All three are written as assigned; IncOfCurYrAfterSetOff is not computed from
                /// the other two.
                /// </summary>
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }
            #endregion For BusLossCurrYearSetoffType

            #region For IncomeNotified89AType
            public partial class IncomeNotified89ATypeJson
            {
                /// <summary>
                /// Both fields are always written, with no predicates.
                /// </summary>
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }
            }
            #endregion For IncomeNotified89AType
        }
    }
    #endregion For ITR3_24
}
