/*
 * Nested partial classes that model parts of a tax-return JSON document for Newtonsoft.Json:
 * details of a deduction claimed by a spouse or other person, two address shapes, and two income
 * blocks. Json.NET calls any public bool ShouldSerialize<Property>() method before writing that
 * property and leaves the property out when it returns false. Empty strings and zero pin codes are
 * therefore dropped from the output instead of being written as "" or 0.
 */
using System;
using Newtonsoft.Json;

namespace BriteRex.API21
{
    public partial class ITR5_23MainJson
    {
        public partial class ITRJson
        {
            public partial class ITR5Json
            {
                public partial class TaxDeductCreditDtlsJson
                {
                    /// <summary>
                    /// A null or empty PAN leaves the key out of the JSON entirely, rather than
                    /// writing it as null or "".
                    /// </summary>
                    public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                    {
                        if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false;
                        else
                            return true;
                    }
                    public string SpouseOthPrsnAadhaar { get; set; }
                    public bool ShouldSerializeSpouseOthPrsnAadhaar()
                    {
                        if (string.IsNullOrEmpty(SpouseOthPrsnAadhaar)) return false;
                        else
                            return true;
                    }
                }
                public class AddressDetailJson
                {
                    public string AddrDetail { get; set; }
                    public string CityOrTownOrDistrict { get; set; }
                    public string StateCode { get; set; }
                    /// <summary>
                    /// A long defaults to 0, so an unset pin counts as absent. For example, PinCode
                    /// = 0 with ZipCode = "12345" writes only ZipCode.
                    /// </summary>
                    public long PinCode { get; set; }
                    public bool ShouldSerializePinCode()
                    {
                        if (PinCode == 0) return false;
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Matches AddressDetailJson apart from CountryCode. CountryCode has no
                /// ShouldSerialize method, so it is always written, and with default settings a
                /// null value is written as null.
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
                        else
                            return true;
                    }
                    public string ZipCode { get; set; }
                    public bool ShouldSerializeZipCode()
                    {
                        if (string.IsNullOrEmpty(ZipCode)) return false;
                        else
                            return true;
                    }
                }
                /// <summary>
                /// Neither this class nor SpecifiedIncJSon has conditional methods, so all three
                /// figures are always serialized, zeros included.
                /// </summary>
                public class SpeculativeIncJSon
                {
                    public Int64 IncOfCurYrUnderThatHead { get; set; }
                    public Int64 BusLossSetoff { get; set; }
                    public Int64 IncOfCurYrAfterSetOff { get; set; }
                }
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
