/*
 * Handles form-level housekeeping for this return-entry form. ClearForm empties every data grid
 * and then blanks the text of the controls on each tab page, so the form can be filled again.
 * Closing the form reads the return file named by the assessee's File_No. The key handler maps F2
 * through F11 to the matching toolbar click handlers.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using static ElveTra.TPITRMod1;
using Cell = FarPoint.Win.Spread.Cell;

namespace ElveTra
{
    public partial class frmITR4U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Grids are reset in two ways. ClearRange removes cell data but keeps the row count.
        /// Setting RowCount to 0 and back throws away every row and leaves fresh empty ones.
        /// </summary>
        private void ClearForm()
        {
            // The range is bounded by NonEmptyRowCount and NonEmptyColumnCount. For example, if 3
            // rows and 4 columns hold data, cells 0..2 by 0..3 are cleared. The last argument true
            // clears data only, so cell formatting stays.
            sprDeduction_Sheet1.ClearRange(0, 0, sprDeduction_Sheet1.NonEmptyRowCount, sprDeduction_Sheet1.NonEmptyColumnCount, true);
            sprExemptIncome_Sheet1.ClearRange(0, 0, sprExemptIncome_Sheet1.NonEmptyRowCount, sprExemptIncome_Sheet1.NonEmptyColumnCount, true);
            sprTaxPayment_Sheet1.ClearRange(0, 0, sprTaxPayment_Sheet1.NonEmptyRowCount, sprTaxPayment_Sheet1.NonEmptyColumnCount, true);
            sprNatureOfBusiness_Sheet1.ClearRange(0, 0, sprNatureOfBusiness_Sheet1.NonEmptyRowCount, sprNatureOfBusiness_Sheet1.NonEmptyColumnCount, true);
            spr44AE_Sheet1.ClearRange(0, 0, spr44AE_Sheet1.NonEmptyRowCount, spr44AE_Sheet1.NonEmptyColumnCount, true);
            sprTDSOnSalary_Sheet1.ClearRange(0, 0, sprTDSOnSalary_Sheet1.NonEmptyRowCount, sprTDSOnSalary_Sheet1.NonEmptyColumnCount, true);
            sprTDSOnOthThanSal_Sheet1.ClearRange(0, 0, sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount, sprTDSOnOthThanSal_Sheet1.NonEmptyColumnCount, true);
            sprTCS_Sheet1.ClearRange(0, 0, sprTCS_Sheet1.NonEmptyRowCount, sprTCS_Sheet1.NonEmptyColumnCount, true);
            // Dropping to 0 rows and then restoring 1 leaves exactly one blank row for entry,
            // whatever number of rows was there before.
            sprTDS26QC_Sheet1.RowCount = 0;
            sprTDS26QC_Sheet1.RowCount = 1;
            sprOS_Sheet1.RowCount = 0;
            sprOS_Sheet1.RowCount = 1;
            sprSalAllowance_Sheet1.RowCount = 0;
            sprSalAllowance_Sheet1.RowCount = 1;
            sprExemptIncome_Sheet1.RowCount = 0;
            sprExemptIncome_Sheet1.RowCount = 1;
            sprSal89A_Sheet1.RowCount = 0;
            sprSal89A_Sheet1.RowCount = 1;
            spr80GA_Sheet1.ClearRange(0, 0, spr80GA_Sheet1.NonEmptyRowCount, spr80GA_Sheet1.NonEmptyColumnCount, true);
            spr80GB_Sheet1.ClearRange(0, 0, spr80GB_Sheet1.NonEmptyRowCount, spr80GB_Sheet1.NonEmptyColumnCount, true);
            spr80GC_Sheet1.ClearRange(0, 0, spr80GC_Sheet1.NonEmptyRowCount, spr80GC_Sheet1.NonEmptyColumnCount, true);
            spr80GD_Sheet1.ClearRange(0, 0, spr80GD_Sheet1.NonEmptyRowCount, spr80GD_Sheet1.NonEmptyColumnCount, true);
            sprSchBA_Sheet1.ClearRange(0, 0, sprSchBA_Sheet1.NonEmptyRowCount, sprSchBA_Sheet1.NonEmptyColumnCount, true);
            // Only columns 1 to 5 of the first row are blanked. Column 0 and any other rows keep
            // their contents.
            sprOSAccruDtls_Sheet1.Cells[0, 1].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 2].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 3].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 4].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 5].Text = "";
            // The GST grid is rebuilt with two blank rows rather than the single row the other
            // grids get.
            sprGST_Sheet1.RowCount = 0;
            sprGST_Sheet1.RowCount = 2;
            spr80GGC_Sheet1.ClearRange(0, 0, spr80GGC_Sheet1.NonEmptyRowCount, spr80GGC_Sheet1.NonEmptyColumnCount, true);
            spr80DD_Sheet1.ClearRange(0, 0, spr80DD_Sheet1.NonEmptyRowCount, spr80DD_Sheet1.NonEmptyColumnCount, true);
            spr80U_Sheet1.ClearRange(0, 0, spr80U_Sheet1.NonEmptyRowCount, spr80U_Sheet1.NonEmptyColumnCount, true);

            // The foreach variable is read-only and the helper takes a ref object. Each page is
            // therefore copied into a local object variable before the call.
            foreach (TabPage pagetab in TabControl1.TabPages)
            {
                object pageObj = pagetab;
                TPITRMod1.ClearControlText(ref pageObj);
            }
        }

        /// <summary>
        /// Runs when the form closes. It reads the return file for the File_No in the first row of
        /// dtAssesseeInfo, so that table must hold at least one row or Rows[0] throws.
        /// </summary>
        private void frmITR4U_FormClosing(object sender, FormClosingEventArgs e)
        {
            clsReturnFile ReturnFileObj = new clsReturnFile();
            ReturnFileObj.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }

        /// <summary>
        /// Each shortcut calls its click handler directly, passing the KeyEventArgs as the
        /// EventArgs. Keys outside F2 to F11 fall through every branch and do nothing.
        /// </summary>
        private void frmITR4US_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2) // fill Form
            {
                PicFillFrmComputation_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F3) // save
            {
                PicSave_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F4) // validate data
            {
                PicValidateData_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F5) // ack no
            {
                PicNonEReturnAckno_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F6) // Create json
            {
                PicGenerateJson_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F7) // Validate json
            {
                picValidateJson_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F8) // Preview
            {
                PicPreview_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F9) // Print
            {
                PicPrint_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F10) // Import Json
            {
                PicImportJson_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F11) // Upload Return
            {
                PicUploadReturn_Click(sender, e);
            }
        }
    }
}
