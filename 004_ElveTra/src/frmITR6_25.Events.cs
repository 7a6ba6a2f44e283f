/*
 * Event handlers that keep the form's spreadsheets and text boxes in step. A change on the P&L
 * sheet recomputes its subtotals in a fixed order. It can then write totals into the business
 * schedule and MAT sheets, and finally calls sprMAT_Change to refresh two text boxes from the MAT
 * sheet. Whether those writes happen depends on the blnAutoCalculate flag and on
 * Sec115BBA_115BABapp(). Other handlers sum the loss set-off sheet, add a row to entry sheets when
 * the user moves forward past the end, and route the house property and upload actions to other
 * helpers.
 */
using System;

using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_25
    {

        #region Computation
        /// <summary>
        /// Refreshes the two deemed-income text boxes from the MAT sheet. It ignores sender and e,
        /// so the null call from sprPLAccount_Change works.
        /// </summary>
        private void sprMAT_Change(object sender, ChangeEventArgs e)
        {
            // When this returns true, only txtDeemedncome115JB is reset to 0, and txtdeemedIncome
            // keeps whatever it last showed.
            if (Sec115BBA_115BABapp())
            {
                txtDeemedncome115JB.Text = Conversions.ToString(0);
            }
            else
            {
                // Negative amounts are clamped to zero, so -500 in row 43 shows as 0 and 1200
                // shows as 1200. Row 46 is copied as-is with no clamp. Val reads the leading
                // numeric text, so a blank cell counts as 0.
                txtDeemedncome115JB.Text = Conversions.ToString(Conversion.Val((object)sprMAT_Sheet1.Cells[43, 4].Value) <= (double)0 ? (double)0 : Conversion.Val((object)sprMAT_Sheet1.Cells[43, 4].Value));
                txtdeemedIncome.Text = Conversions.ToString(Conversion.Val((object)sprMAT_Sheet1.Cells[46, 4].Value));
            }
        }

        /// <summary>
        /// Recomputes every derived row in column 6 of the P&amp;L sheet, then pushes results into
        /// other sheets. Each total is written before a later formula reads it, so moving a line up
        /// or down would feed stale values forward.
        /// </summary>
        private void sprPLAccount_Change(object sender, ChangeEventArgs e)
        {
            // Row 13 is the sum of rows 2 through 12, and row 14 then adds row 0 to it. For
            // example, if rows 2–12 total 300 and row 0 is 1000, row 14 becomes 1300.
            sprPLAccount_Sheet1.Cells[13, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[2, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[3, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[4, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[5, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[6, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[7, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[8, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[9, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[10, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[11, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[12, 6].Value)));
            sprPLAccount_Sheet1.Cells[14, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[0, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[13, 6].Value)));
            // Rows 32, 40, 50, 54, 58, 80 and 86 are independent subtotals. Each must be computed
            // before row 89 reads it.
            sprPLAccount_Sheet1.Cells[32, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[22, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[23, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[24, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[25, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[26, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[27, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[28, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[29, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[30, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[31, 6].Value)));
            sprPLAccount_Sheet1.Cells[40, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[36, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[37, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[38, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[39, 6].Value)));
            sprPLAccount_Sheet1.Cells[50, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[49, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[48, 6].Value)));

            sprPLAccount_Sheet1.Cells[54, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[53, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[52, 6].Value)));
            sprPLAccount_Sheet1.Cells[58, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[57, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[56, 6].Value)));
            sprPLAccount_Sheet1.Cells[80, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[71, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[72, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[73, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[74, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[75, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[76, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[77, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[78, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[79, 6].Value)));

            sprPLAccount_Sheet1.Cells[86, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[83, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[84, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[85, 6].Value)));
            // Row 89 is row 14 minus one large group of rows: the individual rows 15–20, 41–46,
            // 59–69, 81–82 and 87–88, plus the subtotals computed above. With row 14 at 1300 and
            // those rows totalling 900, row 89 becomes 400.
            sprPLAccount_Sheet1.Cells[89, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[14, 6].Value) - (Conversion.Val((object)sprPLAccount_Sheet1.Cells[15, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[16, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[17, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[18, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[19, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[20, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[32, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[40, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[41, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[42, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[43, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[44, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[45, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[46, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[50, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[54, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[58, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[59, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[60, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[61, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[62, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[63, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[64, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[65, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[66, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[67, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[68, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[69, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[80, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[81, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[82, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[86, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[87, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[88, 6].Value))));
            sprPLAccount_Sheet1.Cells[93, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[92, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[91, 6].Value)));
            // This starts a descending chain: row 95 = 89 − 93 − 94, row 98 = 95 − 96 − 97, row
            // 100 = 98 + 99. Continuing the example with rows 93 and 94 at 50 each, row 95 is 300.
            sprPLAccount_Sheet1.Cells[95, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[89, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[93, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[94, 6].Value)));
            sprPLAccount_Sheet1.Cells[98, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[95, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[96, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[97, 6].Value)));
            sprPLAccount_Sheet1.Cells[100, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[98, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[99, 6].Value)));
            sprPLAccount_Sheet1.Cells[107, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[102, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[103, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[104, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[106, 6].Value)));
            // Row 108 is row 100 less the subtotal of rows 102–106, which was just written to row
            // 107.
            sprPLAccount_Sheet1.Cells[108, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[100, 6].Value) - Conversion.Val((object)sprPLAccount_Sheet1.Cells[107, 6].Value)));
            // Rows 115 and 120 are standalone four-row subtotals. No other formula in this handler
            // reads them.
            sprPLAccount_Sheet1.Cells[115, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[111, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[112, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[113, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[114, 6].Value)));
            sprPLAccount_Sheet1.Cells[120, 6].Text = Conversions.ToString((Conversion.Val((object)sprPLAccount_Sheet1.Cells[116, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[117, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[118, 6].Value) + Conversion.Val((object)sprPLAccount_Sheet1.Cells[119, 6].Value)));
            // Row 94 of this sheet plus row 94 of sprIndPL is copied into the business schedule
            // only while automatic calculation is on. Note that sprIndPL is read from column 5,
            // not column 6.
            if (blnAutoCalculate == true)
            {
                sprSchBP_Sheet1.Cells[42, 5].Value = (object)(Conversion.Val((object)sprPLAccount_Sheet1.Cells[94, 6].Value) + Conversion.Val((object)sprIndPL_Sheet1.Cells[94, 5].Value));
            }

            // The MAT sheet's first row takes the combined row 98 amounts only when
            // Sec115BBA_115BABapp() is false; otherwise its existing value stays.
            if (!Sec115BBA_115BABapp())
            {
                sprMAT_Sheet1.Cells[0, 4].Value = (object)(Conversion.Val((object)sprPLAccount_Sheet1.Cells[98, 6].Value) + Conversion.Val((object)sprIndPL_Sheet1.Cells[98, 5].Value));
            }
            // Invoked directly so the text boxes re-read rows 43 and 46 of the MAT sheet after the
            // write above.
            sprMAT_Change(null, null);
        }

        /// <summary>
        /// Shows the set-off total as the sum of row 17 across columns 2, 3 and 4. For example,
        /// 100, 200 and a blank cell give 300.
        /// </summary>
        private void sprSetoffBfLosses_Change(object sender, ChangeEventArgs e)
        {
            // The outer Val re-parses an already numeric sum and leaves its value unchanged.
            txtBfLossesSetOff.Text = Conversions.ToString(Conversion.Val((object)(Conversion.Val((object)sprSetoffBfLosses_Sheet1.Cells[17, 2].Value) + Conversion.Val((object)sprSetoffBfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val((object)sprSetoffBfLosses_Sheet1.Cells[17, 4].Value))));
        }

        /// <summary>
        /// All capital gain totals are recomputed by CalculateTotalCG, whichever cell changed.
        /// </summary>
        private void sprSTCG_Change(object sender, ChangeEventArgs e)
        {
            CalculateTotalCG();
        }
        #endregion Computation



        #region Next Row Fuctions
        /// <summary>
        /// Each Advance handler in this region adds one row to its own sheet only when the move is
        /// forward. A backward advance leaves the row count as it is.
        /// </summary>
        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchBA_Sheet1.RowCount++;
            }
        }

        private void sprTenantDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTenantDetails_Sheet1.RowCount++;
            }
        }

        private void sprITR2SchdFSI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchdFSI_Sheet1.RowCount += 1;
            }
        }
        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAB_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAC_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAD_Sheet1.RowCount += 1;
            }
        }


        private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAE_Sheet1.RowCount += 1;

            }
        }
        private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAF_Sheet1.RowCount += 1;
            }
        }

        private void sprITR2SchFAG_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprITR2SchFAG_Sheet1.RowCount += 1;

            }
        }

        /// <summary>
        /// Follows the same rule as the other Advance handlers, for the FAA sheet.
        /// </summary>
        private void sprSchITR2FAA_Advance1(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSchITR2FAA_Sheet1.RowCount += 1;
            }
        }
        #endregion Next Row Fuctions
    


        //===============================================================

        #region Other Events
        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            // The checkbox picks the route: checked shows the upload form and brings it to the
            // front, unchecked goes through TPITRMod1.DITLogin instead.
            if (ChkuploadITR.Checked)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                TPITRMod1.DITLogin();
            }

        }

        /// <summary>
        /// All forward-row handling for the house property sheet is delegated to HPAdvanceNext; a
        /// backward advance does nothing here.
        /// </summary>
        private void sprHouseProperty_Advance(object sender, AdvanceEventArgs e)
        {
            if ((e.AdvanceNext))
            {
                HPAdvanceNext();
            }
        }

        /// <summary>
        /// Recalculates the changed house property column, then may set row 5 of that column to 1
        /// depending on row 4.
        /// </summary>
        private void sprHouseProperty_Change(object sender, ChangeEventArgs e)
        {
            // Column 0 is skipped for the calculation, but the row 4 check below still runs for
            // it.
            if (e.Column > 0)
            {
                HPCalculation((short)e.Column);
            }

            // The comparison uses VB binary comparison (TextCompare false), so only a value equal
            // to "False" in that exact case sets row 5 to 1. Any other value leaves row 5
            // untouched, including when row 4 changes back.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
            {
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
            }
        }

        #endregion Other Events
    }
}
