/*
 * Plain data row for one income name. It holds regular and presumptive amounts and five double
 * amounts keyed by the same cutoff periods as AdvTaxDetail.
 */
namespace DradaRio
{
public class Income_Detail
    {
        public IncomeNameTypes IncomeName { get; set; }
        public double dblRegularIncome { get; set; }
        public double dblPresumptiveIncome { get; set; }
        public double IncomeQ1Upto15Jun { get; set; }
        public double IncomeQ2Upto15Sep { get; set; }
        public double IncomeQ3Upto15Dec { get; set; }
        public double IncomeQ4Upto15Mar { get; set; }
        public double IncomeQ4From16To31Mar { get; set; }
}
}
