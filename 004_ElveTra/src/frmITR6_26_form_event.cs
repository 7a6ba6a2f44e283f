/*
 * Fills the ITR-6 form's controls from an already deserialized return object. One method loads the
 * Part B-TI income and set-off figures, and the other loads the Part B-TTI tax computation, taxes
 * paid, refund, bank accounts and foreign-asset choice. Each scalar field passes through
 * Conversion.Val and back to a string, so every box shows a plain number. Bank accounts are
 * written row by row into two grid sheets, which grow when they run short of rows. The methods
 * share only the form's controls and read the passed object without assigning to it.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Copies Part B-TI into the income boxes. Every nested object on the paths read here
        /// (ProfBusGain, CapGain.ShortTerm, CapGain.LongTerm, IncFromOS, DeductionsUndSchVIADtl)
        /// must be non-null, because each is dereferenced without a check.
        /// </summary>
        private void ImportPartB_TI(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {

            // Conversion.Val reads only the leading number and takes a period as the decimal
            // point. A string value of "1500.50" becomes 1500.5 and displays as "1500.5", while
            // text with no leading digits displays as 0.
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncomeFromHP));
            txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
            txtRawdiambusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.IncmForeignCompRule10TIA));
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecBus));
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
            txt115BBG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
            // The business total is taken from TotProfBusGain as supplied, not summed from the
            // five boxes above, so the box shows whatever the source holds.
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.TotProfBusGain));

            //capital gain
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm20Per));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
            // TotalShortTerm is copied from the source, not added up from the four short-term rate
            // boxes.
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.TotalShortTerm));

            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm12_5Per));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
            // TotalLongTerm is likewise copied rather than computed from the two long-term boxes.
            txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.TotalLongTerm));

            // ShortTermLongTermTotal comes from the source. TotalCapGains, two lines below, is a
            // separate field that also covers the section 115BBH gains.
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTermLongTermTotal));

            txtVDACG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.CapGains30Per115BBH));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.TotalCapGains));

            txtOtherIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse));
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.IncChargblSplRate));
            txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.FromOwnRaceHorse));
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.TotIncFromOS));
            // TotalTI is the head-wise total as supplied, read before the loss set-off figures
            // that follow.
            txtTotal.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalTI));


            txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CurrentYearLoss));
            txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BalanceAfterSetoffLosses));
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BroughtFwdLossesSetoff));
            // Gross total income is copied from the source, not derived from the balance and
            // brought-forward set-off boxes above.
            txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.GrossTotalIncome));
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeTaxSplRate111A112));
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUnder10Aor10AA));
            txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartBchapterVIA));
            txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartCchapterVIA));
            // The Chapter VI-A total is read from the source rather than summed from the Part B
            // and Part C amounts.
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.TotDeductUndSchVIA));
            txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalIncome));
            txtSchSITotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeableTaxSplRates));
            txtAgriIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate));
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.LossesOfCurrentYearCarriedFwd));
            txtDeemedncome115JB.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeemedTotIncSec115JB));
        }


        /// <summary>
        /// Copies Part B-TTI into the tax boxes first and then fills the bank grids and the
        /// foreign-asset choice. Refund.BankAccountDtls and the other nested objects on the paths
        /// read must be non-null. The two bank-detail lists are checked before use and may be null.
        /// </summary>
        private void ImportPartB_TTI(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {

            //tax on deemed income
            txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JB));
            txtDeemedSurcharge.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.Surcharge));
            txtdeemedEducation.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess));
            // TotalTax for deemed income is copied as given, not computed from the tax, surcharge
            // and cess above.
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax));
            //tax on tI without deemed
            txtNormalRateTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates));
            txtSplRateTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates));
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc));

            txtSur25.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Surcharge25ofSI));

            txtSurcharge.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.SurchargeOnTaxPayable));
            txtEduCess.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.EducationCess));
            // Gross tax liability on total income is copied from the source like the other totals
            // in this block.
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.GrossTaxLiability));
            //tax on ti
            txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable));
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.CredUs115JAATaxPaid));
            txtRelief90.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90));
            txtRelief91.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91));

            // The relief total is taken from TotTaxRelief, not the sum of the section 90 and 91
            // boxes.
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief));
            txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability));

            txtInt234A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A));
            txtInt234B.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B));
            txtInt234C.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C));
            txtInt234F.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F));

            txtInt234I.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.FeeFurnish234I));

            // TotalIntrstPay is the source's total of the interest and fee fields, displayed as
            // given.
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay));

            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability));

            //tax paid
            txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TDS));
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TCS));
            txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax));
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid));
            // BalTaxPayable is copied from the source rather than worked out as liability minus
            // TotalTaxesPaid.
            txtTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.BalTaxPayable));


            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetTaxPayable115TD));
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxPayable115TD));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetRefundAdjust));
            //refund


            txtRefund.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.Refund.RefundDue));
            // The comparison is case-sensitive (TextCompare is false). Only an exact "N" shows No,
            // and any other value, such as "n" or "Y", shows Yes.
            cboBankFlag.Text = Operators.CompareString(ITR6.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "N", false) == 0 ? "No" : "Yes";

            // A single row counter serves both grids. It is reset before the foreign-bank loop.
            short i = 0;
            // When the list is null the loop is skipped, and the grid keeps whatever rows it
            // already holds.
            if (!Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
            {
                foreach (var addBank in ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    // The sheet grows only when the row about to be filled is at or past its last
                    // row. Starting from RowCount 1, row 0 raises it to 2 and row 1 raises it to
                    // 3, leaving one spare row at the end. With RowCount 5 and two accounts, the
                    // sheet does not grow.
                    if (Conversions.ToInteger(i) >= sprSchBA_Sheet1.RowCount - 1)
                        sprSchBA_Sheet1.RowCount += 1;
                    sprSchBA_Sheet1.Cells[i, 0].Text = addBank.IFSCCode;
                    sprSchBA_Sheet1.Cells[i, 1].Text = addBank.BankName;
                    sprSchBA_Sheet1.Cells[i, 2].Text = addBank.BankAccountNo;
                    // UseForRefund and AccountType are assigned through Value, not Text, so the
                    // fields go to the cells without conversion to text.
                    sprSchBA_Sheet1.Cells[i, 3].Value = addBank.UseForRefund;
                    sprSchBA_Sheet1.Cells[i, 4].Value = addBank.AccountType;
                    // The counter is a short, so each step goes through int and is converted back
                    // with Conversions.ToShort.
                    i = Conversions.ToShort(i + 1);
                }
            }

            // foreign bank
            if (!Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
            {
                // Restarting at 0 makes foreign accounts fill sprBankForeign_Sheet1 from its first
                // row, whatever count the domestic loop left.
                i = 0;
                foreach (var fBank in ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                {
                    // This uses the same growth rule as the domestic grid: a row is added only
                    // when the current index reaches RowCount - 1.
                    if (Conversions.ToInteger(i) >= sprBankForeign_Sheet1.RowCount - 1)
                        sprBankForeign_Sheet1.RowCount += 1;
                    sprBankForeign_Sheet1.Cells[i, 0].Text = fBank.SWIFTCode;
                    sprBankForeign_Sheet1.Cells[i, 1].Text = fBank.BankName;
                    // The country cell joins the name returned by GetCountryName, a hyphen and the
                    // trimmed code. A code with trailing spaces therefore appears without them
                    // after the hyphen.
                    sprBankForeign_Sheet1.Cells[i, 2].Text = TPITRMod1.GetCountryName(fBank.CountryCode) + "-" + Strings.Trim(fBank.CountryCode);
                    sprBankForeign_Sheet1.Cells[i, 3].Text = fBank.IBAN;
                    i = Conversions.ToShort(i + 1);
                }
            }
            // The match is exact and case-sensitive. Only "YES" selects Yes, so "Yes" or "Y" falls
            // through to No.
            if (Operators.CompareString(ITR6.PartB_TTI.AssetOutsideIndiaFlg, "YES", false) == 0)
            {
                cboYNOutsideIndia.Text = "Yes";
            }
            else
            {
                cboYNOutsideIndia.Text = "No";
            }
        }
    }
}
