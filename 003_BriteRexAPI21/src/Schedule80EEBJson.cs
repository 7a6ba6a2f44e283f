/*
 * Follows the same loan-row pattern as the other interest schedules, adding a vehicle registration
 * string to each row. The list is dropped from the JSON when null, and the caller sets
 * TotalInterest80EEB rather than the code deriving it here.
 */
using Newtonsoft.Json;
using System.Collections.Generic;
using Newtonsoft.Json.Converters;
using System.Xml.Serialization;

namespace BriteRex.API21
{
    public partial class ITR2U_25MainJson
    {
        public partial class ITRJson
        {
            public class Schedule80EEBJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }

                public long TotalInterest80EEB { get; set; }

                public class Schedule80EEBDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Must stay named after DateofLoan for Newtonsoft to find it. A blank date
                    /// removes the key, and any other text is written unchanged.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (!string.IsNullOrEmpty(DateofLoan))
                            return true;
                        else
                            return false;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    /// <summary>
                    /// A plain string with no omission rule, so with default settings null is
                    /// written as null.
                    /// </summary>
                    public string VehicleRegNo { get; set; }
                    public long Interest80EEB { get; set; }
                }
            }
        }
    }
}
