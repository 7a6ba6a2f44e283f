/*
 * Recomputes totals on the return form whenever the user edits its FarPoint grids or text boxes.
 * Each grid Change handler clears its total and rebuilds it from every non-empty row, keeping the
 * running sum in the target TextBox.Text. Each write to that Text fires the box's TextChanged
 * handler, so dependent boxes follow along, for example gross salary to net salary to salary
 * income. The three salary detail grids post their amounts into columns 2, 4 and 6 of the salary
 * grid by a 1-based row number and then rerun the salary total. The Advance handlers add a row
 * when the user moves past the end of a grid.
 */
using Interaction = Microsoft.VisualBasic.Interaction;
using System;
using System.Data.Odbc;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using ElveTra;
using VB = Microsoft.VisualBasic;
namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {
        private void sprTCS_Change(object sender, ChangeEventArgs e)
        {
            // Blank text reads as 0 through Conversion.Val, so clearing the box starts the sum at
            // zero. Clearing it also keeps a second run from adding to the old total.
            txtTotalTCS.Text = "";

            var loopTo = sprTCS_Sheet1.NonEmptyRowCount - 1;
            for (var k = 0; k <= loopTo; k++)
            {
                // Each row adds columns 7 and 8 to the running total. Every partial sum written
                // here fires txtTotalTCS_TextChanged, so txtTCSPaid ends on the final total.
                txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[k, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[k, 8].Value)));
                // The text comparison is binary and exact, so only a row whose column 0 text
                // matches this label takes this formula. Rows matching neither label keep their
                // column 10 value, and only the clamp below applies to them.
                if (Operators.CompareString(sprTCS_Sheet1.Cells[k, 0].Text, "1 - Self", false) == 0)
                {
                    // Example: columns 4=1000, 5=200, 7=300 and 8=100 give 1000+200-300-100 = 800
                    // in column 10.
                    sprTCS_Sheet1.Cells[k, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[k, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[k, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[k, 7].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[k, 8].Value));
                }
                if (Operators.CompareString(sprTCS_Sheet1.Cells[k, 0].Text, "2 - Spouse or Other Person", false) == 0)
                {
                    // Only column 6 minus column 7 is used here. Columns 4, 5 and 8 do not enter
                    // this case. Example: 500-700 = -200, which the clamp below turns into 0.
                    sprTCS_Sheet1.Cells[k, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[k, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[k, 7].Value));
                }
                // Column 10 is never left negative, whichever formula set it.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[k, 10].Value)) < 0d)
                {
                    sprTCS_Sheet1.Cells[k, 10].Value = 0;
                }
            }
        }

        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the TCS total into the paid box as a number. A blank total becomes "0".
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        private void txtTotalTDS16_TextChanged(object sender, EventArgs e)
        {
            // Reads txtTDS16A and txtSellerTDS as they stand when this runs and adds them to the
            // section 16 total. Blank boxes count as 0.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTDS16.Text) + Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
        }

        private void sprITR2SchdTR_Change(object sender, ChangeEventArgs e)
        {
            // All four totals restart at "0" so the loop below can add to them on each run.
            txtTotTaxOnFSI.Text = Conversions.ToString(0);
            txtTxReliefUS90A.Text = Conversions.ToString(0);
            txtTotIncDTAAppl.Text = Conversions.ToString(0);
            txtTotIncDTANotAppl.Text = Conversions.ToString(0);

            var loopTo = Conversions.ToInteger(0);
            // The upper bound is read from NonEmptyRowCount on each pass rather than stored once.
            for (var k = loopTo; k <= sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1; k++)
            {
                // Schedule TR totals
                txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[k, 3].Value)));
                // AddObject adds the raw cell object rather than its Val, unlike the DTAA sums
                // below, which go through Val.
                txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[k, 4].Value)));
                // The match is case-sensitive and exact. "90" and "90A" add column 4 to the
                // DTAA-applicable total, "91" adds it to the other total, and any other text adds
                // to neither. Column 4 still counts in txtTxReliefUS90A in every case.
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[k, 5].Text, "90", false) == 0 | Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[k, 5].Text, "90A", false) == 0)
                {
                    // Section 90/90A applicable in case of DTAA relief
                    txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[k, 4].Value)));
                }

                else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[k, 5].Text, "91", false) == 0)
                {
                    // Section 91 applicable in case of Unilateral relief
                    txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[k, 4].Value)));
                }
            }
        }

        private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
        {
            // A negative total becomes 0 in txtRelief90. Example: -50 gives 0 and 1200 gives 1200.
            txtRelief90.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotIncDTAAppl.Text) < 0d, 0, Conversion.Val(txtTotIncDTAAppl.Text)));
        }

        private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
        {
            // Same clamp as for section 90, applied to the unilateral total. For example, -10
            // gives 0.
            txtRelief91.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtTotIncDTANotAppl.Text) < 0d, 0, Conversion.Val(txtTotIncDTANotAppl.Text)));
        }

        private void sprGoodsTraded_Advance(object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true only for a forward move past the sheet's end. Adding one row
            // then lets the user keep typing, while a backward move adds nothing. The other
            // Advance handlers below follow the same pattern for their own sheets.
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprGoodsTraded_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprRawmaterial_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprRawmaterial_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprFinishedProduct_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprFinishedProduct_Sheet1;
                sheetView.RowCount += 1;
            }
        }
        // Sep2021: Salary Details Start

        private void sprSalary_Advance(object sender, AdvanceEventArgs e)
        {
            // Rows added here become new salary rows. The detail grids address them by the 1-based
            // number in their column 0.
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprSalary_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprSalary_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // Columns 3, 5 and 7 open the detail panel that feeds columns 2, 4 and 6. Columns 4, 6
            // and 8 do nothing, and any column not listed falls through with no action.
            switch (e.Column)
            {
                case 3
               :
            // Salary 1.7.1 Details [Basic Salary]
            {
                    // All three detail group boxes share the same location and size. BringToFront
                    // puts the chosen one on top if another is still visible.
                    grbSal171.Visible = true;
                    grbSal171.Location = new System.Drawing.Point(3, 344);
                    grbSal171.Size = new Size(724, 181);
                    grbSal171.BringToFront();
                   break;
            }
                case 5
               :
            // Salary 1.7.2 Details [Allowances]
            {
                    grbSal172.Visible = true;
                    grbSal172.Location = new System.Drawing.Point(3, 344);
                    grbSal172.Size = new Size(724, 181);
                    grbSal172.BringToFront();
                    break;
            }
                case 7
               :
            // Salary 1.7.3 Details [Perquisites]
            {
                    grbSal173.Visible = true;
                    grbSal173.Location = new System.Drawing.Point(3, 344);
                    grbSal173.Size = new Size(724, 181);
                    grbSal173.BringToFront();
                    break;
            }
                case 4:
                case 6:
                case 8:
                    return;
                case 9
               :
            // Add Salary Details
            {
                    // The group box is moved onto TabPage4 before it is shown. ITRDetailsTag is
                    // set to "Sal_89A" before ITRDetailsSheet runs.
                    TabPage4.Controls.Add(grbITRDetails);
                    grbITRDetails.BringToFront();
                    grbITRDetails.Visible = true;
                    ITRDetailsTag = "Sal_89A";
                    ITRDetailsSheet();
                    break;
            }
            }
        }

        private void sprOtherAllowanceDetails_Change(object sender, ChangeEventArgs e)
        {
            // Other Allowance details
            txtTotalOtherAllowance.Text = "";
            // Sums column 1 of every non-empty row, starting from a cleared box that Val reads as
            // 0.
            var loopTo = (short)(sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txtTotalOtherAllowance.Text = Conversions.ToString(Conversion.Val(txtTotalOtherAllowance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherAllowanceDetails_Sheet1.Cells[i, 1].Value)));
        }

        private void sprSalary_Change(object sender, ChangeEventArgs e)
        {
            // Gross Salary Total
            txtTotalGrossSalary.Text = Conversions.ToString(0);
            // Uses neither event argument, so the detail handlers call this directly with nulls to
            // refresh totals after they post amounts.
            var loopTo = sprSalary_Sheet1.NonEmptyRowCount - 1;
            for (var nEpi = 0; nEpi <= loopTo; nEpi++)
            {
                // Column 12 is the row total of columns 2, 4, 6, 8, 10 and 11. Example: 50000 in
                // column 2, 10000 in column 4, 5000 in column 6 and the rest blank gives 65000.
                sprSalary_Sheet1.Cells[nEpi, 12].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[nEpi, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[nEpi, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[nEpi, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[nEpi, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[nEpi, 10].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[nEpi, 11].Value));
                // Each partial sum fires txtTotalGrossSalary_TextChanged, which rederives net
                // salary and, from that, salary income.
                txtTotalGrossSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[nEpi, 12].Value)));
            }
        }

        private void sprsal171_Change(object sender, ChangeEventArgs e)
        {
            // Salary 1.7.1 Details [Basic Salary]
            var loopTo = (short)(sprSalary_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                sprSalary_Sheet1.Cells[i, 2].Value = 0;
            var loopTo1 = (short)(sprsal171_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo1; i++)
            {
                short k;
                // Column 0 of a detail row holds a 1-based salary row number, so 1 maps to row 0.
                // A blank or 0 gives -1, and that row is skipped.
                k = (short)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprsal171_Sheet1.Cells[i, 0].Value)) - 1d);
                if (k >= 0)
                {
                    // Several detail rows with the same number accumulate. Example: (1, 30000),
                    // (1, 20000) and (2, 15000) put 50000 in salary row 0 and 15000 in row 1.
                    sprSalary_Sheet1.Cells[k, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[k, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprsal171_Sheet1.Cells[i, 2].Value));
                }
            }

            // The gross totals are rerun so column 12 and txtTotalGrossSalary reflect the new
            // column 2.
            sprSalary_Change(null, null);
        }

        private void sprsal172_Change(object sender, ChangeEventArgs e)
        {
            // Salary 1.7.2 Details [Allowances]
            var loopTo = (short)(sprSalary_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                sprSalary_Sheet1.Cells[i, 4].Value = 0;
            var loopTo1 = (short)(sprSal172_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo1; i++)
            {
                short k;
                // A row number of 0 (including blank) or one above the count of non-empty salary
                // rows is sent to row 0. Example: 5 with three salary rows posts into the first
                // row.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[i, 0].Value)) == 0d | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[i, 0].Value)) > sprSalary_Sheet1.NonEmptyRowCount)
                {
                    k = 0;
                }
                else
                {
                    // A row number in range maps to a 0-based index, so 2 goes to row 1.
                    k = (short)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[i, 0].Value)) - 1d);
                }

                sprSalary_Sheet1.Cells[k, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[k, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal172_Sheet1.Cells[i, 2].Value));
            }

            sprSalary_Change(null, null);
        }

        private void sprsal173_Change(object sender, ChangeEventArgs e)
        {
            // Salary 1.7.3 Details [Perquisites]
            var loopTo = (short)(sprSalary_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                sprSalary_Sheet1.Cells[i, 6].Value = 0;
            var loopTo1 = (short)(sprSal173_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo1; i++)
            {
                short k;
                // As with allowances, 0, blank or an out-of-range row number posts into the first
                // salary row.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[i, 0].Value)) == 0d | Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[i, 0].Value)) > sprSalary_Sheet1.NonEmptyRowCount)
                {
                    k = 0;
                }
                else
                {
                    k = (short)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[i, 0].Value)) - 1d);
                }

                sprSalary_Sheet1.Cells[k, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalary_Sheet1.Cells[k, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal173_Sheet1.Cells[i, 2].Value));
            }

            sprSalary_Change(null, null);
        }

        private void btnSal171_Click(object sender, EventArgs e)
        {
            // All three panels are hidden, not just this one. The recompute then runs even if no
            // cell Change event fired, so closing the panel always refreshes column 2.
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal171_Change(null, null);
        }

        private void btnSal172_Click(object sender, EventArgs e)
        {
            // Closing the allowance panel reposts column 4 and the gross totals in the same way.
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal172_Change(null, null);
        }

        private void btnSal173_Click(object sender, EventArgs e)
        {
            // Closing the perquisite panel reposts column 6 and the gross totals.
            grbSal171.Visible = false;
            grbSal172.Visible = false;
            grbSal173.Visible = false;
            sprsal173_Change(null, null);
        }

        private void txtNetSalary_TextChanged(object sender, EventArgs e)
        {
            // Salary Income in (1.9) Part B
            txtSalaryIncome.Text = Conversions.ToString(Conversion.Val(txtNetSalary.Text) - Conversion.Val(txtDeductionUS16.Text));
        }

        private void txtTotalGrossSalary_TextChanged(object sender, EventArgs e)
        {
            // Net Salary
            txtNetSalary.Text = Conversions.ToString(Conversion.Val(txtTotalGrossSalary.Text) - Conversion.Val(txtTotalOtherAllowance.Text));
        }

        private void txtSal16ia_TextChanged(object sender, EventArgs e)
        {
            // Allowances under section 16
            txtDeductionUS16.Text = Conversions.ToString(Conversion.Val(txtSal16ia.Text) + Conversion.Val(txtSal16ii.Text) + Conversion.Val(txtSal16iii.Text));
        }

        private void spr80GA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = spr80GA_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void spr80GB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = spr80GB_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void spr80GC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = spr80GC_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void spr80GD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = spr80GD_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprAdvanceTax_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprTDS16_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprTDS16_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprTDS16A_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprTCS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprTCS_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprITR2CoOwnerProp_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprITR2CoOwnerProp_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprITR2SchdTR_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprITR2SchdTR_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprITR2SchFAB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprITR2SchFAB_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprITR2SchFAC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprITR2SchFAC_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprITR2SchFAD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView;
                sheetView = sprITR2SchFAD_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprITR2SchFAE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprITR2SchFAE_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprITR2SchFAE_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Only a close-up on column 10 is handled.
            if (e.Column == 10)
            {
                string StateName = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                if (StateName.Contains("-"))
                {
                    // The text after the first "-" is trimmed into column 11. Example: "ABC - 12"
                    // gives "12", and "A-B-C" gives "B".
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = VB.Strings.Trim(VB.Strings.Split(StateName, "-")[1]);
                }
                else
                {
                    // Text without a dash leaves column 11 blank rather than keeping an older
                    // value.
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = "";
                }

                // Tab is sent as a keystroke, so focus moves on from the combo cell after the
                // selection.
                SendKeys.Send("{Tab}");
            }
        }

        private void sprITR2SchFAF_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprITR2SchFAF_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprSchITR2FAA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprSchITR2FAA_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprSch10AA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprSch10AA_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprSchUD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheetView = sprSchUD_Sheet1;
                sheetView.RowCount += 1;
            }
        }

        private void sprSchIFPartenerDetail_Change(object sender, ChangeEventArgs e)
        {
            // Both totals are cleared so each run rebuilds them from every non-empty row.
            txtTotalAmtOfShare.Text = "";
            txtCapitalBalance.Text = "";
            var loopTo = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
            for (var Cnt = 0; Cnt <= loopTo; Cnt++)
            {
                // Column 5 sums into the share total and column 6 into the capital balance, both
                // with the same row loop.
                txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[Cnt, 5].Value)));
                txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[Cnt, 6].Value)));
            }
        }

        private void txtTotalSch10A_TextChanged(object sender, EventArgs e)
        {
            // Copies the numeric value of txtTotalSch10AA, not of the box named in the handler,
            // into the 10A deduction. A blank box gives "0".
            txtDeduction10A.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text));
        }

        private void sprHPInterest_Change(object sender, ChangeEventArgs e)
        {
            // The interest total restarts blank, which Val reads as 0, before column 7 of each
            // non-empty row is added.
            txttotHPInt.Text = "";
            var loopTo = (short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= loopTo; i++)
                txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHPInterest_Sheet1.Cells[i, 7].Value)));
        }
    }
}
