/*
 * Resets a tax return entry form to a blank state so a new return can be entered. ClearForm first
 * empties a set of named grid sheets and non-resident text fields. It then visits every tab page
 * and clears each spreadsheet control on it, leaving label rows, label columns and formula cells
 * in place. Finally it restores the Details buttons, sets default combo choices and the assessment
 * year prefix, and calls FillITRDetails with an empty string.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        /// <summary>
        /// Set by ClearForm to the first four characters of TPITRMod1.strAY; for example "2024-25"
        /// gives "2024".
        /// </summary>
        private string strAssessmentYear;
        internal virtual FpSpread sprITR2Sch5A { get; set; }
        internal virtual SheetView sprITR2CoOwnerProp_Sheet1 { get; set; }
        internal virtual ComboBox cboCivilCode { get; set; }
        internal virtual SheetView sprSal172_Sheet1 { get; set; }
        internal virtual SheetView sprSal173_Sheet1 { get; set; }
        internal virtual FpSpread sprSTCGLand { get; set; }
        internal virtual FpSpread sprLTCGLand { get; set; }
        internal virtual SheetView sprLTCGDeduct1_Sheet1 { get; set; }
        internal virtual ComboBox cboNonResJuri { get; set; }

        // ---------------------------------------------------------------------
        // Clears all values of the form, so that every control is covered.
        // ---------------------------------------------------------------------
        private void ClearForm()
        {
            // Left side controls will be in different groupboxes. So, we need to go one by one.
            spr80GGC_Sheet1.RowCount = 0;
            // Setting RowCount to 0 first drops every existing row and its data, and setting it
            // back to 1 leaves a single fresh row for entry. Without the zero step, old rows would
            // keep their contents.
            spr80GGC_Sheet1.RowCount = 1;
            spr80DD_Sheet1.RowCount = 0;
            spr80DD_Sheet1.RowCount = 1;
            spr80U_Sheet1.RowCount = 0;
            spr80U_Sheet1.RowCount = 1;
            sprsal171_Sheet1.RowCount = 0;
            sprsal171_Sheet1.RowCount = 1;
            sprSal172_Sheet1.RowCount = 0;
            sprSal172_Sheet1.RowCount = 1;
            sprSal173_Sheet1.RowCount = 0;
            sprSal173_Sheet1.RowCount = 1;
            sprSTCGBuyer_Sheet1.RowCount = 0;
            sprSTCGBuyer_Sheet1.RowCount = 1;
            sprLTCGBuyer_Sheet1.RowCount = 0;
            sprLTCGBuyer_Sheet1.RowCount = 1;
            sprSTCG1_Sheet1.RowCount = 0;
            sprSTCG1_Sheet1.RowCount = 1;
            // sprSTCG2 and sprDeduct8 are left with no rows at all, unlike the other sheets, which
            // get a blank row back.
            sprSTCG2_Sheet1.RowCount = 0;
            sprDeduct8_Sheet1.RowCount = 0;
            sprITR2CoOwnerProp_Sheet1.RowCount = 0;
            sprITR2CoOwnerProp_Sheet1.RowCount = 1;
            sprTenantDetails_Sheet1.RowCount = 0;
            sprTenantDetails_Sheet1.RowCount = 1;
            sprVDA_Sheet1.RowCount = 0;
            // The VDA sheet gets five blank rows back instead of one.
            sprVDA_Sheet1.RowCount = 5;
            sprLTCGDeduct1_Sheet1.RowCount = 0;
            sprLTCGDeduct1_Sheet1.RowCount = 1;
            cboNonResJuri.Text = "";
            txtNonResTIN.Text = "";
            txtNonResPeriod.Text = "";
            txtNonResTIN2.Text = "";

            // In this form, there are no right side controls. So, no need to worry about that.
            foreach (TabPage Tpage1 in TabControl1.TabPages)
            {
                // Only the direct children of each tab page are enumerated, so a spread placed
                // inside a group box on the page is not matched here.
                foreach (object Contrl1 in Tpage1.Controls)
                {
                    if (Contrl1 is FarPoint.Win.Spread.FpSpread)
                    {
                        FpSpread Sprd1 = (FpSpread)Contrl1;
                        short iStartRow = 0;
                        short iStartColumn = 0;

                        // Here, we need to clear a few specific controls
                        switch (((FpSpread)Contrl1).Name ?? "")
                        {

                            case "sprHouseProperty":
                            case "sprCurrYearSetoff":
                            case "sprSetoffBfLosses":
                            case "sprBfCfLosses":
                                {
                                    // Do not touch Headers
                                    iStartColumn = 1;
                                    break;
                                }
                            case "sprCGSetOffLOsses":
                                {
                                    iStartColumn = 2;
                                    break;
                                }
                            case "sprSTCG":
                            case "sprLTCG":
                                {
                                    iStartColumn = 4;
                                    break;
                                }
                            case "sprSchAL":
                                {
                                    iStartColumn = 5;
                                    break;
                                }
                            case "sprSchAL17":
                                {
                                    iStartColumn = 1;
                                    break;
                                }
                            case "sprSTCGLand":
                            case "sprLTCGLand":
                                {
                                    // These two land grids also skip their first two rows, as well
                                    // as the four label columns.
                                    iStartRow = 2;
                                    iStartColumn = 4;
                                    break;
                                }
                            case "sprSetOffCY":
                            case "sprOSAccruDtls":
                                {
                                    iStartColumn = 1;
                                    break;
                                }
                            case "sprITR2Sch5A":
                                {
                                    // The loop below starts at row 3, so the two entry cells in
                                    // rows 0 and 1 are blanked here. Row 2 is not touched.
                                    Sprd1.ActiveSheet.Cells[0, 2].Text = "";
                                    Sprd1.ActiveSheet.Cells[1, 2].Text = "";
                                    iStartRow = 3;
                                    iStartColumn = 2;
                                    break;
                                }
                            case "sprSchAMTC":
                                {
                                    iStartRow = 7;
                                    iStartColumn = 1;
                                    break;
                                }
                        }
                        // Both values still 0 means no case matched, so the spread is treated as a
                        // plain list: every row is removed and two blank rows are added.
                        if (iStartRow == 0 & iStartColumn == 0)
                        {
                            Sprd1.ActiveSheet.RowCount = 0;
                            Sprd1.ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            {
                                var withBlock = Sprd1.ActiveSheet;
                                // The loops stop at the last non-empty row and column, since cells
                                // beyond them hold nothing. With an empty sheet, loopTo is -1 and
                                // no row is visited. The checked arithmetic throws
                                // OverflowException instead of wrapping.
                                int loopTo = checked(withBlock.NonEmptyRowCount - 1);
                                for (int Row1 = iStartRow, loopTo1 = loopTo; Row1 <= loopTo1; Row1 = checked(Row1 + 1))
                                {
                                    int loopTo2 = checked(withBlock.NonEmptyColumnCount - 1);
                                    for (int Col1 = iStartColumn, loopTo3 = loopTo2; Col1 <= loopTo3; Col1 = checked(Col1 + 1))
                                    {
                                        // Check boxes are unticked. Then any cell without a
                                        // formula has its text blanked, while formula cells are
                                        // kept so they recompute from the cleared inputs. A check
                                        // box with no formula gets both steps.
                                        if (withBlock.Cells[Row1, Col1].CellType is CheckBoxCellType)
                                            withBlock.Cells[Row1, Col1].Value = false;
                                        if (Operators.CompareString(withBlock.Cells[Row1, Col1].Formula, "", false) == 0)
                                            withBlock.Cells[Row1, Col1].Text = "";
                                    }
                                }
                            }
                        }
                    }
                }
                object argCntrl1 = Tpage1;
                // The tab page is passed by reference to TPITRMod1.ClearControlText after its
                // spreads have been handled.
                TPITRMod1.ClearControlText(ref argCntrl1);
            }
            {
                var withBlock = sprSTCG_Sheet1;
                // A ButtonCellType labelled Details is put back in column 4 at rows 44 and 51,
                // with each value reset to 0. One cell type instance is shared by both cells.
                ButtonCellType pCellType1 = new ButtonCellType();
                pCellType1.Text = "Details";
                withBlock.Cells[44, 4].CellType = pCellType1;
                withBlock.Cells[44, 4].Value = 0;
                withBlock.Cells[51, 4].CellType = pCellType1;
                withBlock.Cells[51, 4].Value = 0;
            }
            {
                var withBlock = sprLTCG_Sheet1;
                // The same Details buttons are restored on the LTCG sheet at rows 92 and 99 of
                // column 4.
                ButtonCellType pCellType1 = new ButtonCellType();
                pCellType1.Text = "Details";
                withBlock.Cells[92, 4].CellType = pCellType1;
                withBlock.Cells[92, 4].Value = 0;
                withBlock.Cells[99, 4].CellType = pCellType1;
                withBlock.Cells[99, 4].Value = 0;
            }
            // The civil code combo defaults to its second item, index 1.
            cboCivilCode.SelectedIndex = 1;
            // Strings.Mid is 1-based, so this takes characters 1 to 4 of strAY.
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            // Called after strAssessmentYear is set, with an empty string as its argument.
            FillITRDetails("");
            // The return type is set to the first item only when it is blank; an existing choice
            // is kept.
            if (Operators.CompareString(cboReturnType.Text, "", false) == 0)
                cboReturnType.SelectedIndex = 0;
        }
    }
}
