/*
 * Copies a parsed return object into this form's controls: stock quantities go into three grid
 * sheets, income and tax figures into text boxes, and bank accounts into two more grids. Each
 * method reads one branch of the object it is passed by reference and assigns only to controls and
 * one form flag, never back to the object. The grid loops follow one pattern: a short row counter
 * starts at zero, and the sheet gains a row whenever the counter reaches its last existing row.
 * The three methods do not call one another, so a caller may run them in any order.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Fills the goods-traded, raw-material and finished-product grids. Each branch is
        /// null-checked, so a missing PARTA_QD leaves all three grids as they were. Writing starts
        /// at row 0, and rows beyond the imported count keep whatever text they already had.
        /// </summary>
        private void ImportPARTA_QD(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            // Row counter shared by all three grids. Its increments are checked, so a list longer
            // than 32767 items throws OverflowException instead of wrapping to a negative row.
            short i;
            if (!ReferenceEquals(ITR5.PARTA_QD, null))
            {
                i = 0;
                // Trading and manufacturing details are tested separately, so either grid can be
                // filled while the other branch is absent.
                if (!ReferenceEquals(ITR5.PARTA_QD.TradingConcern, null))
                {
                    if (!ReferenceEquals(ITR5.PARTA_QD.TradingConcern.QuantitDet, null))
                    {
                        foreach (var x in ITR5.PARTA_QD.TradingConcern.QuantitDet)
                        {
                            // Keeps a spare row below the one being written. With RowCount 3,
                            // items at rows 0 and 1 fit, and at i = 2 the test 2 >= 2 raises
                            // RowCount to 4, leaving row 3 blank. A sheet that starts with 0 rows
                            // grows one row per item and ends with no spare.
                            if (i >= checked(sprGoodsTraded_Sheet1.RowCount - 1))
                            {
                                sprGoodsTraded_Sheet1.RowCount += 1;
                            }
                            sprGoodsTraded_Sheet1.Cells[i, 0].Text = x.ItemName;
                            // The unit field goes through TPITRMod1.GetSetCode before display, so
                            // the cell shows that method's result, not the raw unit value.
                            sprGoodsTraded_Sheet1.Cells[i, 1].Text = Conversions.ToString(TPITRMod1.GetSetCode(x.UnitOfMeasure));
                            sprGoodsTraded_Sheet1.Cells[i, 2].Text = Conversions.ToString(x.OpeningStock);
                            sprGoodsTraded_Sheet1.Cells[i, 3].Text = Conversions.ToString(x.PurchaseQty);
                            sprGoodsTraded_Sheet1.Cells[i, 4].Text = Conversions.ToString(x.SaleQty);
                            sprGoodsTraded_Sheet1.Cells[i, 5].Text = Conversions.ToString(x.ClgStock);
                            sprGoodsTraded_Sheet1.Cells[i, 6].Text = Conversions.ToString(x.AnyShortExces);
                            i = checked((short)(i + 1));
                        }
                    }
                }

                // Reset so the raw-material grid also starts at row 0. If RawMaterial is absent,
                // the counter is still 0 when the finished-product loop starts.
                i = 0;
                if (!ReferenceEquals(ITR5.PARTA_QD.ManfactrConcern, null))
                {
                    if (!ReferenceEquals(ITR5.PARTA_QD.ManfactrConcern.RawMaterial, null))
                    {
                        // Each raw-material item fills ten columns, two more than the
                        // finished-product grid, because it also carries a consumption figure and
                        // two yield figures.
                        foreach (var x0 in ITR5.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            if (i >= checked(sprRawmaterial_Sheet1.RowCount - 1))
                            {
                                sprRawmaterial_Sheet1.RowCount += 1;
                            }
                            sprRawmaterial_Sheet1.Cells[i, 0].Text = x0.ItemName;
                            sprRawmaterial_Sheet1.Cells[i, 1].Text = Conversions.ToString(TPITRMod1.GetSetCode(x0.UnitOfMeasure));
                            sprRawmaterial_Sheet1.Cells[i, 2].Text = Conversions.ToString(x0.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[i, 3].Text = Conversions.ToString(x0.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[i, 4].Text = Conversions.ToString(x0.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[i, 5].Text = Conversions.ToString(x0.SaleQty);
                            sprRawmaterial_Sheet1.Cells[i, 6].Text = Conversions.ToString(x0.ClgStock);
                            sprRawmaterial_Sheet1.Cells[i, 7].Text = Conversions.ToString(x0.yldFinisProd);
                            // The yield percentage is shown as a fraction: 85 shows as 0.85 and
                            // 12.5 as 0.125. Any code that reads this column back must multiply by
                            // 100 to recover the stored percentage.
                            sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(unchecked(x0.PercentYld / 100.0));
                            sprRawmaterial_Sheet1.Cells[i, 9].Text = Conversions.ToString(x0.AnyShortExces);
                            i = checked((short)(i + 1));
                        }
                    }

                    // Finished products are checked on their own, so they import even when
                    // RawMaterial is absent.
                    if (!ReferenceEquals(ITR5.PARTA_QD.ManfactrConcern.FinishrByProd, null))
                    {
                        // Reset here because the raw-material loop has just moved the counter past
                        // its own rows. Without this, finished products would start at the row
                        // after the last raw material.
                        i = 0;
                        foreach (var x01 in ITR5.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            if (i >= checked(sprFinishedProduct_Sheet1.RowCount - 1))
                            {
                                sprFinishedProduct_Sheet1.RowCount += 1;
                            }
                            sprFinishedProduct_Sheet1.Cells[i, 0].Text = x01.ItemName;
                            sprFinishedProduct_Sheet1.Cells[i, 1].Text = Conversions.ToString(TPITRMod1.GetSetCode(x01.UnitOfMeasure));
                            sprFinishedProduct_Sheet1.Cells[i, 2].Text = Conversions.ToString(x01.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[i, 3].Text = Conversions.ToString(x01.PurchaseQty);
                            sprFinishedProduct_Sheet1.Cells[i, 4].Text = Conversions.ToString(x01.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[i, 5].Text = Conversions.ToString(x01.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[i, 6].Text = Conversions.ToString(x01.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[i, 7].Text = Conversions.ToString(x01.AnyShortExces);
                            i = checked((short)(i + 1));
                        }
                    }
                }
            }
        }
        /// <summary>
        /// Copies the income summary into text boxes one field at a time. Unlike ImportPARTA_QD, it
        /// reads nested branches such as ProfBusGain, CapGain and IncFromOS without null guards, so
        /// it relies on those branches being present.
        /// </summary>
        private void ImportPartB_TI(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            // Every value passes through Conversion.Val, so the box shows a number: "12abc"
            // becomes 12, and text with no leading digits becomes 0.
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncomeFromHP));
            txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecBus));
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
            txtBP115BBF.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.TotProfBusGain));
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm15Per));
            txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm20Per));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
            txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.TotalShortTerm));
            txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm10Per));
            txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm12_5Per));
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm20Per));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
            txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.TotalLongTerm));
            // TotalCapGains feeds both txtCGIncome and txtTotalCGTI, so after import the two boxes
            // always hold the same value.
            txtCGIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.TotalCapGains));
            txtTotalCGTI.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.TotalCapGains));
            txtOtherIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse));
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.IncChargblSplRate));
            txtRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.FromOwnRaceHorse));
            txtTotalOtherSourceIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncFromOS.TotIncFromOS));
            txtTotal.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.TotalTI));
            txtLossesOfCurrentYear.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CurrentYearLoss));
            txtBalanceAftSetOff.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.BalanceAfterSetoffLosses));
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.BroughtFwdLossesSetoff));
            txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.GrossTotalIncome));
            txtSplIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncChargeTaxSplRate111A112));
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUnder10Aor10AA));
            txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUndSchVIADtl.PartBchapterVIA));
            txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUndSchVIADtl.PartCchapterVIA));
            txtDeductionChapVIA.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeductionsUndSchVIADtl.TotDeductUndSchVIA));
            txtBalanceTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.TotalIncome));
            txtSchSITotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncChargeableTaxSplRates));
            txtAgriIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate));
            txtAggregateIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.AggregateIncome));
            txtLossesOfCrYear.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.LossesOfCurrentYearCarriedFwd));
            txtDeemedTot115JC.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.DeemedTotIncSec115JC));
        }
        /// <summary>
        /// Copies the tax computation, taxes paid and refund figures into text boxes. It then fills
        /// the domestic and foreign bank grids and sets the outside-assets combo. As in
        /// ImportPartB_TI, nested branches are read without null guards, except the two bank lists.
        /// </summary>
        private void ImportPartB_TTI(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            txtdeemedIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TaxDeemedTISec115JC));
            txtDeemedSurcharge.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.Surcharge));
            txtdeemedEducation.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.EducationCess));
            txtdeemedTax.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnDeemedTI.TotalTax));
            txtNormalRateTax.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRates));
            txtSplRateTax.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates));
            txtRebate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgriInc));
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc));
            txtSur25.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.Surcharge25ofSI));
            txtSurcharge.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.SurchargeOnTaxPayable));
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TotalSurcharge));
            txtEduCess.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.EducationCess));
            txtGrossTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.GrossTaxLiability));
            // The gross payable figure is read from ComputationOfTaxLiability itself, not from
            // TaxPayableOnTI like the lines above it.
            txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable));
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.CreditUS115JD));
            txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxPaidUnderCredit));
            txtRelief90.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90));
            txtRelief91.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91));
            txtTotalRelief.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief));
            txtNetTaxLiability.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability));
            txtInt234A.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A));
            txtInt234B.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B));
            txtInt234C.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C));
            txtInt234F.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F));
            txtTotalInterest.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay));
            txtAggregateLiability.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability));
            // The taxes-paid figures come from the TaxPaid.TaxesPaid branch, which is separate
            // from ComputationOfTaxLiability.
            txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TDS));
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TCS));
            txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax));
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid));
            // This flag is set before txtTaxPayable gets its value, and the method never resets
            // it, so it stays true after the import.
            blnDoNotRoundChallan = true;
            txtTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.BalTaxPayable));
            txtRefund.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.Refund.RefundDue));

            // The three figures below also come from TaxPaid, except the refund just above, which
            // comes from the Refund branch.
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.NetTaxPayable115TD));
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxPayable115TD));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.NetRefundAdjust));
            // Binary, case-sensitive comparison: only an exact "N" shows "No". Any other value,
            // including lowercase "n" or an empty string, shows "Yes".
            cboBankFlag.Text = Operators.CompareString(ITR5.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "N", false) == 0 ? "No" : "Yes";
            // One counter serves both bank grids. It is reset before the foreign-bank loop so that
            // grid also starts at row 0.
            short i = 0;
            if (!ReferenceEquals(ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails, null))
            {
                foreach (var x in ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    // Same growth rule as the stock grids: a new row is added when the counter
                    // reaches the sheet's last row, which leaves a spare row at the bottom.
                    if (i >= checked(sprSchBA_Sheet1.RowCount - 1))
                    {
                        sprSchBA_Sheet1.RowCount += 1;
                    }
                    sprSchBA_Sheet1.Cells[i, 0].Text = x.IFSCCode;
                    sprSchBA_Sheet1.Cells[i, 1].Text = x.BankName;
                    sprSchBA_Sheet1.Cells[i, 2].Text = x.BankAccountNo;
                    // Refund use and account type are assigned through Value, not Text, so these
                    // cells get the field values without string conversion.
                    sprSchBA_Sheet1.Cells[i, 3].Value = x.UseForRefund;
                    sprSchBA_Sheet1.Cells[i, 4].Value = x.AccountType;
                    i = checked((short)(i + 1));
                }
            }

            // Foreign accounts are handled apart from domestic ones, so either list can be absent
            // without affecting the other grid.
            if (!ReferenceEquals(ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails, null))
            {
                i = 0;
                foreach (var x0 in ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                {
                    if (i >= checked(sprBankForeign_Sheet1.RowCount - 1))
                    {
                        sprBankForeign_Sheet1.RowCount += 1;
                    }
                    sprBankForeign_Sheet1.Cells[i, 0].Text = x0.SWIFTCode;
                    sprBankForeign_Sheet1.Cells[i, 1].Text = x0.BankName;
                    // The country column joins the name from TPITRMod1.GetCountryName, a hyphen
                    // and the trimmed code. A code of "AB " with name N shows as "N-AB". Only the
                    // displayed code is trimmed; the untrimmed value is what GetCountryName
                    // receives.
                    sprBankForeign_Sheet1.Cells[i, 2].Text = Conversions.ToString(TPITRMod1.GetCountryName(x0.CountryCode) + "-" + Strings.Trim(x0.CountryCode));
                    sprBankForeign_Sheet1.Cells[i, 3].Text = x0.IBAN;
                    i = checked((short)(i + 1));
                }
            }
            // The flag must be exactly "YES" in upper case. "Yes", "Y" or an empty value all show
            // "No", the reverse default of the bank flag above, where anything but "N" means
            // "Yes".
            if (Operators.CompareString(ITR5.PartB_TTI.AssetOutsideIndiaFlg, "YES", false) == 0)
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
