/*
 * Computes, for one set of income details, the tax on each income bucket with surcharge and cess,
 * sets the deducted TDS off against those taxes in a fixed priority order, and derives a
 * cumulative advance-tax schedule, the paid percentages, the shortfalls and the Interest234C
 * figures. GetInterest234CDetail first builds the breakup entries, then loads the static
 * TDSBalance and calls SetoffTDS many times. Each call uses up part of that balance and writes
 * TDSAdjusted and TaxAfterTDS on one entry. The order of the calls matters because the balance is
 * used up greedily, so entries reached earlier absorb TDS first. After setoff, the same entries
 * feed the schedule, the shortfalls rounded down to hundreds and the interest totals, all returned
 * in one response object.
 */
using System;
using System.Collections.Generic;
using System.Linq;



namespace DradaRio
{
    /// <summary>
    /// Apart from TDSBalance, the class keeps no state. All the setoff steps share the remaining
    /// TDS through that one static field, which GetInterest234CDetail loads before its first
    /// SetoffTDS call.
    /// </summary>
    public static class Tools
    {
        /// <summary>
        /// Remaining TDS still to be set off. GetInterest234CDetail assigns it from
        /// TotalTDSDeducted, and then each SetoffTDS call and the fallback loop lower it. A
        /// deduction never exceeds the current balance, so after any of these steps the balance is
        /// zero or positive.
        /// </summary>
        private static double TDSBalance;

        /// <summary>
        /// Applies as much of TDSBalance as one entry can take. The entry's TDSAdjusted becomes the
        /// smaller of its TotalTaxSCAndCess and the balance, the balance drops by that amount, and
        /// TaxAfterTDS becomes the remainder. A null entry, which is what FirstOrDefault returns
        /// when nothing matches, changes nothing, so callers pass lookup results without checking
        /// them. TDSAdjusted is assigned rather than added to, so an entry should reach this method
        /// at most once.
        /// </summary>
        private static void SetoffTDS(Interest234CDetailResponse.IncomeWithTaxDetail Income)
        {
            try
            {
                // Example: a TotalTaxSCAndCess of 3000 against a balance of 2000 takes this
                // branch, giving TDSAdjusted 2000, a balance of 0 and TaxAfterTDS 1000. Against a
                // balance of 8000 the same entry takes the else branch instead.
                if(Income != null && (Income.TotalTaxSCAndCess >= TDSBalance))
                {
                    Income.TDSAdjusted = TDSBalance;
                    // Once the balance is zero, the TDSBalance > 0 guards in the caller skip every
                    // remaining setoff call, except those inside the fallback loop, which never
                    // starts.
                    TDSBalance = 0;
                }
                else if (Income != null)
                {
                    // The entry's tax is smaller than the balance, so the whole tax is covered.
                    // For example, 3000 against 8000 gives TDSAdjusted 3000 and leaves a balance
                    // of 5000 for the next entry in the order.
                    Income.TDSAdjusted = Income.TotalTaxSCAndCess;
                    TDSBalance -= Income.TDSAdjusted;
                }
                if (Income != null)
                {
                    // Runs after either branch, so TaxAfterTDS always matches the adjustment just
                    // made. A fully covered entry ends at zero, and that zero is what keeps it out
                    // of the fallback loop later.
                    Income.TaxAfterTDS = (Income?.TotalTaxSCAndCess ?? 0) - (Income?.TDSAdjusted ?? 0);
                }
            }
            catch (Exception ex)
            {
                // Exceptions raised above are caught and not rethrown. A failure leaves the entry
                // and the balance as far as they got, and the caller goes on with its next setoff
                // step.
                var message = ex.Message;

            }
        }

        /// <summary>
        /// Builds the whole response in three phases. First it taxes each income bucket into
        /// IncomeBreakupWithTaxDetail. Then it sets TDSBalance off against those entries. Finally
        /// it turns the remaining tax into cumulative advance-tax amounts due, compares them with
        /// the paid amounts from incomeDetails, and derives shortfall and interest. AY must start
        /// with a four-digit year. CurrentSlabRate is a percentage such as 30 and decides where
        /// slab-rate incomes fall in the setoff order. Each later phase reads the list the first
        /// phase fills.
        /// </summary>
        public static Interest234CDetailResponse GetInterest234CDetail(string AY, IncomeDetails incomeDetails, double CurrentSlabRate)
        {
            Interest234CDetailResponse response = new Interest234CDetailResponse();
            // Average normal-rate tax as a percentage of normal-rate income. For example, a tax of
            // 112500 on an income of 1000000 gives 11.25. The arithmetic is floating point, so a
            // zero income gives infinity or NaN rather than an exception.
            var NormalTaxRateOnTotalIncome = incomeDetails.TaxOnTotalIncomeChargeableAtNormalRate / incomeDetails.TotalIncomeChargeableAtNormalRate * 100;
            // The same rate as a fraction, so 11.25 becomes 0.1125. It is the default multiplier
            // for every income taxed at the normal rate: regular, STCGOtherAppRate, Dividend and
            // presumptive.
            double IncomeTaxRate = NormalTaxRateOnTotalIncome / 100;
            // Surcharge as a percentage of total tax. For example, a surcharge of 15000 on a tax
            // of 150000 gives 10. Every entry below applies this one percentage to its own tax, so
            // the surcharge is spread in proportion rather than worked out again for each income.
            var SurchargeOnTaxOnTotalIncome = (incomeDetails.SurchargeOnTaxOnTotalIncome / incomeDetails.TaxOnTotalIncome) * 100;
            // Holds each entry as it is built, and is reused later as the row variable in the
            // advance-tax pass. Every Add stores a fresh instance, so assigning the variable again
            // does not alter entries already in the list.
            Interest234CDetailResponse.IncomeWithTaxDetail income;

            // Summary row for the whole normal-rate income. It is kept outside
            // IncomeBreakupWithTaxDetail, so the setoff phase and the advance-tax schedule never
            // read or change it.
            response.IncomeChargeableAtNormalRate = new Interest234CDetailResponse.IncomeWithTaxDetail();
            response.IncomeChargeableAtNormalRate.IncomeName = IncomeNameTypes.IncomeChargeableAtNormalRate;
            response.IncomeChargeableAtNormalRate.Quarter = QuarterType.ALL;
            response.IncomeChargeableAtNormalRate.Income = Math.Round(incomeDetails.TotalIncomeChargeableAtNormalRate);
            // Takes the tax given by the caller rather than multiplying income by a rate, so this
            // row shows the caller's own figure rounded to whole units.
            response.IncomeChargeableAtNormalRate.Tax = Math.Round(incomeDetails.TaxOnTotalIncomeChargeableAtNormalRate);
            // Uses the same surcharge percentage as every breakup entry. For example, a tax of
            // 112500 at 10 percent gives a surcharge of 11250.
            response.IncomeChargeableAtNormalRate.Surcharge = Math.Round(response.IncomeChargeableAtNormalRate.Tax * SurchargeOnTaxOnTotalIncome / 100);
            // Cess is 4 percent of tax plus surcharge. A tax of 40000 with a surcharge of 4000
            // gives 1760, for a total of 45760. Each part is rounded before the total is formed,
            // so the total is a sum of rounded parts.
            response.IncomeChargeableAtNormalRate.HealthEduCess = Math.Round((response.IncomeChargeableAtNormalRate.Tax + response.IncomeChargeableAtNormalRate.Surcharge) * 0.04);
            response.IncomeChargeableAtNormalRate.TotalTaxSCAndCess = Math.Round(response.IncomeChargeableAtNormalRate.Tax + response.IncomeChargeableAtNormalRate.Surcharge + response.IncomeChargeableAtNormalRate.HealthEduCess);
            // Starts equal to the total, because this row never takes part in setoff.
            response.IncomeChargeableAtNormalRate.TaxAfterTDS = response.IncomeChargeableAtNormalRate.TotalTaxSCAndCess;

            // Without a breakup, no per-income entries are built and the switch below never runs.
            if (incomeDetails.IncomeBreakup != null)
            {
                // Filled in the order the breakup items arrive, and quarter by quarter within each
                // item. That order matters later, because FirstOrDefault and the fallback loop
                // both take the first match in the list.
                response.IncomeBreakupWithTaxDetail = new List<Interest234CDetailResponse.IncomeWithTaxDetail>();

                // Multiplier for the current entry's tax. It starts at the average normal rate.
                double Reducingfactor = IncomeTaxRate;
                // Exempt amount that the taxed LTCG112A entries draw down. It is declared outside
                // the loop, so both LTCG112A types and all their quarters share one pool. The pool
                // is used up in list order, and then in quarter order within each item.
                double Exemption = 100000;
                // Reads the first four characters of AY as a year. For example, "2025-26" gives
                // 2025 and raises the exemption to 125000. An AY shorter than four characters, or
                // one not starting with digits, makes Substring or Convert.ToInt32 throw before
                // any entry exists.
                if(Convert.ToInt32(AY.Substring(0, 4)) >= 2025)
                {
                    Exemption = 125000;
                }
                // Each breakup item produces either one entry (RegularIncome, PresumptiveIncome)
                // or up to five, one for each quarter with positive income. Items with any other
                // name produce none.
                foreach (var oIncome in incomeDetails.IncomeBreakup)
                {
                    // Reset for every item, because the capital-gains and flat-rate cases
                    // overwrite it. Without this reset, a Dividend item that followed an
                    // STCG20Percent item would be taxed at 0.2 instead of the average rate.
                    Reducingfactor = IncomeTaxRate;

                    // The case picks the multiplier and the quarter split. The tax, surcharge,
                    // cess and total steps are the same arithmetic in every branch.
                    switch (oIncome.IncomeName)
                    {
                        // Regular income becomes one entry covering the whole year (Quarter ALL),
                        // taxed at the average normal rate. The entry is created even when the
                        // amount is zero or negative.
                        case IncomeNameTypes.RegularIncome:
                            income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                            income.IncomeName = IncomeNameTypes.RegularIncome;
                            income.Quarter = QuarterType.ALL;
                            // Income is rounded before it is taxed, so tax is computed on the
                            // whole-unit amount.
                            income.Income = Math.Round(oIncome.dblRegularIncome);
                            // Example: an income of 500000 at an average rate of 0.1125 gives a
                            // tax of 56250.
                            income.Tax = Math.Round(income.Income * Reducingfactor);
                            income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                            income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                            income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                            // TaxAfterTDS starts at the full total, so an entry that receives no
                            // TDS still shows what is owed.
                            income.TaxAfterTDS = income.TotalTaxSCAndCess;
                            response.IncomeBreakupWithTaxDetail.Add(income);
                            break;

                        // Both names use the average normal rate and are split by the quarter in
                        // which the income arose. Each quarter becomes its own entry.
                        case IncomeNameTypes.STCGOtherAppRate:
                        case IncomeNameTypes.Dividend:
                            // Only positive amounts create entries; zero or negative quarters are
                            // skipped. An amount such as 0.4 still creates an entry, but it rounds
                            // to 0 income and 0 tax, and the setoff lookups ignore it because they
                            // require Income > 0.
                            if (oIncome.IncomeQ1Upto15Jun > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q1Upto15Jun;
                                income.Income = Math.Round(oIncome.IncomeQ1Upto15Jun);
                                // Reducingfactor here is still the average rate set at the top of
                                // the loop.
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            // Same steps for income arising up to 15 Sep. The entry is tagged
                            // Q2Upto15Sep, and that tag both picks its place in the setoff order
                            // and keeps it out of the 15 Jun installment.
                            if (oIncome.IncomeQ2Upto15Sep > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q2Upto15Sep;
                                income.Income = Math.Round(oIncome.IncomeQ2Upto15Sep);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ3Upto15Dec > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q3Upto15Dec;
                                income.Income = Math.Round(oIncome.IncomeQ3Upto15Dec);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4Upto15Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4Upto15Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4Upto15Mar);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            // Income after 15 Mar is kept apart from the 15 Mar quarter. The
                            // advance-tax pass puts its whole tax into From16To31Mar only.
                            if (oIncome.IncomeQ4From16To31Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4From16To31Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4From16To31Mar);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            break;

                        // Flat 15 percent bucket, using the same quarter split as above with a
                        // fixed multiplier. For example, 50000 in the first quarter gives a tax of
                        // 7500 before surcharge and cess.
                        case IncomeNameTypes.STCG15Perent:
                            Reducingfactor = 0.15;
                            if (oIncome.IncomeQ1Upto15Jun > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q1Upto15Jun;
                                income.Income = Math.Round(oIncome.IncomeQ1Upto15Jun);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                // With a surcharge of 10 percent on the 7500 example, the
                                // surcharge is 750, the cess is 330 and the total is 8580.
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ2Upto15Sep > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q2Upto15Sep;
                                income.Income = Math.Round(oIncome.IncomeQ2Upto15Sep);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ3Upto15Dec > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q3Upto15Dec;
                                income.Income = Math.Round(oIncome.IncomeQ3Upto15Dec);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4Upto15Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4Upto15Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4Upto15Mar);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4From16To31Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4From16To31Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4From16To31Mar);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            break;

                        // Both 20 percent buckets share this code path. Each entry keeps its own
                        // name because IncomeName is copied from the item, and the setoff order
                        // relies on that to handle LTCG20Percent before STCG20Percent.
                        case IncomeNameTypes.STCG20Percent:
                        case IncomeNameTypes.LTCG20Percent:
                            // Example: 200000 in one quarter gives a tax of 40000 before surcharge
                            // and cess.
                            Reducingfactor = 0.2;
                            if (oIncome.IncomeQ1Upto15Jun > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q1Upto15Jun;
                                income.Income = Math.Round(oIncome.IncomeQ1Upto15Jun);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ2Upto15Sep > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q2Upto15Sep;
                                income.Income = Math.Round(oIncome.IncomeQ2Upto15Sep);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ3Upto15Dec > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q3Upto15Dec;
                                income.Income = Math.Round(oIncome.IncomeQ3Upto15Dec);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4Upto15Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4Upto15Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4Upto15Mar);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4From16To31Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4From16To31Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4From16To31Mar);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            break;

                        // 10 percent bucket. Normal LTCG is taxed on the full amount, while the
                        // 112A type first uses up the shared Exemption pool.
                        case IncomeNameTypes.LTCGNormal10Percent:
                        case IncomeNameTypes.LTCG112A10Percent:
                            Reducingfactor = 0.1;
                            if (oIncome.IncomeQ1Upto15Jun > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q1Upto15Jun;
                                income.Income = Math.Round(oIncome.IncomeQ1Upto15Jun);
                                // Only the 112A type looks at Exemption, so LTCGNormal10Percent
                                // entries in this same case go straight to the full-amount branch.
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A10Percent)
                                {
                                    // If the quarter's income covers what is left of the
                                    // exemption, only the excess is taxed and the pool is emptied.
                                    // Otherwise the whole income is exempt and the pool shrinks by
                                    // that income.
                                    if (income.Income >= Exemption)
                                    {
                                        // Example with a pool of 100000: an income of 130000 gives
                                        // (130000 - 100000) * 0.1 = 3000.
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        // Once the pool is zero, every later 112A quarter and item
                                        // passes the income >= 0 test and is taxed in full.
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        // Example: a pool of 100000 and an income of 60000 give a
                                        // tax of 0 and leave 40000 for the next quarter.
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    // Normal 10 percent LTCG gets no exemption. For example, 80000
                                    // gives a tax of 8000.
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            // Later quarters use whatever the earlier quarters left in the pool,
                            // so the exemption falls on the earliest income first.
                            if (oIncome.IncomeQ2Upto15Sep > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q2Upto15Sep;
                                income.Income = Math.Round(oIncome.IncomeQ2Upto15Sep);
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A10Percent)
                                {
                                    if (income.Income >= Exemption)
                                    {
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ3Upto15Dec > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q3Upto15Dec;
                                income.Income = Math.Round(oIncome.IncomeQ3Upto15Dec);
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A10Percent)
                                {
                                    if (income.Income >= Exemption)
                                    {
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4Upto15Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4Upto15Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4Upto15Mar);
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A10Percent)
                                {
                                    if (income.Income >= Exemption)
                                    {
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4From16To31Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4From16To31Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4From16To31Mar);
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A10Percent)
                                {
                                    if (income.Income >= Exemption)
                                    {
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            break;

                        // 12.5 percent bucket, with the same exemption rule as the 10 percent case
                        // and drawing on the same Exemption pool. Example with a pool of 125000:
                        // 80000 in the first quarter leaves 45000, and 100000 in the second
                        // quarter gives a tax of round((100000 - 45000) * 0.125) = 6875.
                        case IncomeNameTypes.LTCGNormal12Point5Percent:
                        case IncomeNameTypes.LTCG112A12Point5Percent:
                            // Set again for this case because the loop-level reset only restores
                            // the average rate.
                            Reducingfactor = 0.125;
                            if (oIncome.IncomeQ1Upto15Jun > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q1Upto15Jun;
                                income.Income = Math.Round(oIncome.IncomeQ1Upto15Jun);
                                // Only LTCG112A12Point5Percent is matched here, so
                                // LTCGNormal12Point5Percent entries take the full-amount branch.
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent)
                                {
                                    if (income.Income >= Exemption)
                                    {
                                        // Example: with 45000 left in the pool, an income of
                                        // 100000 gives round(55000 * 0.125) = 6875, and the pool
                                        // becomes 0.
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ2Upto15Sep > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q2Upto15Sep;
                                income.Income = Math.Round(oIncome.IncomeQ2Upto15Sep);
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent)
                                {
                                    if (income.Income >= Exemption)
                                    {
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ3Upto15Dec > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q3Upto15Dec;
                                income.Income = Math.Round(oIncome.IncomeQ3Upto15Dec);
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent)
                                {
                                    if (income.Income >= Exemption)
                                    {
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4Upto15Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4Upto15Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4Upto15Mar);
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent)
                                {
                                    if (income.Income >= Exemption)
                                    {
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4From16To31Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4From16To31Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4From16To31Mar);
                                if (oIncome.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent)
                                {
                                    if (income.Income >= Exemption)
                                    {
                                        income.Tax = Math.Round((income.Income - Exemption) * Reducingfactor);
                                        Exemption = 0;
                                    }
                                    else
                                    {
                                        income.Tax = 0;
                                        Exemption -= income.Income;
                                    }
                                }
                                else
                                {
                                    income.Tax = Math.Round(income.Income * Reducingfactor);
                                }
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            break;

                        // Presumptive income becomes a single entry fixed to Q4Upto15Mar. It is
                        // taxed at the average normal rate restored at the top of the loop.
                        case IncomeNameTypes.PresumptiveIncome:
                            income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                            income.IncomeName = IncomeNameTypes.PresumptiveIncome;
                            income.Quarter = QuarterType.Q4Upto15Mar;
                            income.Income = Math.Round(oIncome.dblPresumptiveIncome);
                            // dblPresumptiveIncome takes precedence. Only when it rounds to zero
                            // is the Q4Upto15Mar amount used, and if that is also zero the entry
                            // is still added with zero tax.
                            if (income.Income == 0)
                            {
                                income.Income = Math.Round(oIncome.IncomeQ4Upto15Mar);
                            }
                            // There is no quarter split, so the whole presumptive tax falls due by
                            // 15 Mar in the schedule below.
                            income.Tax = Math.Round(income.Income * Reducingfactor);
                            income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                            income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                            income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                            income.TaxAfterTDS = income.TotalTaxSCAndCess;
                            response.IncomeBreakupWithTaxDetail.Add(income);
                            break;

                        // All five names share a flat 30 percent multiplier and the usual quarter
                        // split.
                        case IncomeNameTypes.STCG30Percent:
                        case IncomeNameTypes.WinningReceipt:
                        case IncomeNameTypes.Income115BBC:
                        case IncomeNameTypes.IncomeMaxMarginalRate:
                        case IncomeNameTypes.Other30Percent:
                            // Example: 100000 in a quarter gives a tax of 30000. With a 10 percent
                            // surcharge the total is 30000 + 3000 + 1320 = 34320.
                            Reducingfactor = 0.3;
                            if (oIncome.IncomeQ1Upto15Jun > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q1Upto15Jun;
                                income.Income = Math.Round(oIncome.IncomeQ1Upto15Jun);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ2Upto15Sep > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q2Upto15Sep;
                                income.Income = Math.Round(oIncome.IncomeQ2Upto15Sep);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ3Upto15Dec > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q3Upto15Dec;
                                income.Income = Math.Round(oIncome.IncomeQ3Upto15Dec);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4Upto15Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4Upto15Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4Upto15Mar);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;
                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            if (oIncome.IncomeQ4From16To31Mar > 0)
                            {
                                income = new Interest234CDetailResponse.IncomeWithTaxDetail();
                                income.IncomeName = oIncome.IncomeName;
                                income.Quarter = QuarterType.Q4From16To31Mar;
                                income.Income = Math.Round(oIncome.IncomeQ4From16To31Mar);
                                income.Tax = Math.Round(income.Income * Reducingfactor);
                                income.Surcharge = Math.Round(income.Tax * SurchargeOnTaxOnTotalIncome / 100);
                                income.HealthEduCess = Math.Round((income.Tax + income.Surcharge) * 0.04);
                                income.TotalTaxSCAndCess = Math.Round(income.Tax + income.Surcharge + income.HealthEduCess);
                                income.TaxAfterTDS = income.TotalTaxSCAndCess;

                                response.IncomeBreakupWithTaxDetail.Add(income);
                            }

                            break;
                        // Names not listed here add no entry, so they take no part in setoff or in
                        // the schedule.
                        default:
                            break;
                    }
                }
            }

            // Loads the shared balance here, after all entries exist and before any setoff, so
            // each call starts from its own TDS. Rounding keeps the balance in whole units, like
            // the taxes.
            TDSBalance = Math.Round(incomeDetails.TotalTDSDeducted);

            // Regular income takes TDS first, and without any balance check. If the total TDS is
            // zero, this still runs and records TDSAdjusted 0.
            SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.IncomeName == IncomeNameTypes.RegularIncome));

            // From here the balance is spread over first-quarter entries in falling order of rate.
            // CurrentSlabRate places STCGOtherAppRate and Dividend, which are taxed at the average
            // rate, in this ladder. The six slab tests (30 and over, 20 to 30, 15 to 20, 12.5 to
            // 15, 10 to 12.5, below 10) do not overlap and cover every number, so exactly one of
            // them fires in each quarter.
            if(CurrentSlabRate>=30 && TDSBalance>0)
            {
                if (TDSBalance > 0)
                {
                    // FirstOrDefault takes the first entry of that name in this quarter. If the
                    // breakup listed the same name twice, the later duplicate is left for the
                    // fallback loop further down.
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                }
                // The balance is tested again before each call because the call before it may have
                // used the balance up. The same pattern repeats before every later call.
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            // Flat 30 percent entries come next, after the top slab position and before the 20 to
            // 30 slab position.
            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.STCG30Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                // This lookup accepts Quarter ALL as well as Q1Upto15Jun. Whichever matching entry
                // comes first in the list is used.
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => (x.Quarter == QuarterType.Q1Upto15Jun || x.Quarter == QuarterType.ALL) && x.IncomeName == IncomeNameTypes.IncomeMaxMarginalRate && x.Income > 0));
            }
            
            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => (x.Quarter == QuarterType.Q1Upto15Jun || x.Quarter == QuarterType.ALL) && x.IncomeName == IncomeNameTypes.WinningReceipt && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => (x.Quarter == QuarterType.Q1Upto15Jun || x.Quarter == QuarterType.ALL) && x.IncomeName == IncomeNameTypes.Income115BBC && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => (x.Quarter == QuarterType.Q1Upto15Jun || x.Quarter == QuarterType.ALL) && x.IncomeName == IncomeNameTypes.Other30Percent && x.Income > 0));
            }

            // Slab rates from 20 up to but not including 30 put the average-rate incomes after the
            // 30 percent bucket and before the 20 percent buckets.
            if (CurrentSlabRate >= 20 && CurrentSlabRate < 30 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            // LTCG20Percent is set off before STCG20Percent when both have first-quarter entries.
            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.LTCG20Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun
                        && x.IncomeName == IncomeNameTypes.STCG20Percent && x.Income > 0));
            }

            // Slab 15 to 20: the average-rate incomes go between the 20 and 15 percent buckets.
            if (CurrentSlabRate >= 15 && CurrentSlabRate < 20 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            // The flat 15 percent bucket for the first quarter sits between the 15 to 20 slab
            // position and the 12.5 to 15 slab position.
            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.STCG15Perent && x.Income > 0));
            }

            // Slab 12.5 to 15 places the average-rate incomes just above the 12.5 percent buckets.
            if (CurrentSlabRate >= 12.5 && CurrentSlabRate < 15 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            // Normal 12.5 percent LTCG is set off before the 112A variant, whose tax is already
            // net of the exemption.
            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.LTCGNormal12Point5Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent && x.Income > 0));
            }

            // Slab 10 to 12.5 places the average-rate incomes between the 12.5 and 10 percent
            // buckets.
            if (CurrentSlabRate >= 10 && CurrentSlabRate < 12.5 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            // 10 percent buckets, normal before 112A.
            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.LTCGNormal10Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.LTCG112A10Percent && x.Income > 0));
            }

            // Below 10, the average-rate incomes come last in this quarter's ladder.
            if (CurrentSlabRate < 10 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => (x.Quarter == QuarterType.Q1Upto15Jun) && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q1Upto15Jun && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            //Upto 15 Sep
            if (CurrentSlabRate >= 30 && TDSBalance > 0)
            {
                // The second quarter repeats the first quarter's ladder with Q2Upto15Sep entries.
                // It runs only after every first-quarter entry has been tried, so earlier-quarter
                // income always receives TDS before later-quarter income.
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.STCG30Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                // Unlike the first-quarter lookups for the same names, these match only the
                // quarter itself and not Quarter ALL.
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.IncomeMaxMarginalRate && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.WinningReceipt && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.Income115BBC && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.Other30Percent && x.Income > 0));
            }

            // As in the first quarter, only the slab block matching CurrentSlabRate runs, so each
            // STCGOtherAppRate or Dividend entry of this quarter is tried once.
            if (CurrentSlabRate >= 20 && CurrentSlabRate < 30 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.LTCG20Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.STCG20Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 15 && CurrentSlabRate < 20 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.STCG15Perent && x.Income > 0));
            }

            if (CurrentSlabRate >= 12.5 && CurrentSlabRate < 15 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.LTCGNormal12Point5Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 10 && CurrentSlabRate < 12.5 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.LTCGNormal10Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.LTCG112A10Percent && x.Income > 0));
            }

            if (CurrentSlabRate < 10 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q2Upto15Sep && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            //Upto 15 Dec
            if (CurrentSlabRate >= 30 && TDSBalance > 0)
            {
                // Third quarter: the same ladder with Q3Upto15Dec entries, reached only when the
                // first two quarters left some balance.
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.STCG30Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.IncomeMaxMarginalRate && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.WinningReceipt && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.Income115BBC && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.Other30Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 20 && CurrentSlabRate < 30 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.LTCG20Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.STCG20Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 15 && CurrentSlabRate < 20 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.STCG15Perent && x.Income > 0));
            }

            if (CurrentSlabRate >= 12.5 && CurrentSlabRate < 15 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.LTCGNormal12Point5Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 10 && CurrentSlabRate < 12.5 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.LTCGNormal10Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.LTCG112A10Percent && x.Income > 0));
            }

            if (CurrentSlabRate < 10 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q3Upto15Dec && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }



            //Upto 15 Mar
            if (CurrentSlabRate >= 30 && TDSBalance > 0)
            {
                // The fourth quarter up to 15 Mar adds PresumptiveIncome to the slab-rate group,
                // after STCGOtherAppRate and Dividend. Presumptive entries always carry this
                // quarter and are taxed at the average rate.
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
                if (TDSBalance > 0)
                {
                    // Every slab block in this quarter carries the same three-step group, so
                    // presumptive income is set off exactly once, at the position CurrentSlabRate
                    // selects.
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.PresumptiveIncome && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.STCG30Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.IncomeMaxMarginalRate && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.WinningReceipt && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.Income115BBC && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.Other30Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 20 && CurrentSlabRate < 30 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.PresumptiveIncome && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.LTCG20Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.STCG20Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 15 && CurrentSlabRate < 20 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.PresumptiveIncome && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.STCG15Perent && x.Income > 0));
            }

            if (CurrentSlabRate >= 12.5 && CurrentSlabRate < 15 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.PresumptiveIncome && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.LTCGNormal12Point5Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 10 && CurrentSlabRate < 12.5 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.PresumptiveIncome && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.LTCGNormal10Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.LTCG112A10Percent && x.Income > 0));
            }

            if (CurrentSlabRate < 10 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4Upto15Mar && x.IncomeName == IncomeNameTypes.PresumptiveIncome && x.Income > 0));
                }
            }

            //4th Quarter from 16-Mar to 31-Mar
            if (CurrentSlabRate >= 30 && TDSBalance > 0)
            {
                // Income after 15 Mar is reached last. There is no presumptive step here because
                // presumptive entries never carry this quarter.
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.STCG30Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.IncomeMaxMarginalRate && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.WinningReceipt && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.Income115BBC && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.Other30Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 20 && CurrentSlabRate < 30 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.LTCG20Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.STCG20Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 15 && CurrentSlabRate < 20 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.STCG15Perent && x.Income > 0));
            }

            if (CurrentSlabRate >= 12.5 && CurrentSlabRate < 15 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.LTCGNormal12Point5Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.LTCG112A12Point5Percent && x.Income > 0));
            }

            if (CurrentSlabRate >= 10 && CurrentSlabRate < 12.5 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.LTCGNormal10Percent && x.Income > 0));
            }

            if (TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.LTCG112A10Percent && x.Income > 0));
            }

            if (CurrentSlabRate < 10 && TDSBalance > 0)
            {
                SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.STCGOtherAppRate && x.Income > 0));
                if (TDSBalance > 0)
                {
                    SetoffTDS(response.IncomeBreakupWithTaxDetail.FirstOrDefault(x => x.Quarter == QuarterType.Q4From16To31Mar && x.IncomeName == IncomeNameTypes.Dividend && x.Income > 0));
                }
            }

            // Any balance left after the ladder goes to the remaining entries that still owe tax,
            // such as duplicates that FirstOrDefault passed over.
            if (TDSBalance > 0)
            {
                // Sorted by the numeric value of QuarterType. OrderBy is stable, so entries of the
                // same quarter keep their list order. ToList fixes the set before the loop changes
                // TaxAfterTDS values.
                List<Interest234CDetailResponse.IncomeWithTaxDetail> incomesToProcess = response.IncomeBreakupWithTaxDetail
                 .Where(x => x.TaxAfterTDS > 0)
                 .OrderBy(x => x.Quarter)
                 .ToList();

                // An empty list leaves the balance unchanged, and the leftover TDS is then not
                // reflected in any entry.
                if (incomesToProcess != null)
                {
                    // Iterate through each income and adjust TDS balance
                    foreach (var oIncome in incomesToProcess)
                    {
                        // If the total tax of this income is greater than or equal to the remaining TDS balance
                        if (oIncome != null && oIncome.TotalTaxSCAndCess >= TDSBalance)
                        {
                            // Adjust the entire remaining TDS balance to this income
                            oIncome.TDSAdjusted = TDSBalance;
                            // After this, later entries in the list still pass the >= test against
                            // a zero balance, so they get TDSAdjusted 0 and keep their full tax.
                            TDSBalance = 0; // Fully adjusted TDS balance
                        }
                        else if (oIncome != null)
                        {
                            // Adjust the entire income tax against part of the TDS balance
                            oIncome.TDSAdjusted = oIncome.TotalTaxSCAndCess;
                            // Example: a balance of 9000 and an entry tax of 4000 give TDSAdjusted
                            // 4000 and leave 5000 for the next entry.
                            TDSBalance -= oIncome.TDSAdjusted;
                        }

                        // Calculate remaining income tax after TDS adjustment
                        if (oIncome != null)
                        {
                            // Same arithmetic as SetoffTDS. Each entry here still had unpaid tax,
                            // so assigning TDSAdjusted replaces no earlier adjustment.
                            oIncome.TaxAfterTDS = (oIncome?.TotalTaxSCAndCess ?? 0) - (oIncome?.TDSAdjusted ?? 0);
                        }
                    }
                }
            }

            //Calculation of Advance Tax
            response.IncomeWiseAdvTaxBreakup = new List<AdvTaxDetail>();

            // Second pass over every entry, not just those that received TDS. Entries with nothing
            // left to pay add no row to IncomeWiseAdvTaxBreakup.
            foreach (var incomeRow in response.IncomeBreakupWithTaxDetail)
            {
                income = incomeRow;
                // Recomputed from TotalTaxSCAndCess and TDSAdjusted for every entry, so the
                // schedule uses the final setoff result whatever TaxAfterTDS held before. For
                // example, a total of 45760 with 20000 adjusted gives 25760.
                income.TaxAfterTDS = Math.Round(income.TotalTaxSCAndCess - income.TDSAdjusted);
                if (income.TaxAfterTDS > 0)
                {
                    AdvTaxDetail advTaxDetail = new AdvTaxDetail();
                    advTaxDetail.IncomeName = income.IncomeName;
                    // Amounts are cumulative totals due by each date. An entry owes nothing at
                    // dates before its own quarter.
                    switch (income.Quarter)
                    {
                        case QuarterType.Q1Upto15Jun:
                        case QuarterType.ALL:
                            // Example: 10000 after TDS gives 1500, 4500, 7500 and 10000 at the
                            // four dates.
                            advTaxDetail.Upto15Jun = Math.Round(income.TaxAfterTDS * 0.15);
                            advTaxDetail.Upto15Sep = Math.Round(income.TaxAfterTDS * 0.45);
                            advTaxDetail.Upto15Dec = Math.Round(income.TaxAfterTDS * 0.75);
                            advTaxDetail.Upto15Mar = Math.Round(income.TaxAfterTDS);
                            advTaxDetail.From16To31Mar = 0;
                            break;
                        // An entry tagged Q2Upto15Sep skips the June installment but still owes 45
                        // percent of its tax by 15 Sep.
                        case QuarterType.Q2Upto15Sep:
                            advTaxDetail.Upto15Jun = 0;
                            advTaxDetail.Upto15Sep = Math.Round(income.TaxAfterTDS * 0.45);
                            advTaxDetail.Upto15Dec = Math.Round(income.TaxAfterTDS * 0.75);
                            advTaxDetail.Upto15Mar = Math.Round(income.TaxAfterTDS);
                            advTaxDetail.From16To31Mar = 0;
                            break;
                        // A third-quarter entry owes 75 percent of its tax by 15 Dec: 10000 gives
                        // 7500, then 10000 by 15 Mar.
                        case QuarterType.Q3Upto15Dec:
                            advTaxDetail.Upto15Jun = 0;
                            advTaxDetail.Upto15Sep = 0;
                            advTaxDetail.Upto15Dec = Math.Round(income.TaxAfterTDS * 0.75);
                            advTaxDetail.Upto15Mar = Math.Round(income.TaxAfterTDS);
                            advTaxDetail.From16To31Mar = 0;
                            break;
                        // Presumptive and other fourth-quarter entries owe their whole tax by 15
                        // Mar and nothing earlier.
                        case QuarterType.Q4Upto15Mar:
                            advTaxDetail.Upto15Jun = 0;
                            advTaxDetail.Upto15Sep = 0;
                            advTaxDetail.Upto15Dec = 0;
                            advTaxDetail.Upto15Mar = Math.Round(income.TaxAfterTDS);
                            advTaxDetail.From16To31Mar = 0;
                            break;
                        // Tax on income after 15 Mar appears only in From16To31Mar, and Upto15Mar
                        // stays 0. The two March columns therefore hold separate amounts rather
                        // than a running total.
                        case QuarterType.Q4From16To31Mar:
                            advTaxDetail.Upto15Jun = 0;
                            advTaxDetail.Upto15Sep = 0;
                            advTaxDetail.Upto15Dec = 0;
                            advTaxDetail.Upto15Mar = 0;
                            advTaxDetail.From16To31Mar = Math.Round(income.TaxAfterTDS);
                            break;
                        // Any other quarter value is treated like a full-year entry.
                        default:
                            advTaxDetail.Upto15Jun = Math.Round(income.TaxAfterTDS * 0.15);
                            advTaxDetail.Upto15Sep = Math.Round(income.TaxAfterTDS * 0.45);
                            advTaxDetail.Upto15Dec = Math.Round(income.TaxAfterTDS * 0.75);
                            advTaxDetail.Upto15Mar = Math.Round(income.TaxAfterTDS);
                            advTaxDetail.From16To31Mar = 0;
                            break;
                    }

                    // Each entry that still owes tax adds one row, named after its income, so one
                    // income name can appear in several rows, one per quarter.
                    response.IncomeWiseAdvTaxBreakup.Add(advTaxDetail);
                }
            }

            // Column-by-column sums of the per-income rows. The sum is rounded again even though
            // each row is already rounded.
            response.TotalAdvTaxLiability = new AdvTaxDetail();
            response.TotalAdvTaxLiability.IncomeName= IncomeNameTypes.NA;
            response.TotalAdvTaxLiability.Quarter=QuarterType.ALL;
            // Example: rows of 1500 and 0 at 15 Jun give a total of 1500 for that date.
            response.TotalAdvTaxLiability.Upto15Jun = Math.Round(response.IncomeWiseAdvTaxBreakup.Sum(x => x.Upto15Jun));
            response.TotalAdvTaxLiability.Upto15Sep = Math.Round(response.IncomeWiseAdvTaxBreakup.Sum(x => x.Upto15Sep));
            response.TotalAdvTaxLiability.Upto15Dec = Math.Round(response.IncomeWiseAdvTaxBreakup.Sum(x => x.Upto15Dec));
            response.TotalAdvTaxLiability.Upto15Mar = Math.Round(response.IncomeWiseAdvTaxBreakup.Sum(x => x.Upto15Mar));
            response.TotalAdvTaxLiability.From16To31Mar = Math.Round(response.IncomeWiseAdvTaxBreakup.Sum(x => x.From16To31Mar));

            // Paid amounts come from incomeDetails as separate payments for each period, which the
            // later steps add up. A missing AdvTaxPaidDetails, or a missing field in it, reads as
            // 0 through ?. and ??.
            response.AdvTaxPaidDetails = new AdvTaxDetail();
            response.AdvTaxPaidDetails.IncomeName = IncomeNameTypes.NA;
            response.AdvTaxPaidDetails.Quarter = QuarterType.ALL;
            response.AdvTaxPaidDetails.Upto15Jun = Math.Round(incomeDetails?.AdvTaxPaidDetails?.Upto15Jun ?? 0);
            response.AdvTaxPaidDetails.Upto15Sep = Math.Round(incomeDetails?.AdvTaxPaidDetails?.Upto15Sep ?? 0);
            response.AdvTaxPaidDetails.Upto15Dec = Math.Round(incomeDetails?.AdvTaxPaidDetails?.Upto15Dec ?? 0);
            response.AdvTaxPaidDetails.Upto15Mar = Math.Round(incomeDetails?.AdvTaxPaidDetails?.Upto15Mar ?? 0);
            response.AdvTaxPaidDetails.From16To31Mar = Math.Round(incomeDetails?.AdvTaxPaidDetails?.From16To31Mar ?? 0);

            // Percentage of tax paid by each date, rounded to two decimals. Dividing a cumulative
            // liability by its fraction rebuilds the full tax base that the date refers to.
            response.AdvTaxPaidPercentage = new AdvTaxDetail();
            response.AdvTaxPaidPercentage.IncomeName = IncomeNameTypes.NA;
            response.AdvTaxPaidPercentage.Quarter = QuarterType.ALL;
            // Example: a liability of 1500 by 15 Jun gives a base of 10000, so 1000 paid gives 10.
            // A zero liability makes the division give NaN or infinity, and since neither is below
            // 12, the June shortfall then becomes 0.
            response.AdvTaxPaidPercentage.Upto15Jun = Math.Round((response.AdvTaxPaidDetails.Upto15Jun / (Math.Round(response.TotalAdvTaxLiability.Upto15Jun / 0.15))) * 100, 2);
            // Payments up to 15 Sep are added together and compared against the base rebuilt from
            // the 45 percent column. A liability of 4500 gives 10000, so 3000 paid by then is 30
            // percent.
            response.AdvTaxPaidPercentage.Upto15Sep = Math.Round((response.AdvTaxPaidDetails.Upto15Jun + response.AdvTaxPaidDetails.Upto15Sep) / (Math.Round(response.TotalAdvTaxLiability.Upto15Sep / 0.45)) * 100, 2);
            // Three payments against the base rebuilt from the 75 percent column: a liability of
            // 7500 gives 10000.
            response.AdvTaxPaidPercentage.Upto15Dec = Math.Round((response.AdvTaxPaidDetails.Upto15Jun + response.AdvTaxPaidDetails.Upto15Sep + response.AdvTaxPaidDetails.Upto15Dec) / (Math.Round(response.TotalAdvTaxLiability.Upto15Dec / 0.75)) * 100, 2);
            // The March column already holds the full tax, so no base needs rebuilding.
            // From16To31Mar gets no percentage.
            response.AdvTaxPaidPercentage.Upto15Mar = Math.Round((response.AdvTaxPaidDetails.Upto15Jun + response.AdvTaxPaidDetails.Upto15Sep + response.AdvTaxPaidDetails.Upto15Dec + response.AdvTaxPaidDetails.Upto15Mar) / response.TotalAdvTaxLiability.Upto15Mar * 100, 2);

            response.AdvTaxShortfall = new AdvTaxDetail();
            response.AdvTaxShortfall.IncomeName = IncomeNameTypes.NA;
            response.AdvTaxShortfall.Quarter = QuarterType.ALL;
            // Below 12 percent paid, the June shortfall is the full gap to the 15 percent
            // installment: a liability of 1500 with 1000 paid (10 percent) gives 500. At 12
            // percent or more, for example 1300 paid, the shortfall is 0 even though 200 is
            // unpaid.
            if (response.AdvTaxPaidPercentage.Upto15Jun < 12)
            {
                response.AdvTaxShortfall.Upto15Jun = Math.Round(response.TotalAdvTaxLiability.Upto15Jun - response.AdvTaxPaidDetails.Upto15Jun);
                if (response.AdvTaxShortfall.Upto15Jun < 0)
                {
                    response.AdvTaxShortfall.Upto15Jun = 0;
                }
            }
            else
            {
                response.AdvTaxShortfall.Upto15Jun = 0;
            }

            // Same rule for 15 Sep with a 36 percent threshold, measured against payments added up
            // to that date.
            if (response.AdvTaxPaidPercentage.Upto15Sep < 36)
            {
                response.AdvTaxShortfall.Upto15Sep = Math.Round(response.TotalAdvTaxLiability.Upto15Sep - (response.AdvTaxPaidDetails.Upto15Jun + response.AdvTaxPaidDetails.Upto15Sep));
            }
            else
            {
                response.AdvTaxShortfall.Upto15Sep = 0;
            }
            // The clamp applies after both branches, so the Sep shortfall is never negative.
            if (response.AdvTaxShortfall.Upto15Sep < 0)
            {
                response.AdvTaxShortfall.Upto15Sep = 0;
            }

            // There is no threshold for 15 Dec and 15 Mar. Any gap between cumulative liability
            // and cumulative payments counts, clamped at zero.
            response.AdvTaxShortfall.Upto15Dec = Math.Round(response.TotalAdvTaxLiability.Upto15Dec - (response.AdvTaxPaidDetails.Upto15Jun + response.AdvTaxPaidDetails.Upto15Sep + response.AdvTaxPaidDetails.Upto15Dec));
            if (response.AdvTaxShortfall.Upto15Dec < 0)
            {
                response.AdvTaxShortfall.Upto15Dec = 0;
            }

            response.AdvTaxShortfall.Upto15Mar = Math.Round(response.TotalAdvTaxLiability.Upto15Mar - (response.AdvTaxPaidDetails.Upto15Jun + response.AdvTaxPaidDetails.Upto15Sep + response.AdvTaxPaidDetails.Upto15Dec + response.AdvTaxPaidDetails.Upto15Mar));
            if (response.AdvTaxShortfall.Upto15Mar < 0)
            {
                response.AdvTaxShortfall.Upto15Mar = 0;
            }

            // The late-March shortfall is computed only when such income exists. It compares the
            // whole liability, both March columns together, against every payment including
            // From16To31Mar.
            if (response.TotalAdvTaxLiability.From16To31Mar > 0)
            {
                // Example: Upto15Mar 10000, From16To31Mar 2000 and payments adding up to 11000
                // give 1000.
                response.AdvTaxShortfall.From16To31Mar = Math.Round(response.TotalAdvTaxLiability.Upto15Mar + response.TotalAdvTaxLiability.From16To31Mar - (response.AdvTaxPaidDetails.Upto15Jun + response.AdvTaxPaidDetails.Upto15Sep + response.AdvTaxPaidDetails.Upto15Dec + response.AdvTaxPaidDetails.Upto15Mar + response.AdvTaxPaidDetails.From16To31Mar));
            }
            else
            {
                response.AdvTaxShortfall.From16To31Mar = 0;
            }

            if (response.AdvTaxShortfall.From16To31Mar < 0)
            {
                response.AdvTaxShortfall.From16To31Mar = 0;
            }

            // Each shortfall is rounded down to whole hundreds before interest is applied.
            response.RoundedAdvTaxShortfallForInterest = new AdvTaxDetail();
            response.RoundedAdvTaxShortfallForInterest.IncomeName = IncomeNameTypes.NA;
            response.RoundedAdvTaxShortfallForInterest.Quarter = QuarterType.ALL;
            if (response.AdvTaxShortfall.Upto15Jun > 0)
            {
                // Example: 1549 becomes floor(15.49) * 100 = 1500, and any amount under 100
                // becomes 0.
                response.RoundedAdvTaxShortfallForInterest.Upto15Jun = Math.Floor(response.AdvTaxShortfall.Upto15Jun / 100) * 100;
            }
            else
            {
                response.RoundedAdvTaxShortfallForInterest.Upto15Jun = 0;
            }

            if (response.AdvTaxShortfall.Upto15Sep > 0)
            {
                response.RoundedAdvTaxShortfallForInterest.Upto15Sep = Math.Floor(response.AdvTaxShortfall.Upto15Sep / 100) * 100;
            }
            else
            {
                response.RoundedAdvTaxShortfallForInterest.Upto15Sep = 0;
            }

            if (response.AdvTaxShortfall.Upto15Dec > 0)
            {
                response.RoundedAdvTaxShortfallForInterest.Upto15Dec = Math.Floor(response.AdvTaxShortfall.Upto15Dec / 100) * 100;
            }
            else
            {
                response.RoundedAdvTaxShortfallForInterest.Upto15Dec = 0;
            }

            if (response.AdvTaxShortfall.Upto15Mar > 0)
            {
                response.RoundedAdvTaxShortfallForInterest.Upto15Mar = Math.Floor(response.AdvTaxShortfall.Upto15Mar / 100) * 100;
            }
            else
            {
                response.RoundedAdvTaxShortfallForInterest.Upto15Mar = 0;
            }

            if (response.AdvTaxShortfall.From16To31Mar > 0)
            {
                response.RoundedAdvTaxShortfallForInterest.From16To31Mar = Math.Floor(response.AdvTaxShortfall.From16To31Mar / 100) * 100;
            }
            else
            {
                response.RoundedAdvTaxShortfallForInterest.From16To31Mar = 0;
            }

            // Interest is 1 percent of each rounded shortfall times a fixed multiplier: 3 for the
            // first three dates and 1 for the two March columns.
            response.Interest234C = new AdvTaxDetail();
            response.Interest234C.IncomeName = IncomeNameTypes.NA;
            response.Interest234C.Quarter = QuarterType.ALL;
            // Example: a rounded shortfall of 1500 gives 1500 * 0.01 * 3 = 45.
            response.Interest234C.Upto15Jun = Math.Round(response.RoundedAdvTaxShortfallForInterest.Upto15Jun * 0.01 * 3);
            response.Interest234C.Upto15Sep = Math.Round(response.RoundedAdvTaxShortfallForInterest.Upto15Sep * 0.01 * 3);
            response.Interest234C.Upto15Dec = Math.Round(response.RoundedAdvTaxShortfallForInterest.Upto15Dec * 0.01 * 3);
            // The multiplier is 1 here, so a rounded shortfall of 1000 gives 10.
            response.Interest234C.Upto15Mar = Math.Round(response.RoundedAdvTaxShortfallForInterest.Upto15Mar * 0.01 * 1);
            response.Interest234C.From16To31Mar = Math.Round(response.RoundedAdvTaxShortfallForInterest.From16To31Mar * 0.01 * 1);

            // Sum of the five components, each already rounded, so no further rounding is applied.
            response.TotalInterest234C = response.Interest234C.Upto15Jun + response.Interest234C.Upto15Sep + response.Interest234C.Upto15Dec + response.Interest234C.Upto15Mar + response.Interest234C.From16To31Mar;

            // TDSBalance keeps any unused amount after return, until the next call loads it again.
            return response;
        }
    }
}
