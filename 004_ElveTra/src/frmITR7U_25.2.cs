/*
 * Handles two grid events: hovering over the exempt-income grid passes its sender and two fixed
 * keys to ShowToolTip, and advancing in the other-audit grid reports the active row and cell to
 * the shared ITR7UForm helper.
 */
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
            // Skips the tooltip call when no sender is supplied.
            if (!VB.Information.IsNothing(sender))
            {
                ShowToolTip(sender, "ExemptIncomeUS1021", "Schedule-EI21");
            }
        }



        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
        private void sprOtherAudit_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            ITR7UForm.SchOtherAuditEnter(mITR7U.Audit.FormName, sprOtherAudit.ActiveSheet.ActiveRowIndex);
            ITR7UForm.FormulaRow = sprOtherAudit.ActiveSheet.ActiveRowIndex;
            ITR7UForm.FormulaCol = sprOtherAudit.ActiveSheet.ActiveColumnIndex;
            // Uses the row being advanced to, at fixed column 2, rather than the active column
            // recorded above.
            ITR7UForm.SchColEnter(sprOtherAudit.ActiveSheet.Cells[e.NewRow, 2]);
        }
    }
}
