/*
 * Copies a parsed ITR-6 JSON object into this form's Part B controls. ImportPartB_TI fills the
 * total-income text boxes. ImportPartB_TTI fills the tax-liability, taxes-paid and refund text
 * boxes, loads domestic and foreign bank rows into two grid sheets, and sets the outside-India
 * asset combo. Each numeric field passes through Conversion.Val and then Conversions.ToString, so
 * a box shows a bare number. Both methods only read the ITR6 object, even though it is passed by
 * ref, and they write only to controls and to the form's blnDoNotRoundChallan flag.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Copies the income-computation section field by field into text boxes and computes
        /// nothing itself, so any subtotal shown is whatever the JSON holds. Every nested section
        /// it reaches, such as ProfBusGain, CapGain, IncFromOS and DeductionsUndSchVIADtl, is
        /// dereferenced directly, so the caller must supply them non-null.
        /// </summary>
        private void ImportPartB_TI(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Val followed by ToString normalises the display, so a stored "0012" appears as 12.
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncomeFromHP));
            // The business-income parts come first and their stored total follows at
            // txtBusinessIncome, without being summed here.
            txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
            txtRawdiambusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.IncmForeignCompRule10TIA));
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecBus));
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
            txt115BBG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.ProfBusGain.TotProfBusGain));
            // The short-term capital gain buckets are followed by their stored total, and the
            // long-term buckets then follow the same pattern.
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm15Per));
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm20Per));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTerm.TotalShortTerm));
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm10Per));
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm12_5Per));
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTerm20Per));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
            txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.LongTerm.TotalLongTerm));
            // The combined short- and long-term figure is shown separately from the overall
            // capital gains total two lines below.
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.ShortTermLongTermTotal));
            txtVDACG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.CapGains30Per115BBH));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CapGain.TotalCapGains));
            txtOtherIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse));
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.IncChargblSplRate));
            txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.FromOwnRaceHorse));
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncFromOS.TotIncFromOS));
            txtTotal.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalTI));
            // This set-off sequence mirrors the return's own order: current-year losses, the
            // balance after set-off, brought-forward set-off, and then gross total income.
            txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.CurrentYearLoss));
            txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BalanceAfterSetoffLosses));
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.BroughtFwdLossesSetoff));
            txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.GrossTotalIncome));
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeTaxSplRate111A112));
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUnder10Aor10AA));
            // The two chapter VIA parts and their stored total are each copied as given, so the
            // total is not checked against the parts.
            txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartBchapterVIA));
            txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.PartCchapterVIA));
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeductionsUndSchVIADtl.TotDeductUndSchVIA));
            txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.TotalIncome));
            txtSchSITotalIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.IncChargeableTaxSplRates));
            txtAgriIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate));
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.LossesOfCurrentYearCarriedFwd));
            txtDeemedncome115JB.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TI.DeemedTotIncSec115JB));
        }

        /// <summary>
        /// Fills the tax, interest, payment and refund boxes, then appends bank account rows to
        /// sprSchBA_Sheet1 and sprBankForeign_Sheet1 starting at row 0. The grids are not cleared
        /// first, so rows below the imported entries keep their earlier contents.
        /// </summary>
        private void ImportPartB_TTI(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // The flag is set before any control is written, so code reading it during or after
            // the import sees true. This method never sets it back.
            blnDoNotRoundChallan = true;
            txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JB));
            txtDeemedSurcharge.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.Surcharge));
            txtdeemedEducation.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax));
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
            txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability));
            txtInt234A.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A));
            txtInt234B.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B));
            txtInt234C.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C));
            txtInt234F.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F));
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay));
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability));
            txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TDS));
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TCS));
            txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax));
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid));
            txtTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.BalTaxPayable));
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetTaxPayable115TD));
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.TaxPayable115TD));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.TaxPaid.NetRefundAdjust));
            txtRefund.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_TTI.Refund.RefundDue));
            // Only the exact string "N" gives "No". Anything else, including "n" or null, gives
            // "Yes", because == on strings is an ordinal, case-sensitive comparison.
            cboBankFlag.Text = ITR6.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag == "N" ? "No" : "Yes";
            // The short row index is shared by both grid loops, and the checked increment throws
            // OverflowException past 32767 rows.
            short rCnt = 0;
            // A missing list leaves the domestic grid untouched rather than clearing it.
            if (!Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
            {
                foreach (var AddtnlBankDetails in ITR6.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    // The sheet grows by one row whenever the index reaches the last row, which
                    // keeps a spare row below the data. For example, with RowCount 3, entries 0
                    // and 1 fit, and entry 2 hits 2 >= 2, so RowCount becomes 4 before row 2 is
                    // written.
                    if (rCnt >= checked(sprSchBA_Sheet1.RowCount - 1))
                    {
                        sprSchBA_Sheet1.RowCount += 1;
                    }

                    sprSchBA_Sheet1.Cells[rCnt, 0].Text = AddtnlBankDetails.IFSCCode;
                    sprSchBA_Sheet1.Cells[rCnt, 1].Text = AddtnlBankDetails.BankName;
                    sprSchBA_Sheet1.Cells[rCnt, 2].Text = AddtnlBankDetails.BankAccountNo;
                    // These two columns are assigned through Value rather than Text, so the cell's
                    // own type decides how the raw JSON value is shown.
                    sprSchBA_Sheet1.Cells[rCnt, 3].Value = AddtnlBankDetails.UseForRefund;
                    sprSchBA_Sheet1.Cells[rCnt, 4].Value = AddtnlBankDetails.AccountType;
                    rCnt = checked((short)(rCnt + 1));
                }
            }

            if (!Information.IsNothing(ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
            {
                // The index is reset only when foreign details exist, so foreign rows also start
                // at row 0 whatever the domestic loop reached.
                rCnt = 0;
                foreach (var ForeignBankDetails in ITR6.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                {
                    // This uses the same grow-by-one rule as the domestic grid, so n entries leave
                    // at least n + 1 rows.
                    if (rCnt >= checked(sprBankForeign_Sheet1.RowCount - 1))
                    {
                        sprBankForeign_Sheet1.RowCount += 1;
                    }

                    sprBankForeign_Sheet1.Cells[rCnt, 0].Text = ForeignBankDetails.SWIFTCode;
                    sprBankForeign_Sheet1.Cells[rCnt, 1].Text = ForeignBankDetails.BankName;
                    // The cell shows the looked-up country name, a hyphen, and the trimmed code.
                    // The lookup itself receives the untrimmed code.
                    sprBankForeign_Sheet1.Cells[rCnt, 2].Text = TPITRMod1.GetCountryName(ForeignBankDetails.CountryCode) + "-" + Strings.Trim(ForeignBankDetails.CountryCode);
                    sprBankForeign_Sheet1.Cells[rCnt, 3].Text = ForeignBankDetails.IBAN;
                    rCnt = checked((short)(rCnt + 1));
                }
            }

            // CompareString with textCompare false is a binary, case-sensitive comparison that
            // treats null as an empty string, so only "YES" selects "Yes", while "Yes", "yes" or
            // null select "No".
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
