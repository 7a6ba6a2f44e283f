/*
 * Serializes a loan-interest schedule: a nullable list of per-loan rows and a separate
 * TotalInterest80EE that nothing here sums from Interest80EE. Row fields become JSON keys under
 * their C# names.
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
            public class Schedule80EEJson
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }

                public long TotalInterest80EE { get; set; }
                public class Schedule80EEDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Returns false for null or "", so Newtonsoft leaves out DateofLoan. For
                    /// example, an unset date produces a row without that key rather than
                    /// "DateofLoan": null.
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
                    public long Interest80EE { get; set; }

                }
            }
        }
    }
}
