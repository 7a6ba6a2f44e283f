/*
 * Checks Tools.GetInterest234CDetail, which turns an income summary into per-income tax with
 * surcharge and cess. It spreads TDS over the income rows, builds advance-tax targets for each
 * instalment date and charges interest on the shortfalls. Details builds a summary of 10,00,000
 * normal-rate income taxed at 1,00,000, with surcharge, TDS and payments supplied by the caller.
 * Regular adds the matching regular-income row, and Paid gives the amounts paid in each period.
 * Slots flattens a five-slot result into a fixed order for exact comparison.
 */
using System.Collections.Generic;
using System.Linq;
using Xunit;

namespace DradaRio.Tests
{
    public class ToolsTests
    {
        // Normal-rate income of 10,00,000 taxed at 1,00,000: an effective rate of 10%, surcharge as given.
        private static IncomeDetails Details(double surcharge, double tds, AdvTaxDetail paid, params Income_Detail[] breakup)
        {
            // Surcharge is an amount here, not a rate. The expected figures add 4% cess on tax
            // plus surcharge, so a surcharge of 10000 gives (100000 + 10000) x 1.04 = 114400 for
            // the regular row.
            return new IncomeDetails
            {
                TotalIncomeChargeableAtNormalRate = 1000000,
                TaxOnTotalIncomeChargeableAtNormalRate = 100000,
                TaxOnTotalIncome = 100000,
                SurchargeOnTaxOnTotalIncome = surcharge,
                TotalTDSDeducted = tds,
                IncomeBreakup = new List<Income_Detail>(breakup),
                AdvTaxPaidDetails = paid
            };
        }

        private static Income_Detail Regular()
        {
            return new Income_Detail { IncomeName = IncomeNameTypes.RegularIncome, dblRegularIncome = 1000000 };
        }

        /// <summary>
        /// Each argument is the amount paid within that period, and the code adds them up, so
        /// Paid(10000, 20000, 30000, 30000) counts as 30000 paid by 15 Sep.
        /// </summary>
        private static AdvTaxDetail Paid(double jun, double sep, double dec, double mar, double lateMar = 0)
        {
            return new AdvTaxDetail { Upto15Jun = jun, Upto15Sep = sep, Upto15Dec = dec, Upto15Mar = mar, From16To31Mar = lateMar };
        }

        [Fact]
        public void Interest234C_ChargesOnePercentAMonthOnEachShortfall()
        {
            // Tax 1,00,000 + cess 4,000 less TDS 4,000 leaves 1,00,000: targets 15,000 / 45,000 / 75,000 / 1,00,000.
            var r = Tools.GetInterest234CDetail("2024-25", Details(0, 4000, Paid(10000, 20000, 30000, 30000), Regular()), 10);

            // Cumulative payments of 10000, 30000, 60000 and 90000 against the targets give these
            // gaps. Interest is 1% a month on each, for 3, 3, 3 and 1 months.
            Assert.Equal(104000, r.IncomeBreakupWithTaxDetail[0].TotalTaxSCAndCess);
            Assert.Equal(new double[] { 5000, 15000, 15000, 10000, 0 }, Slots(r.AdvTaxShortfall));
            Assert.Equal(new double[] { 150, 450, 450, 100, 0 }, Slots(r.Interest234C));
            Assert.Equal(1150, r.TotalInterest234C);
        }

        [Fact]
        public void AdvanceTax_SchedulesEachRowFromThePeriodItArises()
        {
            // 10% surcharge. LTCG 112A of 2,05,000 by 15 Sep less the 1,25,000 pool of AY 2025-26 leaves 80,000 at 12.5%;
            // a dividend of 50,000 by 15 Dec is taxed at the effective 10%.
            var r = Tools.GetInterest234CDetail("2025-26", Details(10000, 0, null, Regular(),
                new Income_Detail { IncomeName = IncomeNameTypes.LTCG112A12Point5Percent, IncomeQ2Upto15Sep = 205000 },
                new Income_Detail { IncomeName = IncomeNameTypes.Dividend, IncomeQ3Upto15Dec = 50000 }), 10);

            // Regular row: 114400. LTCG row: 80000 at 12.5% = 10000, plus 10% surcharge and cess =
            // 11440. Dividend row: 5000 + 500 + cess = 5720. Each row's targets start in the
            // period its income arises, at 15/45/75/100%, so 45% of 11440 = 5148 and 75% of 5720 =
            // 4290.
            Assert.Equal(new double[] { 114400, 11440, 5720 }, r.IncomeBreakupWithTaxDetail.Select(x => x.TotalTaxSCAndCess));
            Assert.Equal(new double[] { 17160, 51480, 85800, 114400, 0 }, Slots(r.IncomeWiseAdvTaxBreakup[0]));
            Assert.Equal(new double[] { 0, 5148, 8580, 11440, 0 }, Slots(r.IncomeWiseAdvTaxBreakup[1]));
            Assert.Equal(new double[] { 0, 0, 4290, 5720, 0 }, Slots(r.IncomeWiseAdvTaxBreakup[2]));
            Assert.Equal(new double[] { 17160, 56628, 98670, 131560, 0 }, Slots(r.TotalAdvTaxLiability));
        }

        // 12% paid by 15 Jun and 36% by 15 Sep count as enough; below that the whole target's gap is short.
        [Theory]
        [InlineData(12000, 33000, 0, 0)]
        [InlineData(11000, 34000, 4000, 0)]
        [InlineData(15000, 21000, 0, 0)]
        [InlineData(15000, 20000, 0, 10000)]
        public void Shortfall_ToleratesTwelveAndThirtySixPercent(double jun, double sep, double shortJun, double shortSep)
        {
            // With 4000 of TDS the target is 100000. By Jun, 12000 meets the 12% floor and shows
            // no gap, while 11000 leaves 15000 - 11000 = 4000. By Sep, 36000 is enough, while
            // 35000 leaves 45000 - 35000 = 10000.
            var r = Tools.GetInterest234CDetail("2024-25", Details(0, 4000, Paid(jun, sep, 30000, 25000), Regular()), 10);

            Assert.Equal(shortJun, r.AdvTaxShortfall.Upto15Jun);
            Assert.Equal(shortSep, r.AdvTaxShortfall.Upto15Sep);
        }

        [Fact]
        public void Interest_IsOnTheShortfallFlooredToHundreds()
        {
            var r = Tools.GetInterest234CDetail("2024-25", Details(0, 4000, Paid(2655, 42345, 30000, 25000), Regular()), 10);

            // 15000 - 2655 = 12345 is short. Interest is worked on 12300, at 1% for 3 months =
            // 369.
            Assert.Equal(12345, r.AdvTaxShortfall.Upto15Jun);
            Assert.Equal(12300, r.RoundedAdvTaxShortfallForInterest.Upto15Jun);
            Assert.Equal(369, r.Interest234C.Upto15Jun);
        }

        [Fact]
        public void Tds_GoesToRegularIncomeThenToTheHigherRateRow()
        {
            // TDS 1,20,000: 1,04,000 covers regular income, the 16,000 left goes to the 30% row, not to the 10% row listed first.
            var r = Tools.GetInterest234CDetail("2024-25", Details(0, 120000, null, Regular(),
                new Income_Detail { IncomeName = IncomeNameTypes.LTCGNormal10Percent, IncomeQ1Upto15Jun = 100000 },
                new Income_Detail { IncomeName = IncomeNameTypes.STCG30Percent, IncomeQ1Upto15Jun = 100000 }), 10);

            // The 10% row gets no TDS and keeps 10000 + 400 cess. The 30% row's 31200 less 16000
            // leaves 15200. The regular row, fully covered, drops out of the breakup, which leaves
            // 2 rows.
            Assert.Equal(new double[] { 104000, 0, 16000 }, r.IncomeBreakupWithTaxDetail.Select(x => x.TDSAdjusted));
            Assert.Equal(new double[] { 0, 10400, 15200 }, r.IncomeBreakupWithTaxDetail.Select(x => x.TaxAfterTDS));
            Assert.Equal(2, r.IncomeWiseAdvTaxBreakup.Count);
            Assert.Equal(25600, r.TotalAdvTaxLiability.Upto15Mar);
        }

        [Fact]
        public void IncomeAfter15Mar_IsDueOnlyInTheLastSlot()
        {
            // The 30% income of 1,00,000 after 15 Mar owes 31,200; 20,000 paid then leaves 11,200 short for one month.
            var r = Tools.GetInterest234CDetail("2024-25", Details(0, 0, Paid(15600, 31200, 31200, 26000, 20000), Regular(),
                new Income_Detail { IncomeName = IncomeNameTypes.STCG30Percent, IncomeQ4From16To31Mar = 100000 }), 10);

            // The late 30% income adds a fifth slot of 31200 without raising the earlier targets.
            // The earlier slots are fully paid, so the gap is 31200 - 20000 = 11200, and 1% of it
            // is 112.
            Assert.Equal(new double[] { 15600, 46800, 78000, 104000, 31200 }, Slots(r.TotalAdvTaxLiability));
            Assert.Equal(new double[] { 0, 0, 0, 0, 112 }, Slots(r.Interest234C));
        }

        // The 112A exemption is one pool across periods: 1,25,000 from AY 2025-26, 1,00,000 before.
        [Theory]
        [InlineData("2025-26", 1875)]
        [InlineData("2024-25", 5000)]
        public void Ltcg112A_ExemptionPoolIsSharedAcrossPeriods(string ay, double taxQ2)
        {
            // For 2025-26, the Jun 80000 is exempt and leaves 45000 of the 125000 pool for Sep's
            // 60000, so 15000 x 12.5% = 1875. For 2024-25, 20000 of the pool is left, so 40000 x
            // 12.5% = 5000.
            var r = Tools.GetInterest234CDetail(ay, Details(0, 0, null,
                new Income_Detail { IncomeName = IncomeNameTypes.LTCG112A12Point5Percent, IncomeQ1Upto15Jun = 80000, IncomeQ2Upto15Sep = 60000 }), 10);

            Assert.Equal(new double[] { 0, taxQ2 }, r.IncomeBreakupWithTaxDetail.Select(x => x.Tax));
        }

        private static double[] Slots(AdvTaxDetail d)
        {
            // The fixed order of the five instalment slots, used by every array comparison.
            return new[] { d.Upto15Jun, d.Upto15Sep, d.Upto15Dec, d.Upto15Mar, d.From16To31Mar };
        }
    }
}
