/*
 * Resets the ITR entry form to a blank state. It walks every tab page of TabControl1 and, for each
 * spread grid on the tab, clears cells from a per-grid starting row and column, so leading rows
 * and columns keep their content. Each tab's other controls are then cleared through
 * TPITRMod1.ClearControlText. After the tab loop, a few named sheets are resized or range-cleared,
 * several combo and text boxes are emptied, and the assessment year is written back into the first
 * cell of sprSchUD_Sheet1.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using static Microsoft.VisualBasic.CompilerServices.Operators;

namespace ElveTra
{
    public partial class frmITR6U_25
    {
        private void ClearForm()
        {
            FillITRDetails();
            // Only direct children of each tab page are examined, so a spread placed inside a
            // panel or group box on the tab is not reached by this loop.
            foreach (TabPage tab in TabControl1.TabPages)
            {
                foreach (Control ctrl in tab.Controls)
                {
                    if (ctrl is FarPoint.Win.Spread.FpSpread)
                    {
                        // tIRow is the first row and ColVal the first column to clear. Every
                        // switch branch sets both, except the continue branch, which skips the
                        // grid entirely.
                        int tIRow;
                        int ColVal;
                        // CompareString with false does a binary comparison, so names must match
                        // exactly, including case. A null Name becomes "" and falls to the default
                        // branch.
                        switch ((string)(((FarPoint.Win.Spread.FpSpread)ctrl).Name ?? ""))
                        {
                            // For these grids clearing starts at column 1, so column 0 keeps its
                            // content on every row.
                            case var @case when Operators.CompareString(@case, "sprHouseProperty", false) == 0:
                            case var case1 when Operators.CompareString(case1, "sprCurrYearSetoff", false) == 0:
                            case var case2 when Operators.CompareString(case2, "sprSetoffBfLosses", false) == 0:
                            case var case3 when Operators.CompareString(case3, "sprBfCfLosses", false) == 0:
                            case var case4 when Operators.CompareString(case4, "sprSetOffCY", false) == 0:
                            case var case5 when Operators.CompareString(case5, "sprOSAccruDtls", false) == 0:
                            case var case6 when Operators.CompareString(case6, "sprSchAlMobable", false) == 0:
                            case var case7 when Operators.CompareString(case7, "sprNatureOFCompany", false) == 0:
                            case var case8 when Operators.CompareString(case8, "sprDeduction35", false) == 0:
                                {
                                    tIRow = 0;
                                    ColVal = 1;
                                    break;
                                }

                            // These grids keep columns 0 and 1 and are cleared from column 2
                            // onward.
                            case var case9 when Operators.CompareString(case9, "sprCGSetOffLOsses", false) == 0:
                            case var case10 when Operators.CompareString(case10, "sprDEP", false) == 0:
                            case var case11 when Operators.CompareString(case11, "sprDCG", false) == 0:
                            case var case12 when Operators.CompareString(case12, "sprSch80IA", false) == 0:
                            case var case13 when Operators.CompareString(case13, "sprSch80IB", false) == 0:
                            case var case14 when Operators.CompareString(case14, "sprMATC", false) == 0:
                            case var case15 when Operators.CompareString(case15, "sprOL", false) == 0:
                                {
                                    tIRow = 0;
                                    ColVal = 2;
                                    break;
                                }

                            case var case16 when Operators.CompareString(case16, "sprSCHAMT", false) == 0:
                            case var case17 when Operators.CompareString(case17, "spr80ICIE", false) == 0:
                                {
                                    tIRow = 0;
                                    ColVal = 3;
                                    break;
                                }

                            case var case18 when Operators.CompareString(case18, "sprOI", false) == 0:
                            case var case19 when Operators.CompareString(case19, "sprDDT", false) == 0:
                            case var case20 when Operators.CompareString(case20, "sprBBS", false) == 0:
                            case var case21 when Operators.CompareString(case21, "sprMAT", false) == 0:
                            case var case22 when Operators.CompareString(case22, "sprSTCG", false) == 0:
                            case var case23 when Operators.CompareString(case23, "sprLTCG", false) == 0:
                                {
                                    tIRow = 0;
                                    ColVal = 4;
                                    break;
                                }

                            // The land capital gains grids start at row 2 and column 4, so rows 0
                            // and 1 and columns 0 to 3 are kept.
                            case var case24 when Operators.CompareString(case24, "sprLTCGLand", false) == 0:
                            case var case25 when Operators.CompareString(case25, "sprSTCGLand", false) == 0:
                                {
                                    tIRow = 2;
                                    ColVal = 4;
                                    break;
                                }

                            case var case26 when Operators.CompareString(case26, "sprSchBP", false) == 0:
                                {
                                    tIRow = 0;
                                    ColVal = 5;
                                    break;
                                }

                            // These grids hit continue and are left untouched by the cell
                            // clearing, although ClearControlText still runs for their tab.
                            case var case27 when Operators.CompareString(case27, "sprBalanceSheet", false) == 0:
                            case var case28 when Operators.CompareString(case28, "sprPLAccount", false) == 0:
                            case var case29 when Operators.CompareString(case29, "sprDPM", false) == 0:
                            case var case30 when Operators.CompareString(case30, "sprDOA", false) == 0:
                            case var case31 when Operators.CompareString(case31, "sprManuAc", false) == 0:
                            case var case32 when Operators.CompareString(case32, "sprTrading", false) == 0:
                            case var case33 when Operators.CompareString(case33, "sprBPSetOff", false) == 0:
                            case var case34 when Operators.CompareString(case34, "spr_Trading_Ind", false) == 0:
                            case var case35 when Operators.CompareString(case35, "sprManu_Ac_Ind", false) == 0:
                            case var case36 when Operators.CompareString(case36, "sprIndPL", false) == 0:
                                {
                                    continue;
                                }

                            // Any spread not named above gets 0 and 0, which selects the full
                            // reset below.
                            default:
                                {
                                    tIRow = 0;
                                    ColVal = 0;
                                    break;
                                }
                        }

                        // Only the default branch produces this pair, since every named case sets
                        // ColVal to at least 1. The sheet is emptied by dropping all rows and then
                        // rebuilt with two blank rows.
                        if (ColVal == 0 & tIRow == 0)
                        {
                            ((FarPoint.Win.Spread.FpSpread)ctrl).ActiveSheet.RowCount = 0;
                            ((FarPoint.Win.Spread.FpSpread)ctrl).ActiveSheet.RowCount = 2;
                        }
                        else
                        {
                            int Col;
                            // The loops cover only the used area. For example, sprSchBP with 6
                            // non-empty rows and 8 non-empty columns is cleared on rows 0 to 5,
                            // columns 5 to 7. A sheet with no data gives -1 here, so the body
                            // never runs.
                            int loopTo = checked(((FarPoint.Win.Spread.FpSpread)ctrl).ActiveSheet.NonEmptyRowCount - 1);
                            for (Col = tIRow; Col <= loopTo; Col = checked(Col + 1))
                            {
                                int ret;
                                int loopTo1 = checked(((FarPoint.Win.Spread.FpSpread)ctrl).ActiveSheet.NonEmptyColumnCount - 1);
                                for (ret = ColVal; ret <= loopTo1; ret = checked(ret + 1))
                                {
                                    // Checkbox cells are unchecked whether or not they hold a
                                    // formula.
                                    if (((FarPoint.Win.Spread.FpSpread)ctrl).ActiveSheet.Cells[Col, ret].CellType is FarPoint.Win.Spread.CellType.CheckBoxCellType)
                                    {
                                        ((FarPoint.Win.Spread.FpSpread)ctrl).ActiveSheet.Cells[Col, ret].Value = false;
                                    }

                                    // Text is blanked only in cells without a formula, so formula
                                    // cells keep their formulas. A checkbox cell without a formula
                                    // goes through both steps.
                                    if (Operators.CompareString(((FarPoint.Win.Spread.FpSpread)ctrl).ActiveSheet.Cells[Col, ret].Formula, "", false) == 0)
                                    {
                                        ((FarPoint.Win.Spread.FpSpread)ctrl).ActiveSheet.Cells[Col, ret].Text = "";
                                    }
                                }
                            }
                        }
                    }
                }

                // ClearControlText takes its argument by ref as object, so the tab is passed
                // through a local. This runs for every tab, including tabs whose grids were
                // skipped.
                object argobjForm = tab;
                TPITRMod1.ClearControlText(ref argobjForm);
            }

            // Once the clearing is done, the first cell of this sheet is refilled with the current
            // assessment year from TPITRMod1.strAY.
            sprSchUD_Sheet1.Cells[0, 0].Text = Convert.ToString(TPITRMod1.strAY);
            // Setting the counts to 0 first drops every existing row and column with its content,
            // then the sheet is rebuilt as a fresh 5 by 5 grid.
            sprIASDetails_Sheet1.RowCount = 0;
            sprIASDetails_Sheet1.ColumnCount = 0;
            sprIASDetails_Sheet1.RowCount = 5;
            sprIASDetails_Sheet1.Columns.Count = 5;
            // The VDA sheet is rebuilt with 5 empty rows, and its column count is left as it is.
            sprVDA_Sheet1.RowCount = 0;
            sprVDA_Sheet1.RowCount = 5;
            // These three sheets are cleared from cell (0,0) across their used extent, so unlike
            // the loop above, row 0 and column 0 are included.
            sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
            sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
            sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
            // Combo boxes are emptied only through Text, so their item lists stay as they are.
            cboTurnOver.Text = "";
            cboSection115CurrAY.Text = "";
            cboSectionCurrAY.Text = "";
            txtSection115CurrAYRecNo.Text = "";
            mskSection115CurrAYDate.Text = "";
        }
    }
}
