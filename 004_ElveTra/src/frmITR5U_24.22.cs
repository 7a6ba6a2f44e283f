/*
 * Copies schedule data from a deserialized ITR5 return object into this form's spreadsheet grids
 * and text boxes. ImportSchedule112A_115AD fills two grids that share the same fourteen-column
 * per-share layout, then writes each schedule's totals into text boxes. ImportSchedule115TD fills
 * a set of text boxes and a grid of payment details. All three loops use the form field i as the
 * row cursor and reset it to 0 before each loop. When a loop reaches the end of a sheet, it grows
 * the sheet's RowCount one row at a time. A schedule that is null is skipped, and its controls
 * keep their previous contents.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24
    {
        // 112A
        private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Schedule 112A
            if (Information.IsNothing(ITR5.Schedule112A) == false)
            {
                // i is a form-level field, not a local. Resetting it here makes the first detail
                // land in row 0, whatever an earlier import left in it.
                i = 0;
                // If the details list is null, the grid is left as it is, but the totals boxes
                // below are still written from the schedule.
                if (Information.IsNothing(ITR5.Schedule112A.Schedule112ADtls) == false)
                {
                    // Rows are overwritten from index 0 upward and this method does not clear them
                    // first. Rows past the last imported detail keep whatever they held.
                    foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.Schedule112AJson.Schedule112ADtlsJson Schedule112ADtls in ITR5.Schedule112A.Schedule112ADtls)
                    {
                        // The sheet grows when the cursor reaches the last row, not only when it
                        // passes it, so one blank row always stays at the bottom. With RowCount 3,
                        // rows 0 and 1 fit. At i = 2 the test 2 >= 2 adds a row (RowCount 4), row
                        // 2 is filled and row 3 stays empty.
                        if (i >= (sprCG112A_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argobjSheet = sprCG112A_Sheet1;
                            sprCG112A_Sheet1.RowCount = argobjSheet.RowCount + 1;
                        }
                        // Value is set here instead of Text, so the cell receives the field's
                        // object as it is, and the cell's type decides how it is shown. The other
                        // columns receive string text.
                        sprCG112A_Sheet1.Cells[i, 0].Value = Schedule112ADtls.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 1].Text = Schedule112ADtls.ISINCode;
                        sprCG112A_Sheet1.Cells[i, 2].Text = Schedule112ADtls.ShareUnitName;
                        // Conversions.ToString renders each number by the Visual Basic conversion
                        // rules, with no fixed decimal format.
                        sprCG112A_Sheet1.Cells[i, 3].Text = Conversions.ToString(Schedule112ADtls.NumSharesUnits);
                        sprCG112A_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule112ADtls.SalePricePerShareUnit);
                        sprCG112A_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule112ADtls.TotSaleValue);
                        sprCG112A_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule112ADtls.CostAcqWithoutIndx);
                        sprCG112A_Sheet1.Cells[i, 7].Text = Conversions.ToString(Schedule112ADtls.AcquisitionCost);
                        sprCG112A_Sheet1.Cells[i, 8].Text = Conversions.ToString(Schedule112ADtls.LTCGBeforelower6and11);
                        sprCG112A_Sheet1.Cells[i, 9].Text = Conversions.ToString(Schedule112ADtls.FairMktValuePerShareunit);
                        sprCG112A_Sheet1.Cells[i, 10].Text = Conversions.ToString(Schedule112ADtls.TotFairMktValueCapAst);
                        sprCG112A_Sheet1.Cells[i, 11].Text = Conversions.ToString(Schedule112ADtls.ExpExclCnctTransfer);
                        sprCG112A_Sheet1.Cells[i, 12].Text = Conversions.ToString(Schedule112ADtls.TotalDeductions);
                        sprCG112A_Sheet1.Cells[i, 13].Text = Conversions.ToString(Schedule112ADtls.Balance);
                        i += 1;
                    }
                }
                // The totals come from the schedule object's own fields, not from summing the grid
                // rows, so they show exactly what the return carries.
                txtSaleValue112A.Text = Conversions.ToString(ITR5.Schedule112A.SaleValue112A);
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(ITR5.Schedule112A.CostAcqWithoutIndx112A);
                txtAcquisitionCost112A.Text = Conversions.ToString(ITR5.Schedule112A.AcquisitionCost112A);
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(ITR5.Schedule112A.LTCGBeforelowerB1B2112A);
                txtFairMktValueCapAst112A.Text = Conversions.ToString(ITR5.Schedule112A.FairMktValueCapAst112A);
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(ITR5.Schedule112A.ExpExclCnctTransfer112A);
                txtDeductions112A.Text = Conversions.ToString(ITR5.Schedule112A.Deductions112A);
                txtBalance112A.Text = Conversions.ToString(ITR5.Schedule112A.Balance112A);
            }

            // This reset sits outside the null check, unlike the 112A block. It only affects the
            // loop below, which runs only when the schedule and its list are present.
            i = 0;
            if (Information.IsNothing(ITR5.Schedule115AD) == false)
            {
                if (Information.IsNothing(ITR5.Schedule115AD.Schedule115ADDtls) == false)
                {
                    foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.Schedule115ADJson.Schedule115ADDtlsJson Schedule115ADDtls in ITR5.Schedule115AD.Schedule115ADDtls)
                    {
                        // The same rule as the 112A grid applies, so one blank row is kept at the
                        // end of the 115AD sheet as well.
                        if (i >= (sprCG115AD_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argobjSheet1 = sprCG115AD_Sheet1;
                            sprCG115AD_Sheet1.RowCount = argobjSheet1.RowCount + 1;
                        }
                        sprCG115AD_Sheet1.Cells[i, 0].Value = Schedule115ADDtls.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 1].Text = Schedule115ADDtls.ISINCode;
                        sprCG115AD_Sheet1.Cells[i, 2].Text = Schedule115ADDtls.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[i, 3].Text = Conversions.ToString(Schedule115ADDtls.NumSharesUnits);
                        sprCG115AD_Sheet1.Cells[i, 4].Text = Conversions.ToString(Schedule115ADDtls.SalePricePerShareUnit);
                        sprCG115AD_Sheet1.Cells[i, 5].Text = Conversions.ToString(Schedule115ADDtls.TotSaleValue);
                        sprCG115AD_Sheet1.Cells[i, 6].Text = Conversions.ToString(Schedule115ADDtls.CostAcqWithoutIndx);
                        sprCG115AD_Sheet1.Cells[i, 7].Text = Conversions.ToString(Schedule115ADDtls.AcquisitionCost);
                        sprCG115AD_Sheet1.Cells[i, 8].Text = Conversions.ToString(Schedule115ADDtls.LTCGBeforelower6and11);
                        sprCG115AD_Sheet1.Cells[i, 9].Text = Conversions.ToString(Schedule115ADDtls.FairMktValuePerShareunit);
                        sprCG115AD_Sheet1.Cells[i, 10].Text = Conversions.ToString(Schedule115ADDtls.TotFairMktValueCapAst);
                        sprCG115AD_Sheet1.Cells[i, 11].Text = Conversions.ToString(Schedule115ADDtls.ExpExclCnctTransfer);
                        sprCG115AD_Sheet1.Cells[i, 12].Text = Conversions.ToString(Schedule115ADDtls.TotalDeductions);
                        sprCG115AD_Sheet1.Cells[i, 13].Text = Conversions.ToString(Schedule115ADDtls.Balance);
                        i += 1;
                    }
                }

                // As for 112A, these totals are written even when the details list was null.
                txtSaleValue115AD.Text = Conversions.ToString(ITR5.Schedule115AD.SaleValue115AD);
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(ITR5.Schedule115AD.CostAcqWithoutIndx115AD);
                txtAcquisitionCost115AD.Text = Conversions.ToString(ITR5.Schedule115AD.AcquisitionCost115AD);
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(ITR5.Schedule115AD.LTCGBeforelowerB1B2115AD);
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(ITR5.Schedule115AD.FairMktValueCapAst115AD);
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(ITR5.Schedule115AD.ExpExclCnctTransfer115AD);
                txtDeductions115AD.Text = Conversions.ToString(ITR5.Schedule115AD.Deductions115AD);
                txtBalance115AD.Text = Conversions.ToString(ITR5.Schedule115AD.Balance115AD);
            }
        }

        // 115TD 
        private void ImportSchedule115TD(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // A null 115TD schedule leaves every text box and the payment grid untouched.
            if (Information.IsNothing(ITR5.Schedule115TD) == false)
            {
                // Conversion.Val reads the leading number out of the value instead of throwing.
                // Text such as "12abc" shows as 12, and text with no leading number shows as 0.
                txt115TD_1.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVTotTrustInst));
                txt115TD_2.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.LessTotLiaTrustInst));
                txt115TD_3.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.NetValAsst));
                txt115TD_4i.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstAcqrdRfrdSec101));
                txt115TD_4ii.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn));
                txt115TD_4iii.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVAsstTrnfsrdSec115TD2));
                txt115TD_4iv.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.FMVTotal));
                txt115TD_5.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.LiabilityRespectofAsset4Above));
                txt115TD_6.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.AccretedIncomeSection115TD));
                txt115TD_7.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.AddIncPay115TDMarginalRate));
                txt115TD_8.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.InterestPayable115TE));
                // Only a value that parses as a date is shown, reformatted day-first as
                // dd/MM/yyyy. Otherwise txt115TD_9 keeps its previous text.
                if (Information.IsDate(ITR5.Schedule115TD.SpecifiedDateUs115TD))
                {
                    txt115TD_9.Text = Strings.Format(Conversions.ToDate(ITR5.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
                }
                // The remaining amounts pass through Val the same way, so a missing number appears
                // as 0, not blank.
                txt115TD_10.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.AddIncIntstPayb));
                txt115TD_11.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.TaxIntstPaid));
                txt115TD_12.Text = Conversions.ToString(Conversion.Val(ITR5.Schedule115TD.NetPaybleRefble));

                // The cursor is reset before the container check, so i is 0 here even when no
                // deposit rows follow.
                i = 0;
                // Both the container and its list must be non-null. The && stops the second test
                // from reading a member of a null container.
                if (Information.IsNothing(ITR5.Schedule115TD.DepositofTaxAccInc) == false && Information.IsNothing(ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls) == false)
                {
                    foreach (BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson DepositofTaxAccIncDtls in ITR5.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
                    {
                        // Here the sheet grows only once i is past the last row (i >= RowCount),
                        // so no spare row is kept. With RowCount 2 and three deposits, the third
                        // deposit (i = 2) adds a row, which gives RowCount 3 with every row
                        // filled.
                        if (i > (spr115TDPaymentDetails_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argobjSheet1 = spr115TDPaymentDetails_Sheet1;
                            // Both variables refer to the same sheet, so this reads and sets a
                            // single RowCount.
                            var argobjSheet = spr115TDPaymentDetails_Sheet1;
                            argobjSheet1.RowCount = argobjSheet.RowCount + 1;
                        }

                        spr115TDPaymentDetails_Sheet1.Cells[i, 0].Text = DepositofTaxAccIncDtls.BSRCode;
                        spr115TDPaymentDetails_Sheet1.Cells[i, 1].Text = DepositofTaxAccIncDtls.NameBankBranch;
                        // A deposit date that does not parse leaves column 2 of that row with its
                        // previous text.
                        if (Information.IsDate(DepositofTaxAccIncDtls.DateDep))
                        {
                            spr115TDPaymentDetails_Sheet1.Cells[i, 2].Text = Conversions.ToDate(DepositofTaxAccIncDtls.DateDep).ToString("dd/MM/yyyy");
                        }
                        // The challan serial number goes through Val, so any leading zeros in it
                        // are not kept in the cell.
                        spr115TDPaymentDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(DepositofTaxAccIncDtls.SrlNoOfChaln));
                        // A blank or non-numeric amount is shown as 0.
                        spr115TDPaymentDetails_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(DepositofTaxAccIncDtls.Amount));
                        i += 1;
                    }
                }
            }
        }

    }
}
