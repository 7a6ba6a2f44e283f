/*
 * Event handlers for an income-tax form keep summary text boxes and FarPoint Spread sheets in step
 * with what the user types. Text-box handlers add several boxes together, and sheet Change
 * handlers either recompute derived rows per column or add a column's values down the used rows
 * into totals. Every sum reads input through Conversion.Val, so blank or non-numeric input counts
 * as 0. The capital-gains sheets pass their results on: the land sheets call CalculateTotalCG, and
 * the 112A and 115AD sheets write into sprLTCG and then rerun sprLTCG_Change unless blnLoadFormITR
 * is set. The Advance handlers add rows, and the ComboCloseUp handlers shade cells grey or white
 * depending on the chosen combo text.
 */
using System;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Adds this box to txtHPPassInc; Val reads leading digits and gives 0 for blank text, so
        /// "1200" and "300" show "1500", and "1200" with "" shows "1200".
        /// </summary>
        private void txtTotalHousePropIncome_TextChanged(object sender, System.EventArgs e)
        {
            txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Conversion.Val(txtHPPassInc.Text));
        }

        /// <summary>
        /// Each click creates a new BackgroundWorker, so bwDitLogin_DoWork runs on a pool thread
        /// rather than the UI thread, and repeated clicks can start several workers at once.
        /// </summary>
        private void lblChrome_Click(object sender, System.EventArgs e)
        {
            var objBw = new System.ComponentModel.BackgroundWorker();
            objBw.DoWork += bwDitLogin_DoWork;
            objBw.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            objBw.RunWorkerAsync();
        }

        /// <summary>
        /// Runs on the UI thread once the work ends but takes no action, so the result and any
        /// e.Error are left unread.
        /// </summary>
        private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
        }

        /// <summary>
        /// Rebuilds the total from all four boxes, not only the one that changed; for A=100, B="",
        /// C=50, d="x" the total is "150".
        /// </summary>
        private void txtCashDonationA_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        /// <summary>
        /// Same four-way sum as the cash donations, taken over the B to D boxes for other
        /// donations.
        /// </summary>
        private void txtOthDonationA_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        /// <summary>
        /// Sums the four amount boxes the same way; a box holding "12abc" adds 12, because Val
        /// stops at the first non-numeric character.
        /// </summary>
        private void txtAmtDonationA_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }

        /// <summary>
        /// Sums the four eligible-amount boxes into txtTotalElgDonation, with blank boxes counted
        /// as 0.
        /// </summary>
        private void txtELgAmtDonationA_TextChanged(object sender, System.EventArgs e)
        {
            txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Each column from index 4 up to the last non-empty column holds one entry; the loop
            // uses the class-level i, not a local, so i is left at LastCol + 1 afterwards.
            int LastCol = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= LastCol; i++)
            {
                // Row 9 (rows 6+7+8) must be set before row 10 reads it; e.g. rows 6..8 of 300000,
                // 20000 and 10000 give 330000.
                sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value);
                // Row 10 = row 4 minus row 9; with row 4 = 500000 and the example above, this
                // gives 170000.
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
                // Row 12 becomes 0 only when row 11 is positive and larger than row 10; row 11 =
                // 200000 gives 0, row 11 = 50000 gives 120000, and a negative row 11 raises the
                // result.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > 0 & Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value);
                }
            }

            // Runs once after every column is updated, so the totals read the new row 12 values.
            CalculateTotalCG();
        }

        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Same steps as the short-term sheet shifted down one row: row 10 = rows 9+7+8, row 11
            // = row 4 minus row 10, and row 13 is built from rows 11 and 12.
            int LastCol = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= LastCol; i++)
            {
                sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value);
                sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                // Row 13 is 0 only when row 12 is positive and exceeds row 11; otherwise it is row
                // 11 minus row 12.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value))
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value);
                }
            }

            // Called after the loop so the capital-gains totals see every recomputed column.
            CalculateTotalCG();
        }

        private void sprGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // The row count grows by one only when the event reports forward movement, so the user
            // can keep entering rows past the end of the sheet.
            if (e.AdvanceNext)
            {
                ++sprGST_Sheet1.RowCount;
            }
        }

        private void sprEmtDTAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Adds one row per forward advance, in the same way as sprGST.
                ++sprEmtDTAA_Sheet1.RowCount;
            }
        }

        private void sprTDS16A_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // The comparison is exact and case-sensitive (text compare flag false). "O - Other
            // PAN" greys columns 5 and 9 to 11 and whitens 6 and 7; any other choice swaps the
            // colours. Only BackColor changes here.
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.White;
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.White;
                sprTDS16A_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS16A_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
        }

        private void sprTDS26QB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The box starts at "0" and collects column 9 of every used row.
            txtSellerTDS.Text = Conversions.ToString(0);
            int LastRow = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;
            for (int row = 0; row <= LastRow; row++)
            {
                // Unlike the other sums, the raw cell value goes through Operators.AddObject
                // without Val, so the late-bound VB addition rules decide how a blank or text
                // value is treated.
                txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[row, 9].Value));
            }
        }

        private void sprTDS16_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Clearing to "" makes the first Val read 0, so the totals are rebuilt from scratch on
            // every change.
            txtIncChargableSal.Text = "";
            txtTotalTDS16.Text = "";
            // For rows 0 to NonEmptyRowCount-1, column 2 adds into chargeable salary and column 3
            // into TDS; rows (50000, 5000) and (30000, 2000) give 80000 and 7000.
            int LastRow = sprTDS16_Sheet1.NonEmptyRowCount - 1;
            for (int row = 0; row <= LastRow; row++)
            {
                txtIncChargableSal.Text = Conversions.ToString(Conversion.Val(txtIncChargableSal.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[row, 2].Value));
                txtTotalTDS16.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(sprTDS16_Sheet1.Cells[row, 3].Value));
            }
        }

        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Rebuilt from empty on every change, so the total matches column 9 of the used rows.
            txtTDS16A.Text = "";
            int LastRow = sprTDS16A_Sheet1.NonEmptyRowCount - 1;
            for (int row = 0; row <= LastRow; row++)
            {
                // Column 9 is the cell this sheet's ComboCloseUp turns grey or white; the sum
                // reads it either way.
                txtTDS16A.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[row, 9].Value));
            }
        }

        private void sprTDS26QB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Same shading rule as sprTDS16A, applied to the chosen row of this sheet.
            if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.White;
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 10].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 11].BackColor = System.Drawing.Color.White;
                sprTDS26QB_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
                sprTDS26QB_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            }
        }

        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Adds a row when the user advances past the end of the 112A sheet.
                ++sprCG112A_Sheet1.RowCount;
            }
        }

        private void sprCG112A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // All nine totals are cleared first so that each change rebuilds them from the current
            // rows.
            txtSaleValue112A.Text = "";
            txtCostAcqWithoutIndx112A.Text = "";
            txtAcquisitionCost112A.Text = "";
            txtLTCGBeforelowerB1B2112A.Text = "";
            txtFairMktValueCapAst112A.Text = "";
            txtFMV112A.Text = "";
            txtExpExclCnctTransfer112A.Text = "";
            txtDeductions112A.Text = "";
            txtBalance112A.Text = "";

            // The row index is held as a short, both for the bound and for the loop counter.
            short LastRow = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (short b = 0; b <= LastRow; b++)
            {
                // Columns 5 to 13 each feed one total; column 9 feeds txtFMV112A and column 10
                // feeds txtFairMktValueCapAst112A.
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[b, 5].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[b, 6].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[b, 7].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[b, 8].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[b, 9].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[b, 10].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[b, 11].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[b, 12].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[b, 13].Value));
            }

            // Rounding happens only after the full sum, so fractions add up first: rows of 10.4
            // and 10.4 give 20.8, which rounds to 21 rather than 20. Math.Round rounds halves to
            // even, so 2.5 becomes 2 and 3.5 becomes 4.
            txtSaleValue112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue112A.Text)));
            txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)));
            txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)));
            txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)));
            txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV112A.Text)));
            txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
            txtExpExclCnctTransfer112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)));
            txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions112A.Text)));
            txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text)));
            // The rounded 112A balance goes to row 37, column 4 of sprLTCG.
            sprLTCG_Sheet1.Cells[37, 4].Value = Conversion.Val(txtBalance112A.Text);
            // Skipped while blnLoadFormITR is true. The call passes null sender and args, so
            // sprLTCG_Change must not read them.
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }

        private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Recalculates the row being edited as soon as its text changes; the row index is
            // narrowed to short for Cal_Capital112A.
            Cal_Capital112A((short)e.Row);
        }


        /// <summary>
        /// Mirrors the 112A handler column for column, but for the 115AD sheet.
        /// </summary>
        private void sprCG115AD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSaleValue115AD.Text = "";
            txtCostAcqWithoutIndx115AD.Text = "";
            txtAcquisitionCost115AD.Text = "";
            txtLTCGBeforelowerB1B2115AD.Text = "";
            txtFairMktValueCapAst115AD.Text = "";
            txtFMV115AD.Text = "";
            txtExpExclCnctTransfer115AD.Text = "";
            txtDeductions115AD.Text = "";
            txtBalance115AD.Text = "";
            short LastRow = (short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            // Adds columns 5 to 13 of each used row, with the same mapping of column 9 to FMV and
            // column 10 to fair market value as the 112A handler.
            for (short b = 0; b <= LastRow; b++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[b, 5].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[b, 6].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[b, 7].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[b, 8].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[b, 9].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[b, 10].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[b, 11].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[b, 12].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[b, 13].Value));
            }

            // Rounds each total once, after the whole loop, with halves going to the even number.
            txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue115AD.Text)));
            txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)));
            txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)));
            txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)));
            txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV115AD.Text)));
            txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)));
            txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)));
            txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions115AD.Text)));
            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text)));
            // Fills row 71, column 4 of sprLTCG; the value is already whole, so this second
            // Math.Round has no effect.
            sprLTCG_Sheet1.Cells[71, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
            // As with 112A, the LTCG recalculation is skipped while blnLoadFormITR is true.
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }

    }
}
