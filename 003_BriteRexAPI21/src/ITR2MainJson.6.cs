/*
 * Defines nested data classes that Newtonsoft.Json turns into and reads from the JSON of the ITR2
 * return, grouped inside ITR2MainJson.ITRJson. Most properties are plain get/set values that the
 * serializer writes under their own names. Some classes add ShouldSerialize methods, which
 * Newtonsoft.Json finds by name and calls before writing each matching property; when one returns
 * false, the key is left out of the output. Together with the NullValueHandling attribute, this
 * lets empty optional fields drop out, while the other numeric fields are written even when they
 * are zero.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Serialization;
using Newtonsoft.Json.Schema;
using System.Collections.Generic;
using System.Runtime.ExceptionServices;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR2MainJson
    {
        public partial class ITRJson
        {
            /// <summary>
            /// Holds a list of detail rows, each with the year the asset was transferred, the
            /// section claimed, the year it was acquired, and the amounts used and not used.
            /// </summary>
            public class UnutilizedCgPrvYrStcgJson
            {
                /// <summary>
                /// With NullValueHandling.Ignore, a null list leaves out the whole key. An empty
                /// list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                public class UnutilizedCgPrvYrDtlsJson
                {
                    public string PrvYrInWhichAsstTrnsfrd { get; set; }
                    public string SectionClmd { get; set; }
                    public string YrInWhichAssetAcq { get; set; }
                    /// <summary>
                    /// Both amounts are long and have no ShouldSerialize method, so a value of 0 is
                    /// written as 0 and not left out.
                    /// </summary>
                    public long AmtUtilized { get; set; }
                    public long AmtUnutilized { get; set; }

                }

            }
            public class NRITaxUsDTAAStcgTypeJson
            {
                /// <summary>
                /// This list has no null-handling attribute. Under default serializer settings, a
                /// null list is written as "NRIDTAADtls": null.
                /// </summary>
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCode { get; set; }
                    public string DTAAarticle { get; set; }
                    /// <summary>
                    /// The three rates are float and are written as JSON numbers. The amount above
                    /// is a whole long.
                    /// </summary>
                    public float RateAsPerTreaty { get; set; }
                    public string TaxRescertifiedFlag { get; set; }
                    public string SecITAct { get; set; }
                    public float RateAsPerITAct { get; set; }
                    public float ApplicableRate { get; set; }
                }
            }
            /// <summary>
            /// Per-unit prices, unit counts and cost values use double, while totals such as
            /// TotSaleValue and Balance use long. Fractional inputs can therefore sit next to
            /// whole-number totals.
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
                /// <summary>
                /// Wraps five long amounts, one for each date period named by the fields below.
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
            public class AddressDetail80GJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
            }
            /// <summary>
            /// Differs from AddressDetailWithZipCodeJson in having no CountryCode and holding
            /// PinCode as an int rather than a long.
            /// </summary>
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public int PinCode { get; set; }
                /// <summary>
                /// Newtonsoft.Json calls this before writing PinCode. A PinCode of 0, which is also
                /// the default, makes it return false, so the key is left out. A value such as
                /// 123456 is written.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                public string ZipCode { get; set; }
                /// <summary>
                /// A ZipCode that is null or "" is left out. A string holding only whitespace, such
                /// as " ", is not empty, so it is still written.
                /// </summary>
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
            }
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                /// <summary>
                /// Follows the same rule as the int version, applied to a long PinCode: only 0
                /// leaves the key out.
                /// </summary>
                public bool ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
                public string ZipCode { get; set; }
                public bool ShouldSerializeZipCode()
                {
                    if (string.IsNullOrEmpty(ZipCode))
                    {
                        return false;
                    }
                    else
                    {
                        return true;
                    }
                }
            }
            public class EmployerOrDeductorOrCollectDetlJson
            {
                /// <summary>
                /// Holds only two strings, with no serialization conditions, so null values follow
                /// the serializer's settings.
                /// </summary>
                public string TAN { get; set; }
                public string EmployerOrDeductorOrCollecterName { get; set; }
            }
            public class TaxDeductCreditDtlsJson
            {
                /// <summary>
                /// The six long amounts are always written, including when they are zero. Only the
                /// two identifier strings below are conditional.
                /// </summary>
                public long TaxDeductedOwnHands { get; set; }
                public long TaxDeductedIncome { get; set; }
                public long TaxDeductedTDS { get; set; }
                public long TaxClaimedOwnHands { get; set; }
                public long TaxClaimedIncome { get; set; }
                public long TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// Returns true only when the PAN string is non-empty, so an unset PAN is left out
                /// instead of being written as null or "".
                /// </summary>
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (!string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }
                public string SpouseOthPrsnAadhaar { get; set; }
                /// <summary>
                /// Uses the same non-empty check for the Aadhaar string, independently of the PAN
                /// check. Either field can appear without the other.
                /// </summary>
                public bool ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if(!string.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                    {
                        return true;
                    }
                    else
                    {
                        return false;
                    }
                }
            }
            public partial class EquityOrUnitSec94TypeMFonSTTJson
            {
                /// <summary>
                /// Because the class is partial, this long property is merged at compile time with
                /// any other declarations of the same class. It has no condition, so it is always
                /// written.
                /// </summary>
                public long CapgainonAssets { get; set; }
            }
        }
    }
}
