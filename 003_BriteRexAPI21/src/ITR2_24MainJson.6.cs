/*
 * Declares, as nested types of ITR2_24MainJson, the Json.NET data shapes for taxes paid and refund
 * with bank accounts, the tax-payment, TDS and TCS schedules, verification and preparer details,
 * capital-gain deduction and property-transfer records, addresses, ESOP deferral schedules and a
 * few shared detail types. The classes hold properties and no other logic, and no attribute
 * renames a property, so under Json.NET's default resolver each JSON key is the property name. Two
 * devices decide what reaches the JSON. NullValueHandling.Ignore drops a null reference, and a
 * public ShouldSerializeX method, which Json.NET calls before writing property X, drops X when it
 * returns false. Totals sit beside their detail lists as plain settable numbers that nothing here
 * computes, so whoever fills a list must also fill its total.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
namespace BriteRex.API21
{
    public partial class ITR2_24MainJson
    {
        public partial class ITRJson
        {
            public partial class PartB_TTIJson
        {
                public partial class TaxPaidJson
                {
                    public partial class TaxesPaidJson
                    {
                        /// <summary>
                        /// None of the four amounts has a serialization condition, so each is
                        /// written even when 0. TotalTaxesPaid is not derived here: TDS 500, TCS
                        /// 200 and SelfAssessmentTax 300 give a total of 1000 only if that value is
                        /// set.
                        /// </summary>
                        public Int64 TDS { get; set; }
                        public Int64 TCS { get; set; }
                        public Int64 SelfAssessmentTax { get; set; }
                        public Int64 TotalTaxesPaid { get; set; }
                    }
                }
                // PartB-TTI
                public class RefundJson
                {
                    /// <summary>
                    /// RefundDue is written even when 0, because an Int64 cannot be null and no
                    /// ShouldSerialize method guards it.
                    /// </summary>
                    public Int64 RefundDue { get; set; }
                    /// <summary>
                    /// A null BankAccountDtls removes the key entirely rather than writing null. On
                    /// reading, a missing key leaves the property null, so code that reads it must
                    /// check for null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public BankAccountDtlsJson BankAccountDtls { get; set; }

                    // BankAccountDtls
                    public class BankAccountDtlsJson
                    {
                        /// <summary>
                        /// BankDtlsFlag has no guard, so under Json.NET defaults a null flag is
                        /// written as JSON null. The two lists below instead disappear when null.
                        /// </summary>
                        public string BankDtlsFlag { get; set; }
                        /// <summary>
                        /// The attribute tests only for null. An empty list is still written as [].
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<BankDetailTypeJson> AddtnlBankDetails { get; set; }
                        /// <summary>
                        /// Domestic and foreign accounts live in separate lists with different
                        /// element types, and each list follows the same null-only omission rule.
                        /// </summary>
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public List<ForeignBankDtlsJson> ForeignBankDetails { get; set; }
                    }
                    // AddtnlBankDetails
                    public class BankDetailTypeJson
                    {
                        /// <summary>
                        /// All four strings are written as given, with null written under the
                        /// defaults. No format check is made here on the code or the account
                        /// number.
                        /// </summary>
                        public string IFSCCode { get; set; }
                        public string BankName { get; set; }
                        public string BankAccountNo { get; set; }
                        public string AccountType { get; set; }
                    }
                    //ForeignBankDtls
                    public class ForeignBankDtlsJson
                    {
                        /// <summary>
                        /// Follows the same pattern as the domestic record: plain strings with no
                        /// omission rules.
                        /// </summary>
                        public string SWIFTCode { get; set; }
                        public string BankName { get; set; }
                        public string IBAN { get; set; }
                        public string CountryCode { get; set; }
                    }
                }
            }
            // ScheduleIT
            public class ScheduleITJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }
                /// <summary>
                /// This total is independent of the list. With two payments of 1000 and 2500 it
                /// reads 3500 only if that value is assigned.
                /// </summary>
                public Int64 TotalTaxPayments { get; set; }

                // TaxPayment
                public class TaxPaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Json.NET finds this method by its name, ShouldSerialize plus the property
                    /// name, and skips PaymentType when it returns false. Both null and "" return
                    /// false, so an empty type leaves no key at all. Renaming only the property or
                    /// only the method breaks the pairing, and the key is then always written.
                    /// </summary>
                    public bool ShouldSerializePaymentType()
                    {
                        if (string.IsNullOrEmpty(PaymentType))
                            return false;
                        else
                            return true;
                    }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// DateDep is a string, so the serializer writes exactly the text it holds and
                    /// applies no date formatting.
                    /// </summary>
                    public string DateDep { get; set; }
                    /// <summary>
                    /// SrlNoOfChaln and Amt have no guard and are written even when 0.
                    /// </summary>
                    public Int64 SrlNoOfChaln { get; set; }
                    public Int64 Amt { get; set; }
                }
            }
            // Schedule TDS
            //TDS of employers
            public class ScheduleTDS1Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }
                /// <summary>
                /// TotalTDSonSalaries is stored alongside the list and is not recomputed from the
                /// TotalTDSSal of each row.
                /// </summary>
                public Int64 TotalTDSonSalaries { get; set; }
                // TDSonSalary
                public class TDSonSalaryJson
                {
                    /// <summary>
                    /// A null employer block is omitted from the row, while the two amounts below
                    /// are still written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    /// <summary>
                    /// IncChrgSal and TotalTDSSal are written unconditionally, with 0 included.
                    /// </summary>
                    public Int64 IncChrgSal { get; set; }
                    public Int64 TotalTDSSal { get; set; }
                    //EmployerOrDeductorOrCollectDetl
                    public class EmployerOrDeductorOrCollectDetlJson
                { 
                    public string TAN { get; set; }
                    public string EmployerOrDeductorOrCollecterName { get; set; }
                }
                }
            }
            // Schedule TDS2
            //TDS on others than salaries
            public class ScheduleTDS2Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }
                /// <summary>
                /// TotalTDSonOthThanSals is a settable value, not a sum computed over
                /// TDSOthThanSalaryDtls.
                /// </summary>
                public Int64 TotalTDSonOthThanSals { get; set; }
                // TDSOthThanSalaryDtls
                public class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Returns true only for a non-empty string, so both null and "" drop the key.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    /// <summary>
                    /// Works the same way as the PAN check. Each of the two keys appears
                    /// independently, so a row may carry PAN, Aadhaar, both or neither.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    public string TANOfDeductor { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Only positive values are written. A value of 5 appears in the output, while
                    /// 0 or -1 drops the key.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// This row type has no guard on BroughtFwdTDSAmt or GrossAmount, so 0 is
                    /// written. The TDS3 row type drops both when they are zero.
                    /// </summary>
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// This is the shared TaxDeductCreditDtlsJson declared at ITRJson level, and
                    /// the TDS3 row uses the same type. A change to that type affects both
                    /// schedules.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public Int64 GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// HeadOfIncome is omitted when it is null or "".
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(HeadOfIncome))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// AmtCarriedFwd has no guard and is written even when 0.
                    /// </summary>
                    public Int64 AmtCarriedFwd { get; set; }
                }
            }
            // Schedule TDS3
            //TDS as a buyer/tenant on others than salaries
            public class ScheduleTDS3Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                /// <summary>
                /// TotalTDS3OnOthThanSal is a settable value, not one derived from the rows.
                /// </summary>
                public Int64 TotalTDS3OnOthThanSal { get; set; }
                // TDS3onOthThanSalDtls
                public class TDS3onOthThanSalDtlsJson
                {
                    /// <summary>
                    /// These rows start with the same fields as TDS2 rows but are a separate type
                    /// with no shared base. Edits to one type do not carry over to the other.
                    /// </summary>
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PANOfBuyerTenant has no ShouldSerialize method, unlike the Aadhaar field
                    /// below, so a null value is written as null under the defaults.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    /// <summary>
                    /// The key is omitted when the value is null or "".
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                            return true;
                        else
                            return false;
                    }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Follows the same rule as in TDS2: only values above 0 are written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Only exactly 0 is dropped. A negative value such as -50 is still written.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public Int64 GrossAmount { get; set; }
                    /// <summary>
                    /// Follows the same rule as the brought-forward amount: 0 is omitted and every
                    /// non-zero value, negative included, is written.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount()
                    {
                        if (GrossAmount != 0)
                            return true;
                        else
                            return false;
                    }
                    public string HeadOfIncome { get; set; }
                    /// <summary>
                    /// HeadOfIncome is omitted when it is null or "".
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(HeadOfIncome))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// AmtCarriedFwd has no guard and is written even when 0.
                    /// </summary>
                    public Int64 AmtCarriedFwd { get; set; }
                }
            }
            // Schedule TCS
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
                /// <summary>
                /// TotalSchTCS is not computed from the TCS rows.
                /// </summary>
                public Int64 TotalSchTCS { get; set; }
                // TCS
                public class TCSJson
                {
                    /// <summary>
                    /// TCSCreditOwner has no guard and is written as given.
                    /// </summary>
                    public string TCSCreditOwner { get; set; }
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    /// <summary>
                    /// Drops the key for both null and "".
                    /// </summary>
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                    {
                        if (!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Ignore on a string drops only null. An empty string is written as "", unlike
                    /// the strings guarded by ShouldSerialize methods, which drop "" as well.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Only positive values are written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// BroughtFwdTDSAmt has no guard in TCS rows and is written even when 0.
                    /// </summary>
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Neither nested object carries Ignore, so under the defaults a null one is
                    /// written as null rather than omitted.
                    /// </summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public Int64 AmtCarriedFwd { get; set; }
                    // TCSCurrFYDtls
                    // TCSClaimedThisYearDtls
                    public class TCSCurrFYDtlsJson
                    {
                        /// <summary>
                        /// Both amounts are written even when 0.
                        /// </summary>
                        public Int64 TCSAmtCollOwnHand { get; set; }
                        public Int64 TCSAmtCollSpouseOrOthrHand { get; set; }
                    }
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public Int64 TCSAmtCollOwnHand { get; set; }
                        public Int64 TCSAmtCollSpouseOrOthrHand { get; set; }
                        public string PANOfSpouseOrOthrPrsn { get; set; }
                        /// <summary>
                        /// This PAN key has the same name as the one at row level, but each is
                        /// governed by its own method in its own class.
                        /// </summary>
                        public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                        {
                            if (!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
                                return true;
                            else
                                return false;
                        }
                    }
                }
            }
            // Verification
            public class VerificationJson
        {
                /// <summary>
                /// A null Declaration is omitted from the output.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
            public DeclarationJson Declaration { get; set; }
            /// <summary>
            /// Capacity, Date and Place are unguarded strings, and Date is written verbatim with no
            /// date formatting.
            /// </summary>
            public string Capacity { get; set; }
            public string Date { get; set; }
            public string Place { get; set; }
            // Declaration
            public class DeclarationJson
            {
                /// <summary>
                /// All three strings are written as given, with null written under the defaults.
                /// </summary>
                public string AssesseeVerName { get; set; }
                public string FatherName { get; set; }
                public string AssesseeVerPAN { get; set; }
            }
        }
            // TaxReturnPreparer
            public class TaxReturnPreparerJson
        {
            public string IdentificationNoOfTRP { get; set; }
            public string NameOfTRP { get; set; }
            /// <summary>
            /// ReImbFrmGov is written even when 0.
            /// </summary>
            public Int64 ReImbFrmGov { get; set; }
        }

            // DeductSec48CGSTPropertyType
            public class DeductSec48Json
            {
                /// <summary>
                /// Nothing here links TotalDedn to AquisitCost, ImproveCost or ExpOnTrans, so each
                /// value must be set on its own. EquityOrUnitSec94TypeJson and its MF variant both
                /// reuse this type.
                /// </summary>
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 TotalImproveCost { get; set; }
                /// <summary>
                /// Only exactly 0 is dropped, so a negative TotalImproveCost is still written.
                /// ImproveCost beside it has no guard.
                /// </summary>
                public bool ShouldSerializeTotalImproveCost()
                {
                    if (TotalImproveCost == 0)
                        return false;
                    else
                        return true;
                }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
                /// <summary>
                /// A null CostOfImprovements is omitted. Inside it, a null list is omitted too,
                /// while an empty list is written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CostOfImprovementsJson CostOfImprovements { get; set; }
                // CostOfImprovements
                public class CostOfImprovementsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                    // CostOfImprovementsDtls
                    public class CostOfImprovementsDtlsJson
                    {
                        /// <summary>
                        /// The key is written as slno, in lower case, because the property name is
                        /// used as it stands.
                        /// </summary>
                        public int slno { get; set; }
                        public Int64 ImproveCost { get; set; }
                        /// <summary>
                        /// ImproveDate is a string written verbatim. CostOfImpIndex is an Int64 and
                        /// is written even when 0.
                        /// </summary>
                        public string ImproveDate { get; set; }
                        public Int64 CostOfImpIndex { get; set; }
                    }
                }
            }
            // TrnsfImmblPrpty
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                // TrnsfImmblPrprtyDtls
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// Drops PANofBuyer when it is null or "".
                    /// </summary>
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                    }
                    public string AaadhaarOfBuyer { get; set; }
                    /// <summary>
                    /// The method name must repeat the property's exact spelling for Json.NET to
                    /// pair the two. The emitted key also uses that spelling.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PercentageShare is a double, so Json.NET writes a whole value with a
                    /// fraction: 50 is written as 50.0.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public Int64 Amount { get; set; }
                    public string AddressOfProperty { get; set; }                    
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is an Int64 with no guard, so 0 is written. The address strings
                    /// beside it are also unguarded.
                    /// </summary>
                    public Int64 PinCode { get; set; }                
                }
            }
            // EquityOrUnitSec94Type
            public class EquityOrUnitSec94TypeJson
            {
                /// <summary>
                /// FullConsideration is not derived from the three valuation amounts before it, so
                /// each field must be set independently.
                /// </summary>
                public Int64 FullValueConsdRecvUnqshr { get; set; }
                public Int64 FairMrktValueUnqshr { get; set; }
                public Int64 FullValueConsdSec50CA { get; set; }
                public Int64 FullValueConsdOthUnqshr { get; set; }
                public Int64 FullConsideration { get; set; }
                /// <summary>
                /// A null DeductSec48 is omitted. When present, it carries its own zero-drop rule
                /// for TotalImproveCost.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                
                /// <summary>
                /// No relation between BalanceCG, the loss and CapgainonAssets is enforced here.
                /// All three are written even when 0.
                /// </summary>
                public Int64 BalanceCG { get; set; }
                
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }
            // EquityOrUnitSec94TypeMFonSTT
            public class EquityOrUnitSec94TypeMFonSTTJson
            {
                /// <summary>
                /// This type repeats the tail of EquityOrUnitSec94TypeJson without the four
                /// valuation inputs. It is a separate type, so values must be copied field by field
                /// between the two.
                /// </summary>
                public Int64 FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                
                public Int64 BalanceCG { get; set; }
                
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }
            // UnutilizedCgPrvYrStcg
            public class UnutilizedCgPrvYrStcgJson
            {
                /// <summary>
                /// A null list is omitted.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    /// <summary>
                    /// AmtUtilized and AmtUnutilized are independent values and are written even
                    /// when 0.
                    /// </summary>
                    public Int64 AmtUtilized { get; set; }
                    public Int64 AmtUnutilized { get; set; }
                }
            }
            // NRITaxUsDTAAStcgType
            public class NRITaxUsDTAAStcgTypeJson
            {
                /// <summary>
                /// This list has no Ignore, so under the defaults a null list is written as null.
                /// </summary>
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                public class NRIDTAADtlsJson
                {
                    public Int64 DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// These rates are single-precision floats, unlike the doubles used elsewhere,
                    /// so values with more than about seven significant digits lose precision
                    /// before they are written.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    /// <summary>
                    /// ApplicableRate is stored, not chosen here from the two rates above it.
                    /// </summary>
                    public float ApplicableRate { get; set; }
                }
            }
            // Schedule112A115ADType
            public class Schedule112A115ADTypeJson
            {
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                /// <summary>
                /// Per-unit values and the unit count are doubles, while the totals are Int64.
                /// TotSaleValue is not computed here: 10 units at 12.5 give 125 only if that
                /// rounded value is assigned.
                /// </summary>
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                public Int64 TotSaleValue { get; set; }
                public Int64 CostAcqWithoutIndx { get; set; }
                /// <summary>
                /// AcquisitionCost is a double while CostAcqWithoutIndx beside it is an Int64, so
                /// moving a value between them needs a conversion.
                /// </summary>
                public double AcquisitionCost { get; set; }
                public Int64 LTCGBeforelowerB1B2 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public Int64 TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public Int64 TotalDeductions { get; set; }
                /// <summary>
                /// Balance is not derived from the totals and deductions in this class.
                /// </summary>
                public Int64 Balance { get; set; }

            }
            // DateRangeType
            public class DateRangeTypeJson
            {
                /// <summary>
                /// DateRange has no Ignore, so under the defaults a null DateRange is written as
                /// null.
                /// </summary>
                public DateRangeJson DateRange { get; set; }
                public class DateRangeJson
                {
                    /// <summary>
                    /// All five amounts are written even when 0, and this class holds no total for
                    /// them.
                    /// </summary>
                    public Int64 Upto15Of6 { get; set; }
                    public Int64 Upto15Of9 { get; set; }
                    public Int64 Up16Of9To15Of12 { get; set; }
                    public Int64 Up16Of12To15Of3 { get; set; }
                    public Int64 Up16Of3To31Of3 { get; set; }
                }
            }



            // AddressDetail_80G
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode is an Int64 with no guard, so 0 is written, unlike the two address types
                /// below.
                /// </summary>
                public Int64 PinCode { get; set; }
            }

            // AddressDetail
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode is an int here but an Int64 in the other address types, so a value
                /// beyond int range cannot be stored and copying between the types needs a cast.
                /// </summary>
                public int PinCode { get; set; }
                /// <summary>
                /// A PinCode of 0 drops the key.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// Drops ZipCode when it is null or "". PIN and ZIP are judged separately, so both,
                /// either or neither may appear.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            // AddressDetailWithZipCode
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// CountryCode has no guard and is written as given.
                /// </summary>
                public string CountryCode { get; set; }
                public Int64 PinCode { get; set; }
                /// <summary>
                /// A PinCode of 0 drops the key, and ZipCode below follows its own separate check.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            // TaxDeductCreditDtls perticular to TDS/TCS which is available in TaxPaid Schedule and Tax computation schedule
            public class TaxDeductCreditDtlsJson
            {
                /// <summary>
                /// All six amounts are written even when 0. Both TDS2 and TDS3 rows embed this
                /// type.
                /// </summary>
                public Int64 TaxDeductedOwnHands { get; set; }
                public Int64 TaxDeductedIncome { get; set; }
                public Int64 TaxDeductedTDS { get; set; }
                public Int64 TaxClaimedOwnHands { get; set; }
                public Int64 TaxClaimedIncome { get; set; }
                public Int64 TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// Drops the PAN when it is null or "".
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (!string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                        return true;
                    else
                        return false;
                }
                public string SpouseOthPrsnAadhaar { get; set; }
                /// <summary>
                /// Drops the Aadhaar when it is null or "", independently of the PAN.
                /// </summary>
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (!string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                        return true;
                    else
                        return false;
                }
            }

            #region Deferred Employee Stock Options

            public class ScheduleESOPJson
            {
                public string PanofStartUp { get; set; }
                public string DPIITRegNo { get; set; }
                /// <summary>
                /// None of the four per-year objects carries Ignore, so under the defaults any that
                /// are null are written as null.
                /// </summary>
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
                public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }
                public ScheduleESOP2425_TypeJson ScheduleESOP2425_Type { get; set; }
                /// <summary>
                /// This total is not computed from the per-year totals below.
                /// </summary>
                public Int64 TotalTaxAttributedAmt { get; set; }

                /// <summary>
                /// Each year type declares its own nested ScheduleESOPEventDtlsJson. The shapes
                /// match, but they are distinct types, so a value built for one year cannot be
                /// assigned to another without copying it field by field.
                /// </summary>
                public class ScheduleESOP2122_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public Int64 TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    /// <summary>
                    /// The total's key carries a different suffix in each year type, so the JSON of
                    /// the year objects differs in this one key.
                    /// </summary>
                    public Int64 TotalTaxAttributedAmt21 { get; set; }
                    public Int64 TaxPayableCurrentAY { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        /// <summary>
                        /// The event list has no Ignore, so under the defaults a null list is
                        /// written as null.
                        /// </summary>
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }
                    }
                }

                public class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public Int64 TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    /// <summary>
                    /// Same as the first year type except for the suffix on this total.
                    /// </summary>
                    public Int64 TotalTaxAttributedAmt22 { get; set; }
                    public Int64 TaxPayableCurrentAY { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }
                    }
                }

                public class ScheduleESOP2324_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public Int64 TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    /// <summary>
                    /// Same as the earlier year types except for the suffix on this total.
                    /// </summary>
                    public Int64 TotalTaxAttributedAmt23 { get; set; }
                    public Int64 TaxPayableCurrentAY { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }
                    }
                }

                public class ScheduleESOP2425_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    /// <summary>
                    /// This year type holds only AssessmentYear and BalanceTaxCF, with no event
                    /// details or attributed total.
                    /// </summary>
                    public Int64 BalanceTaxCF { get; set; }

                }

            }

            #endregion

            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                /// <summary>
                /// NOT89AAmount is written even when 0, and NOT89ACountrycode is written as given.
                /// </summary>
                public Int64 NOT89AAmount { get; set; }
            }
        }
    }
}
