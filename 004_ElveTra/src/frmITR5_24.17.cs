/*
 * Copies capital-gains and Schedule 115TD data from a parsed ITR5 return object into this form's
 * spreadsheet grids and text boxes. ImportSchedule112A_115AD fills two grids that share a
 * fourteen-column layout, one row per detail entry, and then the matching summary text boxes.
 * ImportSchedule115TD fills a set of summary text boxes and a five-column payment grid. Each loop
 * uses the form's shared row counter i and resets it to 0 first, so the methods can be called in
 * either order. Rows are written in place from row 0, and a sheet grows one row at a time only
 * when the counter reaches its end.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The ITR5 object is only read here, never replaced. The 112A block and the 115AD block
        /// are independent, so either schedule may be absent while the other is still imported.
        /// </summary>
        private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Without Schedule112A, neither the grid nor the 112A text boxes are touched and they
            // keep whatever they held before.
            if (Information.IsNothing(ITR5.Schedule112A) == false)

            {
                // The counter i is a form-level field, so it must be reset before each grid is
                // filled.
                i = 0;
                if (Information.IsNothing(ITR5.Schedule112A.Schedule112ADtls) == false)
                {
                    foreach (var sch112A in ITR5.Schedule112A.Schedule112ADtls)
                    {
                        // Comparing against RowCount - 1 adds a row before the last existing row
                        // is used, which keeps one spare empty row below the data. For example,
                        // with RowCount 1 and i 0, the test 0 >= 0 grows the sheet to 2 rows, and
                        // row 0 is then written.
                        if (i >= sprCG112A_Sheet1.RowCount - 1)
                        {
                            sprCG112A_Sheet1.RowCount = sprCG112A_Sheet1.RowCount + 1;
                        }
                        // Column 0 is set through Value rather than Text, so the cell keeps the
                        // property's own value instead of a formatted string.
                        sprCG112A_Sheet1.Cells[i, 0].Value = sch112A.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 1].Text = sch112A.ISINCode;
                        sprCG112A_Sheet1.Cells[i, 2].Text = sch112A.ShareUnitName;
                        sprCG112A_Sheet1.Cells[i, 3].Text = Convert.ToString(sch112A.NumSharesUnits);
                        sprCG112A_Sheet1.Cells[i, 4].Text = Convert.ToString(sch112A.SalePricePerShareUnit);
                        sprCG112A_Sheet1.Cells[i, 5].Text = Convert.ToString(sch112A.TotSaleValue);
                        sprCG112A_Sheet1.Cells[i, 6].Text = Convert.ToString(sch112A.CostAcqWithoutIndx);
                        sprCG112A_Sheet1.Cells[i, 7].Text = Convert.ToString(sch112A.AcquisitionCost);
                        sprCG112A_Sheet1.Cells[i, 8].Text = Convert.ToString(sch112A.LTCGBeforelower6and11);
                        sprCG112A_Sheet1.Cells[i, 9].Text = Convert.ToString(sch112A.FairMktValuePerShareunit);
                        sprCG112A_Sheet1.Cells[i, 10].Text = Convert.ToString(sch112A.TotFairMktValueCapAst);
                        sprCG112A_Sheet1.Cells[i, 11].Text = Convert.ToString(sch112A.ExpExclCnctTransfer);
                        sprCG112A_Sheet1.Cells[i, 12].Text = Convert.ToString(sch112A.TotalDeductions);
                        sprCG112A_Sheet1.Cells[i, 13].Text = Convert.ToString(sch112A.Balance);
                        i = i + 1;
                    }
                }

                // The totals are filled whenever Schedule112A exists, even when its detail list is
                // null and no grid rows were written.
                txtSaleValue112A.Text = Convert.ToString(ITR5.Schedule112A.SaleValue112A);
                txtCostAcqWithoutIndx112A.Text = Convert.ToString(ITR5.Schedule112A.CostAcqWithoutIndx112A);
                txtAcquisitionCost112A.Text = Convert.ToString(ITR5.Schedule112A.AcquisitionCost112A);
                txtLTCGBeforelowerB1B2112A.Text = Convert.ToString(ITR5.Schedule112A.LTCGBeforelowerB1B2112A);
                txtFairMktValueCapAst112A.Text = Convert.ToString(ITR5.Schedule112A.FairMktValueCapAst112A);
                txtExpExclCnctTransfer112A.Text = Convert.ToString(ITR5.Schedule112A.ExpExclCnctTransfer112A);
                txtDeductions112A.Text = Convert.ToString(ITR5.Schedule112A.Deductions112A);
                txtBalance112A.Text = Convert.ToString(ITR5.Schedule112A.Balance112A);
            }

            // Unlike the 112A block, i is reset here before the null check, so it is 0 whether or
            // not Schedule115AD is present.
            i = 0;
            if (Information.IsNothing(ITR5.Schedule115AD) == false)

            {
                if (Information.IsNothing(ITR5.Schedule115AD.Schedule115ADDtls) == false)
                {
                    foreach (var sch115AD in ITR5.Schedule115AD.Schedule115ADDtls)
                    {
                        // This uses the same growth rule as the 112A grid and likewise leaves one
                        // spare empty row at the bottom.
                        if (i >= sprCG115AD_Sheet1.RowCount - 1)
                        {
                            sprCG115AD_Sheet1.RowCount = sprCG115AD_Sheet1.RowCount + 1;
                        }
                        // The column order matches the 112A grid, so the two sheets read alike for
                        // a user.
                        sprCG115AD_Sheet1.Cells[i, 0].Value = sch115AD.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 1].Text = sch115AD.ISINCode;
                        sprCG115AD_Sheet1.Cells[i, 2].Text = sch115AD.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[i, 3].Text = Convert.ToString(sch115AD.NumSharesUnits);
                        sprCG115AD_Sheet1.Cells[i, 4].Text = Convert.ToString(sch115AD.SalePricePerShareUnit);
                        sprCG115AD_Sheet1.Cells[i, 5].Text = Convert.ToString(sch115AD.TotSaleValue);
                        sprCG115AD_Sheet1.Cells[i, 6].Text = Convert.ToString(sch115AD.CostAcqWithoutIndx);
                        sprCG115AD_Sheet1.Cells[i, 7].Text = Convert.ToString(sch115AD.AcquisitionCost);
                        sprCG115AD_Sheet1.Cells[i, 8].Text = Convert.ToString(sch115AD.LTCGBeforelower6and11);
                        sprCG115AD_Sheet1.Cells[i, 9].Text = Convert.ToString(sch115AD.FairMktValuePerShareunit);
                        sprCG115AD_Sheet1.Cells[i, 10].Text = Convert.ToString(sch115AD.TotFairMktValueCapAst);
                        sprCG115AD_Sheet1.Cells[i, 11].Text = Convert.ToString(sch115AD.ExpExclCnctTransfer);
                        sprCG115AD_Sheet1.Cells[i, 12].Text = Convert.ToString(sch115AD.TotalDeductions);
                        sprCG115AD_Sheet1.Cells[i, 13].Text = Convert.ToString(sch115AD.Balance);
                        i = i + 1;
                    }
                }

                txtSaleValue115AD.Text = Convert.ToString(ITR5.Schedule115AD.SaleValue115AD);
                txtCostAcqWithoutIndx115AD.Text = Convert.ToString(ITR5.Schedule115AD.CostAcqWithoutIndx115AD);
                txtAcquisitionCost115AD.Text = Convert.ToString(ITR5.Schedule115AD.AcquisitionCost115AD);
                txtLTCGBeforelowerB1B2115AD.Text = Convert.ToString(ITR5.Schedule115AD.LTCGBeforelowerB1B2115AD);
                txtFairMktValueCapAst115AD.Text = Convert.ToString(ITR5.Schedule115AD.FairMktValueCapAst115AD);
                txtExpExclCnctTransfer115AD.Text = Convert.ToString(ITR5.Schedule115AD.ExpExclCnctTransfer115AD);
                txtDeductions115AD.Text = Convert.ToString(ITR5.Schedule115AD.Deductions115AD);
                txtBalance115AD.Text = Convert.ToString(ITR5.Schedule115AD.Balance115AD);
            }
        }

        /// <summary>
        /// The summary text boxes are filled first, then the payment rows. Nothing is written when
        /// Schedule115TD is null.
        /// </summary>
        private void ImportSchedule115TD(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5)
        {
            if (Information.IsNothing(ITR5.Schedule115TD) == false)

            {
                // PART B - Summary

                txt115TD_1.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.FMVTotTrustInst));
                // Conversion.Val reads the leading number from the value's text, so text that is
                // not numeric shows as 0 instead of raising an error.
                txt115TD_2.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.LessTotLiaTrustInst));
                txt115TD_3.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.NetValAsst));
                txt115TD_4i.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101));
                txt115TD_4ii.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn));
                txt115TD_4iii.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2));
                txt115TD_4iv.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.FMVTotal));
                txt115TD_5.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.LiabilityRespectofAsset4Above));
                txt115TD_6.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.AccretedIncomeSection115TD));
                txt115TD_7.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.AddIncPay115TDMarginalRate));
                txt115TD_8.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.InterestPayable115TE));
                // When the specified date does not parse, txt115TD_9 is left unchanged rather than
                // cleared. A valid date is shown as a two-digit day, two-digit month and
                // four-digit year, separated by slashes.
                if (Information.IsDate(ITR5.Schedule115TD.SpecifiedDateUs115TD))
                    txt115TD_9.Text = Strings.Format(Conversions.ToDate(ITR5.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
                txt115TD_10.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.AddIncIntstPayb));
                txt115TD_11.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.TaxIntstPaid));
                txt115TD_12.Text = Convert.ToString(Conversion.Val(ITR5.Schedule115TD.NetPaybleRefble));


                // Part C Details Payments
                i = 0;
                // The && short-circuits, so the detail list is read only after DepositofTaxAccInc
                // is known to be non-null.
                if (Information.IsNothing(ITR5.Schedule115TD.DepositofTaxAccInc) == false && Information.IsNothing(ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls) == false)
                {
                    foreach (var depdet in ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
                    {
                        // This test uses > rather than the >= used in the capital-gains grids, so
                        // a row is added only when i has run past the last row and no spare row is
                        // kept. With RowCount 1, i 0 writes row 0 directly, and i 1 grows the
                        // sheet to 2 rows.
                        if (i > spr115TDPaymentDetails_Sheet1.RowCount - 1)
                        {
                            var paymentSheet = spr115TDPaymentDetails_Sheet1;
                            paymentSheet.RowCount = paymentSheet.RowCount + 1;
                        }
                        spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = depdet.BSRCode;
                        spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = depdet.NameBankBranch;
                        // As with the summary date, a deposit date that does not parse leaves
                        // column 2 of that row unchanged.
                        if (Information.IsDate(depdet.DateDep))
                            spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(depdet.DateDep).ToString("dd/MM/yyyy");
                        // The challan serial number goes through Val, so leading zeros in it are
                        // dropped in the grid. For example, "00123" becomes "123".
                        spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = Convert.ToString(Conversion.Val(depdet.SrlNoOfChaln));
                        spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Convert.ToString(Conversion.Val(depdet.Amount));
                        i = i + 1;
                    }
                }
            }
        }
    }
}
