/*
 * Holds the data shapes that Newtonsoft.Json turns into the return's JSON. They cover tax deducted
 * and collected at source, verification, the preparer, capital-gains deductions and transfers,
 * DTAA rates, addresses and ESOP deferred tax. No type here computes anything: callers fill the
 * properties, and the serializer walks the nested classes from ITRJson downward. Which keys appear
 * is decided in two ways. JsonProperty with NullValueHandling.Ignore drops a property only when it
 * is null, and a public ShouldSerializeX method, which Json.NET calls for property X before
 * writing it, drops empty strings or zero numbers. Properties with neither device are always
 * written, so a zero amount still appears in the output.
 */
using System.Collections.Generic;

using Newtonsoft.Json;
using BriteRex.API21;
using Microsoft.Win32;
namespace BriteRex.API21
{
    public partial class ITR2_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ScheduleTDS2Json
            {
                public partial class TDSOthThanSalaryDtlsJson
                {
                    /// <summary>
                    /// Json.NET pairs this method with the PANofOtherPerson property by name, and
                    /// returning false leaves the key out of the row. Only null and "" are dropped:
                    /// a PAN of " " is still written, because IsNullOrEmpty does not trim.
                    /// </summary>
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
                    public string TANOfDeductor { get; set; }

                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Keeps the year key only when it is positive. The int default of 0 and any
                    /// negative value are left out, while 2021 is written.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Unlike DeductedYr, this amount, GrossAmount and AmtCarriedFwd have no
                    /// ShouldSerialize method, so they are written even at 0.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// A null object is omitted by the attribute. A non-null one is written in
                    /// full, with its own empty PAN and Aadhaar keys dropped by
                    /// TaxDeductCreditDtlsJson.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2_23MainJson.ITRJson.TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    public string HeadOfIncome { get; set; }
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(HeadOfIncome))
                            return true;
                        else
                            return false;
                    }
                    public long AmtCarriedFwd { get; set; }
                }
            }
            /// <summary>
            /// Rows of TDS other than salary. The list is dropped when null, but an empty list is
            /// still written as []. TotalTDS3OnOthThanSal is not computed from the rows in this
            /// class; the caller sets it.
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
                    /// PANOfBuyerTenant has no ShouldSerialize method, so a null value falls to the
                    /// serializer's null handling. The Aadhaar key below is omitted whenever it is
                    /// null or empty.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }

                    public string AadhaarOfBuyerTenant { get; set; }
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                            return true;
                        else
                            return false;
                    }

                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Tested with != 0 rather than &gt; 0, so a negative amount such as -500 is
                    /// still written and only an exact 0 is dropped. The same field on the TDS2 row
                    /// is written even at 0.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public ITR2_23MainJson.ITRJson.TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// Same rule as BroughtFwdTDSAmt: GrossAmount of 0 is left out, and any other
                    /// value, negative included, is written.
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
                        if (!string.IsNullOrEmpty(HeadOfIncome))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// AmtCarriedFwd has no condition and is always written, including 0.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }
            /// <summary>
            /// TCS schedule. The TCS list is dropped when null, and TotalSchTCS is written as set,
            /// with no link in this class to the list contents.
            /// </summary>
            public class ScheduleTCSJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
                public long TotalSchTCS { get; set; }
                public class TCSJson
                {
                    public string TCSCreditOwner { get; set; }
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                    {
                        if (!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// NullValueHandling.Ignore tests only for null, so an empty-string TAN is
                    /// written as "". The PAN above drops "" too, through its ShouldSerialize
                    /// method.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }
                    public int DeductedYr { get; set; }
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// These two detail objects carry no attribute. When null, their output follows
                    /// the serializer's own null setting rather than being forced out.
                    /// </summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public long AmtCarriedFwd { get; set; }
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHand { get; set; }
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                    }
                    /// <summary>
                    /// Amounts claimed this year, split between own hands and a spouse or other
                    /// person. The PAN inside is dropped when null or empty, independently of the
                    /// same-named PAN on the parent TCS row.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHand { get; set; }
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                        public string PANOfSpouseOrOthrPrsn { get; set; }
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


            /// <summary>
            /// Declaration is omitted when null. Capacity, Date and Place are plain strings written
            /// as given, so Date carries whatever text format the caller chose.
            /// </summary>
            public class VerificationJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }
                public string Capacity { get; set; }
                public string Date { get; set; }
                public string Place { get; set; }
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
            }
            /// <summary>
            /// Preparer details. ReImbFrmGov is a long amount with no condition, so it is written
            /// even when 0.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }
            /// <summary>
            /// Deductions under section 48, used by both equity-or-unit types below.
            /// TotalImproveCost is left out at exactly 0, yet ImproveCost, ExpOnTrans and TotalDedn
            /// are always written. Nothing here adds the parts into TotalDedn.
            /// </summary>
            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long TotalImproveCost { get; set; }
                public bool ShouldSerializeTotalImproveCost()
                {
                    if (TotalImproveCost == 0)
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// The list inside is dropped when null. A CostOfImprovements holding a null list
                /// serializes as {}, and one holding an empty list writes the key with [].
                /// </summary>
                public class CostOfImprovementsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                    /// <summary>
                    /// One improvement entry. slno is set by the caller and written as is.
                    /// ImproveDate is a string, so no date format is enforced here.
                    /// </summary>
                    public class CostOfImprovementsDtlsJson
                    {
                        public int slno { get; set; }
                        public long ImproveCost { get; set; }
                        public string ImproveDate { get; set; }
                        public long CostOfImpIndex { get; set; }
                    }
                }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CostOfImprovementsJson CostOfImprovements { get; set; }
            }
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                /// <summary>
                /// One buyer row. PANofBuyer and AaadhaarOfBuyer are each dropped when null or
                /// empty, so a row with only a PAN writes no Aadhaar key.
                /// </summary>
                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    public bool ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                    }
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PercentageShare is a double, so a share such as 33.33 keeps its fraction,
                    /// while Amount is a whole long.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// PinCode here is a long with no condition, so 0 is written, unlike the int
                    /// PinCode of AddressDetailJson.
                    /// </summary>
                    public long PinCode { get; set; }
                }
            }
            /// <summary>
            /// DeductSec48 is omitted when null. Every long amount, including BalanceCG and
            /// LossSec94of7Or94of8, has no condition and is written at 0.
            /// </summary>
            public class EquityOrUnitSec94TypeJson
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Same shape as EquityOrUnitSec94TypeJson without its four extra consideration fields.
            /// Both types reuse DeductSec48Json, so a change there alters both outputs.
            /// </summary>
            public class EquityOrUnitSec94TypeMFonSTTJson
            {
                public long FullConsideration { get; set; }
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// The list of earlier-year entries is dropped when null and written as [] when empty.
            /// </summary>
            public class UnutilizedCgPrvYrStcgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }

                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }
            }
            public class NRITaxUsDTAAStcgTypeJson
            {
                /// <summary>
                /// NRIDTAADtls has no attribute, so a null list is left to the serializer's null
                /// handling instead of being omitted like most lists in this file.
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
                    /// The three rates are float, which holds about seven significant digits. The
                    /// per-unit values in Schedule112A115ADTypeJson use double.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }
            /// <summary>
            /// One security row with no ShouldSerialize methods, so every field is written, zeros
            /// included. Counts and per-unit prices are double while totals are long. Any rounding
            /// of count times price into TotSaleValue is left to the caller.
            /// </summary>
            public class Schedule112A115ADTypeJson
            {
                public string ShareOnOrBefore { get; set; }
                public string ISINCode { get; set; }
                public string ShareUnitName { get; set; }
                public double NumSharesUnits { get; set; }
                public double SalePricePerShareUnit { get; set; }
                public long TotSaleValue { get; set; }
                public long CostAcqWithoutIndx { get; set; }
                public double AcquisitionCost { get; set; }
                public long LTCGBeforelowerB1B2 { get; set; }
                public double FairMktValuePerShareunit { get; set; }
                public long TotFairMktValueCapAst { get; set; }
                public double ExpExclCnctTransfer { get; set; }
                public long TotalDeductions { get; set; }
                public long Balance { get; set; }
            }
            public class DateRangeTypeJson
            {
                public DateRangeJson DateRange { get; set; }
                /// <summary>
                /// Five consecutive amount buckets named by cut-off day and month. All are longs
                /// written even at 0, and none are summed here.
                /// </summary>
                public class DateRangeJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
            }
            /// <summary>
            /// 80G address. PinCode is a long with no condition, so 0 is written, and there is no
            /// ZipCode field.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }

            }
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// PinCode is an int here and omitted at 0, e.g. 560001 is written but the default
                /// 0 is dropped.
                /// </summary>
                public int PinCode { get; set; }
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }
                /// <summary>
                /// ZipCode is dropped when null or empty. Nothing keeps it exclusive with PinCode,
                /// so both keys appear if both are set.
                /// </summary>
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// Same rules as AddressDetailJson, except that PinCode is a long and CountryCode is
            /// added with no condition.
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

            /// <summary>
            /// Reached from both TDS2 and TDS3 rows through TaxDeductCreditDtls. The six amounts
            /// are always written. Only the spouse-or-other-person PAN and Aadhaar are conditional,
            /// each dropped when null or empty.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }
                public long TaxDeductedIncome { get; set; }
                public long TaxDeductedTDS { get; set; }
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (!string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                        return true;
                    else
                        return false;
                }
                public string SpouseOthPrsnAadhaar { get; set; }
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (!string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                        return true;
                    else
                        return false;
                }
            }
            /// <summary>
            /// Employee stock option plan
            /// </summary>
            public class ScheduleESOPJson
            {
                /// <summary>
                /// Three per-year blocks with no attributes, so null blocks follow the serializer's
                /// null setting. TotalTaxAttributedAmt is not summed from them here.
                /// </summary>
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
                public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }
                public long TotalTaxAttributedAmt { get; set; }

                /// <summary>
                /// Its nested event classes have the same members as those inside
                /// ScheduleESOP2223_TypeJson but are distinct types. An event built for one block
                /// cannot be assigned to the other without copying.
                /// </summary>
                public class ScheduleESOP2122_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt21 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            /// <summary>
                            /// Date is a string, so its format is whatever the caller supplies.
                            /// TaxAttributedAmt is written even at 0.
                            /// </summary>
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                    }
                }
                public class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                    }
                }
                /// <summary>
                /// This block holds only AssessmentYear and BalanceTaxCF, with no event details or
                /// deferred amount brought forward.
                /// </summary>
                public class ScheduleESOP2324_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long BalanceTaxCF { get; set; }
                }
            }
            /// <summary>
            /// A country code and amount pair, both written exactly as set, with no conditions.
            /// </summary>
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }
            }
        }
    }
}
