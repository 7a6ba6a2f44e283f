/*
 * Code-behind for the ITR-5 form. It loads the saved tables for the current assessee and
 * assessment year, and it resizes the spreadsheet grids on each tab. Most of the rest is event
 * handlers that keep derived cells and total text boxes up to date as the user edits. The land
 * capital-gain grids recompute their columns and then call CalculateTotalCG. Several grids add a
 * row or column when the user moves past the last cell. FillITRDetails reads
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so those must be set before it runs.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the form's DataTable fields from IT_TablePrint. With "Saved", each table gets the
        /// rows for the current assessee, assessment year and ITRType 'ITR-5' whose Description
        /// matches a fixed tag. Any other mode, including null (turned into "" by the ?? operator),
        /// runs a single query for AssesseeNo '-1' and clones its result into every field.
        /// </summary>
        private void FillITRDetails(string strMode)
        {
            // Each query is built in the shared TPITRMod1.strsql field and overwritten by the next
            // one. After this method, that field holds the last query that ran.
            switch (strMode ?? "")
            {
                case "Saved":
                    {
                        // Each pair of lines below has the same shape: a filter on assessee, AY,
                        // 'ITR-5' and one Description tag, then a Connect.GetTable call. The tag
                        // in each query decides which rows reach which field, so check the tag
                        // string when adding or moving a table.
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_10dDed'";
                        dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_DeemedInc'";
                        dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_Land'";
                        dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_LandDed'";
                        dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_DeemedCG'";
                        dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_6FDed'";
                        dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_LandDed'";
                        dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_Land'";
                        dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_TR_OOR'";
                        dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_TR_ODE'";
                        dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_AOI'";
                        dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_OthEx'";
                        dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_BadD'";
                        dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_OthBadD'";
                        dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='PL_44AE'";
                        dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='BP_Exempt'";
                        dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='BP_Exempt'";
                        dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_2a'";
                        dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='LTCG_Improve'";
                        dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5' and Description='STCG_2a'";
                        dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        // Using return here ends the method the same way the break in the default
                        // branch does, because nothing follows the switch.
                        return;
                    }

                default:
                    {
                        // Only the assessee number differs from the saved queries. Unlike those,
                        // it is quoted as a string and has no Description filter, so all twelve...
                        // rows for '-1' in this AY and form type come back in one table.
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' and ITRType='ITR-5'";
                        dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
                        // DataTable.Copy duplicates both the schema and the rows. Each field
                        // therefore gets its own table, and edits to one do not show up in the
                        // others.
                        dtLTCG_DeemedInc = (DataTable)dtLTCG_9dDed.Copy();
                        dtLTCG_Land = (DataTable)dtLTCG_9dDed.Copy();
                        dtLTCG_LandDed = (DataTable)dtLTCG_9dDed.Copy();
                        dtSTCG_DeemedCG = (DataTable)dtLTCG_9dDed.Copy();
                        dtSTCG_6FDed = (DataTable)dtLTCG_9dDed.Copy();
                        dtSTCG_LandDed = (DataTable)dtLTCG_9dDed.Copy();
                        dtSTCG_Land = (DataTable)dtLTCG_9dDed.Copy();
                        dtPL_TR_OOR = (DataTable)dtLTCG_9dDed.Copy();
                        dtPL_TR_ODE = (DataTable)dtLTCG_9dDed.Copy();
                        dtPL_AOI = (DataTable)dtLTCG_9dDed.Copy();
                        dtPL_OthEx = (DataTable)dtLTCG_9dDed.Copy();
                        dtPL_BadD = (DataTable)dtLTCG_9dDed.Copy();
                        dtPL_OthBadD = (DataTable)dtLTCG_9dDed.Copy();
                        dtPL_44AE = (DataTable)dtLTCG_9dDed.Copy();
                        dtBP_Exempt = (DataTable)dtLTCG_9dDed.Copy();
                        dtBP_IncCredited = (DataTable)dtLTCG_9dDed.Copy();
                        dtLTCG_2a = (DataTable)dtLTCG_9dDed.Copy();
                        dtLTCG_Improve = (DataTable)dtLTCG_9dDed.Copy();
                        dtSTCG_2a = (DataTable)dtLTCG_9dDed.Copy();
                        break;
                    }
            }
        }
        /// <summary>
        /// Fits the grid or grids on one tab to the tab page's current size, with the tab chosen by
        /// sheet index. Some tabs get a new width of page width minus 50. Others get a new height
        /// of page height minus 20, 35 or 40. For example, TabPage1 at 900 pixels wide gives
        /// sprUnlisted a width of 850.
        /// </summary>
        private void SetSpreadWidth(Int16 intSheetNo)
        {
            switch (intSheetNo)
            {
                case 0:
                    {
                        sprUnlisted.Width = TabPage1.Width - 50;
                        break;
                    }

                case 1:
                    {
                        sprMemberInfo.Width = TabPage19.Width - 50;
                        break;
                    }

                case 2:
                    {
                        sprBalanceSheet.Height = TabPage24.Height - 40;
                        break;
                    }

                case 3:
                    {
                        sprTrading.Height = TabPage28.Height - 20;
                        break;
                    }

                case 4:
                    {
                        sprPLAccount.Height = TabPage25.Height - 40;
                        break;
                    }

                case 5:
                    {
                        sprOI.Height = TabPage26.Height - 35;
                        break;
                    }

                // Sheet indexes 6 to 10, 12 and 13 fall into this empty branch on purpose. Indexes
                // not listed anywhere, such as 16 to 23 or anything above 29, match no case, so in
                // both cases no control is resized.
                case var @case when 6 <= @case && @case <= 10:
                case 12:
                case 13:
                    {
                        break;
                    }
                case 11:
                    {
                        sprSchBP.Height = TabPage8.Height - 35;
                        break;
                    }

                case 14:
                    {
                        sprSTCGLand.Width = TabPage6.Width - 50;
                        break;
                    }

                case 15:
                    {
                        sprLTCGLand.Width = TabPage15.Width - 50;
                        break;
                    }


                case 24:
                    {
                        // The three tax-credit grids on this tab all share one page and get the
                        // same width.
                        sprTDS26QB.Width = TabPage12.Width - 50;
                        sprTDS16A.Width = TabPage12.Width - 50;
                        sprTCS.Width = TabPage12.Width - 50;
                        break;
                    }

                case 25:
                    {
                        sprPTI.Width = TabPage13.Width - 50;
                        break;
                    }

                case 26:
                    {
                        // All ten foreign-asset grids sit on TabPage18 and are set to the same
                        // width.
                        sprSchITR2FAA.Width = TabPage18.Width - 50;
                        sprSchITR2FA2.Width = TabPage18.Width - 50;
                        sprSchITR2FA3.Width = TabPage18.Width - 50;
                        sprSchITR2FA4.Width = TabPage18.Width - 50;
                        sprITR2SchFAB.Width = TabPage18.Width - 50;
                        sprITR2SchFAC.Width = TabPage18.Width - 50;
                        sprITR2SchFAD.Width = TabPage18.Width - 50;
                        sprITR2SchFAE.Width = TabPage18.Width - 50;
                        sprITR2SchFAF.Width = TabPage18.Width - 50;
                        sprITR2SchFAG.Width = TabPage18.Width - 50;
                        break;
                    }

                case 27:
                    {
                        sprCG112A.Width = TabPage29.Width - 50;
                        break;
                    }

                case 28:
                    {
                        sprCG115AD.Width = TabPage30.Width - 50;
                        break;
                    }

                case 29:
                    {
                        sprVDA.Width = TabPage31.Width - 50;
                        break;
                    }
            }
        }

        /// <summary>
        /// Closes the entry panel and copies its text box into row 103, column 4 of the LTCG sheet.
        /// The cell becomes a button showing the raw text, while its Value holds the numeric
        /// reading. Conversion.Val reads only the leading number, so "1500abc" stores 1500, and
        /// text with no leading number stores 0.
        /// </summary>
        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            pnlLTCG9.Visible = false;
            // A new ButtonCellType is created on each click, so the button caption always matches
            // the text box at the time of the click.
            ButtonCellType aa = new ButtonCellType();
            aa.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[103, 4].CellType = aa;
            sprLTCG_Sheet1.Cells[103, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
        }

        /// <summary>
        /// Fires when keyboard navigation moves past the edge of the grid. Moving forward adds one
        /// more column, and SprLandWidth then reapplies the column widths to the larger sheet.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Recomputes every filled column of the LTCG land sheet, starting at column 4, and then
        /// refreshes the overall capital-gain totals. The loop uses the class-level counter i, so
        /// after this method that field holds the end value of the loop.
        /// </summary>
        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // With no non-empty columns the bound is -1, so the loop does not run, but
            // CalculateTotalCG is still called.
            int arrlandcol = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
            for (i = 4; i <= arrlandcol; i++)
            {
                // Row 11 is the sum of rows 6, 8, 9 and 10; row 7 is not part of this sum. Row 12
                // is row 4 minus that sum. Example: row 4 = 1000 and rows 6, 8, 9, 10 = 200, 100,
                // 50, 50 give row 11 = 400 and row 12 = 600.
                sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value);
                sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value);
                // Row 14 is floored at zero only when row 13 is positive and larger than row 12.
                // Continuing the example, row 13 = 700 gives 0 and row 13 = 100 gives 500. A zero
                // or negative row 13, or a negative row 12, passes through the subtraction
                // unchanged. The single & evaluates both comparisons.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value))
                {
                    sprLTCGLand_Sheet1.Cells[14, i].Value = 0;
                }
                else
                {
                    sprLTCGLand_Sheet1.Cells[14, i].Value = Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value);
                }
            }
            CalculateTotalCG();
        }

        /// <summary>
        /// Does the same recomputation as the LTCG land handler, but one row higher. Row 10 sums
        /// rows 6 to 9, row 11 is row 4 minus row 10, and row 13 is row 11 minus row 12. Row 13 is
        /// set to 0 when row 12 is positive and exceeds row 11. Example: row 4 = 800 and rows 6 to
        /// 9 = 100 each give row 11 = 400; row 12 = 150 then gives row 13 = 250.
        /// </summary>
        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            int arrlandcol = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
            for (i = 4; i <= arrlandcol; i++)
            {
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
                sprSTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value);
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value) > 0 & Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value))
                {
                    sprSTCGLand_Sheet1.Cells[13, i].Value = 0;
                }
                else
                {
                    sprSTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
                }
            }
            CalculateTotalCG();
        }

        /// <summary>
        /// Mirrors the LTCG land handler: advancing past the last cell appends a column and
        /// reapplies the land column widths.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSTCGLand_Sheet1.ColumnCount = sprSTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// On each keystroke in a row, column 9 becomes the numeric sum of columns 7 and 8 of that
        /// row. Non-numeric text counts as 0, so 250 and "abc" give 250.
        /// </summary>
        private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
        }

        /// <summary>
        /// Does the same per-row sum as the 80GGA grid, but here column 8 is the sum of columns 6
        /// and 7.
        /// </summary>
        private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 7].Value);
        }



        /// <summary>
        /// Only the "Yes" choice changes anything. It enables the representative's name, address
        /// and PAN fields. Any other choice leaves those fields as they were, so they stay enabled
        /// once enabled.
        /// </summary>
        private void cboAsseseeRepFlg_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (cboAsseseeRepFlg.Text == "Yes")
            {
                txtReprName.Enabled = true;
                txtReprAddress.Enabled = true;
                mskReprPAN.Enabled = true;
            }
        }

        /// <summary>
        /// Rebuilds the DTAA total from scratch on every cell change by summing column 0 over rows
        /// 0 to NonEmptyRowCount - 1. The running sum is kept in the text box itself and re-read
        /// with Conversion.Val on each pass. txtISchEITotal is cleared and not refilled here. With
        /// no non-empty rows the loop bound is -1 and the total stays "0".
        /// </summary>
        private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptDTAA.Text = "";
            txtISchEITotal.Text = "";
            txtExemptDTAA.Text = Convert.ToString(0);
            for (Int16 arrRow = 0; arrRow <= Convert.ToInt16(sprEmtDTAA_Sheet1.NonEmptyRowCount- 1); arrRow += 1)
            {
                txtExemptDTAA.Text = Convert.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[arrRow, 0].Value));
            }
        }

        /// <summary>
        /// When the chosen combo text contains a hyphen, it is split into a code and a description.
        /// The part before the first hyphen goes to column 2 and the part after it goes to column
        /// 3, both trimmed. For example, "A - B" gives "A" and "B". Any text after a second hyphen
        /// is dropped.
        /// </summary>
        private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string str = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(str, "-")[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(str, "-")[1]);
            }
        }

        /// <summary>
        /// Refills the sub-status list for the chosen status and sets blnAMTApp. It is true for
        /// "Firm" and "Local authority" and false for "AOP/BOI" and "Artificial juridical person".
        /// "Local authority" and any unlisted status leave the list empty, and an unlisted status
        /// keeps the previous blnAMTApp value.
        /// </summary>
        private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The list is cleared first, so switching status never piles up options from the
            // previous choice.
            cboSubStatus.Items.Clear();
            string switchVar5 = cboStatus.Text;
            switch (switchVar5 ?? "")
            {
                case "Firm":
                    {
                        cboSubStatus.Items.Add("Partnership Firm");
                        cboSubStatus.Items.Add("Limited Liability Partnership");
                        blnAMTApp = true;
                        break;
                    }

                case "Local authority":
                    {
                        blnAMTApp = true;
                        break;
                    }

                case "AOP/BOI":
                    {
                        cboSubStatus.Items.Add("Cooperative Society");
                        cboSubStatus.Items.Add("Any Other AOP/BOI");
                        cboSubStatus.Items.Add("Society Registered under Societies Registration act-1860 or any other law corresponding to that Act");
                        cboSubStatus.Items.Add("Trust other than trust eligible to file return in ITR-7");
                        cboSubStatus.Items.Add("Cooperative Bank - Primary Agricultural Credit Society");
                        cboSubStatus.Items.Add("Cooperative Bank - Primary Co-operative Agricultural and Rural Development bank");
                        cboSubStatus.Items.Add("Cooperative Bank other than Primary Agricultural Credit Society or a Primary Co-operative Agricultural and Rural Development bank");
                        cboSubStatus.Items.Add("Business Trust");
                        cboSubStatus.Items.Add("Investment Fund");
                        blnAMTApp = false;
                        break;
                    }

                case "Artificial juridical person":
                    {
                        cboSubStatus.Items.Add("Estate of the deseased");
                        cboSubStatus.Items.Add("Estate of the insolvent");
                        cboSubStatus.Items.Add("Other AJP");
                        blnAMTApp = false;
                        break;
                    }
            }
        }

        /// <summary>
        /// Recomputes the total of the four cash-donation boxes A to D whenever the box this
        /// handler is wired to changes. Each box is read with Conversion.Val, so blank or
        /// non-numeric boxes count as 0.
        /// </summary>
        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalCashDonat80G.Text = Convert.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        /// <summary>
        /// Recomputes the sum of the four other-mode donation boxes A to D in the same way as the
        /// cash total.
        /// </summary>
        private void txtOthDonationa_TextChanged(object sender, EventArgs e)
        {
            txtTotalOthDonat80G.Text = Convert.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        /// <summary>
        /// Recomputes the total donation amount from boxes A to D, with unreadable entries counted
        /// as 0.
        /// </summary>
        private void txtAmtDonationa_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonations.Text = Convert.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }

        /// <summary>
        /// Recomputes the total eligible donation from boxes A to D, with unreadable entries
        /// counted as 0.
        /// </summary>
        private void txtELgAmtDonationa_TextChanged(object sender, EventArgs e)
        {
            txtTotalElgDonation.Text = Convert.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }

        /// <summary>
        /// Moving forward past the last cell adds one empty row, so the user can keep entering
        /// unlisted-share lines without a separate add button.
        /// </summary>
        private void sprUnlisted_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprUnlisted_Sheet1.RowCount = sprUnlisted_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Calls MaximiseSpread on the grid when focus enters it; the Leave handler below calls
        /// MinimisedSprad when focus goes, so the two run as a pair on each visit.
        /// </summary>
        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprUnlisted);
        }

        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprUnlisted);
        }

        /// <summary>
        /// Like the unlisted-share grid, moving forward past the last cell appends a new row to the
        /// section 112A grid.
        /// </summary>
        private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprCG112A_Sheet1.RowCount = sprCG112A_Sheet1.RowCount + 1;
            }
        }
    }
}
