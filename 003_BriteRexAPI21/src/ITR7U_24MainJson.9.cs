/*
 * Holds plain data classes made only of auto-properties, with no logic, nested inside partial
 * classes so that other parts of the program can add members to the same outer types. The two tax
 * payment wrappers share one row type, TaxPaymentsJson, so a change to the row shape affects both
 * lists. Amounts are whole numbers in long and dates stay as strings, so nothing here parses or
 * validates them.
 */
using System.Collections.Generic;

namespace BriteRex.API21
{
    public partial class ITR7U_24MainJson
    {
        public partial class ITR7Json
        {
            public partial class PartB_ATIJson
            {
                public partial class ScheduleIT1Json
                {
                    public class TaxPayment1Json
                    {
                        /// <summary>
                        /// The list stays null until a caller assigns it, because nothing here
                        /// creates it.
                        /// </summary>
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }
                }
                public class ScheduleIT2Json
                {
                    public class TaxPayment2Json
                    {
                        public List<TaxPaymentsJson> TaxPayments { get; set; }
                    }

                    public TaxPayment2Json TaxPayment2 { get; set; }
                    /// <summary>
                    /// Total is set on its own; nothing here sums the payment rows into it.
                    /// </summary>
                    public long Total { get; set; }


                }
                public class TaxPaymentsJson
                {
                    public long slno { get; set; }
                    public string BSRCode { get; set; }
                    /// <summary>
                    /// The deposit date is kept as a raw string whose format is never checked here.
                    /// </summary>
                    public string DateDep { get; set; }
                    public long SrlNoOfChaln { get; set; }
                    public long Amt { get; set; }
                }
                public class HeadOfIncJson
                {
                    public long IncomeFromHP { get; set; }
                    public long IncomeFromBP { get; set; }
                    public long IncomeFromCG { get; set; }
                    public long IncomeFromOS { get; set; }
                    /// <summary>
                    /// Total is a stored value that is not worked out from the four income
                    /// properties above it.
                    /// </summary>
                    public long Total { get; set; }
                }
            }

            public class VerificationJson
            {
                public class DeclarationJson
                {
                    public string AssesseeVerName { get; set; }
                    public string FatherName { get; set; }
                    public string AssesseeVerPAN { get; set; }
                    public string Capacity { get; set; }

                }
                /// <summary>
                /// Declaration stays null unless it is assigned.
                /// </summary>
                public DeclarationJson Declaration { get; set; }
                public string Date { get; set; }
                public string Place { get; set; }

            }
        }
    }
}
