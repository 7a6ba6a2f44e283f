using System.Collections.Generic;

namespace DradaRio
{
public class IncomeDetails
    {
        /// <summary>
        /// Income taxed at the normal slab rates, kept apart from the per-type breakup.
        /// </summary>
        public double TotalIncomeChargeableAtNormalRate { get; set; } //TOTAL INCOME IS CHARGEALE AT NORMAL RATE
        public double TaxOnTotalIncomeChargeableAtNormalRate { get; set; } //TAX ON INCOME CHARGEABLE AT NORMAL RATE AT BASIC RATES
        public double TaxOnTotalIncome { get; set; } //COMPUTE_TAX_ON_TOTAL_INCOME
        public double SurchargeOnTaxOnTotalIncome { get; set; }

        /// <summary>
        /// Tax deducted at source, set against the tax before advance tax instalments are worked
        /// out.
        /// </summary>
        public double TotalTDSDeducted { get; set; }
        public List<Income_Detail> IncomeBreakup { get; set; }
        /// <summary>
        /// Advance tax actually paid, per instalment date.
        /// </summary>
        public AdvTaxDetail AdvTaxPaidDetails { get; set; }
}
}
