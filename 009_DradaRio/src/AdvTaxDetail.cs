/*
 * Plain data row that pairs an income name and a quarter with five double amounts, one for each
 * named cutoff period.
 */
namespace DradaRio
{
public class AdvTaxDetail
    {
        public IncomeNameTypes IncomeName { get; set; }
        public QuarterType Quarter { get; set; }
        public double Upto15Jun { get; set; }
        public double Upto15Sep { get; set; }
        public double Upto15Dec { get; set; }
        public double Upto15Mar { get; set; }
        public double From16To31Mar { get; set; }
    }
}
