/*
 * Code-behind for one tab set of an ITR form, where edits in FarPoint spreadsheet grids are turned
 * into row results and running totals shown in text boxes. The ESOP grid's button opens a shared
 * details group box and loads its sheet, and the ESOP grid's change handler keeps a per-row
 * difference and its total up to date. Four donation grids, suffixed A to D, each have a
 * cell-changed handler that clears its own four total boxes, recomputes one derived column per row
 * and adds up the columns again. The handlers share no state except the ITRDetailsTag field.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Text boxes that end in A, B, C or D hold the totals for the grid with the same letter,
        /// and only that grid's cell-changed handler writes them.
        /// </summary>
        internal virtual TextBox txtOthDonationD { get; set; }
        internal virtual TextBox txtCashDonationd { get; set; }
        internal virtual TextBox txtOthDonationC { get; set; }
        internal virtual TextBox txtCashDonationC { get; set; }
        internal virtual TextBox txtCashDonationB { get; set; }
        internal virtual TextBox txtOthDonationB { get; set; }
        internal virtual TextBox txtOthDonationA { get; set; }
        internal virtual TextBox txtCashDonationA { get; set; }
        internal virtual TextBox txtELgAmtDonationD { get; set; }
        internal virtual TextBox txtELgAmtDonationA { get; set; }
        internal virtual TextBox txtELgAmtDonationC { get; set; }
        internal virtual TextBox txtELgAmtDonationB { get; set; }
        internal virtual TextBox txtAmtDonationD { get; set; }
        internal virtual TextBox txtAmtDonationC { get; set; }
        internal virtual TextBox txtAmtDonationA { get; set; }
        internal virtual TextBox txtAmtDonationB { get; set; }
        /// <summary>
        /// Sheets of the four donation grids; A, B and C use the same column layout, while D has
        /// every column moved one place to the right.
        /// </summary>
        internal virtual SheetView spr80GA_Sheet1 { get; set; }
        internal virtual SheetView spr80GD_Sheet1 { get; set; }
        internal virtual SheetView spr80GC_Sheet1 { get; set; }
        internal virtual SheetView spr80GB_Sheet1 { get; set; }

        /// <summary>
        /// Holds the Tag of ESOP column 5, read as a string; it is assigned just before
        /// ITRDetailsSheet is called.
        /// </summary>
        string ITRDetailsTag;

        private void sprESOP_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            // Adding the group box to TabPage13 moves it onto this tab, and BringToFront draws it
            // above the tab's other controls.
            TabPage13.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprESOP_Sheet1.Columns[5].Tag);
            ITRDetailsSheet();
        }

        private void sprESOP_Change(object sender, ChangeEventArgs e)
        {
            // The total starts at zero and is rebuilt from every row on each change, so edited or
            // removed rows are never counted twice.
            txtTotalTaxAttributedAmt.Text = Conversions.ToString(0);
            short i;
            // With no non-empty rows, last is -1 and the loop does not run, so the total stays 0;
            // the checked short cast throws when the row count is above 32768.
            short last = checked((short)(sprESOP_Sheet1.NonEmptyRowCount - 1));
            for (i = 0; i <= last; i = checked((short)(i + 1)))
            {
                // Column 7 is column 1 minus column 6, with blank or non-numeric cells read as 0
                // by Val; for example 1000 and 400 give 600.
                sprESOP_Sheet1.Cells[i, 7].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprESOP_Sheet1.Cells[i, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprESOP_Sheet1.Cells[i, 6].Value)));
                // Negative results are floored at zero before they are added: column 1 of 500
                // against column 6 of 700 stores 0, so the row adds nothing to the total.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprESOP_Sheet1.Cells[i, 7].Value)) < 0)
                {
                    sprESOP_Sheet1.Cells[i, 7].Value = 0;
                }
                txtTotalTaxAttributedAmt.Text = Conversions.ToString(Conversion.Val(txtTotalTaxAttributedAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprESOP_Sheet1.Cells[i, 7].Value)));
            }
        }

        private void spr80GD_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            // All four D totals are reset first, because the loop below only adds onto whatever
            // the boxes already hold.
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            int last = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= last; i++)
            {
                spr80GD_Sheet1.Cells[i, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[i, 8].Value));
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                // Column 10 is only added up here and not worked out, so the eligible total
                // depends on whatever the row holds there.
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }
        }

        private void spr80GC_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            int last = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= last; i++)
            {
                // In grid C, column 8 is set to column 6 plus column 7 and is written before it is
                // added to the amount total.
                spr80GC_Sheet1.Cells[i, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[i, 7].Value));
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                // Column 9 of grid C is added to the eligible total as it is found.
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
            }
        }

        private void spr80GB_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            int last = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= last; i++)
            {
                // Grid B uses the same layout as C: column 8 is columns 6 and 7 added, and it is
                // then summed with cash (6), other (7) and eligible (9).
                spr80GB_Sheet1.Cells[i, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[i, 7].Value));
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
            }
        }

        private void spr80GA_Sheet1_CellChanged(object sender, SheetViewEventArgs e)
        {
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            short i;
            // Grid A counts rows with a checked short, like the ESOP grid, so more than 32768
            // non-empty rows raise an overflow; the other grids count with an int.
            short last = checked((short)(spr80GA_Sheet1.NonEmptyRowCount - 1));
            for (i = 0; i <= last; i = checked((short)(i + 1)))
            {
                spr80GA_Sheet1.Cells[i, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GA_Sheet1.Cells[i, 7].Value));
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 6].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
            }
        }

        private void btnITRDetails_MouseUp(object sender, MouseEventArgs e)
        {
        }
    }
}
