/*
 * Plain data classes, nested under ITR5U_24MainJson.ITRJson.ITR5Json, that Json.NET turns into
 * JSON objects and lists. The outer classes are partial, so other files may add members to them.
 * Callers fill the properties, and the serializer reads them when it writes. Two mechanisms decide
 * which keys are written: NullValueHandling.Ignore drops null object and list properties, and the
 * serializer finds each ShouldSerialize<Property> method by name and calls it before writing that
 * property. Those checks read the values at the moment of serialization, so they must be set
 * first; no class here computes totals or keeps shared state.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;
using Newtonsoft.Json.Serialization;

namespace BriteRex.API21
{
    public partial class ITR5U_24MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                /// <summary>
                /// Wraps one list of per-row details so it serializes as a single object holding an
                /// array.
                /// </summary>
                public class UnutilizedCgJson
                {
                    /// <summary>
                    /// A null list leaves the key out entirely instead of writing null, while an
                    /// empty list is still written as [].
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<UnutilizedCgPrvYrDtlsJson> UnutilizedCgPrvYrDtls { get; set; }
                    /// <summary>
                    /// Neither Int64 amount has a ShouldSerialize method, so both are written even
                    /// at their default of 0.
                    /// </summary>
                    public class UnutilizedCgPrvYrDtlsJson
                    {
                        public string PrvYrInWhichAsstTrnsfrd { get; set; }
                        public string SectionClmd { get; set; }
                        public string YrInWhichAssetAcq { get; set; }
                        public Int64 AmtUtilized { get; set; }
                        public Int64 AmtUnutilized { get; set; }
                    }
                }

                public class TrnsfImmblPrprtyJson
                {
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public List<TrnsfImmblPrprtyDtlsJson> TrnsfImmblPrprtyDtls { get; set; }
                    public class TrnsfImmblPrprtyDtlsJson
                    {
                        public string NameOfBuyer { get; set; }
                        public string PANofBuyer { get; set; }
                        /// <summary>
                        /// Json.NET pairs this method with PANofBuyer by exact name; null or ""
                        /// returns false, so for example PANofBuyer = "" yields no "PANofBuyer"
                        /// key.
                        /// </summary>
                        public bool ShouldSerializePANofBuyer()
                        {
                            if (!String.IsNullOrEmpty(this.PANofBuyer))
                                return true;
                            else
                                return false;
                        }
                        public string AaadhaarOfBuyer { get; set; }
                        /// <summary>
                        /// The pairing depends on the exact spelling AaadhaarOfBuyer; if one name
                        /// is renamed without the other, the property is silently written every
                        /// time.
                        /// </summary>
                        public bool ShouldSerializeAaadhaarOfBuyer()
                        {
                            if (!String.IsNullOrEmpty(this.AaadhaarOfBuyer))
                                return true;
                            else
                                return false;
                        }
                        /// <summary>
                        /// This is float rather than Int64 and has no condition, so a 0 share is
                        /// still written.
                        /// </summary>
                        public float PercentageShare { get; set; }
                        public Int64 Amount { get; set; }
                        public string AddressOfProperty { get; set; }
                        public string StateCode { get; set; }
                        /// <summary>
                        /// Unlike the address classes below, this PinCode has no ShouldSerialize
                        /// method, so 0 is written.
                        /// </summary>
                        public Int64 PinCode { get; set; }

                    }
                }

                /// <summary>
                /// NRIDTAADtls has no NullValueHandling attribute, so a null list follows the
                /// serializer's configured null handling rather than being dropped by this
                /// property.
                /// </summary>
                public class NRICgDTAAJson
                {
                    public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }
                    public class NRIDTAADtlsJson
                    {
                        public Int64 DTAAamt { get; set; }
                        public string ItemNoincl { get; set; }
                        public string CountryName { get; set; }
                        public string CountryCode { get; set; }
                        public string DTAAarticle { get; set; }
                        public float RateAsPerTreaty { get; set; }
                        public string TaxRescertifiedFlag { get; set; }
                        public string SecITAct { get; set; }
                        public float RateAsPerITAct { get; set; }
                        public float ApplicableRate { get; set; }
                    }
                }


                public class EquityOrUnitSec94TypeMFonSTTJson
                {
                    public Int64 FullConsideration { get; set; }
                    /// <summary>
                    /// Only the nested deduction object is dropped when null; the Int64 amounts
                    /// around it are always written.
                    /// </summary>
                    [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                    public DeductSec48Json DeductSec48 { get; set; }
                    public Int64 BalanceCG { get; set; }
                    public Int64 LossSec94of7Or94of8 { get; set; }
                    public Int64 CapgainonAssets { get; set; }
                }

                /// <summary>
                /// All five amounts are written, zeros included, and TotalDedn is stored as the
                /// caller sets it; nothing here adds up the other four.
                /// </summary>
                public class DeductSec48Json
                {
                    public Int64 Reduction48iii { get; set; }
                    public Int64 AquisitCost { get; set; }
                    public Int64 ImproveCost { get; set; }
                    public Int64 ExpOnTrans { get; set; }
                    public Int64 TotalDedn { get; set; }
                }

                /// <summary>
                /// This has five Int64 buckets like DateRangeTypeOSJson, but its second key is
                /// Upto15Of9 where that class has Up16Of6To15Of9, so the two classes produce
                /// different JSON and cannot stand in for each other.
                /// </summary>
                public class DateRangeJson
                {
                    public Int64 Upto15Of6 { get; set; }
                    public Int64 Upto15Of9 { get; set; }
                    public Int64 Up16Of9To15Of12 { get; set; }
                    public Int64 Up16Of12To15Of3 { get; set; }
                    public Int64 Up16Of3To31Of3 { get; set; }
                }

                public class DateRangeTypeOSJson
                {
                    public Int64 Upto15Of6 { get; set; }
                    public Int64 Up16Of6To15Of9 { get; set; }
                    public Int64 Up16Of9To15Of12 { get; set; }
                    public Int64 Up16Of12To15Of3 { get; set; }
                    public Int64 Up16Of3To31Of3 { get; set; }
                }
                /// <summary>
                /// TotExciseCustomsVAT is stored as given and is never summed from the eight
                /// preceding amounts.
                /// </summary>
                public class ExciseCustomsVATJson
                {
                    public Int64 UnionExciseDuty { get; set; }
                    public Int64 ServiceTax { get; set; }
                    public Int64 VATorSaleTax { get; set; }
                    public Int64 CentralGoodServiceTax { get; set; }
                    public Int64 StateGoodServiceTax { get; set; }
                    public Int64 IntegratedGoodServiceTax { get; set; }
                    public Int64 UnionTerrGoodServiceTax { get; set; }
                    public Int64 OthDutyTaxCess { get; set; }
                    public Int64 TotExciseCustomsVAT { get; set; }
                }

                /// <summary>
                /// Five of the six Int64 amounts are dropped when zero; TaxClaimedOwnHands has no
                /// check. With every amount at 0, the only numeric key written is therefore
                /// "TaxClaimedOwnHands": 0.
                /// </summary>
                public class TaxDeductCreditDtlsJson
                {
                    public Int64 TaxDeductedOwnHands { get; set; }

                    /// <summary>
                    /// The test is != 0, so negative values are written too; for example, -5
                    /// appears in the output while 0 does not.
                    /// </summary>
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    {
                        if (this.TaxDeductedOwnHands != 0)
                            return true;
                        else
                            return false;
                    }

                    public Int64 TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome()
                    {
                        if (this.TaxDeductedIncome != 0)
                            return true;
                        else
                            return false;
                    }

                    public Int64 TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS()
                    {
                        if (this.TaxDeductedTDS != 0)
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// No ShouldSerialize method exists for this property, so it is always present
                    /// in the output.
                    /// </summary>
                    public Int64 TaxClaimedOwnHands { get; set; }

                    public Int64 TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome()
                    {
                        if (this.TaxClaimedIncome != 0)
                            return true;
                        else
                            return false;
                    }
                    public Int64 TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS()
                    {
                        if (this.TaxClaimedTDS != 0)
                            return true;
                        else
                            return false;
                    }
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    /// <summary>
                    /// Only null and "" are dropped; a value of " " is not empty and is written as
                    /// is.
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    {
                        if (String.IsNullOrEmpty(this.TaxClaimedSpouseOthPrsnPAN))
                            return false;
                        else
                            return true;
                    }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    {
                        if (String.IsNullOrEmpty(this.SpouseOthPrsnAadhaar))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// PinCode 0 and a null or empty ZipCode are each omitted independently, so both
                /// keys can vanish; nothing here requires at least one of them.
                /// </summary>
                public class AddressDetailJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public Int64 PinCode { get; set; }
                    public bool ShouldSerializePinCode()
                    {
                        if (this.PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(this.ZipCode))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// This applies the same omission rules as AddressDetailJson and adds an
                /// unconditional CountryCode, which is written even when null unless the serializer
                /// settings ignore nulls.
                /// </summary>
                public class AddressDetailWithZipCodeJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public string CountryCode { get; set; }
                    public Int64 PinCode { get; set; }
                    public bool ShouldSerializePinCode()
                    {
                        if (this.PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(this.ZipCode))
                            return false;
                        else
                            return true;
                    }
                }

                /// <summary>
                /// This has the same three-field shape as SpecifiedIncJSon but is a separate type;
                /// IncOfCurYrAfterSetOff is stored as given and is not derived from the other two
                /// fields.
                /// </summary>
                public class SpeculativeIncJSon
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
                /// <summary>
                /// This is a separate type from SpeculativeIncJSon, so a value of one cannot be
                /// assigned where the other is expected, even though the JSON they produce has the
                /// same keys.
                /// </summary>
                public class SpecifiedIncJSon
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }

                }


            }
        }
    }
}
