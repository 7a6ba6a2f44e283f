using Xunit;

namespace ElveTra.Tests
{
    // Tax on the form: the new-regime tax that the ITR forms show for the total income.
    public class TaxTests
    {
        [Fact]
        public void NewRegimeTaxTakesEachSlabAtItsRate()
        {
            var calc = new clsNewRegimeTaxCal();

            Assert.Equal(45000d, calc.CalcIndTax_NewRegime(800000));
            Assert.Equal(0d, calc.CalcIndTax_NewRegime(250000));
            Assert.Equal(187500d + 30000d, calc.CalcIndTax_NewRegime(1600000));
        }
    }
}
