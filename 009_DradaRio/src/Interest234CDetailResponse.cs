/*
 * Holds income and tax rows and AdvTaxDetail period rows for liability, payments, percentages,
 * shortfalls and interest, plus one grand total. It contains no logic: every property is a
 * settable value, object or list.
 */
using System.Collections.Generic;

namespace DradaRio
{
public class Interest234CDetailResponse
    {
        //Income And Tax
        public IncomeWithTaxDetail IncomeChargeableAtNormalRate { get; set; }
        public List<IncomeWithTaxDetail> IncomeBreakupWithTaxDetail { get; set; }

        //Advance Tax Computation
        public List<AdvTaxDetail> IncomeWiseAdvTaxBreakup { get; set; }
        public AdvTaxDetail TotalAdvTaxLiability { get; set; }
        public AdvTaxDetail AdvTaxPaidDetails { get; set; }
        public AdvTaxDetail AdvTaxPaidPercentage { get; set; }
        public AdvTaxDetail AdvTaxShortfall { get; set; }

        public AdvTaxDetail RoundedAdvTaxShortfallForInterest { get; set; }
        public AdvTaxDetail Interest234C { get; set; }
        /// <summary>
        /// A single double total, unlike the per-period Interest234C row above it.
        /// </summary>
        public double TotalInterest234C { get; set; }

        /// <summary>
        /// This is a nested type, so code outside refers to it as
        /// Interest234CDetailResponse.IncomeWithTaxDetail.
        /// </summary>
        public class IncomeWithTaxDetail {
            public IncomeNameTypes IncomeName { get; set; }
            public QuarterType Quarter { get; set; }
            public double Income { get; set; }
            public double Tax { get; set; }
            public double Surcharge { get; set; }
            public double HealthEduCess { get; set; }
            public double TotalTaxSCAndCess { get; set; }
            public double TDSAdjusted { get; set; }
            public double TaxAfterTDS { get; set; }
        }
    }
}
