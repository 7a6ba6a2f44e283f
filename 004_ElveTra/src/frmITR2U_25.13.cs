/*
 * Resets the return-entry form to a blank state. Some detail grids are cut back to zero or one
 * row, and several fixed grids have their data cleared in place. Then each tab page is walked:
 * each spreadsheet placed directly on it is either rebuilt with two empty rows or has its
 * non-formula cells blanked from a per-grid starting row and column, and the page itself is passed
 * to TPITRMod1.ClearControlText. Finally captions and button cells are written back, defaults are
 * set, the assessment year is derived from TPITRMod1.strAY, and FillITRDetails is called with an
 * empty string.
 */
using System.Reflection.Emit;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf.Parsing;
using System.Diagnostics.CodeAnalysis;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        private void ClearForm()
        {
            // Setting RowCount to 0 and then 1 drops every existing row with its contents and
            // leaves a single empty row for new entry; a grid that held 5 rows ends with exactly 1
            // blank row.
            spr80GGC_Sheet1.RowCount = 0;
            spr80GGC_Sheet1.RowCount = 1;
            spr80DD_Sheet1.RowCount = 0;
            spr80DD_Sheet1.RowCount = 1;
            spr80U_Sheet1.RowCount = 0;
            spr80U_Sheet1.RowCount = 1;
            // ClearRange starts at cell 0,0 and spans the non-empty row and column counts, so only
            // the used block is cleared; the final true clears data only, so rows, formatting and
            // cell types stay. On an empty sheet both counts are 0 and nothing is cleared.
            sprInt80E_Sheet1.ClearRange(0, 0, sprInt80E_Sheet1.NonEmptyRowCount, sprInt80E_Sheet1.NonEmptyColumnCount, true);
            sprInt80EE_Sheet1.ClearRange(0, 0, sprInt80EE_Sheet1.NonEmptyRowCount, sprInt80EE_Sheet1.NonEmptyColumnCount, true);
            sprInt80EEA_Sheet1.ClearRange(0, 0, sprInt80EEA_Sheet1.NonEmptyRowCount, sprInt80EEA_Sheet1.NonEmptyColumnCount, true);
            sprInt80EEB_Sheet1.ClearRange(0, 0, sprInt80EEB_Sheet1.NonEmptyRowCount, sprInt80EEB_Sheet1.NonEmptyColumnCount, true);
            spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);
            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns1a_Sheet1.ClearRange(0, 0, spr80DHealthIns1a_Sheet1.NonEmptyRowCount, spr80DHealthIns1a_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns1b_Sheet1.ClearRange(0, 0, spr80DHealthIns1b_Sheet1.NonEmptyRowCount, spr80DHealthIns1b_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns2a_Sheet1.ClearRange(0, 0, spr80DHealthIns2a_Sheet1.NonEmptyRowCount, spr80DHealthIns2a_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns2b_Sheet1.ClearRange(0, 0, spr80DHealthIns2b_Sheet1.NonEmptyRowCount, spr80DHealthIns2b_Sheet1.NonEmptyColumnCount, true);
            sprVDA_Sheet1.ClearRange(0, 0, sprVDA_Sheet1.NonEmptyRowCount, sprVDA_Sheet1.NonEmptyColumnCount, true);

            // The salary schedule and buyer grids use the same truncate-to-one-row pattern as the
            // deduction grids above.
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
            // Unlike its neighbours, sprSTCG2 is left with zero rows and gets no blank row back;
            // sprDeduct8 below is handled the same way.
            sprSTCG2_Sheet1.RowCount = 0;
            sprDeduct8_Sheet1.RowCount = 0;
            sprITR2CoOwnerProp_Sheet1.RowCount = 0;
            sprITR2CoOwnerProp_Sheet1.RowCount = 1;
            sprTenantDetails_Sheet1.RowCount = 0;
            sprTenantDetails_Sheet1.RowCount = 1;
            sprLTCGDeduct1_Sheet1.RowCount = 0;
            sprLTCGDeduct1_Sheet1.RowCount = 1;

            // The non-resident jurisdiction and TIN fields are not grids, so they are blanked one
            // by one.
            cboNonResJuri.Text = "";
            txtNonResTIN.Text = "";
            txtNonResPeriod.Text = "";
            txtNonResTIN2.Text = "";

            foreach (TabPage CurrTab in TabControl1.TabPages)
            {
                foreach (object ctrl in CurrTab.Controls)
                {
                    // Only spreadsheets that sit directly in the tab page's Controls collection
                    // are matched here; a grid nested inside a panel or group box is not reached
                    // by this test.
                    if (ctrl is FarPoint.Win.Spread.FpSpread)
                    {
                        {
                            var withBlock = (FarPoint.Win.Spread.FpSpread)ctrl;
                            // c and R are the first column and row that get blanked; cells to the
                            // left of c or above R hold fixed labels and are kept. Both staying 0
                            // marks a grid with no fixed layout, which is rebuilt instead.
                            short c = 0;
                            short R = 0;
                            switch (((FarPoint.Win.Spread.FpSpread)ctrl).Name)
                            {
                                case "sprHouseProperty":
                                    {
                                        c = 1;
                                        break;
                                    }
                                case "sprCurrYearSetoff":
                                    {
                                        c = 1;
                                        break;
                                    }
                                case "sprCGSetOffLOsses":
                                    {
                                        c = 2;
                                        break;
                                    }
                                case "sprSetoffBfLosses":
                                    {
                                        c = 1;
                                        break;
                                    }
                                case "sprBfCfLosses":
                                    {
                                        c = 1;
                                        break;
                                    }
                                case "sprSTCG":
                                    {
                                        c = 4;
                                        break;
                                    }
                                case "sprLTCG":
                                    {
                                        c = 4;
                                        break;
                                    }
                                case "sprSchAL":
                                    {
                                        c = 5;
                                        break;
                                    }
                                case "sprSchAL17":
                                    {
                                        c = 1;
                                        break;
                                    }
                                case "sprSTCGLand":
                                    {
                                        c = 4;
                                        R = 2;
                                        break;
                                    }
                                case "sprLTCGLand":
                                    {
                                        c = 4;
                                        R = 2;
                                        break;
                                    }
                                case "sprSetOffCY":
                                    {
                                        c = 1;
                                        break;
                                    }
                                case "sprOSAccruDtls":
                                    {
                                        c = 1;
                                        break;
                                    }
                                case "sprITR2Sch5A":
                                    {
                                        // This grid's blanking starts at row 3, so the two entries
                                        // in column 2 of rows 0 and 1 are cleared here by hand.
                                        withBlock.ActiveSheet.Cells[0, 2].Text = "";
                                        withBlock.ActiveSheet.Cells[1, 2].Text = "";
                                        R = 3;
                                        c = 2;
                                        break;
                                    }
                                case "sprSchAMTC":
                                    {
                                        R = 7;
                                        c = 1;
                                        break;
                                    }
                                case "sprHRACalculation":
                                    {
                                        c = 1;
                                        break;
                                    }
                                case "sprESOP":
                                    {
                                        c = 1;
                                        break;
                                    }
                            }
                            // A grid whose name matches none of the cases is emptied and given two
                            // fresh rows. Any grid that set R or c, even to 1, is cleared cell by
                            // cell instead, so its layout is kept.
                            if (R == 0 & c == 0)
                            {
                                withBlock.ActiveSheet.RowCount = 0;
                                withBlock.ActiveSheet.RowCount = 2;
                            }
                            else
                            {
                                // The bounds are read once from the non-empty counts before the
                                // loops run. For sprSTCGLand (R = 2, c = 4) with 10 used rows and
                                // 8 used columns, rows 2 to 9 and columns 4 to 7 are visited.
                                var loopTo = withBlock.ActiveSheet.NonEmptyRowCount - 1;
                                for (int i = R; i <= loopTo; i++)
                                {
                                    var loopTo1 = withBlock.ActiveSheet.NonEmptyColumnCount - 1;
                                    for (int j = c; j <= loopTo1; j++)
                                    {
                                        // Checkbox cells are reset by value, so a ticked box
                                        // becomes unticked.
                                        if (withBlock.ActiveSheet.Cells[i, j].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                            withBlock.ActiveSheet.Cells[i, j].Value = false;
                                        // Cells that carry a formula are skipped, so their
                                        // formulas stay in place; every other visited cell has its
                                        // text blanked. A null formula counts as none.
                                        if ((withBlock.ActiveSheet.Cells[i, j].Formula ?? "") == "")
                                            withBlock.ActiveSheet.Cells[i, j].Text = "";
                                    }
                                }
                            }
                        }
                    }
                }
                // Clear Tab Page Controls
                object argAction = CurrTab;
                // The tab page is first copied into an object variable because ClearControlText
                // takes a ref object parameter, and a ref argument must be a variable of exactly
                // that type.
                TPITRMod1.ClearControlText(ref argAction);
            }
            // One ButtonCellType instance captioned Details is shared by all four cells below, and
            // each of those cells is given the value 0.
            var ButtonCell1 = new FarPoint.Win.Spread.CellType.ButtonCellType();
            ButtonCell1.Text = "Details";
            sprSTCG_Sheet1.Cells[49, 4].CellType = ButtonCell1;
            sprSTCG_Sheet1.Cells[49, 4].Value = 0;
            sprSTCG_Sheet1.Cells[57, 4].CellType = ButtonCell1;
            sprSTCG_Sheet1.Cells[57, 4].Value = 0;
            sprLTCG_Sheet1.Cells[143, 4].CellType = ButtonCell1;
            sprLTCG_Sheet1.Cells[143, 4].Value = 0;
            sprLTCG_Sheet1.Cells[156, 4].CellType = ButtonCell1;
            sprLTCG_Sheet1.Cells[156, 4].Value = 0;


            // The loop blanked sprSTCG from column 4 onward starting at row 0, which takes in
            // these two caption cells, so the split between transfers before and from 23rd July
            // 2024 is written back.
            sprSTCG_Sheet1.Cells[0, 4].Text = "where transfer is before 23rd July 2024";
            sprSTCG_Sheet1.Cells[0, 5].Text = "where transfer is on or after 23rd July 2024";

            // The same caption pair is restored at each LTCG section heading row (0, 10, 30, 77
            // and 125), since the loop also blanked sprLTCG from column 4.
            sprLTCG_Sheet1.Cells[0, 4].Text = "where transfer is before 23rd July 2024";
            sprLTCG_Sheet1.Cells[10, 4].Text = "where transfer is before 23rd July 2024";
            sprLTCG_Sheet1.Cells[30, 4].Text = "where transfer is before 23rd July 2024";
            sprLTCG_Sheet1.Cells[77, 4].Text = "where transfer is before 23rd July 2024";
            sprLTCG_Sheet1.Cells[125, 4].Text = "where transfer is before 23rd July 2024";

            sprLTCG_Sheet1.Cells[0, 5].Text = "where transfer is on or after 23rd July 2024";
            sprLTCG_Sheet1.Cells[10, 5].Text = "where transfer is on or after 23rd July 2024";
            sprLTCG_Sheet1.Cells[30, 5].Text = "where transfer is on or after 23rd July 2024";
            sprLTCG_Sheet1.Cells[77, 5].Text = "where transfer is on or after 23rd July 2024";
            sprLTCG_Sheet1.Cells[125, 5].Text = "where transfer is on or after 23rd July 2024";

            // Index 1 picks the second entry of the civil code list, so the list must hold at
            // least two items.
            cboCivilCode.SelectedIndex = 1;
            // Strings.Mid is 1-based, so this keeps the first four characters of strAY; a value
            // such as "2025-26" gives "2025".
            strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
            // FillITRDetails is called with an empty string only after every grid and control has
            // been reset.
            FillITRDetails("");
            // The null-coalesce makes a null Text count as empty. A return type is forced to the
            // first entry only when none is chosen, so an existing choice survives the reset.
            if ((cboReturnType.Text ?? "") == "")
            {
                cboReturnType.SelectedIndex = 0;
            }
        }
    }
}
