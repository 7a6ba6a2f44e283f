/*
 * Describes the nested JSON shape that Newtonsoft Json.NET writes and reads for the containing
 * form, as plain classes whose property names become the JSON keys, since none sets a
 * PropertyName. Amounts are Int64, most dates are strings and some rates or quantities are float
 * or double. What appears in the output depends on two mechanisms: a JsonProperty with
 * NullValueHandling.Ignore drops a null object or list, and a public bool ShouldSerializeX method,
 * found by name, lets Json.NET skip property X when it returns false. Several types are shared by
 * more than one parent, so changing one of them changes the JSON under every parent that holds it.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
using System.Xml.Serialization;
using System.Xml.Schema;

namespace BriteRex.API21
{
    public partial class ITR2U_22MainJson
    {
        public partial class ITRJson
        {

            //Schedule Journey
            public partial class PartB_TTIJson
            {
                public partial class RefundJson
                {
                    public partial class ForeignBankDtlsJson
                    {
                        /// <summary>
                        /// No ShouldSerialize guard here, so under default serializer settings a
                        /// null CountryCode is written as a JSON null rather than left out.
                        /// </summary>
                        public string CountryCode { get; set; }
                    }
                }
            }

            public partial class ScheduleITJson
            {
                /// <summary>
                /// NullValueHandling.Ignore leaves the key out only when the list reference is
                /// null; an empty list is still written as an empty array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TaxPaymentJson> TaxPayment { get; set; }

                /// <summary>
                /// An auto-property with nothing in this class summing TaxPayment into it, so it
                /// carries whatever the caller assigned, and as a value type it is always written,
                /// as 0 when never set.
                /// </summary>
                public Int64 TotalTaxPayments { get; set; }

                public partial class TaxPaymentJson
                {
                    public string PaymentType { get; set; }
                    /// <summary>
                    /// Json.NET calls this by name before writing PaymentType; a null or empty
                    /// string returns false and the key is left out, while a single space still
                    /// counts as content and is written.
                    /// </summary>
                    public bool ShouldSerializePaymentType() { if (String.IsNullOrEmpty(PaymentType)) { return false; } else return true; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// Kept as a string, so Json.NET applies no date formatting and the text goes
                    /// out exactly as assigned.
                    /// </summary>
                    public string DateDep { get; set; }
                    public Int64 SrlNoOfChaln { get; set; }
                    public Int64 Amt { get; set; }
                }
            }

            public partial class ScheduleTDS1Json
            {
                /// <summary>
                /// A null TDSonSalary list is left out of the output instead of being written as
                /// null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSonSalaryJson> TDSonSalary { get; set; }

                public Int64 TotalTDSonSalaries { get; set; }

                public partial class TDSonSalaryJson
                {
                    /// <summary>
                    /// This type is shared with the TCS entries, so adding a field to it changes
                    /// both schedules' JSON.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    /// <summary>
                    /// Both amounts are unguarded Int64 values and are always written, as 0 when
                    /// unset.
                    /// </summary>
                    public Int64 IncChrgSal { get; set; }
                    public Int64 TotalTDSSal { get; set; }
                }
            }

            public partial class ScheduleTDS2Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDSOthThanSalaryDtlsJson> TDSOthThanSalaryDtls { get; set; }

                public Int64 TotalTDSonOthThanSals { get; set; }

                public partial class TDSOthThanSalaryDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// Same null-or-empty rule as the Aadhaar guard below: an entry carrying only
                    /// one of the two identifiers writes only that key.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson() { if (!String.IsNullOrEmpty(PANofOtherPerson)) { return true; } else return false; }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (!String.IsNullOrEmpty(AadhaarOfOtherPerson)) { return true; } else return false; }
                    public string TANOfDeductor { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Uses a greater-than-zero test rather than not-equal: 2021 is written, while
                    /// 0 or a negative value such as -1 is left out.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr > 0) { return true; } else return false; }
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Shared with the third TDS schedule's entries, so this nested object is left
                    /// out when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public Int64 GrossAmount { get; set; }
                    /// <summary>
                    /// HeadOfIncome is dropped when null or empty, while GrossAmount above it has
                    /// no guard here and is written even at 0.
                    /// </summary>
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome() { if (!String.IsNullOrEmpty(HeadOfIncome)) { return true; } else return false; }
                    /// <summary>
                    /// AmtCarriedFwd has no guard, so it appears in every entry, including as 0.
                    /// </summary>
                    public Int64 AmtCarriedFwd { get; set; }
                }
            }

            public partial class ScheduleTDS3Json
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }

                public Int64 TotalTDS3OnOthThanSal { get; set; }

                public partial class TDS3onOthThanSalDtlsJson
                {
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    public bool ShouldSerializePANofOtherPerson() { if (!String.IsNullOrEmpty(PANofOtherPerson)) { return true; } else return false; }
                    public string AadhaarOfOtherPerson { get; set; }
                    public bool ShouldSerializeAadhaarOfOtherPerson() { if (!String.IsNullOrEmpty(AadhaarOfOtherPerson)) { return true; } else return false; }
                    /// <summary>
                    /// Unlike the Aadhaar field beside it, this PAN has no ShouldSerialize method,
                    /// so it is written on every entry, as null when unset.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant() { if (!String.IsNullOrEmpty(AadhaarOfBuyerTenant)) { return true; } else return false; }
                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr() { if (DeductedYr > 0) { return true; } else return false; }
                    public Int64 BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Tests for non-zero rather than positive, so a value of -5 is still written
                    /// and only exactly 0 is left out.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt() { if (BroughtFwdTDSAmt != 0) { return true; } else return false; }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public Int64 GrossAmount { get; set; }
                    /// <summary>
                    /// This guard exists only in this entry type; the similar GrossAmount in the
                    /// second TDS schedule is always written.
                    /// </summary>
                    public bool ShouldSerializeGrossAmount() { if (GrossAmount != 0) { return true; } else return false; }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome() { if (!String.IsNullOrEmpty(HeadOfIncome)) { return true; } else return false; }
                    /// <summary>
                    /// No guard, so AmtCarriedFwd appears even when 0.
                    /// </summary>
                    public Int64 AmtCarriedFwd { get; set; }
                }
            }

            public partial class ScheduleTCSJson
            {
                /// <summary>
                /// A null TCS list is dropped from the output; an empty one is written as an empty
                /// array.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }

                public Int64 TotalSchTCS { get; set; }

                public partial class TCSJson
                {
                    /// <summary>
                    /// Same shared type as the salary TDS entries, and also dropped when null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }
                    public Int64 TotalTCS { get; set; }
                    public Int64 AmtTCSClaimedThisYear { get; set; }
                    public Int64 AmtClaimedBySpouse { get; set; }
                    /// <summary>
                    /// Only a non-zero amount is written; 0 leaves the key out, while the two
                    /// amounts above it are always written.
                    /// </summary>
                    public bool ShouldSerializeAmtClaimedBySpouse() { if (AmtClaimedBySpouse != 0) { return true; } else return false; }
                }
            }

            public partial class PartB_ATIJson
            {
                /// <summary>
                /// Carries no NullValueHandling attribute, so an unset HeadOfInc is written as null
                /// under default settings.
                /// </summary>
                public HeadOfIncJson HeadOfInc { get; set; }
                public partial class HeadOfIncJson
                {
                    public Int64 Salaries { get; set; }
                    public Int64 IncomeFromHP { get; set; }
                    public Int64 IncomeFromBP { get; set; }
                    public Int64 IncomeFromCG { get; set; }
                    public Int64 IncomeFromOS { get; set; }
                    /// <summary>
                    /// Total is a separate auto-property; nothing here adds the five heads into it.
                    /// </summary>
                    public Int64 Total { get; set; }
                }

                /// <summary>
                /// These Int64 results, down to TaxDue10_11, have no guards and are all written, as
                /// 0 when unset.
                /// </summary>
                public Int64 LatestTotInc { get; set; }
                public Int64 UpdatedTotInc { get; set; }
                public Int64 AmtPayable { get; set; }
                public Int64 AmtRefundable { get; set; }
                public Int64 LastAmtPayable { get; set; }
                public Int64 Refund { get; set; }
                public Int64 TotRefund { get; set; }
                public Int64 FeeIncUS234F { get; set; }
                public Int64 RegAssessementTAX { get; set; }
                public Int64 AggrLiabilityRefund { get; set; }
                public Int64 AggrLiabilityNoRefund { get; set; }
                public Int64 AddtnlIncTax { get; set; }
                public Int64 NetPayable { get; set; }
                public Int64 TaxUS140B { get; set; }
                public Int64 TaxDue10_11 { get; set; }
                /// <summary>
                /// ScheduleIT1 is left out entirely when null, but if present its TaxPayment1
                /// wrapper and inner list carry no attribute and are written even when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT1Json ScheduleIT1 { get; set; }
                public partial class ScheduleIT1Json
                {
                    public TaxPayment1Json TaxPayment1 { get; set; }
                    public partial class TaxPayment1Json
                    {
                        /// <summary>
                        /// Entries use the TaxPaymentsJson type declared at the end of this class,
                        /// which is shared with ScheduleIT2.
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                    public Int64 Total { get; set; }
                }

                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public ScheduleIT2Json ScheduleIT2 { get; set; }
                public partial class ScheduleIT2Json
                {
                    /// <summary>
                    /// Mirrors ScheduleIT1 with the same element type, so a change to
                    /// TaxPaymentsJson affects both.
                    /// </summary>
                    public TaxPayment2Json TaxPayment2 { get; set; }
                    public partial class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                    public Int64 Total { get; set; }
                }

                /// <summary>
                /// Unguarded Int64, always written.
                /// </summary>
                public Int64 ReleifUS89 { get; set; }

                public partial class TaxPaymentsJson
                {
                    /// <summary>
                    /// slno is Int64 here but int in the improvement-cost details, so values beyond
                    /// the int range only fit in this type.
                    /// </summary>
                    public Int64 slno { get; set; }
                    public string BSRCode { get; set; }
                    public string DateDep { get; set; }
                    public Int64 SrlNoOfChaln { get; set; }
                    public Int64 Amt { get; set; }
                }
            }

            public partial class VerificationJson
            {
                /// <summary>
                /// A null Declaration is left out, while Capacity below has no guard and is written
                /// even when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }

                public string Capacity { get; set; }

                public partial class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }

                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }

            public partial class TaxReturnPreparerJson
            {
                /// <summary>
                /// These strings have no guards and are written even when null.
                /// </summary>
                public string IdentificationNoOfTRP { get; set; }

                public string NameOfTRP { get; set; }

                /// <summary>
                /// Unguarded Int64, so it is written as 0 when unset.
                /// </summary>
                public Int64 ReImbFrmGov { get; set; }
            }

            public partial class DeductSec48Json
            {
                public Int64 AquisitCost { get; set; }
                public Int64 ImproveCost { get; set; }
                public Int64 TotalImproveCost { get; set; }
                /// <summary>
                /// Only TotalImproveCost is guarded; AquisitionCost, ImproveCost, ExpOnTrans and
                /// TotalDedn are written even when 0.
                /// </summary>
                public bool ShouldSerializeTotalImproveCost() { if (TotalImproveCost == 0) { return false; } else return true; }
                public Int64 ExpOnTrans { get; set; }
                public Int64 TotalDedn { get; set; }
                /// <summary>
                /// The improvement details object is left out when null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CostOfImprovementsJson CostOfImprovements { get; set; }

                public partial class CostOfImprovementsJson
                {
                    /// <summary>
                    /// Inside it, a null details list is also left out.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                    public partial class CostOfImprovementsDtlsJson
                    {
                        /// <summary>
                        /// slno is an int here, unlike the Int64 slno in TaxPaymentsJson.
                        /// </summary>
                        public int slno { get; set; }
                        public Int64 ImproveCost { get; set; }
                        /// <summary>
                        /// ImproveDate is a plain string and is written as assigned.
                        /// </summary>
                        public string ImproveDate { get; set; }
                        public Int64 CostOfImpIndex { get; set; }
                    }
                }
            }

            public partial class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                public partial class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// Json.NET pairs each guard with its property purely by name, so renaming
                    /// PANofBuyer or AaadhaarOfBuyer requires renaming the matching ShouldSerialize
                    /// method as well, or the guard stops applying.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer() { if (!String.IsNullOrEmpty(PANofBuyer)) { return true; } else return false; }
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer() { if (!String.IsNullOrEmpty(AaadhaarOfBuyer)) { return true; } else return false; }
                    /// <summary>
                    /// A double, so a share such as 33.33 serializes as a fractional number.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public Int64 Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode is Int64 with no guard, so a missing pin goes out as 0.
                    /// </summary>
                    public Int64 PinCode { get; set; }
                }
            }
            public partial class EquityOrUnitSec94TypeJson
            {
                public Int64 FullValueConsdRecvUnqshr { get; set; }
                public Int64 FairMrktValueUnqshr { get; set; }
                public Int64 FullValueConsdSec50CA { get; set; }
                public Int64 FullValueConsdOthUnqshr { get; set; }
                public Int64 FullConsideration { get; set; }
                /// <summary>
                /// DeductSec48Json is shared with the type below; when null it is left out here.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }

            public partial class EquityOrUnitSec94TypeMFonSTTJson
            {
                /// <summary>
                /// Holds the same tail as the type above, minus its four unquoted-share
                /// consideration fields.
                /// </summary>
                public Int64 FullConsideration { get; set; }
                /// <summary>
                /// Dropped when null, as in the type above.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public Int64 BalanceCG { get; set; }
                public Int64 LossSec94of7Or94of8 { get; set; }
                public Int64 CapgainonAssets { get; set; }
            }

            public partial class UnutilizedCgPrvYrStcgJson
            {
                /// <summary>
                /// A null details list is left out.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                public partial class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    /// <summary>
                    /// Both amounts are always written as plain Int64 values.
                    /// </summary>
                    public Int64 AmtUtilized { get; set; }
                    public Int64 AmtUnutilized { get; set; }
                }

            }

            public partial class NRITaxUsDTAAStcgTypeJson
            {
                /// <summary>
                /// No NullValueHandling here, so a null list is written as null under default
                /// settings.
                /// </summary>
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                public partial class NRIDTAADtlsJson
                {
                    public Int64 DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// These rates are float, which keeps about seven significant digits, so a
                    /// value such as 12.5 round-trips exactly while longer decimals may not.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }

            public partial class Schedule112A115ADTypeJson
            {
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                /// <summary>
                /// Quantities and per-unit prices are double while totals such as TotSaleValue are
                /// Int64, so any rounding from product to total happens before assignment.
                /// </summary>
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                public Int64 TotSaleValue { get; set; }
                public Int64 CostAcqWithoutIndx { get; set; }
                /// <summary>
                /// AcquisitionCost is a double, unlike the Int64 CostAcqWithoutIndx beside it.
                /// </summary>
                public double AcquisitionCost { get; set; }
                public Int64 LTCGBeforelowerB1B2 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public Int64 TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public Int64 TotalDeductions { get; set; }
                public Int64 Balance { get; set; }
            }

            public partial class DateRangeTypeJson
            {
                /// <summary>
                /// The DateRange property has no attribute and is written as null when unset.
                /// </summary>
                public DateRangeJson DateRange { get; set; }
                public partial class DateRangeJson
                {
                    /// <summary>
                    /// Five unguarded Int64 buckets, all written, as 0 when empty.
                    /// </summary>
                    public Int64 Upto15Of6 { get; set; }
                    public Int64 Upto15Of9 { get; set; }
                    public Int64 Up16Of9To15Of12 { get; set; }
                    public Int64 Up16Of12To15Of3 { get; set; }
                    public Int64 Up16Of3To31Of3 { get; set; }
                }
            }
            public partial class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode here is Int64 with no guard, so it is written as 0 when unset.
                /// </summary>
                public Int64 PinCode { get; set; }
            }
            public partial class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode is an int in this type, so values above 2147483647 cannot be held here.
                /// </summary>
                public int PinCode { get; set; }
                /// <summary>
                /// A pin of 0 is omitted; any non-zero value, including a negative one, is written.
                /// </summary>
                public bool ShouldSerializePinCode() { if (PinCode == 0) { return false; } else return true; }
                public string ZipCode { get; set; }
                /// <summary>
                /// A null or empty ZipCode is left out, so an address normally carries whichever of
                /// the pin or zip was set.
                /// </summary>
                public bool ShouldSerializeZipCode() { if (String.IsNullOrEmpty(ZipCode)) { return false; } else return true; }
            }
            public partial class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// Adds CountryCode to the address and uses an Int64 PinCode, with the same zero
                /// and empty-string guards as AddressDetailJson.
                /// </summary>
                public string CountryCode { get; set; }
                public Int64 PinCode { get; set; }
                public bool ShouldSerializePinCode() { if (PinCode == 0) { return false; } else return true; }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode() { if (String.IsNullOrEmpty(ZipCode)) { return false; } else return true; }
            }
            public partial class EmployerOrDeductorOrCollectDetlJson
            {
                /// <summary>
                /// Both strings are unguarded and are written as null when unset.
                /// </summary>
                public string TAN { get; set; }
				
				public string EmployerOrDeductorOrCollecterName { get; set; }
            }
            public partial class TaxDeductCreditDtlsJson
            {

                /// <summary>
                /// Each of these six amounts is always written, as 0 when unset.
                /// </summary>
                public Int64 TaxDeductedOwnHands { get; set; }
                public Int64 TaxDeductedIncome { get; set; }
                public Int64 TaxDeductedTDS { get; set; }

                public Int64 TaxClaimedOwnHands { get; set; }
                public Int64 TaxClaimedIncome { get; set; }
                public Int64 TaxClaimedTDS { get; set; }

                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The PAN and Aadhaar guards are independent, so either, both or neither key may
                /// appear.
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN() { if (!String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) { return true; } else return false; }

                public string SpouseOthPrsnAadhaar { get; set; }
                /// <summary>
                /// A null or empty SpouseOthPrsnAadhaar is left out.
                /// </summary>
                public bool ShouldSerializeSpouseOthPrsnAadhaar() { if (!String.IsNullOrEmpty(SpouseOthPrsnAadhaar)) { return true; } else return false; }
            }

            public partial class ScheduleESOPJson
            {
                /// <summary>
                /// Has no NullValueHandling attribute, so an unset block is written as null rather
                /// than omitted.
                /// </summary>
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }

                public partial class ScheduleESOP2122_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public Int64 TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public partial class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        /// <summary>
                        /// A null list is written as null; an empty one as an empty array.
                        /// </summary>
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public partial class ScheduleESOPEventDtlsTypeJson
                        {
                            /// <summary>
                            /// Date is a plain string with no formatting applied.
                            /// </summary>
                            public string Date { get; set; }
                            public Int64 TaxAttributedAmt { get; set; }
                        }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }
                    }
                    public Int64 TaxPayableCurrentAY { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                }

                /// <summary>
                /// The second block holds only a year string and a balance, and like the first is
                /// written even when null.
                /// </summary>
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }

                public partial class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public Int64 BalanceTaxCF { get; set; }
                }



                /// <summary>
                /// An auto-property that nothing here derives from the event amounts; it is always
                /// written.
                /// </summary>
                public Int64 TotalTaxAttributedAmt { get; set; }
            }

            public partial class IncomeNotified89ATypeJson
            {
                /// <summary>
                /// Both fields are unguarded and are always written.
                /// </summary>
                public string NOT89ACountrycode { get; set; }
                public Int64 NOT89AAmount { get; set; }
            }

        }
    }
}
