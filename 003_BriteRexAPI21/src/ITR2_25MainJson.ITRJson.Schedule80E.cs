/*
 * Defines four parallel schedules for Newtonsoft.Json, each holding a list of rows and one or more
 * schedule-level figures. Each row has a lender, an account reference, an optional date, two loan
 * amounts and an interest amount. The row classes repeat the same fields and the same date check
 * rather than sharing a base type, so a change to one row shape has to be copied to the others by
 * hand. The rows differ only in the name of the interest property, and the 80EEB row adds
 * VehicleRegNo.
 */
using System.Collections.Generic;
using Newtonsoft.Json;
namespace BriteRex.API21
{
    public partial class ITR2_25MainJson
    {
        public partial class ITRJson
        {
            //Schedule80E
            public class Schedule80EJSon
            {
                /// <summary>
                /// Omitted from the JSON when null; an empty list is still written as [].
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EDtlsJson> Schedule80EDtls { get; set; }
                /// <summary>
                /// Not computed from Schedule80EDtls. If the rows hold Interest80E of 12000 and
                /// 8000, the caller sets 20000 here itself, because nothing in this class sums
                /// them.
                /// </summary>
                public long TotalInterest80E { get; set; }

                public class Schedule80EDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// Json.NET calls this by name before writing DateofLoan. A null or empty date
                    /// is left out; the format of a non-empty date is not checked here.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        return true;
                    }
                    /// <summary>
                    /// These three longs have no filter and are written even when 0.
                    /// </summary>
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80E { get; set; }
                }
            }

            //Schedule80EE
            public class Schedule80EEJson
            {
                /// <summary>
                /// Same null-list rule as Schedule80EDtls.
                /// </summary>
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEDtlsJson> Schedule80EEDtls { get; set; }
                public long TotalInterest80EE { get; set; }

                /// <summary>
                /// Same row shape as Schedule80EDtlsJson except for the interest property. Its name
                /// becomes the JSON key, so renaming it changes the output.
                /// </summary>
                public class Schedule80EEDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EE { get; set; }
                }
            }

            //Schedule80EEA
            public class Schedule80EEAJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEADtlsJson> Schedule80EEADtls { get; set; }
                /// <summary>
                /// PropStmpDtyVal appears only in this schedule; like the totals, it is set
                /// directly and written even when 0.
                /// </summary>
                public long PropStmpDtyVal { get; set; }
                public long TotalInterest80EEA { get; set; }

                public class Schedule80EEADtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    /// <summary>
                    /// The same date check as in the other three row classes, kept as a separate
                    /// copy.
                    /// </summary>
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    public long Interest80EEA { get; set; }
                }
            }

            //Schedule80EEB
            public class Schedule80EEBJSon
            {
                [JsonProperty(NullValueHandling = NullValueHandling.Ignore)]
                public List<Schedule80EEBDtlsJson> Schedule80EEBDtls { get; set; }
                public long TotalInterest80EEB { get; set; }

                /// <summary>
                /// This row is the only one of the four that adds a field, VehicleRegNo.
                /// </summary>
                public class Schedule80EEBDtlsJson
                {
                    public string LoanTknFrom { get; set; }
                    public string BankOrInstnName { get; set; }
                    public string LoanAccNoOfBankOrInstnRefNo { get; set; }
                    public string DateofLoan { get; set; }
                    public bool ShouldSerializeDateofLoan()
                    {
                        if (string.IsNullOrEmpty(DateofLoan))
                            return false;
                        return true;
                    }
                    public long TotalLoanAmt { get; set; }
                    public long LoanOutstndngAmt { get; set; }
                    /// <summary>
                    /// VehicleRegNo has no ShouldSerialize method, so unlike DateofLoan it is
                    /// written even when empty. Under default settings, a null is written as null.
                    /// </summary>
                    public string VehicleRegNo { get; set; }
                    public long Interest80EEB { get; set; }
                }
            }
        }
    }
}
