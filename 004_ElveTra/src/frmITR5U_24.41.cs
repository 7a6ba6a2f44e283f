/*
 * Handlers for the shared ITR details grid. A click in the long-term land gains grid shows the
 * details group box, picks a detail tag from the clicked row or cell, and calls ITRDetailsSheet.
 * Later edits in the details grid re-total one tag-dependent column into txtITRDetails, and
 * advancing past the last cell appends a row.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage15.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Rows 13 and 15 get fixed tags; any other row uses the Tag stored on the clicked
            // cell.
            if (e.Row == 13)
            {
                ITRDetailsTag = "LTCG_LandDed";
            }
            else if (e.Row == 15)
            {
                ITRDetailsTag = "LTCG_Land";
            }
            else
            {
                ITRDetailsTag = Conversions.ToString(this.sprLTCGLand_Sheet1.Cells[e.Row, e.Column].Tag);
            }
            // The tag is set before this call, so ITRDetailsSheet sees the current selection.
            this.ITRDetailsSheet();
        }

        private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView = this.sprITRDetails_Sheet1;
                int rowCount = sheetView.RowCount;
                // AdvanceNext means the user moved forward off the grid's edge, so one row is
                // appended to let entry continue; checked throws on overflow.
                sheetView.RowCount = checked(rowCount + 1);
            }
        }

        private void sprITRDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Column 1 is summed for any tag not matched below.
            short num = 1;
            string text = ITRDetailsTag;
            if (Operators.CompareString(text, "STCG_DeemedCG", false) == 0)
            {
                num = 4;
            }
            else if (Operators.CompareString(text, "STCG_LandDed", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(text, "STCG_Land", false) == 0)
            {
                num = 5;
            }
            else if (Operators.CompareString(text, "LTCG_Land", false) == 0)
            {
                num = 5;
            }
            else if (Operators.CompareString(text, "LTCG_Improve", false) == 0)
            {
                num = 3;
            }
            else if (Operators.CompareString(text, "LTCG_DeemedInc", false) == 0)
            {
                num = 4;
            }
            else if (Operators.CompareString(text, "LTCG_LandDed", false) == 0)
            {
                num = 2;
            }
            else if (Operators.CompareString(text, "PL_OthBadD", false) == 0)
            {
                num = 9;
            }
            else if (Operators.CompareString(text, "PL_44AE", false) == 0)
            {
                num = 4;
            }
            // The total is rebuilt from zero on every change rather than adjusted by the edited
            // value.
            this.txtITRDetails.Text = Conversions.ToString(0);
            checked
            {
                int num2 = this.sprITRDetails_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= num2; i++)
                {
                    // Val treats blank or non-numeric cells as 0; for example, tag LTCG_Improve
                    // sums column 3, so cells of 100 and 250 give 350.
                    this.txtITRDetails.Text = Conversions.ToString(Conversion.Val(this.txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITRDetails_Sheet1.Cells[i, (int)num].Value)));
                }
            }
        }
    }
}
