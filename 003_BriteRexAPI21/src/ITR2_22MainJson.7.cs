/*
 * Holds part of a nested data model that Newtonsoft.Json writes out as JSON: tax-deduction and
 * collection rows, verification and preparer details, capital-gain deduction and transfer records,
 * treaty, share-sale, date-range, address, ESOP and income-notice blocks. These classes contain
 * only properties and a few yes/no methods, and the serializer uses each public property's exact
 * name as the JSON key. Output is trimmed in two ways. `[JsonProperty(NullValueHandling =
 * NullValueHandling.Ignore)]` drops a null object or list. A public `ShouldSerializeX` method,
 * which Json.NET finds by naming convention, drops property `X` when it returns false. Properties
 * with neither are always written, zero or null included, unless the serializer settings say
 * otherwise.
 */
using Newtonsoft.Json;
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR2_22MainJson
    {
        public partial class ITRJson
        {          
            public partial class ScheduleTDS3Json
            {
                public partial class TDS3onOthThanSalDtlsJson
                {
                    /// <summary>
                    /// Json.NET calls this by name to decide whether to write `PANofOtherPerson`,
                    /// so the key disappears when the value is null or "". Renaming the property
                    /// without renaming this method would silently stop the check.
                    /// </summary>
                    public bool ShouldSerializePANofOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(PANofOtherPerson))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Because there is no `JsonProperty` name override, this property name is also
                    /// the JSON key, so renaming it changes the output.
                    /// </summary>
                    public string AadhaarOfOtherPerson { get; set; }

                    /// <summary>
                    /// Drops the Aadhaar key when it is null or empty, so a row that identifies the
                    /// other person only by PAN carries no blank Aadhaar field.
                    /// </summary>
                    public bool ShouldSerializeAadhaarOfOtherPerson()
                    {
                        if (!string.IsNullOrEmpty(AadhaarOfOtherPerson))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Has no `ShouldSerialize` method or null-handling attribute, so it is written
                    /// even when null. Under default settings it appears as `null`.
                    /// </summary>
                    public string PANOfBuyerTenant { get; set; }

                    public string AadhaarOfBuyerTenant { get; set; }

                    /// <summary>
                    /// Uses the same empty-string rule as the other identifier gates in this class.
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
                    /// Only strictly positive years are written. A zero value, which is the default
                    /// for an unset int, is omitted, and so is any negative value.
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
                    /// Unlike the year check above, this tests for non-zero rather than positive,
                    /// so a negative brought-forward amount is still written and only exactly 0 is
                    /// dropped.
                    /// </summary>
                    public bool ShouldSerializeBroughtFwdTDSAmt()
                    {
                        if (BroughtFwdTDSAmt != 0)
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// When no credit-details object is attached, the whole key is dropped rather
                    /// than written as `null`.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public TaxDeductCreditDtlsJson TaxDeductCreditDtls { get; set; }

                    public long GrossAmount { get; set; }

                    /// <summary>
                    /// Omits a gross amount of 0. For example, an unset row writes no `GrossAmount`
                    /// key, while a value of -5 is still emitted.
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
                    /// An empty head-of-income string is treated the same as null and left out.
                    /// </summary>
                    public bool ShouldSerializeHeadOfIncome()
                    {
                        if (!string.IsNullOrEmpty(HeadOfIncome))
                            return true;
                        else
                            return false;
                    }

                    /// <summary>
                    /// Has no gate, so a carried-forward amount of 0 is always written.
                    /// </summary>
                    public long AmtCarriedFwd { get; set; }
                }
            }

            public class ScheduleTCSJson
            {
                /// <summary>
                /// A null list drops the `TCS` key entirely. An empty but non-null list is still
                /// written as `[]`.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TCSJson> TCS { get; set; }

                /// <summary>
                /// Always written, even when the list above is omitted, so the total can appear
                /// without any rows.
                /// </summary>
                public long TotalSchTCS { get; set; }

                public class TCSJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public EmployerOrDeductorOrCollectDetlJson EmployerOrDeductorOrCollectDetl { get; set; }

                    /// <summary>
                    /// The two amounts below are always written, even when they are zero.
                    /// </summary>
                    public long TotalTCS { get; set; }

                    public long AmtTCSClaimedThisYear { get; set; }

                    public long AmtClaimedBySpouse { get; set; }

                    /// <summary>
                    /// The spouse amount is the only TCS field left out when it is zero.
                    /// </summary>
                    public bool ShouldSerializeAmtClaimedBySpouse()
                    {
                        if (AmtClaimedBySpouse != 0)
                            return true;
                        else
                            return false;
                    }
                }
            }

            public class VerificationJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeclarationJson Declaration { get; set; }

                /// <summary>
                /// Written even when null, unlike `Declaration` above, which is dropped when null.
                /// </summary>
                public string Capacity { get; set; }               

                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }

                    public string FatherName { get; set; }

                    public string AssesseeVerPAN { get; set; }
                }
            }

            public class TaxReturnPreparerJson
            {             
                public string IdentificationNoOfTRP { get; set; }
          
                public string NameOfTRP { get; set; }

                /// <summary>
                /// A long with no gate, so 0 is written when nothing is set.
                /// </summary>
                public long ReImbFrmGov { get; set; }
            }

            public class DeductSec48Json
            {
                /// <summary>
                /// The cost fields here are always written, except `TotalImproveCost`, which has
                /// its own check below.
                /// </summary>
                public long AquisitCost { get; set; }

                public long ImproveCost { get; set; }

                public long TotalImproveCost { get; set; }

                /// <summary>
                /// The test is inverted compared with most gates in this document, but the effect
                /// is the same: a total of 0 is omitted and any other value is written.
                /// </summary>
                public bool ShouldSerializeTotalImproveCost()
                {
                    if (TotalImproveCost == 0)
                        return false;
                    else
                        return true;
                }

                public long ExpOnTrans { get; set; }

                public long TotalDedn { get; set; }

                /// <summary>
                /// A null improvements block is dropped. When it is present, its inner list has the
                /// same rule.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public CostOfImprovementsJson CostOfImprovements { get; set; }

                public class CostOfImprovementsJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }

                    public class CostOfImprovementsDtlsJson
                    {
                        /// <summary>
                        /// The lowercase property name is used unchanged as the JSON key.
                        /// </summary>
                        public int slno { get; set; }

                        public long ImproveCost { get; set; }

                        /// <summary>
                        /// Kept as a string, so the serializer writes exactly the text assigned and
                        /// applies no date formatting.
                        /// </summary>
                        public string ImproveDate { get; set; }

                        public long CostOfImpIndex { get; set; }
                    }
                }
            }

            public class TrnsfImmblPrprtyJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }

                public class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }

                    /// <summary>
                    /// Buyer PAN and Aadhaar are each omitted when empty, so either one can be sent
                    /// alone. The key names follow the property names exactly as spelled, so the
                    /// JSON key is `AaadhaarOfBuyer`.
                    /// </summary>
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
                    /// A double, so fractional shares such as 33.33 are written as decimals, while
                    /// `Amount` and `PinCode` stay whole numbers.
                    /// </summary>
                    public double PercentageShare { get; set; }

                    public long Amount { get; set; }

                    public string AddressOfProperty { get; set; }

                    public string StateCode { get; set; }

                    public string CountryCode { get; set; }

                    /// <summary>
                    /// No zero check here, unlike the address types below, so an unset pin code is
                    /// written as 0.
                    /// </summary>
                    public long PinCode { get; set; }                    
                }
            }

            public class EquityOrUnitSec94TypeJson
            {
                public long FullValueConsdRecvUnqshr { get; set; }

                public long FairMrktValueUnqshr { get; set; }

                public long FullValueConsdSec50CA { get; set; }

                public long FullValueConsdOthUnqshr { get; set; }

                public long FullConsideration { get; set; }

                /// <summary>
                /// A null `DeductSec48` is omitted. When it is present, its `TotalImproveCost` and
                /// `CostOfImprovements` rules still apply inside it.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }

                public long BalanceCG { get; set; }

                public long LossSec94of7Or94of8 { get; set; }

                public long CapgainonAssets { get; set; }
            }

            /// <summary>
            /// Has the same fields as the type above from `FullConsideration` onward, but without
            /// the four unquoted-share consideration fields.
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
            
            public class UnutilizedCgPrvYrStcgJson
            {
                /// <summary>
                /// A null detail list removes the key. The string year fields inside are written
                /// exactly as they were assigned.
                /// </summary>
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
                /// Has no null-handling attribute, so a null list is written as `null` rather than
                /// omitted.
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
                    /// The three rate fields are floats and the amount is a long, so rates can
                    /// carry fractions such as 12.5 while the amount cannot.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }

                    public string TaxRescertifiedFlag { get; set; }

                    public string SecITAct { get; set; }
                    
                    public float RateAsPerITAct { get; set; }

                    public float ApplicableRate { get; set; }
                    
                }
            }

            public class Schedule112A115ADTypeJson
            {
                public string ShareOnOrBefore { get; set; }

                public string ISINCode { get; set; }

                public string ShareUnitName { get; set; }

                /// <summary>
                /// Count and per-unit values are doubles, so fractional units and prices survive,
                /// while totals and balances are longs.
                /// </summary>
                public double NumSharesUnits  { get; set; }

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
                /// <summary>
                /// No null-handling attribute, so an unset range is written as `null`. When it is
                /// set, all five bucket amounts are always written, zeros included.
                /// </summary>
                public DateRangeJson DateRange { get; set; }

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
            /// Has no gates at all, so every field, including a zero `PinCode` and null strings, is
            /// written.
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
                /// An int here, while the other address types use long. Values above int's maximum
                /// of 2147483647 cannot be stored.
                /// </summary>
                public int PinCode { get; set; }

                /// <summary>
                /// Omits an unset pin code of 0. For example, an address with `PinCode` 0 and
                /// `ZipCode` "12345" writes only the `ZipCode` key, and one with both set writes
                /// both.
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
                /// The zip code is dropped when it is null or "", so a domestic address with only a
                /// pin code carries no empty zip field.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }

                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }

                /// <summary>
                /// Adds `CountryCode` to the layout above and widens `PinCode` to long, with the
                /// same omit-when-zero and omit-when-empty rules.
                /// </summary>
                public string CountryCode { get; set; }

                public long PinCode { get; set; }

                /// <summary>
                /// Same rule as `AddressDetailJson`: a pin code of 0 is omitted. The `ZipCode`
                /// check below works on its own, so both, either or neither key can appear.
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

            public class EmployerOrDeductorOrCollectDetlJson
            {
                /// <summary>
                /// Both fields are always written, null included, under default settings.
                /// </summary>
                public string TAN { get; set; }

                public string EmployerOrDeductorOrCollecterName { get; set; }
            }

            public class TaxDeductCreditDtlsJson
            {
                /// <summary>
                /// The six amount fields are always written, zeros included. Only the two
                /// identifier strings below are gated.
                /// </summary>
                public long TaxDeductedOwnHands { get; set; }

                public long TaxDeductedIncome { get; set; }

                public long TaxDeductedTDS { get; set; }

                public long TaxClaimedOwnHands { get; set; }

                public long TaxClaimedIncome { get; set; }

                public long TaxClaimedTDS { get; set; }

                public string TaxClaimedSpouseOthPrsnPAN { get; set; }

                /// <summary>
                /// Drops the spouse or other-person PAN when it is empty, so rows claimed in the
                /// taxpayer's own hands carry no blank PAN.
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
                /// Applies the same empty-string rule to the Aadhaar counterpart.
                /// </summary>
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (!string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                        return true;
                    else
                        return false;
                }
            }

            public class ScheduleESOPJson
            {
                /// <summary>
                /// Neither year-type block has a null-handling attribute, so an unset block is
                /// written as `null`.
                /// </summary>
                public ScheduleESOP2122_TypeJson ScheduleESOP2122_Type { get; set; }

                public ScheduleESOP2223_TypeJson ScheduleESOP2223_Type { get; set; }

                public class ScheduleESOP2122_TypeJson
                {
                    public string AssessmentYear { get; set; }

                    public long TaxDeferredBFEarlierAY { get; set; }

                    public ScheduleESOPEventDtlsJson ScheduleESOPEventDtls { get; set; }

                    public long TaxPayableCurrentAY { get; set; }

                    public long BalanceTaxCF { get; set; }

                    public class ScheduleESOPEventDtlsJson
                    {
                        public string SecurityType { get; set; }

                        /// <summary>
                        /// A null event list is written as `null`, because this list has no
                        /// attribute to drop it.
                        /// </summary>
                        public List<ScheduleESOPEventDtlsTypeJson> ScheduleESOPEventDtlsType { get; set; }

                        public string CeasedEmployee { get; set; }

                        public string DateOfCeasing { get; set; }

                        public class ScheduleESOPEventDtlsTypeJson
                        {
                            /// <summary>
                            /// Kept as a string and written exactly as assigned, with no date
                            /// formatting.
                            /// </summary>
                            public string Date { get; set; }

                            public long TaxAttributedAmt { get; set; }
                        }
                    }
                }

                public class ScheduleESOP2223_TypeJson
                {
                    public string AssessmentYear { get; set; }

                    public long BalanceTaxCF { get; set; }
                }
                
                /// <summary>
                /// This is a member of `ScheduleESOPJson`, not of the nested types declared above
                /// it, and it is always written even when it is 0.
                /// </summary>
                public long TotalTaxAttributedAmt { get; set; }
            }

            public class IncomeNotified89ATypeJson
            {
                /// <summary>
                /// Both fields are always written. An unset country code appears as `null` and an
                /// unset amount as 0.
                /// </summary>
                public string NOT89ACountrycode { get; set; }

                public long NOT89AAmount { get; set; }
            }
        }
    }
}
