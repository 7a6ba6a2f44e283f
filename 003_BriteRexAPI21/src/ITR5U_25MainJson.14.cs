/*
 * Nested data classes that Newtonsoft.Json maps to and from JSON objects. Several properties are
 * paired with a ShouldSerialize method, which Json.NET finds by name and calls while writing. When
 * that method returns false, the property is left out, which happens for a zero number or an empty
 * string. Properties without such a method are always written. The classes share no state, and the
 * only order needed is to set properties before serializing.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;

namespace BriteRex.API21
{
    public partial class ITR5U_25MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class ExciseCustomsVATJson
                {
                    /// <summary>
                    /// None of these eight amounts has a ShouldSerialize method, so every one is
                    /// written even when it is zero. TotExciseCustomsVAT is only stored here and is
                    /// not computed from the other seven.
                    /// </summary>
                    public long ServiceTax { get; set; }
                    public long VATorSaleTax { get; set; }
                    public long CentralGoodServiceTax { get; set; }
                    public long StateGoodServiceTax { get; set; }
                    public long IntegratedGoodServiceTax { get; set; }
                    public long UnionTerrGoodServiceTax { get; set; }
                    public long OthDutyTaxCess { get; set; }
                    public long TotExciseCustomsVAT { get; set; }
                }
                public class TaxDeductCreditDtlsJson
                {
                    /// <summary>
                    /// Each ShouldSerialize method here returns false for zero, so Json.NET leaves
                    /// the key out. For example, TaxDeductedTDS = 0 writes no key, while 500 writes
                    /// "TaxDeductedTDS":500.
                    /// </summary>
                    public long TaxDeductedOwnHands { get; set; }
                    public bool ShouldSerializeTaxDeductedOwnHands()
                    {
                        if (TaxDeductedOwnHands != 0) return true; else return false;
                    }
                    public long TaxDeductedIncome { get; set; }
                    public bool ShouldSerializeTaxDeductedIncome()
                    {
                        if (TaxDeductedIncome != 0) return true; else return false;
                    }
                    public long TaxDeductedTDS { get; set; }
                    public bool ShouldSerializeTaxDeductedTDS()
                    {
                        if (TaxDeductedTDS != 0) return true; else return false;
                    }
                    /// <summary>
                    /// TaxClaimedOwnHands has no ShouldSerialize method, so unlike the amounts
                    /// around it, it is written even when zero.
                    /// </summary>
                    public long TaxClaimedOwnHands { get; set; }
                    public long TaxClaimedIncome { get; set; }
                    public bool ShouldSerializeTaxClaimedIncome()
                    {
                        if (TaxClaimedIncome != 0) return true; else return false;
                    }
                    public long TaxClaimedTDS { get; set; }
                    public bool ShouldSerializeTaxClaimedTDS()
                    {
                        if (TaxClaimedTDS != 0) return true; else return false;
                    }
                    /// <summary>
                    /// Null and "" both cause the key to be left out. A value of only spaces such
                    /// as " " is still written, because IsNullOrEmpty does not treat whitespace as
                    /// empty.
                    /// </summary>
                    public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    {
                        if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true;
                    }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    {
                        if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false; else return true;
                    }


                }

                /// <summary>
                /// PinCode and ZipCode are checked separately, so both, one or neither can appear
                /// in the output. The three string properties without ShouldSerialize methods are
                /// written even when null, which Json.NET does under its default settings.
                /// </summary>
                public class AddressDetailJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0) return false;
                        else return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                }
                /// <summary>
                /// Follows the same omission rules as AddressDetailJson. The added CountryCode has
                /// no ShouldSerialize method, so it is always written.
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
                        if (PinCode == 0) return false;
                        else return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else return true;
                    }
                }
                
                /// <summary>
                /// The three amounts are stored independently, and IncOfCurYrAfterSetOff is not
                /// derived from the other two here. All three are written even when zero.
                /// </summary>
                public class SpeculativeIncJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                   
                }
                /// <summary>
                /// Has the same three fields and the same always-written behaviour as
                /// SpeculativeIncJSon. It is a separate type, so JSON for one does not change when
                /// the other is edited.
                /// </summary>
                public class SpecifiedIncJSon
                {
                    public long IncOfCurYrUnderThatHead { get; set; }
                    public long BusLossSetoff { get; set; }
                    public long IncOfCurYrAfterSetOff { get; set; }
                   
                }
            }
        }
    }
}
