/*
 * Partial code of frmITR6U_24 that loads blank template tables, sizes spread controls to their tab
 * pages, and handles button and change events on the FarPoint Spread sheets. Button handlers move
 * the shared grbITRDetails group box onto the active tab page, set ITRDetailsTag from the clicked
 * row or cell tag, and then call ITRDetailsSheet, which reads that tag. Change handlers recompute
 * subtotal cells in a fixed order and then push results onward, either by writing another sheet's
 * cell and calling its change handler directly or by calling CalculateTotalCG. The land-sheet
 * handlers use the form field i as their column counter.
 */
using System;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Syncfusion.DocIO.DLS;

using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private void FillITRDetails()
        {
            // ==================Fill Details================
            TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + TPITRMod1.strAY.Replace("\\", "\\\\").Replace("'", "''") + "' and ITRType='ITR-6'";
            // Loads the IT_TablePrint rows with AssesseeNo '-1' for the current AY and ITR-6.
            // Backslashes and single quotes in strAY are doubled so the value cannot end the SQL
            // string literal early.
            dtBS_OthReserve = Connect.GetTable(TPITRMod1.strsql);
            // Every detail table below starts as its own DataTable.Copy of the same result, with
            // both schema and rows. Filling one of them therefore leaves the others unchanged.
            dtLTCG_9dDed = dtBS_OthReserve.Copy();
            dtLTCG_2a = dtBS_OthReserve.Copy();
            dtLTCG_Improve = dtBS_OthReserve.Copy();
            dtLTCG_DeemedInc = dtBS_OthReserve.Copy();
            dtLTCG_Land = dtBS_OthReserve.Copy();
            dtLTCG_LandDed = dtBS_OthReserve.Copy();
            dtSTCG_DeemedCG = dtBS_OthReserve.Copy();
            dtSTCG_6FDed = dtBS_OthReserve.Copy();
            dtSTCG_LandDed = dtBS_OthReserve.Copy();
            dtSTCG_Land = dtBS_OthReserve.Copy();
            dtPL_TR_OOR = dtBS_OthReserve.Copy();
            dtPL_TR_ODE = dtBS_OthReserve.Copy();
            dtPL_AOI = dtBS_OthReserve.Copy();
            dtPL_OthEx = dtBS_OthReserve.Copy();
            dtPL_BadD = dtBS_OthReserve.Copy();
            dtPL_OthBadD = dtBS_OthReserve.Copy();
            dtPL_44AE = dtBS_OthReserve.Copy();
            dtBP_Exempt = dtBS_OthReserve.Copy();
            dtBP_IncCredited = dtBS_OthReserve.Copy();
            dtPLIAS_TR_OOR = dtBS_OthReserve.Copy();
            dtPLIAS_TR_ODE = dtBS_OthReserve.Copy();
            dtPLIAS_AOI = dtBS_OthReserve.Copy();
            dtPLIAS_OthEx = dtBS_OthReserve.Copy();
            dtPLIAS_BadD = dtBS_OthReserve.Copy();
            dtPLIAS_OthBadD = dtBS_OthReserve.Copy();
            dtPLIAS_44AE = dtBS_OthReserve.Copy();
            dtPLIAS_ItemsNotRecls = dtBS_OthReserve.Copy();
            dtPLIAS_ItemsRecls = dtBS_OthReserve.Copy();
            dtSTCG_2a = dtBS_OthReserve.Copy();
            dtOL_Sale = dtBS_OthReserve.Copy();
            dtOL_RecOth = dtBS_OthReserve.Copy();
            dtOL_Payment = dtBS_OthReserve.Copy();

            // Clear empties the table object held before this call, so any other reference to it
            // sees no rows. The field is then pointed at the newly fetched table.
            TPITRMod1.dtScheduleSH_AL.Clear();
            TPITRMod1.strsql = "select * from ScheduleSH_AL where AssesseeNo='-1' and AY='" + TPITRMod1.strAY.ToString().Replace("\\", "\\\\").Replace("'", "''") + "'";
            TPITRMod1.dtScheduleSH_AL = Connect.GetTable(TPITRMod1.strsql);
        }

        /// <summary>
        /// Converts the sheet number to text, trims it, and picks a case. A number with no matching
        /// case leaves every size as it is. Widths keep a 50-pixel margin from their tab page,
        /// while heights keep 50, 30 or 10. For example, sheet 24 with TabPage12 at 1000 wide sets
        /// the three TDS/TCS spreads to 950.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            switch (Strings.Trim(intSheetNo.ToString()) ?? "")
            {
                case "1":
                    {
                        sprBusiness.Width = TabPage29.Width - 50;
                        sprKeyPersons.Width = TabPage29.Width - 50;
                        sprHoldingStatus.Width = TabPage29.Width - 50;
                        sprSubsidaryStatus.Width = TabPage29.Width - 50;
                        sprFrnCompUltimatePrntCompDtls.Width = TabPage29.Width - 50;
                        sprFrnCompImmediatePrntCompDtls.Width = TabPage29.Width - 50;
                        sprOwnership.Width = TabPage29.Width - 50;
                        sprShareHolder.Width = TabPage29.Width - 50;
                        sprKeyPersons.Width = TabPage29.Width - 50;
                        break;
                    }

                case "2":
                    {
                        sprBalanceSheet.Height = TabPage24.Height - 50;
                        break;
                    }

                case "5":
                    {
                        sprOI.Height = TabPage26.Height - 30;
                        break;
                    }

                case "11":
                    {
                        sprSchBP.Height = TabPage8.Height - 10;
                        break;
                    }

                case "23":
                    {
                        sprBBS.Width = TabPage4.Width - 50;
                        break;
                    }

                case "24":
                    {
                        sprTDS26QB.Width = TabPage12.Width - 50;
                        sprTDS16A.Width = TabPage12.Width - 50;
                        sprTCS.Width = TabPage12.Width - 50;
                        break;
                    }

                case "25":
                    {
                        sprPTI.Width = TabPage13.Width - 50;
                        break;
                    }

                case "26":
                    {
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

                case "27":
                case "28":
                case "29":
                    {
                        break;
                    }

                case "31":
                    {
                        sprCG112A.Width = TabPage33.Width - 50;
                        break;
                    }

                case "32":
                    {
                        sprCG115AD.Width = TabPage34.Width - 50;
                        break;
                    }

                case "30":
                    {
                        sprIndPL.Height = TabPage30.Height - 30;
                        break;
                    }

                case "33":
                    {
                        sprVDA.Width = TabPage35.Width - 50;
                        break;
                    }
            }
        }

        /// <summary>
        /// Reads the tag from column 5 of the clicked row, whatever column the button is in. Adding
        /// grbITRDetails to TabPage31.Controls takes it off its previous parent, because a WinForms
        /// control has only one parent. ITRDetailsTag must be set before ITRDetailsSheet runs.
        /// </summary>
        private void sprTrading_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage31.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(sprTrading_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }

        /// <summary>
        /// Recomputes the column-6 subtotals of the trading sheet. Row 5 is the sum of rows 2–4,
        /// row 16 of rows 8–15, row 17 is 5+6+16, and row 19 is 17+18. Row 26 sums rows 23–25 and
        /// row 39 sums rows 28–38. Row 41 is row 19 minus rows 20, 21, 26, 39 and 40. Rows 5 and 16
        /// must be written before row 17 reads them, and rows 17, 26 and 39 before row 41. Example:
        /// rows 2–4 of 100, 50 and 0 give row 5 = 150.
        /// </summary>
        private void sprTrading_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprTrading_Sheet1.Cells[5, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[2, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[3, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 6].Value)));
            sprTrading_Sheet1.Cells[16, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[8, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[9, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[10, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[11, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[12, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[13, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[14, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[15, 6].Value)));
            sprTrading_Sheet1.Cells[17, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[6, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[16, 6].Value)));
            sprTrading_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[17, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[18, 6].Value)));
            sprTrading_Sheet1.Cells[26, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[23, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[24, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 6].Value)));
            sprTrading_Sheet1.Cells[39, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[28, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[29, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[30, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[31, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[32, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[33, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[34, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[35, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[36, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[37, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[38, 6].Value)));
            sprTrading_Sheet1.Cells[41, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[19, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[20, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[21, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[26, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[39, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[40, 6].Value)));
            // Passes row 41 plus row 43 into the first column-6 cell of the P&L sheet. It then
            // calls sprPLAccount_Change directly with null sender and args, so that handler must
            // not depend on either argument.
            sprPLAccount_Sheet1.Cells[0, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[41, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[43, 6].Value));
            sprPLAccount_Change(null, null);
        }

        /// <summary>
        /// AdvanceNext is true when the user advances forward past the sheet's end. Each such
        /// advance appends one column and then reapplies TPITRMod1.SprLandWidth to the sheet.
        /// </summary>
        private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprLTCGLand_Sheet1.ColumnCount += 1;
                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Same column-append behaviour as the long-term land sheet, applied to the short-term land
        /// sheet.
        /// </summary>
        private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                sprSTCGLand_Sheet1.ColumnCount += 1;
                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
            }
        }

        /// <summary>
        /// Reparents the detail box onto TabPage6 before choosing the tag.
        /// </summary>
        private void sprSTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // =====================ITR Details========================

            TabPage6.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Row 11 selects the STCG_LandDed detail table. Any other row with a button falls
            // through to STCG_Land.
            if ((e.Row == 11))
            {
                ITRDetailsTag = "STCG_LandDed";
            }
            else
            {
                ITRDetailsTag = "STCG_Land";
            }

            ITRDetailsSheet();
        }

        /// <summary>
        /// The tag test uses binary comparison, with the text-compare flag false, so it is
        /// case-sensitive. A STCG_DTAA cell opens pnlstcg4 at a fixed size and position instead of
        /// the detail box.
        /// </summary>
        private void sprSTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag, "STCG_DTAA", false))
            {
                pnlstcg4.BringToFront();
                pnlstcg4.Visible = true;
                pnlstcg4.Size = new Size(879, 196);
                pnlstcg4.Location = new Point(119, 271);
            }
            else
            {
                TabPage6.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                // Any other tag is handed to ITRDetailsSheet as it stands, so the cell tag decides
                // which detail table gets edited.
                ITRDetailsTag = Conversions.ToString(sprSTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        private void sprLTCG_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // =====================ITR Details========================
            
            if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag, "LTCG_DTAA", false))
            {
                pnlLTCG9.Visible = true;
                pnlLTCG9.Size = new Size(953, 197);
                pnlLTCG9.Location = new Point(6, 426);
                pnlLTCG9.BringToFront();
            }
            else
            {
                TabPage15.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprLTCG_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        private void sprLTCGLand_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage15.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Row 12 maps to LTCG_LandDed and row 8 takes its tag from column 3 of that row. Every
            // other row maps to LTCG_Land.
            if ((e.Row == 12))
            {
                ITRDetailsTag = "LTCG_LandDed";
            }
            else if ((e.Row == 8))
            {
                ITRDetailsTag = Conversions.ToString(sprLTCGLand_Sheet1.Cells[e.Row, 3].Tag);
            }
            else
            {
                ITRDetailsTag = "LTCG_Land";
            }

            ITRDetailsSheet();
        }

        /// <summary>
        /// Recomputes each value column from column 4 up to the last non-empty column. The checked
        /// block applies overflow checking to the integer counter; the Val arithmetic is double.
        /// CalculateTotalCG runs once, after all columns are updated.
        /// </summary>
        private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            checked
            {
                for (i = 4; i <= sprLTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                {
                    // Row 10 is the sum of rows 7–9, and row 11 is row 4 minus row 10. Row 10 must
                    // be written first because row 11 reads it.
                    sprLTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, i].Value));
                    sprLTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, i].Value));
                    // When row 12 is positive and larger than row 11, row 13 becomes 0; otherwise
                    // row 13 is row 11 minus row 12. Example: row 4 = 1000 and rows 7–9 =
                    // 200+100+50 give row 11 = 650. A row 12 of 700 then yields 0, and a row 12 of
                    // 300 yields 350. A negative row 11 with row 12 = 0 passes through as a
                    // negative.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value)))
                    {
                        sprLTCGLand_Sheet1.Cells[13, i].Value = 0;
                    }
                    else
                    {
                        sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value));
                    }
                }
            }

            CalculateTotalCG();
        }

        /// <summary>
        /// Same per-column calculation as the long-term land sheet, one row higher. Row 9 is the
        /// sum of rows 6–8, row 10 is row 4 minus row 9, and row 12 is row 10 minus row 11. Row 12
        /// drops to 0 when row 11 is positive and exceeds row 10.
        /// </summary>
        private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            checked
            {
                for (i = 4; i <= sprSTCGLand_Sheet1.NonEmptyColumnCount - 1; i++)
                {
                    sprSTCGLand_Sheet1.Cells[9, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[6, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[8, i].Value));
                    sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[9, i].Value));
                    // Example: row 10 = 500 and row 11 = 800 give row 12 = 0. Row 11 = 200 gives
                    // row 12 = 300.
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > 0d & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value)))
                    {
                        sprSTCGLand_Sheet1.Cells[12, i].Value = 0;
                    }
                    else
                    {
                        sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value));
                    }
                }
            }

            CalculateTotalCG();
        }


        /// <summary>
        /// Recomputes the column-5 subtotals of this sheet. Row 3 is 1+2, row 10 is rows 7–9, row
        /// 18 is rows 12–17, and row 19 is 3+4+5+10+18. Row 23 is 21+22, and row 24 is row 19 minus
        /// row 23. Rows 3, 10 and 18 are written before row 19 reads them, and rows 19 and 23
        /// before row 24.
        /// </summary>
        private void sprManu_Ac_Ind_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            sprManu_Ac_Ind_Sheet1.Cells[3, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[1, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[2, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[7, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[8, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[9, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[18, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[12, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[13, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[14, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[15, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[16, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[17, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[19, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[3, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[4, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[5, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[10, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[18, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[23, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[21, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[22, 5].Value)));
            sprManu_Ac_Ind_Sheet1.Cells[24, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[19, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[23, 5].Value)));
            // Copies row 24 into row 40, column 5, of spr_Trading_Ind. It then calls
            // spr_Trading_Ind_Change directly with null arguments so that sheet's totals pick up
            // the new value.
            spr_Trading_Ind_Sheet1.Cells[40, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprManu_Ac_Ind_Sheet1.Cells[24, 5].Value));
            spr_Trading_Ind_Change(null, null);
        }

        /// <summary>
        /// Uses the tag of the exact clicked cell, unlike sprTrading, which always reads column 5,
        /// and moves the detail box onto TabPage32 before opening it.
        /// </summary>
        private void spr_Trading_Ind_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage32.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            ITRDetailsTag = Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[e.Row, e.Column].Tag);
            ITRDetailsSheet();
        }
    }
}
