/*
 * Holds loan rows and a total interest figure for a schedule serialized with Newtonsoft.Json. Only
 * the list and each row's date have omission rules, so under default settings the numeric fields
 * are written even when zero.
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
            public class Schedule80EJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }

                public long TotalInterest80E { get; set; }
                public class Schedule80EDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Same blank-date check as the sibling loan schedules. If DateofLoan is
                    /// renamed, this method must be renamed with it, or the date will be written
                    /// even when null.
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
                    public long Interest80E { get; set; }
                }
            }
        }
    }
}
