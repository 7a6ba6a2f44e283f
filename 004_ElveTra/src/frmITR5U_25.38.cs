/*
 * Event handlers and helpers for the frmITR5U_25 form that load ITR-5 print tables, size FarPoint
 * Spread grids, and keep derived cells and total text boxes in step as the user edits. Data comes
 * in through FillITRDetails, which fills a set of DataTable fields from IT_TablePrint by building
 * SQL in the shared TPITRMod1.strsql and passing it to Connect.GetTable. The land capital-gain
 * grids recalculate every filled column on each change and then call CalculateTotalCG, while their
 * Advance handlers grow the grid when the user moves past the end. Smaller handlers sum rows or
 * text boxes, fill dependent combo lists, split combo text, and switch a button cell in. Numbers
 * are read with Conversion.Val throughout, so blank or non-numeric text counts as 0 instead of
 * raising an error.
 */
using System;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;


namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the per-description DataTable fields for the current assessee and assessment year
        /// when strMode is "Saved"; any other mode, including null (mapped to "" by the switch),
        /// takes the default branch.
        /// </summary>
        private void FillITRDetails(string strMode)
        {
            switch (strMode ?? "")
            {
                case "Saved":
                    {
                        // Each query filters IT_TablePrint on TPITRMod1.intAssesseeNo,
                        // TPITRMod1.strAY, ITRType 'ITR-5' and one Description value, and its
                        // result goes into the field assigned on the following line.
                        // TPITRMod1.strsql is overwritten before every GetTable call, so only the
                        // last query stays in it afterwards.
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='LTCG_10dDed'";
                        dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='LTCG_DeemedInc'";
                        dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='LTCG_Land'";
                        dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='LTCG_LandDed'";
                        dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='STCG_DeemedCG'";
                        dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='STCG_6FDed'";
                        dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='STCG_LandDed'";
                        dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='STCG_Land'";
                        dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='PL_TR_OOR'";
                        dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='PL_TR_ODE'";
                        dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='PL_AOI'";
                        dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='PL_OthEx'";
                        dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='PL_BadD'";
                        dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='PL_OthBadD'";
                        dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='PL_44AE'";
                        dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='BP_Exempt'";
                        dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='BP_Exempt'";
                        dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='LTCG_2a'";
                        dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='LTCG_Improve'";
                        dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5' and " + "Description='STCG_2a'";
                        dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
                        break;
                    }

                default:
                    {
                        // The default branch makes a single query with AssesseeNo '-1' instead of
                        // the current assessee number, so the tables take their columns from
                        // IT_TablePrint without loading this assessee's saved rows.
                        TPITRMod1.strsql = "Select * from IT_TablePrint where " + "AssesseeNo='-1' and AY='" + TPITRMod1.strAY + "' " + "and ITRType='ITR-5'";
                        dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
                        // DataTable.Copy gives each field its own table with the same columns and
                        // rows, so later edits to one field's table do not show up in any other.
                        dtLTCG_DeemedInc = dtLTCG_9dDed.Copy();
                        dtLTCG_Land = dtLTCG_9dDed.Copy();
                        dtLTCG_LandDed = dtLTCG_9dDed.Copy();
                        dtSTCG_DeemedCG = dtLTCG_9dDed.Copy();
                        dtSTCG_6FDed = dtLTCG_9dDed.Copy();
                        dtSTCG_LandDed = dtLTCG_9dDed.Copy();
                        dtSTCG_Land = dtLTCG_9dDed.Copy();
                        dtPL_TR_OOR = dtLTCG_9dDed.Copy();
                        dtPL_TR_ODE = dtLTCG_9dDed.Copy();
                        dtPL_AOI = dtLTCG_9dDed.Copy();
                        dtPL_OthEx = dtLTCG_9dDed.Copy();
                        dtPL_BadD = dtLTCG_9dDed.Copy();
                        dtPL_OthBadD = dtLTCG_9dDed.Copy();
                        dtPL_44AE = dtLTCG_9dDed.Copy();
                        dtBP_Exempt = dtLTCG_9dDed.Copy();
                        dtBP_IncCredited = dtLTCG_9dDed.Copy();
                        dtLTCG_2a = dtLTCG_9dDed.Copy();
                        dtLTCG_Improve = dtLTCG_9dDed.Copy();
                        dtSTCG_2a = dtLTCG_9dDed.Copy();
                        break;
                    }
            }
        }


        /// <summary>
        /// Resizes the Spread controls that belong to the tab page numbered intSheetNo so they fit
        /// inside that page. Numbers with no case, such as 6 to 10, change nothing.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 0:
                    {
                        // Width-based cases leave a 50-pixel margin. For example, a 900-pixel
                        // TabPage1 gives sprUnlisted a width of 850.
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
                        // Height-based cases leave a different margin each: 40 for the balance
                        // sheet and P&L, 20 for trading, and 35 for sprOI and sprSchBP. Their
                        // widths are left unchanged.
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
                        // The three TDS and TCS grids share TabPage12, so each gets the same
                        // width.
                        sprTDS26QB.Width = TabPage12.Width - 50;
                        sprTDS16A.Width = TabPage12.Width - 50;
                        sprTCS.Width = TabPage12.Width - 50;
                        break;
                    }

                case 26:
                    {
                        // All ten foreign-asset schedule grids on TabPage18 get the same width,
                        // each 50 pixels less than the page.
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

                case 25:
                    {
                        sprPTI.Width = TabPage13.Width - 50;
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
        /// Hides the entry panel and puts the typed amount into cell (127, 4) of the LTCG sheet as
        /// a button cell. The text box string becomes the button caption, and its numeric value
        /// becomes the cell value.
        /// </summary>
        private void btnLTCG9_Click(object sender, EventArgs e)
        {
            pnlLTCG9.Visible = false;
            var CCtrl = new ButtonCellType();
            CCtrl.Text = txtLTCGNotChargeableTaxDTAA.Text;
            // Each click assigns a new ButtonCellType, which replaces whatever cell type the cell
            // had before.
            sprLTCG_Sheet1.Cells[127, 4].CellType = CCtrl;
            // Conversion.Val reads leading digits only, so "1500abc" stores 1500 and an empty box
            // stores 0.
            sprLTCG_Sheet1.Cells[127, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
        }


        /// <summary>
        /// AdvanceNext is true when the user moves forward past the last cell. In that case one
        /// more column is appended for another property, and TPITRMod1.SprLandWidth sizes the sheet
        /// again.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }


        /// <summary>
        /// Rebuilds every property column of the LTCG land sheet and two totals, split by the date
        /// in row 17 against the fixed cut-off date in the code. Both total boxes are cleared first
        /// and then summed from scratch, so repeated changes never count a column twice.
        /// </summary>
        private void sprLTCGLand_Change(object sender, ChangeEventArgs e)
        {
            txtTotLTCGAF23July.Text = "";
            txtTotLTCGBF23July.Text = "";
            int loopTo = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
            // The counter i is a class field, not a local, so any other method using i shares it.
            // Columns 0 to 3 are never recalculated, and trailing empty columns are skipped
            // because NonEmptyColumnCount sets the bound.
            for (i = 4; i <= loopTo; i++)
            {
                // A column whose row 17 is not a valid date is left untouched and adds nothing to
                // either total.
                if (Information.IsDate(sprLTCGLand_Sheet1.Cells[17, i].Text))
                {
                    var condition = DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[17, i].Text), Conversions.ToDate("23/07/2024"));
                    switch (condition)
                    {
                        // DateTime.Compare returns zero or more when the row 17 date is on or
                        // after the cut-off. Those columns use row 7 in the deduction sum and add
                        // to txtTotLTCGAF23July.
                        case int n when n >= 0:
                            {
                                // Row 11 is the sum of rows 6, 7, 9 and 10, and row 12 is row 4
                                // minus row 11. Example: row 4 = 1000 and rows 6, 7, 9, 10 = 200,
                                // 100, 50, 50 give row 11 = 400 and row 12 = 600.
                                sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value));
                                sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value));

                                // Row 14 is floored at 0 only when row 13 is positive and larger
                                // than row 12. Using the figures above, row 13 = 700 gives 0 and
                                // row 13 = 100 gives 500. A zero or negative row 13 is always
                                // subtracted, so row 14 can still go negative.
                                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value))
                                {
                                    sprLTCGLand_Sheet1.Cells[14, i].Value = 0;
                                }
                                else
                                {
                                    sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value));
                                }
                                // The running total is read back from the text box and added to,
                                // so this total grows across the loop.
                                txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(txtTotLTCGAF23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value));

                                break;
                            }

                        // Dates before the cut-off use row 8 in place of row 7 in the row 11 sum,
                        // and they add to txtTotLTCGBF23July. Otherwise the steps match the branch
                        // above.
                        default:
                            {
                                sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value));
                                sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value));

                                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > 0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value))
                                {
                                    sprLTCGLand_Sheet1.Cells[14, i].Value = 0;
                                }
                                else
                                {
                                    sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value));
                                }
                                txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value));

                                break;
                            }
                    }

                }
            }
            // CalculateTotalCG runs once, after every column and both totals have been recomputed.
            CalculateTotalCG();
        }


        /// <summary>
        /// Recomputes every property column of the STCG land sheet from column 4 onward, using the
        /// shared field i as the counter. Unlike the LTCG sheet, there is no date split and no
        /// total text box.
        /// </summary>
        private void sprSTCGLand_Change(object sender, ChangeEventArgs e)
        {
            int loopTo = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
            for (i = 4; i <= loopTo; i++)
            {
                // Row 10 is the sum of rows 6 to 9, and row 11 is row 4 minus row 10. Example: 800
                // - (100+50+25+25) = 600.
                sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
                sprSTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value);
                // Row 13 becomes 0 when row 12 is positive and exceeds row 11. Otherwise it is row
                // 11 minus row 12, for example 600 - 150 = 450.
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
        /// Works like the LTCG land Advance handler: moving forward past the end adds one column,
        /// and TPITRMod1.SprLandWidth sizes the sheet again.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSTCGLand_Sheet1.ColumnCount = sprSTCGLand_Sheet1.ColumnCount + 1;
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }


        /// <summary>
        /// Keeps column 9 of the edited row equal to column 7 plus column 8 (300 and 200 give 500).
        /// Other rows are not touched.
        /// </summary>
        private void spr80GGA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
        }


        /// <summary>
        /// Keeps column 8 of the edited row equal to column 6 plus column 7.
        /// </summary>
        private void spr80RA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 7].Value);
        }


        /// <summary>
        /// Only the choice "Yes" enables the representative name, address and PAN inputs. Any other
        /// choice leaves their enabled state as it already was.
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
        /// Sums column 0 over the non-empty rows into txtExemptDTAA. The box is set to "0" before
        /// the loop, so an empty sheet shows 0 and each pass adds one row's value to the running
        /// figure.
        /// </summary>
        private void sprEmtDTAA_Change(object sender, ChangeEventArgs e)
        {
            txtExemptDTAA.Text = "";
            txtISchEITotal.Text = "";
            txtExemptDTAA.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = (short)(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[i, 0].Value));
        }


        private void sprEmtDTAA_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // When the chosen combo text contains a hyphen, the text is split across two cells.
            // The part before the first hyphen goes into column 2 and the part between the first
            // and second hyphens goes into column 3, each trimmed. For example, "A - B - C" gives
            // "A" and "B", and "C" is dropped.
            if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                string strtemp = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
                sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strtemp, "-", -1, CompareMethod.Binary)[0]);
                sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strtemp, "-", -1, CompareMethod.Binary)[1]);
            }
        }


        /// <summary>
        /// Clears the sub-status list and refills it for the chosen status. blnAMTApp is set true
        /// for "Firm" and "Local authority" and false for "AOP/BOI" and "Artificial juridical
        /// person".
        /// </summary>
        private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            cboSubStatus.Items.Clear();
            switch (cboStatus.Text ?? "")
            {
                case "Firm":
                    {
                        cboSubStatus.Items.Add("Partnership Firm");
                        cboSubStatus.Items.Add("Limited Liability Partnership");
                        blnAMTApp = true;
                        break;
                    }

                // "Local authority" gets no sub-status entries, so the cleared list stays empty.
                case "Local authority":
                    {
                        blnAMTApp = true;
                        break;
                    }

                case "AOP/BOI":
                    {
                        cboSubStatus.Items.Add("Cooperative Society");
                        cboSubStatus.Items.Add("Any Other AOP/BOI");
                        cboSubStatus.Items.Add("Society Registered under Societies Registration act-1860 Or any other law corresponding to that Act");
                        cboSubStatus.Items.Add("Trust other than trust eligible to file return in ITR-7");
                        cboSubStatus.Items.Add("Cooperative Bank - Primary Agricultural Credit Society");
                        cboSubStatus.Items.Add("Cooperative Bank - Primary Co-operative Agricultural And Rural Development bank");
                        cboSubStatus.Items.Add("Cooperative Bank other than Primary Agricultural Credit Society Or a Primary Co-operative Agricultural And Rural Development bank");
                        cboSubStatus.Items.Add("Business Trust");
                        cboSubStatus.Items.Add("Investment Fund");
                        blnAMTApp = false;
                        break;
                    }

                // A status not matched by any case leaves the list empty and blnAMTApp at its
                // previous value.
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
        /// Rebuilds the cash donation total from all four boxes instead of adjusting it by the
        /// change, so the result does not depend on which box was edited.
        /// </summary>
        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }


        /// <summary>
        /// Rebuilds the total of other-mode donations from boxes A to D, with blank boxes counting
        /// as 0.
        /// </summary>
        private void txtOthDonationa_TextChanged(object sender, EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }


        /// <summary>
        /// Rebuilds the total donation amount from boxes A to D.
        /// </summary>
        private void txtAmtDonationa_TextChanged(object sender, EventArgs e)
        {
            txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
        }


        /// <summary>
        /// Rebuilds the total eligible donation amount from boxes A to D.
        /// </summary>
        private void txtELgAmtDonationa_TextChanged(object sender, EventArgs e)
        {
            txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
        }


        /// <summary>
        /// Moving forward past the last cell appends one row to the sheet. Unlike the land sheets,
        /// which grow by columns, this grid grows by rows and is not resized.
        /// </summary>
        private void sprUnlisted_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprUnlisted_Sheet1.RowCount = sprUnlisted_Sheet1.RowCount + 1;
            }
        }


        /// <summary>
        /// When the grid gains focus, it is passed to MaximiseSpread.
        /// </summary>
        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprUnlisted);
        }
    }
}
