/*
 * Defines plain data classes that Newtonsoft.Json writes out as nested JSON objects, with each
 * property name becoming a JSON key. Several classes pair a property with a ShouldSerialize
 * method. Json.NET finds that method by its name and calls it before writing the property, so
 * zeros and null-or-empty strings are left out of the output. Properties marked
 * NullValueHandling.Ignore are dropped only when null. None of the classes calculates anything, so
 * totals are stored exactly as the caller sets them.
 */
using System;
using System.Collections.Generic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR3_25MainJson
    {
        public partial class ITRJSon
        {
            public partial class TrnsfImmblPrprtyJson
            {
                public partial class TrnsfImmblPrprtyDtlsJson
                {
                    public string NameOfBuyer { get; set; }
                    public string PANofBuyer { get; set; }
                    /// <summary>
                    /// Json.NET looks this method up by the name ShouldSerialize plus the exact
                    /// property name, so renaming either side without the other silently makes
                    /// PANofBuyer always appear. A null or "" value omits the key instead of
                    /// writing null or "".
                    /// </summary>
                    public Boolean ShouldSerializePANofBuyer()
                    {
                        if (!string.IsNullOrEmpty(PANofBuyer))
                            return true;
                        else
                            return false;
                    }
                    public string AaadhaarOfBuyer { get; set; }
                    /// <summary>
                    /// This works the same way as the PANofBuyer check, keyed to the
                    /// AaadhaarOfBuyer spelling exactly as it stands.
                    /// </summary>
                    public Boolean ShouldSerializeAaadhaarOfBuyer()
                    {
                        if (!string.IsNullOrEmpty(AaadhaarOfBuyer))
                            return true;
                        else
                            return false;
                    }
                    /// <summary>
                    /// PercentageShare and Amount have no ShouldSerialize partner, so they are
                    /// always written. An unset instance therefore emits 0 for both.
                    /// </summary>
                    public float PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    /// <summary>
                    /// Because long defaults to 0, an object whose PinCode was never assigned
                    /// writes no PinCode key at all. Any non-zero value, for example 560001, is
                    /// written as a number.
                    /// </summary>
                    public Boolean ShouldSerializePinCode()
                    {
                        if (PinCode == 0)
                            return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    /// <summary>
                    /// ZipCode is emitted only when it holds text, independently of PinCode. An
                    /// object can therefore carry either key, both keys or neither.
                    /// </summary>
                    public Boolean ShouldSerializeZipCode()
                    {
                        if (String.IsNullOrEmpty(ZipCode))
                            return false;
                        else
                            return true;
                    }
                    /// <summary>
                    /// The initializer means a new instance writes CountryCode as "91" unless the
                    /// caller replaces it. No ShouldSerialize method exists here, so setting it to
                    /// null writes a JSON null.
                    /// </summary>
                    public string CountryCode { get; set; } = "91";
                }
            }

            public class NRICgDTAAJson
            {
                /// <summary>
                /// With Ignore, a null list removes the NRIDTAADtls key, but an empty list is still
                /// written as []. Callers wanting the key gone must leave it null.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<NRIDTAADtlsJson> NRIDTAADtls { get; set; }

                /// <summary>
                /// Every member here, including zero amounts and rates, is always written, because
                /// this class has no ShouldSerialize methods.
                /// </summary>
                public class NRIDTAADtlsJson
                {
                    public long DTAAamt { get; set; }
                    public string ItemNoincl { get; set; }
                    public string CountryName { get; set; }
                    public string CountryCodeExcludingIndia { get; set; }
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
                public long FullConsideration { get; set; }
                /// <summary>
                /// A null DeductSec48 omits the key. Once an instance is attached, all four of its
                /// fields are written even when they are 0.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public DeductSec48Json DeductSec48 { get; set; }
                public long BalanceCG { get; set; }
                public long LossSec94of7Or94of8 { get; set; }
                public long CapgainonAssets { get; set; }
            }
            /// <summary>
            /// TotalDedn is not derived from the other three costs here. Whatever the caller
            /// assigns is written, so keeping it equal to their sum is the caller's job.
            /// </summary>
            public class DeductSec48Json
            {
                public long AquisitCost { get; set; }
                public long ImproveCost { get; set; }
                public long ExpOnTrans { get; set; }
                public long TotalDedn { get; set; }
            }
            public class Sch80DeductAmtDtlsJson
            {
                public long DeductAmountSec80 { get; set; }
            }
            /// <summary>
            /// This class and DateRangeTypeOSJson differ only in their second property, Upto15Of9
            /// versus Up16Of6To15Of9. Picking the wrong class changes that JSON key.
            /// </summary>
            public class DateRangeTypeJson
            {
                public long Upto15Of6 { get; set; }
                public long Upto15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }

            public class DateRangeTypeOSJson
            {
                public long Upto15Of6 { get; set; }
                public long Up16Of6To15Of9 { get; set; }
                public long Up16Of9To15Of12 { get; set; }
                public long Up16Of12To15Of3 { get; set; }
                public long Up16Of3To31Of3 { get; set; }
            }
            /// <summary>
            /// TotExciseCustomsVAT is stored as given, not summed from the other duties. All ten
            /// values are always written.
            /// </summary>
            public class ExciseCustomsVATJson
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
                public long TotExciseCustomsVAT { get; set; }
            }
            /// <summary>
            /// Zero-valued deduction and claim amounts are omitted through the ShouldSerialize
            /// methods below. For example, TaxDeductedTDS = 0 produces no TaxDeductedTDS key, while
            /// 1500 writes it.
            /// </summary>
            public class TaxDeductCreditDtlsJson
            {
                public long TaxDeductedOwnHands { get; set; }
                public Boolean ShouldSerializeTaxDeductedOwnHands()
                {
                    if (TaxDeductedOwnHands != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxDeductedIncome { get; set; }
                public Boolean ShouldSerializeTaxDeductedIncome()
                {
                    if (TaxDeductedIncome != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxDeductedTDS { get; set; }
                public Boolean ShouldSerializeTaxDeductedTDS()
                {
                    if (TaxDeductedTDS != 0)
                        return true;
                    else
                        return false;
                }

                /// <summary>
                /// Unlike its neighbours, TaxClaimedOwnHands has no ShouldSerialize method, so it
                /// is always written, including as 0.
                /// </summary>
                public long TaxClaimedOwnHands { get; set; }

                public long TaxClaimedIncome { get; set; }
                public Boolean ShouldSerializeTaxClaimedIncome()
                {
                    if (TaxClaimedIncome != 0)
                        return true;
                    else
                        return false;
                }
                public long TaxClaimedTDS { get; set; }
                public Boolean ShouldSerializeTaxClaimedTDS()
                {
                    if (TaxClaimedTDS != 0)
                        return true;
                    else
                        return false;
                }

                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                /// <summary>
                /// The two identity strings follow the null-or-empty rule, so an unfilled spouse or
                /// other-person record contributes no keys.
                /// </summary>
                public Boolean ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    if (String.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN))
                        return false;
                    else
                        return true;
                }

                public string SpouseOthPrsnAadhaar { get; set; }
                public Boolean ShouldSerializeSpouseOthPrsnAadhaar()
                {
                    if (String.IsNullOrEmpty(SpouseOthPrsnAadhaar))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// In this shape, PinCode and ZipCode are each written only when set: PinCode when
            /// non-zero and ZipCode when non-empty. The address text, city and state are always
            /// written, as null when unset.
            /// </summary>
            public class AddressDetailJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public long PinCode { get; set; }
                public Boolean ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }
                public string ZipCode { get; set; }
                public Boolean ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }

            /// <summary>
            /// This class adds CountryCode, which has no default and no ShouldSerialize. Under
            /// Json.NET's default null handling, an unset CountryCode is written as null rather
            /// than omitted.
            /// </summary>
            public class AddressDetailWithZipCodeJson
            {
                public string AddrDetail { get; set; }
                public string CityOrTownOrDistrict { get; set; }
                public string StateCode { get; set; }
                public string CountryCode { get; set; }
                public long PinCode { get; set; }
                public Boolean ShouldSerializePinCode()
                {
                    if (PinCode == 0)
                        return false;
                    else
                        return true;
                }
                public string ZipCode { get; set; }
                public Boolean ShouldSerializeZipCode()
                {
                    if (String.IsNullOrEmpty(ZipCode))
                        return false;
                    else
                        return true;
                }
            }
            /// <summary>
            /// IncOfCurYrAfterSetOff is a stored value, not computed from the other two fields
            /// here. All three are always written.
            /// </summary>
            public class BusLossCurrYearSetoffTypeJSon
            {
                public long IncOfCurYrUnderThatHead { get; set; }
                public long BusLossSetoff { get; set; }
                public long IncOfCurYrAfterSetOff { get; set; }
            }

            /// <summary>
            /// Both members are always written, so an empty instance emits a null country code and
            /// an amount of 0.
            /// </summary>
            public class IncomeNotified89ATypeJson
            {
                public string NOT89ACountrycode { get; set; }
                public long NOT89AAmount { get; set; }

            }
        }
    }
}
