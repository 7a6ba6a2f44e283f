/*
 * Defines the nested data classes that Json.NET turns into a JSON document and reads back from
 * one. Each property name becomes a JSON key as written. Output is trimmed in two ways.
 * `ShouldSerialize<Property>` methods, which Json.NET calls before writing the matching property,
 * drop zero or empty values. `NullValueHandling.Ignore` attributes drop null nested objects and
 * lists. The classes hold no shared state and do no arithmetic, so every total or derived amount
 * must be set by the caller. Some classes reuse others as property types, such as
 * `TaxDeductCreditDtlsJson` inside the TDS rows and `DeductSec48Json` inside both equity types.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR2_26MainJson
    {
        public partial class ITRJson
        {
            /// <summary>
            /// A list of detail rows plus a total. Nothing here sums the rows into
            /// `TotalTDS3OnOthThanSal`, so whoever fills the list must set the total separately.
            /// </summary>
            public class ScheduleTDS3Json
            {
                /// <summary>
                /// A null list leaves the key out entirely. An empty but non-null list is still
                /// written as `[]`.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TDS3onOthThanSalDtlsJson> TDS3onOthThanSalDtls { get; set; }
                /// <summary>
                /// Has no `ShouldSerialize` method, so the total is written even when it is 0.
                /// </summary>
                public long TotalTDS3OnOthThanSal { get; set; }

                #region Internal Class
                /// <summary>
                /// A single row that mixes fields written every time with fields written only when
                /// they carry a value. The `ShouldSerialize` methods below decide which keys appear
                /// in each row's output.
                /// </summary>
                public class TDS3onOthThanSalDtlsJson
                {
                    /// <summary>
                    /// Has no check, so with default serializer settings a null name is written as
                    /// JSON null rather than left out.
                    /// </summary>
                    public string TDSCreditName { get; set; }
                    public string PANofOtherPerson { get; set; }
                    /// <summary>
                    /// `string.IsNullOrEmpty` treats null and "" alike, so both drop the key. A
                    /// value of " " (one space) is not empty and is still written.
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
                    /// Same empty-string rule as `ShouldSerializePANofOtherPerson`: null or ""
                    /// omits the key, and anything else, whitespace included, is written.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Unlike the identifiers around it, this one has no `ShouldSerialize` method,
                    /// so it is always written, empty or null included.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }
                    public string AadhaarOfBuyerTenant { get; set; }
                    /// <summary>
                    /// Omits the key for null or "", following the same rule as the other
                    /// identifier checks in this row.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfBuyerTenant()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfBuyerTenant))
                            return true;
                        else
                            return false;
                    }
                    public string TDSSection { get; set; }
                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Uses `&gt; 0`, so both the int default of 0 and any negative year are
                    /// omitted. Only positive values reach the output.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Uses `!= 0` rather than `&gt; 0`: 0 is omitted, but -5 is written. Negative
                    /// amounts therefore survive, unlike negative years above.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// A null object omits the key. When an object is present, its own
                    /// `ShouldSerialize` methods decide which of its fields appear.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }
                    public long GrossAmount { get; set; }
                    /// <summary>
                    /// Same `!= 0` rule as `BroughtFwdTDSAmt`: only an exact zero is dropped.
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
                    /// Null or "" drops the key. Any other text is written as is.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(HeadOfIncome))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Has no condition, so 0 is written.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
                #endregion
            }

            /// <summary>
            /// A list of collection rows plus a total that the class does not compute from the
            /// rows.
            /// </summary>
            public class ScheduleTCSJson
            {
                /// <summary>
                /// A null list is left out. An empty list is written as `[]`.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }
                public long TotalSchTCS { get; set; }

                #region Internal Class
                /// <summary>
                /// A row carrying two nested detail objects, one for the current-year figures and
                /// one for the amounts claimed, alongside carried amounts.
                /// </summary>
                public class TCSJson
                {
                    public string TCSCreditOwner { get; set; }
                    public string PANOfSpouseOrOthrPrsn { get; set; }
                    /// <summary>
                    /// Null or "" omits the key, using the same rule as the other identifier
                    /// checks.
                    /// </summary>
                    public bool ShouldSerializePANOfSpouseOrOthrPrsn()
                    {
                        if (!string.IsNullOrEmpty(PANOfSpouseOrOthrPrsn))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// This field uses the attribute rather than a `ShouldSerialize` method. Only
                    /// null is dropped; an empty string "" is still written as "".
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public string EmployerOrDeductorOrCollectTAN { get; set; }

                    public int DeductedYr { get; set; }
                    /// <summary>
                    /// Only positive years are written, as in the TDS row: 0 and negatives are
                    /// omitted.
                    /// </summary>
                    public bool ShouldSerializeDeductedYr()
                    {
                        if (DeductedYr > 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// Unlike the TDS row's field of the same name, this one has no
                    /// `ShouldSerialize` method, so 0 is written here.
                    /// </summary>
                    public long BroughtFwdTDSAmt { get; set; }
                    /// <summary>
                    /// Has no `NullValueHandling` attribute, so with default settings a null object
                    /// is written as JSON null.
                    /// </summary>
                    public TCSCurrFYDtlsJson TCSCurrFYDtls { get; set; }
                    public TCSClaimedThisYearDtlsJson TCSClaimedThisYearDtls { get; set; }
                    public long AmtCarriedFwd { get; set; }

                    /// <summary>
                    /// Both amounts are always written. Together they split the collected amount
                    /// between the row owner and another person.
                    /// </summary>
                    public class TCSCurrFYDtlsJson
                    {
                        public long TCSAmtCollOwnHand { get; set; }
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                    }
                    /// <summary>
                    /// Has its own `PANOfSpouseOrOthrPrsn` that is separate from the row's field of
                    /// the same name. Nothing here copies one into the other, so each must be set
                    /// on its own.
                    /// </summary>
                    public class TCSClaimedThisYearDtlsJson
                    {
                        public long TCSAmtCollOwnHand { get; set; }
                        public long TCSAmtCollSpouseOrOthrHand { get; set; }
                        public string PANOfSpouseOrOthrPrsn { get; set; }
                        /// <summary>
                        /// Same null-or-empty rule as the row-level identifier: the key is written
                        /// only when the string has content.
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
                #endregion
            }
           
            /// <summary>
            /// The declaration block is dropped when null. `Capacity`, `Date` and `Place` are plain
            /// strings that are always written, null included.
            /// </summary>
            public class VerificationJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }
                public string Capacity { get; set; }
                /// <summary>
                /// Kept as text. The class neither parses nor checks the format, so whatever string
                /// is set is emitted unchanged.
                /// </summary>
                public string Date { get; set; }
                public string Place { get; set; }
                #region Internal Class
                /// <summary>
                /// Three strings, all written every time, with no emptiness checks.
                /// </summary>
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                }
                #endregion
            }

            /// <summary>
            /// Two identifiers and an amount, all written unconditionally, so a 0 amount and null
            /// strings both appear.
            /// </summary>
            public class TaxReturnPreparerJson
            {
                public string IdentificationNoOfTRP { get; set; }
                public string NameOfTRP { get; set; }
                public long ReImbFrmGov { get; set; }
            }

            /// <summary>
            /// Cost and deduction figures. Only `TotalImproveCost` is conditional, and `TotalDedn`
            /// is stored as given.
            /// </summary>
            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long TotalImproveCost { get; set; }
                /// <summary>
                /// The inverted form of the usual test: returns false only for exactly 0. For
                /// example, 0 omits the key and -3 writes it.
                /// </summary>
                public bool ShouldSerializeTotalImproveCost()
                {
                    if (TotalImproveCost == 0)
                        return false;
                    else
                        return true;
                }
                public long ExpOnTrans { get; set; }
                /// <summary>
                /// Not computed from the other fields. If `AquisitCost` is 100, `ImproveCost` is 20
                /// and `ExpOnTrans` is 5, `TotalDedn` stays at whatever the caller set.
                /// </summary>
                public long TotalDedn { get; set; }
            }

            /// <summary>
            /// Pairs of indexed and plain cost figures plus two totals. All are longs with no
            /// conditions, so every key is always written.
            /// </summary>
            public class DeductSec48_1121_BEJson
            {
                public long AquisitCostIndexed { get; set; }
                public long AquisitCost { get; set; }
                public long ImproveCostIndexed { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
                public long TotalDednForExcess { get; set; }
            }

            /// <summary>
            /// Wraps the list of transfer rows. A null list is omitted from the output.
            /// </summary>
            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                #region Internal Class
                /// <summary>
                /// A row for one transfer, with optional identifiers and address fields that are
                /// always written.
                /// </summary>
                public class TrnsfImmblPrprtyDtlsJson
                {
                    
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// Null or "" drops the key, matching the identifier checks elsewhere.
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
                    /// The method name matches the property name exactly, letter for letter.
                    /// Json.NET finds it by that name, so renaming one without the other stops the
                    /// check from running.
                    /// </summary>
                    public bool ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// A double, so fractional shares such as 33.33 are kept, unlike the
                    /// whole-number longs around it.
                    /// </summary>
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    /// <summary>
                    /// A long with no `ShouldSerialize` method, so 0 is written here, unlike in
                    /// `AddressDetailJson`.
                    /// </summary>
                    public long PinCode { get; set; }
                }
                #endregion
            }

            /// <summary>
            /// Consideration components, an optional deduction block and result figures.
            /// `FullConsideration` and `BalanceCG` are not computed from the other fields.
            /// </summary>
            public class EquityOrUnitSec94TypeJson
            {
                public long FullValueConsdRecvUnqshr { get; set; }
                public long FairMrktValueUnqshr { get; set; }
                public long FullValueConsdSec50CA { get; set; }
                public long FullValueConsdOthUnqshr { get; set; }
                public long FullConsideration { get; set; }
                /// <summary>
                /// When `DeductSec48` is null the key is left out. When it is set, the
                /// `TotalImproveCost` rule in `DeductSec48Json` still applies inside it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// The same shape as `EquityOrUnitSec94TypeJson` without the four unquoted-share
            /// consideration fields.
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
            /// Wraps rows of unused amounts. A null list is omitted.
            /// </summary>
            public class UnutilizedCgPrvYrStcgJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }

                #region Internal Class
                public class UnutilizedCgPrvYrDtlsJson
                {
                    /// <summary>
                    /// The years are strings here, so no numeric range is enforced on them.
                    /// </summary>
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    /// <summary>
                    /// `AmtUtilized` and `AmtUnutilized` are independent longs. Nothing links their
                    /// sum to any other field.
                    /// </summary>
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }
                }
                #endregion

            }

            /// <summary>
            /// The list has no `NullValueHandling` attribute, so a null list is written as JSON
            /// null with default settings.
            /// </summary>
            public class NRITaxUsDTAAStcgTypeJson
            {
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                #region Internal Class
                public class NRIDTAADtlsJson
                {
                    /// <summary>
                    /// `DTAAamt` is a whole-number long, while the three rate fields below are
                    /// floats.
                    /// </summary>
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// A float holds about seven significant digits, which is ample for rates such
                    /// as 10.5 or 15. `ApplicableRate` is not derived from the two rates beside it.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
                #endregion

            }

            /// <summary>
            /// Per-unit values are doubles and totals are longs. Nothing here multiplies
            /// `NumSharesUnits` by `SalePricePerShareUnit` to reach `TotSaleValue`, so the two must
            /// be kept consistent by the caller.
            /// </summary>
            public class Schedule112A115ADTypeJson
            {
                public string ShareOnOrBefore { get; set; }

                public string ISINCode { get; set; }

                public string ShareUnitName { get; set; }
                /// <summary>
                /// A double, so fractional unit counts such as 12.5 are allowed.
                /// </summary>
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

            /// <summary>
            /// Holds one bucket object. It has no `NullValueHandling` attribute, so a null
            /// `DateRange` is written as null.
            /// </summary>
            public class DateRangeTypeJson
            {
                public DateRangeJson DateRange { get; set; }

                #region Internal Class
                /// <summary>
                /// Five amount buckets, all longs. Every bucket is always written, 0 included.
                /// </summary>
                public class DateRangeJson
                {
                    public long Upto15Of6 { get; set; }
                    public long Upto15Of9 { get; set; }
                    public long Up16Of9To15Of12 { get; set; }
                    public long Up16Of12To15Of3 { get; set; }
                    public long Up16Of3To31Of3 { get; set; }
                }
                #endregion
            }

            /// <summary>
            /// Has no zip code and no checks, so `PinCode` 0 is written.
            /// </summary>
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }

            /// <summary>
            /// An address that omits whichever of `PinCode` and `ZipCode` is unset. With `PinCode`
            /// 0 and `ZipCode` "12345", only `ZipCode` appears; with both unset, neither key
            /// appears.
            /// </summary>
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                /// <summary>
                /// An int here, where the other address classes use a long, so values above
                /// 2147483647 cannot be held.
                /// </summary>
                public int PinCode { get; set; }
                /// <summary>
                /// Returns false only for exactly 0, so a negative value is still written.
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
                /// Null or "" omits the key. Any other text is written.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Like `AddressDetailJson`, but adds `CountryCode` and stores `PinCode` as a long. The
            /// same two conditional keys apply.
            /// </summary>
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// Only 0 drops the key. Any other long, negative included, is written.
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
                /// Null or "" omits `ZipCode`. `CountryCode` has no such check and is always
                /// written.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// Six amounts that are always written, plus two identifiers written only when
            /// non-empty. The `TDS3onOthThanSalDtlsJson` rows use this class.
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
                /// <summary>
                /// Null or "" drops the key, so an unset value adds nothing to the output.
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
                /// The same null-or-empty rule as the neighbouring identifier.
                /// </summary>
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (!string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                        return true;
                    else
                        return false;
                }
            }

            /// <summary>
            /// Groups one sub-object per year type. None of them carries a `NullValueHandling`
            /// attribute, so unset ones are written as JSON null. `TotalTaxAttributedAmt` is set
            /// independently of the sub-objects.
            /// </summary>
            public class ScheduleESOPJson
            {
                public string PanofStartUp { get; set; }
                public string DPIITRegNo { get; set; }
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }
                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }
                public ScheduleESOP2324_TypeJson ScheduleESOP2324_Type { get; set; }
                public ScheduleESOP2425_TypeJson ScheduleESOP2425_Type { get; set; }
                public ScheduleESOP2526_TypeJson ScheduleESOP2526_Type { get; set; }
                public ScheduleESOP2627_TypeJson ScheduleESOP2627_Type { get; set; }
                public long TotalTaxAttributedAmt { get; set; }

                #region Internal Class
                /// <summary>
                /// Declares its own nested `ScheduleESOPEventDtlsJson`, as each year class does.
                /// These nested types are distinct even when identical in shape, so an instance
                /// made for one year class cannot be assigned to another's property.
                /// </summary>
                public class ScheduleESOP2122_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    /// <summary>
                    /// The property name is the JSON key, so renaming it changes the output. The
                    /// numeric suffix differs from one year class to the next.
                    /// </summary>
                    public long TotalTaxAttributedAmt21 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }

                    #region Internal Class
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        /// <summary>
                        /// Has no attribute, so a null list is written as null and an empty list as
                        /// `[]`.
                        /// </summary>
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        #region Internal Class
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            /// <summary>
                            /// Event date kept as a string, with no parsing or format check.
                            /// </summary>
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                        #endregion
                    }
                    #endregion
                }
                /// <summary>
                /// Same shape as `ScheduleESOP2122_TypeJson`, with its own nested event types and
                /// its own total key name.
                /// </summary>
                public class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt22 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }

                    #region Internal Class
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        #region Internal Class
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                        #endregion
                    }
                    #endregion
                }
                /// <summary>
                /// Same shape again, with separate nested event types.
                /// </summary>
                public class ScheduleESOP2324_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt23 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }

                    #region Internal Class
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        #region Internal Class
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                        #endregion
                    }
                    #endregion
                }
                /// <summary>
                /// Same shape, with separate nested event types. Its total key is spelled the same
                /// as in `ScheduleESOP2324_TypeJson`.
                /// </summary>
                public class ScheduleESOP2425_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt23 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }

                    #region Internal Class
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        #region Internal Class
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                        #endregion
                    }
                    #endregion
                }
                /// <summary>
                /// Same shape as the classes above, with its own nested event types.
                /// </summary>
                public class ScheduleESOP2526_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long TaxDeferredBFEarlierAY { get; set; }
                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }
                    public long TotalTaxAttributedAmt23 { get; set; }
                    public long TaxPayableCurrentAY { get; set; }
                    public long BalanceTaxCF { get; set; }

                    #region Internal Class
                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }
                        public string CeasedEmployee { get; set; }
                        public string DateOfCeasing { get; set; }

                        #region Internal Class
                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            public string Date { get; set; }
                            public long TaxAttributedAmt { get; set; }
                        }
                        #endregion
                    }
                    #endregion
                }
                /// <summary>
                /// Only the year label and a balance, with no event details or totals.
                /// </summary>
                public class ScheduleESOP2627_TypeJson
                {
                    public string AssessmentYear { get; set; }
                    public long BalanceTaxCF { get; set; }
                }
                #endregion
            }

            #region OTHER RELATED SCHEDULE SPECIFIC JSON CLASS

            /// <summary>
            /// A country code and an amount, both always written, with empty or zero values
            /// included.
            /// </summary>
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }
            }
            #endregion
        }
    }
}
