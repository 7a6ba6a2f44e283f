/*
 * Event handlers and helpers for a Windows Forms form whose data entry is held in FarPoint Spread
 * grids spread across the tab pages of ITRTab. Most Advance handlers append a blank row to their
 * sheet when the user moves forward past its end. HPAdvanceNext does the same for columns, copying
 * the previous column's layout. The details grid's change handler keeps a running column total in
 * txtITRDetails. ClearForm walks every tab page and blanks grid cells from per-grid start offsets,
 * keeping formulas. It then clears the other controls through TPITRMod1.ClearControlText, rebuilds
 * the year rows with CreateRow_ScheduleI and calls FillITRDetails(""). SetSpreadWidth and
 * ITRTab_DrawItem handle layout and tab drawing.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// Recomputes the total from scratch on every cell change, so edits and deletions are
        /// always reflected. The column that is summed depends on which schedule the details grid
        /// is currently serving, as recorded in ITRDetailsTag.
        /// </summary>
        private void sprITRDetails_Change(object sender, ChangeEventArgs e)
        {
            // Column 1 is the fallback when the tag matches none of the cases below, so an unknown
            // tag totals column 1.
            short num = 1;
            string query = ITRDetailsTag;
            // Maps the tag to the amount column. For example "LTCG_Improve" selects column 3, and
            // both "STCG_Land" and "LTCG_Land" select column 5.
            switch (query)
            {
                case "ER_Expenses":
                    {
                        num = 1;
                        break;
                    }

                case "ER_OthInc":
                    {
                        num = 2;
                        break;
                    }

                case "EC_CapitalExp":
                case "EC_OthInc":
                case "AI_OthInc":
                case "BP_IncCredited":
                case "BP_Exempt":
                case "BP_Expendebited":
                    {
                        num = 1;
                        break;
                    }

                case "LTCG_LandDed":
                case "STCG_LandDed":
                    {
                        num = 2;
                        break;
                    }

                case "LTCG_Improve":
                    {
                        num = 3;
                        break;
                    }

                case "LTCG_DeemedInc":
                case "STCG_DeemedCG":
                    {
                        num = 4;
                        break;
                    }

                case "STCG_Land":
                case "LTCG_Land":
                    {
                        num = 5;
                        break;
                    }
            }
            // Resetting to "0" first means the loop rebuilds the total instead of adding onto the
            // previous one.
            txtITRDetails.Text = Conversions.ToString(0);
            // NonEmptyRowCount is one past the last row holding data. On an empty sheet num8 is
            // -1, the loop does not run, and the total stays "0".
            int num8 = checked(sprITRDetails_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= num8; i = checked(i + 1))
            {
                // The running total lives in the text box and is re-parsed each pass.
                // Conversion.Val reads the leading numeric part and yields 0 for blank or
                // non-numeric cells. For example, cells "1200", "" and "300.5" give "1500.5".
                txtITRDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITRDetails_Sheet1.Cells[i, num].Value)));
            }
        }

        /// <summary>
        /// intSheetNo is a tab index. Each listed case stretches the grids on that tab to the page
        /// size minus a 50-pixel margin, e.g. a 900-pixel page gives 850. Cases 9 and 10 set Height
        /// instead of Width. Any index not listed leaves every grid unchanged.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            checked
            {
                switch (intSheetNo)
                {
                    case 0:
                        {
                            sprUnlisted.Width = TabPage1.Width - 50;
                            sprRegApprUnderITADtls.Width = TabPage1.Width - 50;
                            sprRegApprUnderOthITADtls.Width = TabPage1.Width - 50;
                            break;
                        }

                    case 1:
                        {
                            sprAuditDetails.Width = TabPage2.Width - 50;
                            break;
                        }

                    case 2:
                        {
                            sprMember.Width = TabPage10.Width - 50;
                            sprSchLAuthorName.Width = TabPage10.Width - 50;
                            sprSchLNamePY.Width = TabPage10.Width - 50;
                            sprSchLContribution.Width = TabPage10.Width - 50;
                            sprSchLRelativesName.Width = TabPage10.Width - 50;
                            break;
                        }

                    case 6:
                        {
                            sprAmtAccumulatedDetail.Width = TabPage5.Width - 50;
                            sprScheduleD.Width = TabPage5.Width - 50;
                            break;
                        }

                    case 8:
                        {
                            sprSchKPartB.Width = TabPage9.Width - 50;
                            sprSchjA2.Width = TabPage9.Width - 50;
                            sprschJB.Width = TabPage9.Width - 50;
                            sprSchKPartC.Width = TabPage9.Width - 50;
                            sprSchKPartD.Width = TabPage9.Width - 50;
                            sprSchKPartE.Width = TabPage9.Width - 50;
                            break;
                        }

                    case 9:
                        {
                            sprBalanceSheet.Height = TabPage16.Height - 50;
                            break;
                        }

                    case 10:
                        {
                            sprSchER.Height = TabPage22.Height - 50;
                            break;
                        }

                    case 13:
                        {
                            sprSchduleIE3.Width = TabPage24.Width - 50;
                            sprSchduleIE4.Width = TabPage24.Width - 50;
                            break;
                        }

                    case 21:
                        {
                            sprTDS16A.Width = TabPage4.Width - 50;
                            sprTDS26QB.Width = TabPage4.Width - 50;
                            sprTCS.Width = TabPage4.Width - 50;
                            break;
                        }

                    case 25:
                        {
                            sprSchITR2FAA.Width = TabPage17.Width - 50;
                            sprSchITR2FA2.Width = TabPage17.Width - 50;
                            sprSchITR2FA3.Width = TabPage17.Width - 50;
                            sprSchITR2FA4.Width = TabPage17.Width - 50;
                            sprITR2SchFAB.Width = TabPage17.Width - 50;
                            sprITR2SchFAC.Width = TabPage17.Width - 50;
                            sprITR2SchFAD.Width = TabPage17.Width - 50;
                            sprITR2SchFAE.Width = TabPage17.Width - 50;
                            sprITR2SchFAF.Width = TabPage17.Width - 50;
                            sprITR2SchFAG.Width = TabPage17.Width - 50;
                            break;
                        }

                    case 26:
                        {
                            sprDtlsSHEndPreviousYearUC.Width = TabPage15.Width - 50;
                            sprDtlsEquityShareEndPrvYr.Width = TabPage15.Width - 50;
                            sprSHDtlsAnyTimePrevYearUC.Width = TabPage15.Width - 50;
                            break;
                        }
                }
            }
        }

        /// <summary>
        /// Toggles the co-owner group box. BringToFront is called when showing it so it is drawn
        /// above sibling controls it overlaps.
        /// </summary>
        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            if (!grpITR2CoOwnProperty.Visible)
            {
                grpITR2CoOwnProperty.Visible = true;
                grpITR2CoOwnProperty.BringToFront();
            }
            else
            {
                grpITR2CoOwnProperty.Visible = false;
            }
        }

        /// <summary>
        /// Owner-draws each tab caption. The selected tab is bold navy, vertically centred within
        /// its bounds by the StringFormat. Other tabs are drawn in black at a computed point, using
        /// the form's Font.
        /// </summary>
        private void ITRTab_DrawItem(object sender, DrawItemEventArgs e)
        {
            TabControl obj = (TabControl)sender;
            Graphics graphics = e.Graphics;
            string text = obj.TabPages[e.Index].Text;
            SizeF sizeF = graphics.MeasureString(text, obj.Font);
            // Unselected captions start 6 pixels in from the tab's left edge.
            float num = (float)checked(e.Bounds.Left + 6);
            // Centres the measured text height in the tab. For example Top 2, Height 20 and text
            // height 13 give 2 + 3.5 = 5.5, which Math.Round turns into 6.
            float num2 = (float)checked((int)Math.Round((double)e.Bounds.Top + (double)(e.Bounds.Height - sizeF.Height) / 2.0));
            if (obj.SelectedIndex == e.Index)
            {
                StringFormat stringFormat = new StringFormat();
                stringFormat.Alignment = StringAlignment.Near;
                stringFormat.LineAlignment = StringAlignment.Center;
                // A bold variant of the tab control's font is built on each paint of the selected
                // tab.
                Font font = new Font(ITRTab.Font, FontStyle.Bold);
                e.Graphics.DrawString(ITRTab.TabPages[e.Index].Text, font, Brushes.Navy, e.Bounds, new StringFormat(stringFormat));
            }
            else 
            {
                graphics.DrawString(text, Font, Brushes.Black, num, num2);
            }
        }

        /// <summary>
        /// Advance is raised when the user tries to move past the edge of the sheet. Only forward
        /// movement (AdvanceNext) appends a row, so entry can continue on a fresh blank line;
        /// moving backward adds nothing. The handlers that follow use the same pattern on their own
        /// sheets.
        /// </summary>
        private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprAdvanceTax_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        /// <summary>
        /// Appends to sprProjectOrInstDtls_Sheet1, not to a sheet named after this handler.
        /// </summary>
        private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprProjectOrInstDtls_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprOtherDetailB1_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprOtherDetailB1_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprAuditDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprAuditDetails_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        /// <summary>
        /// No action, so advancing past the end of this grid never adds rows. Its row count stays
        /// as CreateRow_ScheduleI sets it.
        /// </summary>
        private void sprAmtAccumulatedDetail_Advance(object sender, AdvanceEventArgs e)
        {
        }

        private void sprSchKPartC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprSchKPartC_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprSchKPartD_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprSchKPartD_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprSchKPartE_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprSchKPartE_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprSchLAuthorName_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprSchLAuthorName_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprSchLNamePY_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprSchLNamePY_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprSchLContribution_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprSchLContribution_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprSchLRelativesName_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprSchLRelativesName_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        /// <summary>
        /// Appends one column to the house property sheet and makes it a copy of the previous
        /// column. Width, header font, and each used row's font, cell type and formula are copied.
        /// The sheet must already have at least one column, because the code reads column
        /// ColumnCount - 2.
        /// </summary>
        private void HPAdvanceNext()
        {
            SheetView sheetView = sprHouseProperty_Sheet1;
            SheetView obj = sheetView;
            sheetView.ColumnCount = checked(obj.ColumnCount + 1);
            checked
            {
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Width = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Width;
                // The header label is the new column count minus one. For example, growing from 3
                // to 4 columns labels new column index 3 as "3".
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = Conversions.ToString(sprHouseProperty_Sheet1.ColumnCount - Conversions.ToDouble(1.ToString()));
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Font = sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 2).Font;
                // Only rows up to the last non-empty one get their font, type and formula copied.
                // Rows below keep the sheet defaults.
                int num = sprHouseProperty_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= num; i = checked(i + 1))
                {
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Font = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Font;
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].CellType = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].CellType;
                    sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 1].Formula = sprHouseProperty_Sheet1.Cells[i, sprHouseProperty_Sheet1.ColumnCount - 2].Formula;
                }
            }
        }

        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprTDS16A_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprTDS26QB_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        private void sprTCS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView obj = sprTCS_Sheet1;
                SheetView sheetView = obj;
                obj.RowCount = checked(sheetView.RowCount + 1);
            }
        }

        /// <summary>
        /// Resets the whole form to an empty return. Grid contents are cleared first, tab by tab,
        /// then the rest of each page's controls. The generated rows and the details panel are
        /// rebuilt last, so their fresh contents are not wiped by the clearing loop.
        /// </summary>
        private void ClearForm()
        {
            IEnumerator enumerator = default;
            IEnumerator enumerator2 = default;
            try
            {
                // Both enumerators are disposed in finally blocks, so disposal happens even if
                // clearing a grid throws.
                enumerator = ITRTab.TabPages.GetEnumerator();
                while (enumerator.MoveNext())
                {
                    TabPage tabPage = (TabPage)enumerator.Current;
                    try
                    {
                        enumerator2 = tabPage.Controls.GetEnumerator();
                        while (enumerator2.MoveNext())
                        {
                            object current = RuntimeHelpers.GetObjectValue(enumerator2.Current);
                            // Only grids placed directly on a tab page are handled by this loop.
                            // Other control types are skipped.
                            if (!(current is FpSpread))
                            {
                                continue;
                            }
                            FpSpread fpSpread = (FpSpread)current;
                            // index is the first column to clear and num the first row. Cells in
                            // earlier rows and columns are left untouched. Both start at 0 for
                            // grids not named below.
                            short index = 0;
                            short num = 0;
                            switch (fpSpread.Name)
                            {
                                case "sprHouseProperty":
                                case "sprSchER":
                                case "sprSetOffCY":
                                case "sprOSAccruDtls":
                                case "spr115BBI":
                                case "SprScheduleR":
                                case "sprSchIA":
                                case "sprSchDA":
                                    index = 1;
                                    break;
                                case "sprDetails":
                                case "sprMATC":
                                case "sprSch115TD":
                                case "sprSchLA":
                                    index = 2;
                                    break;
                                case "sprSCHAMT":
                                    index = 3;
                                    break;
                                case "sprSchBP":
                                case "sprMAT":
                                    index = 4;
                                    break;
                                case "sprCG":
                                    index = 6;
                                    break;
                                case "sprSchAMTC":
                                    // This grid is cleared from row 7 onward. Its column 5 cells
                                    // in rows 0, 1, 2, 12 and 13 are blanked individually. Rows
                                    // 0–2 lie above that start row. Rows 12 and 13 are explicitly
                                    // blanked as well.
                                    fpSpread.ActiveSheet.Cells[0, 5].Text = "";
                                    fpSpread.ActiveSheet.Cells[1, 5].Text = "";
                                    fpSpread.ActiveSheet.Cells[2, 5].Text = "";
                                    fpSpread.ActiveSheet.Cells[12, 5].Text = "";
                                    fpSpread.ActiveSheet.Cells[13, 5].Text = "";
                                    num = 7;
                                    index = 1;
                                    break;
                                case "sprSTCG":
                                case "sprLTCG":
                                case "sprSTCGLand":
                                case "sprLTCGLand":
                                    index = 4;
                                    num = 1;
                                    break;
                                case "sprBalanceSheet":
                                    index = 6;
                                    num = 0;
                                    break;
                                case "sprCGSetOffLOsses":
                                    index = 3;
                                    num = 0;
                                    break;
                                case "sprSchET":
                                    index = 2;
                                    num = 0;
                                    break;
                                case "sprBPSetOff":
                                    index = 2;
                                    num = 3;
                                    break;
                                case "sprCurrYearSetoff":
                                    // This grid is skipped entirely and keeps its contents.
                                    continue;
                            }
                            // A grid left at offset (0, 0), whether unlisted or not matched, is
                            // truncated and reset to two empty rows rather than cleared cell by
                            // cell. sprSchET has num 0 but index 2, so it is cleared cell by cell
                            // instead.
                            if (num == 0 & index == 0)
                            {
                                fpSpread.ActiveSheet.RowCount = 0;
                                fpSpread.ActiveSheet.RowCount = 2;
                                continue;
                            }
                            short num2 = num;
                            // Only rows up to the last non-empty one are visited. If the start row
                            // is beyond that, the grid is left as is.
                            int num4 = checked(fpSpread.ActiveSheet.NonEmptyRowCount - 1);
                            for (int i = num2; i <= num4; i = checked(i + 1))
                            {
                                short num5 = index;
                                int num6 = checked(fpSpread.ActiveSheet.NonEmptyColumnCount - 1);
                                for (int j = num5; j <= num6; j = checked(j + 1))
                                {
                                    // Check boxes are reset to unchecked before the text rule
                                    // below is applied.
                                    if (fpSpread.ActiveSheet.Cells[i, j].CellType is CheckBoxCellType)
                                    {
                                        fpSpread.ActiveSheet.Cells[i, j].Value = false;
                                    }
                                    // Operators.CompareString treats a null Formula as "", so
                                    // every cell without a formula is blanked. Cells with a
                                    // formula keep it, so they stay as computed values that follow
                                    // the cleared inputs.
                                    if (Operators.CompareString(fpSpread.ActiveSheet.Cells[i, j].Formula, "", false) == 0)
                                    {
                                        fpSpread.ActiveSheet.Cells[i, j].Text = "";
                                    }
                                }
                            }
                        }
                    }
                    finally
                    {
                        if (enumerator2 is IDisposable)
                        {
                            (enumerator2 as IDisposable).Dispose();
                        }
                    }
                    // ClearControlText takes its argument by reference as object, so the page goes
                    // through an object variable and is cast back afterwards.
                    object op = tabPage;
                    TPITRMod1.ClearControlText(ref op);
                    tabPage = (TabPage)op;
                }
            }
            finally
            {
                if (enumerator is IDisposable)
                {
                    (enumerator as IDisposable).Dispose();
                }
            }
            // Runs after all pages are cleared, because the loop above would otherwise blank the
            // year labels it writes.
            CreateRow_ScheduleI();
            FillITRDetails("");
            grbITRDetails.Visible = false;
        }

        /// <summary>
        /// Sizes the accumulation grid to 7 rows and writes six financial-year labels into column
        /// 0. The labels count backward from row 5 to row 0, starting with the year before the one
        /// in the first four characters of TPITRMod1.strAY. Row 6 gets no label.
        /// </summary>
        private void CreateRow_ScheduleI()
        {
            checked
            {
                sprAmtAccumulatedDetail_Sheet1.RowCount = 7;
                // Conversion.Val reads the four leading digits, so "2024-25" yields 2024 and the
                // first label year is 2023.
                double num = Conversion.Val(Strings.Left(TPITRMod1.strAY, 4)) - 1.0;
                int num2 = (int)Math.Round(num);
                int num3 = num2 + 1;
                int num4 = 5;
                do
                {
                    // Conversion.Str puts a leading space before positive numbers, which Trim
                    // removes. Right(…, 2) keeps the last two digits of the second year. Tracing
                    // "2024-25": row 5 is "2023-24", row 4 "2022-23", down to row 0 "2018-19".
                    sprAmtAccumulatedDetail_Sheet1.Cells[num4, 0].Text = Strings.Trim(Conversion.Str(num2) + "-" + Strings.Right(Conversion.Str(num3), 2));
                    num2--;
                    num3--;
                    num4--;
                }
                while (num4 >= 0);
            }
        }
    }
}
