/*
 * Copies the Part B total-income and tax-computation figures from an imported ITR6 object into
 * this form's controls. ImportPartB_TI fills the income, loss and deduction boxes. ImportPartB_TTI
 * fills the tax, interest, taxes-paid and refund boxes, the two bank grids and the outside-India
 * choice. Both methods only read the object passed by reference and write to separate controls, so
 * they can run in either order. Every amount passes through Val and back to text, so the boxes get
 * plain numeric strings rather than the raw field values.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Fills the income-computation boxes one field at a time. Nested sections such as
        /// ProfBusGain, CapGain, IncFromOS and DeductionsUndSchVIADtl are read without a null
        /// check, so each must be present on ITR6. If one is missing, an exception stops the method
        /// and every box after that point keeps its old text.
        /// </summary>
        private void ImportPartB_TI(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Val reads a number from the field and returns a double, and text with no leading
            // number becomes 0, so a blank or non-numeric entry shows as "0" rather than empty.
            // ToString writes the double back as text, so for a text field holding "1500.00" the
            // box shows "1500".
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncomeFromHP));

            //P&G
            txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
            txtRawdiambusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.IncmForeignCompRule10TIA));
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecBus));
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
            txt115BBG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
            // Totals are copied as stored, not added up from the boxes above, so the form shows
            // whatever sums the file holds even when they differ from their parts.
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.TotProfBusGain));

            //Capital Gain
            //STCG
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm15Per));
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm20Per));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
            // The short-term total comes from the file like the other totals, not from the five
            // short-term boxes above.
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.TotalShortTerm));

            //LTCG
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm10Per));
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm12_5Per));
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm20Per));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
            txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.TotalLongTerm));

            // The combined short- and long-term figure and the overall capital-gains total are
            // read separately, so each box shows its own stored value.
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTermLongTermTotal));
            txtVDACG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.CapGains30Per115BBH));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.TotalCapGains));

            //Other Sources
            txtOtherIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse));
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.IncChargblSplRate));
            txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.FromOwnRaceHorse));
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.TotIncFromOS));

            //Total
            txtTotal.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalTI));
            txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CurrentYearLoss));
            txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BalanceAfterSetoffLosses));
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BroughtFwdLossesSetoff));
            // Gross total income is taken from the file, not worked out here from the total, the
            // current-year losses and the brought-forward set-off.
            txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.GrossTotalIncome));
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeTaxSplRate111A112));

            //Deductions
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUnder10Aor10AA));
            txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartBchapterVIA));
            txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartCchapterVIA));
            // The Chapter VI-A total is copied from the file, not summed from the two part boxes
            // just filled.
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.TotDeductUndSchVIA));

            txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalIncome));
            txtSchSITotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeableTaxSplRates));
            txtAgriIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate));
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.LossesOfCurrentYearCarriedFwd));
            txtDeemedncome115JB.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeemedTotIncSec115JB));
        }
        /// <summary>
        /// Fills the tax-computation, interest, taxes-paid and refund boxes, then the domestic and
        /// foreign bank grids and the outside-India choice. As in ImportPartB_TI, sections such as
        /// ComputationOfTaxLiability, TaxPaid, Refund and BankAccountDtls are read without null
        /// checks, so a missing one throws and leaves the later controls unfilled.
        /// </summary>
        private void ImportPartB_TTI(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            //Computation of Tax
            //On Deemed Income u/s 115JB
            txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JB));
            txtDeemedSurcharge.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.Surcharge));
            txtdeemedEducation.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax));
            //On Total Income
            txtNormalRateTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates));
            txtSplRateTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates));
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc));
            txtSur25.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Surcharge25ofSI));
            txtSurcharge.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.SurchargeOnTaxPayable));
            txtEduCess.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.EducationCess));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.GrossTaxLiability));
            txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable));
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.CredUs115JAATaxPaid));
            txtRelief90.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90));
            txtRelief91.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91));
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief));
            // Net liability, like the gross figures above it, is shown as stored, with no
            // subtraction of credit or relief done here.
            txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability));

            //Interest and Fees
            txtInt234A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A));
            txtInt234B.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B));
            txtInt234C.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C));
            txtInt234F.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F));
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay));
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability));

            //Taxes Paid
            txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TDS));
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TCS));
            txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax));
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid));
            // The balance payable is copied from the file, not computed from the aggregate
            // liability and the taxes-paid total.
            txtTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.BalTaxPayable));

            //For 115TD
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetTaxPayable115TD));
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxPayable115TD));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetRefundAdjust));

            //Refund
            txtRefund.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.Refund.RefundDue));
            // CompareString with false does a case-sensitive binary comparison, so only an exact
            // "N" selects "No". Any other value, including "n", selects "Yes".
            cboBankFlag.Text = Operators.CompareString(ITR6.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "N", false) == 0 ? "No" : "Yes";
            // Row counter shared by both grid loops. It is a short, so it is cast to int for each
            // cell index.
            short a = 0;
            // Bank Detail
            if (!Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
            {
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.BankAccountDtlsJSon.BankDetailTypeJSon BankeRecord in ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    // The grid grows whenever the next row to fill is its last row, so one blank
                    // row stays at the bottom. With RowCount 1, writing row 0 raises it to 2, and
                    // writing row 1 raises it to 3.
                    if (a >= (sprSchBA_Sheet1.RowCount - 1))
                        sprSchBA_Sheet1.RowCount += 1;
                    sprSchBA_Sheet1.Cells[(int)a, 0].Text = BankeRecord.IFSCCode;
                    sprSchBA_Sheet1.Cells[(int)a, 1].Text = BankeRecord.BankName;
                    sprSchBA_Sheet1.Cells[(int)a, 2].Text = BankeRecord.BankAccountNo;
                    // These two fields are assigned through Value rather than Text, so the cell
                    // gets the field object itself instead of a string.
                    sprSchBA_Sheet1.Cells[(int)a, 3].Value = BankeRecord.UseForRefund;
                    sprSchBA_Sheet1.Cells[(int)a, 4].Value = BankeRecord.AccountType;
                    a = (short)(a + 1);
                }
            }

            // Foreign Bank Detail
            if (!Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
            {
                // Reset here because the first loop left a at the number of domestic accounts.
                // Without this, foreign rows would start at that offset instead of row 0.
                a = 0;
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.BankAccountDtlsJSon.ForeignBankDetailsJSon BankForgnRecord in ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                {
                    // Uses the same growth rule as the domestic grid, so a blank last row is kept
                    // here too.
                    if (a >= (sprBankForeign_Sheet1.RowCount - 1))
                        sprBankForeign_Sheet1.RowCount += 1;
                    sprBankForeign_Sheet1.Cells[(int)a, 0].Text = BankForgnRecord.SWIFTCode;
                    sprBankForeign_Sheet1.Cells[(int)a, 1].Text = BankForgnRecord.BankName;
                    // The country cell is built as the looked-up country name, a hyphen, then the
                    // trimmed code, so surrounding spaces in the code do not appear after the
                    // hyphen.
                    sprBankForeign_Sheet1.Cells[(int)a, 2].Text = TPITRMod1.GetCountryName(BankForgnRecord.CountryCode) + "-" + Strings.Trim(BankForgnRecord.CountryCode);
                    sprBankForeign_Sheet1.Cells[(int)a, 3].Text = BankForgnRecord.IBAN;
                    a = (short)(a + 1);
                }
            }

            // The comparison is case-sensitive and exact, so only "YES" selects "Yes". Values such
            // as "Yes" or "Y" fall through to "No".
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
