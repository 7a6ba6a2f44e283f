using System;
using System.IO.Compression;
using ElvaTec;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;
using VB = Microsoft.VisualBasic;
using FarPoint.Win.Spread.Model;
using System.Xml.XPath;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        private void sprExmpIncomeUS1021_MouseHover(object sender, System.EventArgs e)
        {
            // The tooltip is shown only when the event has a sender.
            if (!VB.Information.IsNothing(sender))
            {
                ShowToolTip(sender, "ExemptIncomeUS1021", "Schedule-EI21");
            }
        }

        private void sprSchER_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Only the "Cheque no/DD No" column opens the lookup. A button in any other column
            // does nothing here.
            if (sprSchER.ActiveSheet.GetColumnLabel(e.Row, e.Column) == "Cheque no/DD No")
            {
                int row = 0;
                FarPoint.Win.Spread.FpSpread spread = sprSchER;
                // PassValue takes the grid by ref and may replace it, so the field is reassigned
                // from the local copy afterwards. The returned row is where the active cell lands.
                row = gobALS.frmAddressLookup.PassValue(e.Row, ref spread);
                sprSchER = spread;
                sprSchER.ShowRow(0, e.Row, FarPoint.Win.Spread.VerticalPosition.Top);
                sprSchER.ActiveSheet.SetActiveCell(row, 2);
            }
        }



        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        private void sprOtherAudit_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // This runs before FormulaRow/FormulaCol are updated, so it still sees their previous
            // values. ActiveRowIndex is the row being left, while e.NewRow is the row being
            // entered.
            ITR7UForm.SchOtherAuditEnter(mITR7U.Audit.FormName, sprOtherAudit.ActiveSheet.ActiveRowIndex);
            ITR7UForm.FormulaRow = sprOtherAudit.ActiveSheet.ActiveRowIndex;
            ITR7UForm.FormulaCol = sprOtherAudit.ActiveSheet.ActiveColumnIndex;
            ITR7UForm.SchColEnter(sprOtherAudit.ActiveSheet.Cells[e.NewRow, 2]);
        }
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        private void lblDITLogin_Click(object sender, System.EventArgs e)
        {
            GetAssetFile();
        }
    }
}
