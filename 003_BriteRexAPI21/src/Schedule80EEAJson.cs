/*
 * Models a loan-interest schedule for Newtonsoft.Json: an optional list of loan rows, a stamp-duty
 * value and a total interest figure. The code stores the total but never computes it from the
 * rows. Each row leaves out its loan date when that string is null or empty.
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
            public class Schedule80EEAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }

                public long PropStmpDtyVal { get; set; }
                public long TotalInterest80EEA { get; set; }
                public class Schedule80EEADtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Newtonsoft calls this by name. It returns false for null or "", so the
                    /// DateofLoan key is dropped, while any non-empty text, even text that is not a
                    /// valid date, is written.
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
                    public long Interest80EEA { get; set; }

                }
            }
        }
    }
}
