/*
 * Declares nested JSON data shapes for capital gains: loss set-off rows, land and building sales
 * with their buyer and exemption details, DTAA rows and carry-forward details, all serialized with
 * Newtonsoft.Json. The types only hold values. Totals such as TotalDedn, Balance or
 * ExemptionGrandTotal are not computed here and must be set by callers. Output is trimmed in two
 * ways: properties marked NullValueHandling.Ignore are dropped when null, and ShouldSerialize
 * methods, which the serializer calls by naming convention, drop strings that are null or empty.
 * Amounts are long, so unset ones are still written as 0.
 */
using System.Collections.Generic;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR7_23MainJson
    {
        public partial class ITR7Json
        {
            public partial class ScheduleCGJson
            {
                public partial class CurrYrLossesJson
                {
                    public partial class InStcgDTAARateJson
                    {
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    /// <summary>
                    /// Each long-term row lists the short-term set-off columns plus the long-term
                    /// columns of the other buckets only. This type has LtclSetOff20Per and
                    /// LtclSetOffDTAARate but no LtclSetOff10Per, and the 20Per and DTAA rows
                    /// follow the same pattern for their own rate.
                    /// </summary>
                    public class InLtcg10PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    public class InLtcg20PerJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                        public long CurrYrCapGain { get; set; }

                    }
                    public class InLtcgDTAARateJson
                    {
                        public long CurrYearIncome { get; set; }
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long CurrYrCapGain { get; set; }
                    }
                    /// <summary>
                    /// Unlike the per-bucket rows, the total and remaining-loss types carry all
                    /// seven set-off columns and no income or gain fields; nothing here sums the
                    /// rows into them.
                    /// </summary>
                    public class TotLossSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                    public class LossRemainSetOffJson
                    {
                        public long StclSetoff15Per { get; set; }
                        public long StclSetoff30Per { get; set; }
                        public long StclSetoffAppRate { get; set; }
                        public long StclSetoffDTAARate { get; set; }
                        public long LtclSetOff10Per { get; set; }
                        public long LtclSetOff20Per { get; set; }
                        public long LtclSetOffDTAARate { get; set; }
                    }
                }

                public class TrnsfImmblPrprtyJson
                {
                    /// <summary>
                    /// A null list drops the key from the output, while an empty list is still
                    /// written as an empty JSON array.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }// StringMaxLength100Type
                        public string PANofBuyer { get; set; } // PANType optional
                        /// <summary>
                        /// Newtonsoft.Json calls this before writing PANofBuyer; a null or empty
                        /// string returns false, so the key is left out rather than written as null
                        /// or as an empty string.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!string.IsNullOrEmpty(PANofBuyer))
                                return true;
                            else return false;
                        }
                        public string AaadhaarOfBuyer { get; set; }// UIDType
                        /// <summary>
                        /// Same rule for AaadhaarOfBuyer: the key appears only when the string
                        /// holds at least one character.
                        /// </summary>
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                                return true;
                            else return false;
                        }
                        /// <summary>
                        /// A float, so a fractional share can be stored and written.
                        /// </summary>
                        public float PercentageShare { get; set; }// IndividualDecimalFormatType
                        /// <summary>
                        /// The type named in the trailing comment is not enforced; the setter
                        /// accepts any long, including zero or negative values.
                        /// </summary>
                        public long Amount { get; set; } // PositiveNonzeroAmountType
                        public string AddressOfProperty { get; set; }// StringMaxLength100Type
                        public string StateCode { get; set; } // StateCodeTypeEnum
                        public long PinCode { get; set; }// PincodeType
                        /// <summary>
                        /// Every new instance starts with this value, so it is written unless a
                        /// caller overwrites it, and deserializing JSON without this key leaves the
                        /// default in place.
                        /// </summary>
                        public string CountryCode { get; set; } = "91"; // CountryCodeCDType
                    }
                }

                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public long FullConsideration { get; set; }// PositiveAmountType
                    /// <summary>
                    /// When no deduction block is set, the key is omitted instead of being written
                    /// as null.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    public long BalanceCG { get; set; }// AmountNullAllowedType
                    public long LossSec94of7Or94of8 { get; set; }// PositiveAmountType
                    public long CapgainonAssets { get; set; }// AmountNullAllowedType

                }

                /// <summary>
                /// Holds the three cost parts and TotalDedn side by side; TotalDedn is stored as
                /// given and not derived from the other three here.
                /// </summary>
                public class DeductSec48Json
                {
                    public long AquisitCost { get; set; }// PositiveAmountType
                    public long ImproveCost { get; set; }// PositiveAmountType
                    public long ExpOnTrans { get; set; }// PositiveAmountType
                    public long TotalDedn { get; set; }// PositiveAmountType

                }

                /// <summary>
                /// Each detail row carries two years as strings with no parsing or format check,
                /// plus utilized and unutilized amounts that are independent values.
                /// </summary>
                public class UnutilizedCgJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }// YearType
                        public string SectionClmd { get; set; }// DescriptionType
                        // YearOfAquistion
                        public string YrInWhichAssetAcq { get; set; }// YearType
                        public long AmtUtilized { get; set; } // AmountNullAllowedType
                        public long AmtUnutilized { get; set; } // PositiveAmountType

                    }
                }

                public class SaleofLandBuildJson
                {
                    /// <summary>
                    /// This list has no Ignore attribute, so a null list is written as JSON null
                    /// under default settings.
                    /// </summary>
                    public List<SaleofLandBuildStcgTypeJson> SaleofLandBuildDtls { get; set; }
                    public class SaleofLandBuildStcgTypeJson
                    {
                        public string DateofPurchase { get; set; }// DateType
                        /// <summary>
                        /// Like ShouldSerializeDateofSale below, this returns false for null or
                        /// empty so the date key is omitted; dates stay strings and are never
                        /// parsed or checked.
                        /// </summary>
                        public bool ShouldSerializeDateofPurchase()
                        {
                            if (string.IsNullOrEmpty(DateofPurchase))
                                return false;
                            else return true;
                        }
                        public string DateofSale { get; set; }// DateType
                        public bool ShouldSerializeDateofSale()
                        {
                            if (string.IsNullOrEmpty(DateofSale))
                                return false;
                            else return true;
                        }
                        public long FullConsideration { get; set; }// PositiveAmountType
                        public long PropertyValuation { get; set; }// PositiveAmountType
                        public long FullConsideration50C { get; set; }// PositiveAmountType
                        public long AquisitCost { get; set; }// PositiveAmountType
                        public long ImproveCost { get; set; }// PositiveAmountType
                        public long ExpOnTrans { get; set; }// PositiveAmountType
                        public long TotalDedn { get; set; }// PositiveAmountType
                        public long Balance { get; set; }// AmountType
                        /// <summary>
                        /// Unlike TrnsfImmblPrprty below, this exemption block has no Ignore
                        /// attribute, so a null value is written as null.
                        /// </summary>
                        public ExemptionOrDednUs54Json ExemptionOrDednUs54 { get; set; }
                        public long CapgainonAssets { get; set; }// AmountNullAllowedType
                        [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                        public TrnsfImmblPrprtyJson TrnsfImmblPrprty { get; set; }
                        /// <summary>
                        /// Describes an improvement-cost list whose rows carry a serial number, an
                        /// amount, a date string and an index value; because it is nested in the
                        /// sale row, its full type name goes through SaleofLandBuildStcgTypeJson.
                        /// </summary>
                        public class CostOfImprovementsJson
                        {
                            [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                            public List<CostOfImprovementsDtlsJson> CostOfImprovementsDtls { get; set; }
                            public class CostOfImprovementsDtlsJson
                            {
                                /// <summary>
                                /// With the default contract resolver the JSON key follows the
                                /// property name exactly, so it is written in lowercase as slno.
                                /// </summary>
                                public int slno { get; set; } // SlNoType : PositiveNumberNonNegative
                                public long ImproveCost { get; set; }// PositiveAmountType
                                public string ImproveDate { get; set; }// DateType
                                public long CostOfImpIndex { get; set; }// AmountNullAllowedType
                            }
                        }
                    }
                }

                public class NRICgDTAAJson
                {
                    /// <summary>
                    /// Neither the list nor its row has an Ignore attribute or a ShouldSerialize
                    /// method, so every field appears in the output, null strings included.
                    /// </summary>
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    public class NRIDTAADtlsJson
                    {
                        public long DTAAamt { get; set; }// PositiveAmountType
                        public string ItemNoincl { get; set; } // ItemNumberIncomeScheduleCGTypeEnum
                        public string CountryName { get; set; } // CountryNameTypeEnum
                        public string CountryCodeExcludingIndia { get; set; } // CountryCodeUsingOECDExcludingIndiaCDType
                        public string DTAAarticle { get; set; }// StringMaxLength1000Type
                        /// <summary>
                        /// The three rate fields are floats, so fractional percentages can be
                        /// stored.
                        /// </summary>
                        public float RateAsPerTreaty { get; set; }// DecimalPercentageType
                        public string TaxRescertifiedFlag { get; set; }// TaxRescertifiedFlagEnum
                        public string SecITAct { get; set; }// StringMaxLength20Type
                        public float RateAsPerITAct { get; set; }// DecimalPercentageType
                        public float ApplicableRate { get; set; }// DecimalPercentageType
                    }

                }

                /// <summary>
                /// ExemptionGrandTotal sits beside the detail list but is not computed from it; a
                /// caller that adds or removes rows must update the total as well.
                /// </summary>
                public class ExemptionOrDednUs54Json
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<ExemptionOrDednUs54DtlsJson> ExemptionOrDednUs54Dtls { get; set; }
                    public class ExemptionOrDednUs54DtlsJson
                    {
                        public string ExemptionSecCode { get; set; }// ExemptionSecCodeEnum
                        public long ExemptionAmount { get; set; }// PositiveAmountType
                    }
                    public long ExemptionGrandTotal { get; set; }
                }
            }
        }
    }
}
