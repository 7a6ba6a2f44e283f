/*
 * Defines nested data classes that Json.NET turns into JSON for property-transfer rows and tax
 * deducted or claimed figures. Json.NET finds each ShouldSerialize method by its name and calls it
 * before writing the matching property, so empty strings and zero amounts are left out of the
 * output.
 */
using System;
using Newtonsoft.Json;
using Newtonsoft.Json.Schema;


namespace BriteRex.API21
{
    public partial class ITR6_25MainJson
    {
        #region - Classes -
          public partial class ITRJSon
        {
            public partial class TrnsfImmblPrprtyJson
            {
                public partial class TrnsfImmblPrprtyDtlsJson
                {
                    /// <summary>
                    /// Null or "" gives false, so the buyer field is left out rather than written
                    /// empty.
                    /// </summary>
                    public bool ShouldSerializePANofBuyer() { if (!string.IsNullOrEmpty(PANofBuyer)) return true; else return false; }
                    public string AaadhaarOfBuyer { get; set; }
                    public bool ShouldSerializeAaadhaarOfBuyer() { if (!string.IsNullOrEmpty(AaadhaarOfBuyer)) return true; else return false; }
                    public double PercentageShare { get; set; }
                    public long Amount { get; set; }
                    public string AddressOfProperty { get; set; }
                    public string StateCode { get; set; }
                    public long PinCode { get; set; }
                }

            }

            /// <summary>
            /// Only two deducted amounts can be dropped at zero; the own-hands and claimed amounts
            /// are always written.
            /// </summary>
            public class TaxDeductCreditDtlsJSon
            {
                public Int64 TaxDeductedOwnHands { get; set; }
                public Int64 TaxDeductedIncome { get; set; }
                /// <summary>
                /// Zero gives false, so the field is left out; 1500 gives true, so it is written.
                /// </summary>
                public bool ShouldSerializeTaxDeductedIncome() { if (TaxDeductedIncome != 0) return true; else return false; }
                public Int64 TaxDeductedTDS { get; set; }
                public bool ShouldSerializeTaxDeductedTDS() { if (TaxDeductedTDS != 0) return true; else return false; }
                public Int64 TaxClaimedOwnHands { get; set; }
                public Int64 TaxClaimedIncome { get; set; }
                public Int64 TaxClaimedTDS { get; set; }
                public string TaxClaimedSpouseOthPrsnPAN { get; set; }
                public bool ShouldSerializeTaxClaimedSpouseOthPrsnPAN()
                {
                    // Leaves the PAN out when it is null or "".
                    if (string.IsNullOrEmpty(TaxClaimedSpouseOthPrsnPAN)) return false; else return true;
                }

            }
           
        }
        #endregion
    }
}
