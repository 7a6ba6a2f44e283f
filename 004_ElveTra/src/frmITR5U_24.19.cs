/*
 * Copies an ITR-5 return that has already been loaded into the nested BriteRex.API21 JSON classes
 * onto this form's controls. The controls are the quantitative-detail grids, the total-income text
 * boxes, the tax-liability text boxes and the refund bank grids. Each Import method reads one part
 * of the return and only writes to controls; nothing is read back or returned. Grids grow one row
 * at a time so a blank row stays below the imported data. Numeric fields go through Conversion.Val
 * before being shown as text.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the three quantitative-detail grids (goods traded, raw material, finished product)
        /// from PARTA_QD. The ITR5 argument is only read here and is never reassigned. Rows are
        /// written from index 0 over whatever the grids already hold, and rows beyond the imported
        /// count are not cleared.
        /// </summary>
        private void ImportPARTA_QD(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // When PARTA_QD is null the method writes nothing, so all three grids keep their
            // current contents.
            if (!object.ReferenceEquals(ITR5.PARTA_QD, null))
            {
                // Row index shared by all three grid loops and reset before each one. It is a
                // short, so it is widened to int when used as a cell row.
                short a = 0;
                // Both the TradingConcern object and its QuantitDet list must be non-null;
                // otherwise the goods-traded grid is left as it is.
                if ((ITR5.PARTA_QD.TradingConcern != null) && (ITR5.PARTA_QD.TradingConcern.QuantitDet != null))
                {
                    foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_QDJson.QuantitDetJson q in ITR5.PARTA_QD.TradingConcern.QuantitDet)
                    {
                        // Adds a row once the index reaches the sheet's last row, which keeps one
                        // empty row at the bottom. Example with RowCount 3: rows 0 and 1 are
                        // written without growth, then at a = 2 (2 >= 3 - 1) RowCount becomes 4,
                        // row 2 is filled and row 3 stays blank.
                        if (a >= (sprGoodsTraded_Sheet1.RowCount - 1))
                        {
                            // The new count is computed as a long and cast back to int for
                            // RowCount.
                            sprGoodsTraded_Sheet1.RowCount = (int)((long)sprGoodsTraded_Sheet1.RowCount + 1L);
                        }

                        // Goods-traded columns are 0 item name, 1 unit, 2 opening stock, 3
                        // purchases, 4 sales, 5 closing stock and 6 shortage or excess.
                        sprGoodsTraded_Sheet1.Cells[a, 0].Text = q.ItemName;
                        // The unit of measure is passed through TPITRMod1.GetSetCode, and its
                        // result is shown, not the raw field.
                        sprGoodsTraded_Sheet1.Cells[a, 1].Text = TPITRMod1.GetSetCode(q.UnitOfMeasure);
                        sprGoodsTraded_Sheet1.Cells[a, 2].Text = Conversions.ToString(q.OpeningStock);
                        sprGoodsTraded_Sheet1.Cells[a, 3].Text = Conversions.ToString(q.PurchaseQty);
                        sprGoodsTraded_Sheet1.Cells[a, 4].Text = Conversions.ToString(q.SaleQty);
                        sprGoodsTraded_Sheet1.Cells[a, 5].Text = Conversions.ToString(q.ClgStock);
                        sprGoodsTraded_Sheet1.Cells[a, 6].Text = Conversions.ToString(q.AnyShortExces);
                        a = (short)(a + 1);
                    }
                }

                // Resets the row index so the raw-material grid starts at row 0.
                a = 0;
                // A null ManfactrConcern skips both the raw-material grid and the finished-product
                // grid.
                if (!object.ReferenceEquals(ITR5.PARTA_QD.ManfactrConcern, null))
                {
                    if (!object.ReferenceEquals(ITR5.PARTA_QD.ManfactrConcern.RawMaterial, null))
                    {
                        foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_QDJson.QuantitDetJson q in ITR5.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                            // Same growth rule as the goods-traded grid, so a blank last row is
                            // kept here too.
                            if (a >= (sprRawmaterial_Sheet1.RowCount - 1))
                            {
                                sprRawmaterial_Sheet1.RowCount = (int)((long)sprRawmaterial_Sheet1.RowCount + 1L);
                            }

                            // Raw-material rows have ten columns. Column 4 holds the previous
                            // year's consumption, 7 the yield of finished products and 8 the yield
                            // percentage.
                            sprRawmaterial_Sheet1.Cells[a, 0].Text = q.ItemName;
                            sprRawmaterial_Sheet1.Cells[a, 1].Text = TPITRMod1.GetSetCode(q.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[a, 2].Text = Conversions.ToString(q.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[a, 3].Text = Conversions.ToString(q.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[a, 4].Text = Conversions.ToString(q.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[a, 5].Text = Conversions.ToString(q.SaleQty);
                            sprRawmaterial_Sheet1.Cells[a, 6].Text = Conversions.ToString(q.ClgStock);
                            sprRawmaterial_Sheet1.Cells[a, 7].Text = Conversions.ToString(q.yldFinisProd);
                            // The yield percentage is divided by 100 before display, so a
                            // PercentYld of 25 is written as 0.25.
                            sprRawmaterial_Sheet1.Cells[a, 8].Text = Conversions.ToString(q.PercentYld / 100d);
                            sprRawmaterial_Sheet1.Cells[a, 9].Text = Conversions.ToString(q.AnyShortExces);
                            a = (short)(a + 1);
                        }
                    }

                    if (!object.ReferenceEquals(ITR5.PARTA_QD.ManfactrConcern.FinishrByProd, null))
                    {
                        // The index is reset inside this block, so the finished-product grid
                        // starts at row 0 whether or not raw material was imported.
                        a = 0;
                        foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PARTA_QDJson.QuantitDetJson q in ITR5.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                            // Same growth rule as the other grids, keeping one empty row below the
                            // last imported product.
                            if (a >= (sprFinishedProduct_Sheet1.RowCount - 1))
                            {
                                sprFinishedProduct_Sheet1.RowCount = (int)((long)sprFinishedProduct_Sheet1.RowCount + 1L);
                            }

                            sprFinishedProduct_Sheet1.Cells[a, 0].Text = q.ItemName;
                            sprFinishedProduct_Sheet1.Cells[a, 1].Text = TPITRMod1.GetSetCode(q.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[a, 2].Text = Conversions.ToString(q.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[a, 3].Text = Conversions.ToString(q.PurchaseQty);
                            // Column 4 of the finished-product grid takes PrevyrManfact, where the
                            // raw-material grid uses PrevYrConsum in the same column.
                            sprFinishedProduct_Sheet1.Cells[a, 4].Text = Conversions.ToString(q.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[a, 5].Text = Conversions.ToString(q.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[a, 6].Text = Conversions.ToString(q.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[a, 7].Text = Conversions.ToString(q.AnyShortExces);
                            a = (short)(a + 1);
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Fills the total-income text boxes from PartB_TI. No null checks are made, so PartB_TI
        /// and every nested object read here must be non-null. These are ProfBusGain, CapGain with
        /// its ShortTerm and LongTerm, IncFromOS and DeductionsUndSchVIADtl. A missing one raises
        /// NullReferenceException partway through, leaving earlier boxes already filled.
        /// </summary>
        private void ImportPartB_TI(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Each value goes through Conversion.Val and back to a string, so the box shows a
            // plain number. A blank or non-numeric value shows as 0.
            txtHPIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.IncomeFromHP));
            txtPGFromBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainNoSpecBus));
            txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecBus));
            txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.ProfGainSpecifiedBus));
            txtBP115BBF.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.IncChrgblTaxSplRate));
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.ProfBusGain.TotProfBusGain));
            txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm15Per));
            txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTerm30Per));
            txtSTGCAppRate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermAppRate));
            txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA));
            txtTotalSTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.ShortTerm.TotalShortTerm));
            // Long-term gains at the first special rate come from LongTerm10Per.
            txtLTCG15Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm10Per));
            txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTerm20Per));
            txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA));
            txtLTCG.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TI.CapGain.LongTerm.TotalLongTerm));
            // TotalCapGains feeds both this box and the next, so the two always show the same
            // figure after import.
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
            // The chapter VI-A deductions come from the DeductionsUndSchVIADtl sub-object. The
            // Part B and Part C amounts and their total fill three separate boxes.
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
        /// Fills the tax-liability, interest, taxes-paid and refund controls from PartB_TTI, then
        /// the domestic and foreign bank grids. As with the income import, PartB_TTI,
        /// ComputationOfTaxLiability and its nested objects, TaxPaid, TaxesPaid, Refund and
        /// BankAccountDtls must all be non-null.
        /// </summary>
        private void ImportPartB_TTI(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // The tax on deemed total income is shown separately from the tax on total income that
            // starts a few lines below.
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
            txtGrossTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable));
            // The 115JD credit fills txtTaxPaid115JD, and TaxPaidUnderCredit fills
            // txtTaxPayable115JD.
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
            txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TDS));
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TCS));
            txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax));
            txtTotalTaxesPaid.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid));
            txtTaxPayable.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.BalTaxPayable));
            // RefundDue is read from the Refund object, while the balance payable on the line
            // before comes from TaxPaid.
            txtRefund.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.Refund.RefundDue));
            txtNetTaxpay115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.NetTaxPayable115TD));
            txtTaxPay115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.TaxPayable115TD));
            txtNetRefund115TD.Text = Conversions.ToString(Conversion.Val(ITR5.PartB_TTI.TaxPaid.NetRefundAdjust));
            // The comparison is binary and case-sensitive. Only an exact "N" selects "No"; any
            // other flag, including "n", gives "Yes", and Operators.CompareString treats null as
            // an empty string.
            cboBankFlag.Text = Operators.CompareString(ITR5.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "N", false) switch
            {
                0 => "No",
                _ => "Yes"
            };
            // Row index for the domestic bank grid, reused for the foreign bank grid.
            short v = 0;
            if (ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails != null)
            {
                foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.AddtnlBankDetailsJson b in ITR5.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                {
                    // Keeps one blank row at the bottom of the domestic bank grid, by the same
                    // rule as the quantitative grids.
                    if (v >= (sprSchBA_Sheet1.RowCount - 1))
                    {
                        sprSchBA_Sheet1.RowCount = (int)((long)sprSchBA_Sheet1.RowCount + 1L);
                    }

                    // Domestic bank columns are 0 IFSC, 1 bank name and 2 account number. Column 3
                    // is not written, so it keeps what it already holds.
                    sprSchBA_Sheet1.Cells[v, 0].Text = b.IFSCCode;
                    sprSchBA_Sheet1.Cells[v, 1].Text = b.BankName;
                    sprSchBA_Sheet1.Cells[v, 2].Text = b.BankAccountNo;
                    // The account type goes to the cell's Value rather than its Text, unlike the
                    // other cells.
                    sprSchBA_Sheet1.Cells[v, 4].Value = b.AccountType;
                    v = (short)(v + 1);
                }
            }

            if (ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails != null)
            {
                // The index is reset only when foreign details exist. If they don't, the foreign
                // grid is left untouched.
                v = 0;
                foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.PartB_TTIJson.RefundJSon.BankAccountDtlsJson.ForeignBankDetailsJson b in ITR5.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                {
                    if (v >= (sprBankForeign_Sheet1.RowCount - 1))
                    {
                        sprBankForeign_Sheet1.RowCount = (int)((long)sprBankForeign_Sheet1.RowCount + 1L);
                    }

                    sprBankForeign_Sheet1.Cells[v, 0].Text = b.SWIFTCode;
                    sprBankForeign_Sheet1.Cells[v, 1].Text = b.BankName;
                    // The country cell combines the looked-up name with the trimmed code. A code
                    // of " AB " whose name lookup returns "Name" is written as "Name-AB".
                    sprBankForeign_Sheet1.Cells[v, 2].Text = TPITRMod1.GetCountryName(b.CountryCode) + "-" + Strings.Trim(b.CountryCode);
                    sprBankForeign_Sheet1.Cells[v, 3].Text = b.IBAN;
                    v = (short)(v + 1);
                }
            }

            // Only the exact uppercase string "YES" selects "Yes". "Yes", "Y" or a null flag all
            // produce "No".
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
