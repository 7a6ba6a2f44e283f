/*
 * Event handlers and helpers for an income-tax return form's spreadsheet grids. Mouse-down
 * handlers store the clicked grid in the shared TPITRMod1.activeSpread, and Enter/Leave pairs pass
 * their grid to MaximiseSpread or MinimisedSprad. Change handlers re-sum grid columns into totals
 * text boxes. The capital-gains handlers also copy their balance into a fixed cell of sprLTCG and,
 * when blnLoadFormITR is false, rerun sprLTCG_Change so the figures that depend on it are updated.
 * SavePL_BS_DetailsinFin replaces an assessee's FinAmountDetails rows for TPITRMod1.strFY with
 * rows built from in-memory DataTables, with headings taken from GetHeaderText.
 */
using System;
using System.Data;
using System.Windows.Forms;
using BriteRex;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElvaTec;
namespace ElveTra
{
    public partial class frmITR6U_24
    {
        /// <summary>
        /// Records this grid in the shared TPITRMod1.activeSpread on any mouse press, so code that
        /// reads that field works on the grid the user last clicked. The other MouseDown handlers
        /// here do the same for their own grids.
        /// </summary>
        private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }

        private void spr80RA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80RA;
        }
        /// <summary>
        /// Shows the form's My.Forms default instance and raises it above other windows, so
        /// repeated clicks show that same instance.
        /// </summary>
        private void btnSH_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmITR622_Oth.Show();
            ElveTra.My.MyProject.Forms.frmITR622_Oth.BringToFront();
        }


        private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        /// <summary>
        /// When the grid's Advance event reports forward movement, one row is appended so that data
        /// entry can continue below the last row. Backward movement adds nothing.
        /// </summary>
        private void sprITRDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprITRDetails_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Uses the same row-growing rule as the details grid, applied to the GST grid.
        /// </summary>
        private void sprGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
                sprGST_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Rebuilds the GST total from scratch on every cell change by clearing the box and then
        /// adding column 1 of each row up to NonEmptyRowCount. For example, rows holding 100 and
        /// 250 leave "350". With no non-empty rows the bound is -1, the loop never runs and the box
        /// stays empty.
        /// </summary>
        private void sprGST_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotGST.Text = "";
            // The running sum is kept as text. Conversion.Val reads the current box (0 for ""),
            // Operators.AddObject adds the cell's raw value using late-bound VB rules, and the
            // result is written back as a string. The checked short casts throw OverflowException
            // if the row count exceeds the range of short.
            for (short iRow = 0; iRow <= checked((short)(sprGST_Sheet1.NonEmptyRowCount - 1)); iRow = checked((short)(iRow + 1)))
                txtTotGST.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotGST.Text), sprGST_Sheet1.Cells[iRow, 1].Value));
        }
        private void sprGST_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGST;
        }

        /// <summary>
        /// Enter and Leave handlers come in pairs, one pair per schedule grid. Entering passes the
        /// grid to MaximiseSpread, and leaving passes the same grid to MinimisedSprad.
        /// </summary>
        private void sprSchITR2FAA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FAA);
        }

        private void sprSchITR2FA2_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA2);
        }

        private void sprSchITR2FA2_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA2);
        }

        private void sprSchITR2FA3_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA3);
        }

        private void sprSchITR2FA3_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA3);
        }

        private void sprSchITR2FA4_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA4);
        }

        private void sprSchITR2FA4_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA4);
        }

        /// <summary>
        /// Handler names here mix the sprSchITR2 and sprITR2Sch prefixes. Rely on the grid named in
        /// the body, which for this pair is sprITR2SchFAB.
        /// </summary>
        private void sprSchITR2FAB_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAB);
        }

        private void sprITR2SchFAB_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAB);
        }

        private void sprITR2SchFAC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAC);
        }

        private void sprSchITR2FAC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAC);
        }

        private void sprSchITR2FAD_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAD);
        }

        private void sprITR2SchFAD_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAD);
        }

        private void sprITR2SchFAE_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAE);
        }

        private void sprSchITR2FAE_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAE);
        }

        private void sprITR2SchFAF_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAF);
        }

        private void sprITR2SchFAF_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAF);
        }

        private void sprITR2SchFAG_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAG);
        }

        private void sprITR2SchFAG_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAG);
        }
        /// <summary>
        /// Replaces this assessee's saved amounts for the financial year. Existing FinAmountDetails
        /// rows are deleted first. The selection for the same key is then loaded to get the table's
        /// columns, rows are appended from the in-memory DataTables, and the filled table is passed
        /// to Connect.UpdateDataSet together with the select text.
        /// </summary>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // Single quotes in the year are doubled so the text stays inside the quoted SQL
            // literal, and a null year becomes an empty string. The assessee number is a long and
            // is appended as digits without quotes.
            string strFYSql = (TPITRMod1.strFY ?? "").Replace("'", "''");
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss + " and FY='" + strFYSql + "'";
            Connect.RunSql(TPITRMod1.strsql);

            // This select runs after the delete, so for the same assessee and year the returned
            // table normally has no rows and provides the columns for the new rows.
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss + " and FY='" + strFYSql + "'";
            DataTable dtFinAmt = Connect.GetTable(TPITRMod1.strsql);

            DataRow dr;

            // Each balance-sheet reserve row becomes one record with AccountType "BS". Its
            // description code is turned into a display heading, col1 becomes the description text
            // and col2 the amount, both stored as strings. An empty source table adds nothing.
            for (int i = 0; i <= dtBS_OthReserve.Rows.Count - 1; i++)
            {
                dr = dtFinAmt.NewRow();
                dr["AssesseeNo"] = intFinAss;
                dr["FY"] = TPITRMod1.strFY;

                dr["Header"] = GetHeaderText(dtBS_OthReserve.Rows[i]["description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "BS";
                dr["Discription"] = dtBS_OthReserve.Rows[i]["col1"].ToString();
                dr["Amount"] = dtBS_OthReserve.Rows[i]["col2"].ToString();
                dtFinAmt.Rows.Add(dr);
            }

            // The profit-and-loss tables below use the same mapping, with AccountType "PL" and
            // capitalised source column names. BusinessName is left empty in every record.
            for (int i = 0; i <= dtPL_AOI.Rows.Count - 1; i++)
            {
                dr = dtFinAmt.NewRow();
                dr["AssesseeNo"] = intFinAss;
                dr["FY"] = TPITRMod1.strFY;

                dr["Header"] = GetHeaderText(dtPL_AOI.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_AOI.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_AOI.Rows[i]["Col2"].ToString();
                dtFinAmt.Rows.Add(dr);
            }

            for (int i = 0; i <= dtPL_OthEx.Rows.Count - 1; i++)
            {
                dr = dtFinAmt.NewRow();
                dr["AssesseeNo"] = intFinAss;
                dr["FY"] = TPITRMod1.strFY;

                dr["Header"] = GetHeaderText(dtPL_OthEx.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_OthEx.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_OthEx.Rows[i]["Col2"].ToString();
                dtFinAmt.Rows.Add(dr);
            }

            for (int i = 0; i <= dtPL_BadD.Rows.Count - 1; i++)
            {
                dr = dtFinAmt.NewRow();
                dr["AssesseeNo"] = intFinAss;
                dr["FY"] = TPITRMod1.strFY;

                dr["Header"] = GetHeaderText(dtPL_BadD.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_BadD.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_BadD.Rows[i]["Col2"].ToString();
                dtFinAmt.Rows.Add(dr);
            }

            for (int i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i++)
            {
                dr = dtFinAmt.NewRow();
                dr["AssesseeNo"] = intFinAss;
                dr["AY"] = TPITRMod1.strFY;

                dr["Description"] = "PLBaddbts";
                dr["Col1"] = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                dr["Col2"] = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                dr["Col3"] = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                dr["Col4"] = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                dr["Col5"] = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                dr["Col6"] = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                dr["Col7"] = dtPL_OthBadD.Rows[i]["Col7"].ToString();
                dr["Col8"] = dtPL_OthBadD.Rows[i]["Col8"].ToString();
                dr["Col9"] = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                dr["Col10"] = dtPL_OthBadD.Rows[i]["Col10"].ToString();
                dr["ITRType"] = "";
                dtFinAmt.Rows.Add(dr);
            }

            // These two tables are also saved with AccountType "PL"; GetHeaderText maps their
            // PL_TR_ codes to trading-account headings.
            for (int i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i++)
            {
                dr = dtFinAmt.NewRow();
                dr["AssesseeNo"] = intFinAss;
                dr["FY"] = TPITRMod1.strFY;

                dr["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_TR_OOR.Rows[i]["Col2"].ToString();
                dtFinAmt.Rows.Add(dr);
            }

            for (int i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i++)
            {
                dr = dtFinAmt.NewRow();
                dr["AssesseeNo"] = intFinAss;
                dr["FY"] = TPITRMod1.strFY;

                dr["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_TR_ODE.Rows[i]["Col2"].ToString();
                dtFinAmt.Rows.Add(dr);
            }

            // Connect.UpdateDataSet receives the same select text that loaded dtFinAmt, together
            // with the appended rows. TPITRMod1.strsql still holds that select because nothing
            // reassigned it after the load.
            Connect.UpdateDataSet(TPITRMod1.strsql, dtFinAmt);
        }

        /// <summary>
        /// Turns a stored section code into its display heading; for example, "PL_BadD" gives "Bad
        /// debts-PL Account". Codes that are not listed are returned unchanged. A null argument is
        /// switched on as "", so it matches no case and null is returned.
        /// </summary>
        public string GetHeaderText(string Header)
        {
            switch (Header ?? "")
            {
                case "PL_AOI":
                    {
                        Header = "Any other income-PL Account";
                        break;
                    }

                case "PL_OthEx":
                    {
                        Header = "Other Expences-PL Account";
                        break;
                    }

                case "PL_BadD":
                    {
                        Header = "Bad debts-PL Account";
                        break;
                    }

                case "PL_OthBadD":
                    {
                        Header = "PLBaddbts";
                        break;
                    }

                case "PL_TR_OOR":
                    {
                        Header = "Other operating revenues-Trading";
                        break;
                    }

                case "PL_TR_ODE":
                    {
                        Header = "Other direct expenses-Trading";
                        break;
                    }
            }
            return Header;
        }

        /// <summary>
        /// Recomputes the section 112A totals whenever a cell changes. All nine totals boxes are
        /// cleared, then columns 5 to 13 of each row up to NonEmptyRowCount are added into their
        /// boxes. Column 9 goes to txtFMV112A and column 10 to txtFairMktValueCapAst112A.
        /// </summary>
        private void sprCG112A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSaleValue112A.Text = "";
            txtCostAcqWithoutIndx112A.Text = "";
            txtAcquisitionCost112A.Text = "";
            txtLTCGBeforelowerB1B2112A.Text = "";
            txtFairMktValueCapAst112A.Text = "";
            txtFMV112A.Text = "";
            txtExpExclCnctTransfer112A.Text = "";
            txtDeductions112A.Text = "";
            txtBalance112A.Text = "";
            for (short iRow = 0; iRow <= checked((short)(sprCG112A_Sheet1.NonEmptyRowCount - 1)); iRow = checked((short)(iRow + 1)))
            {
                // Each cell is rounded to a whole number before it is added, using Math.Round's
                // default round-half-to-even, so 12.5 adds 12 and 13.5 adds 14. Conversion.Val
                // reads empty cells and boxes as 0.
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 5].Value)));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 6].Value)));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 7].Value)));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 8].Value)));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 9].Value)));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 10].Value)));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 11].Value)));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 12].Value)));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 13].Value)));
            }
            // Every added term is already a whole number, so rounding the balance to four decimals
            // only normalises its text form.
            txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text), 4));
            // Row 40, column 4 of the long-term gains grid receives the 112A balance. For example,
            // balances of 1200 and -300 across two rows put 900 there.
            sprLTCG_Sheet1.Cells[40, 4].Value = Math.Round(Conversion.Val(txtBalance112A.Text));
            // While the form is loading, blnLoadFormITR is true and the recalculation is skipped.
            // Otherwise sprLTCG_Change is called directly with null arguments, so it must not
            // depend on its sender or event args.
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }

        /// <summary>
        /// Recalculates only the row whose cell is being edited, while the edit is still in
        /// progress. The row index is narrowed to short for Cal_Capital112A.
        /// </summary>
        private void sprCG112A_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            Cal_Capital112A((short)e.Row);
        }

        /// <summary>
        /// Uses the same totalling as the 112A grid for section 115AD. The balance goes to row 74,
        /// column 4 of sprLTCG, with the same load guard before sprLTCG_Change.
        /// </summary>
        private void sprCG115AD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSaleValue115AD.Text = "";
            txtCostAcqWithoutIndx115AD.Text = "";
            txtAcquisitionCost115AD.Text = "";
            txtLTCGBeforelowerB1B2115AD.Text = "";
            txtFairMktValueCapAst115AD.Text = "";
            txtFMV115AD.Text = "";
            txtExpExclCnctTransfer115AD.Text = "";
            txtDeductions115AD.Text = "";
            txtBalance115AD.Text = "";
            for (short iRow = 0; iRow <= checked((short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1)); iRow = checked((short)(iRow + 1)))
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 5].Value)));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 6].Value)));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 7].Value)));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 8].Value)));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 9].Value)));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 10].Value)));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 11].Value)));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 12].Value)));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 13].Value)));
            }
            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text), 4));
            sprLTCG_Sheet1.Cells[74, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }

        /// <summary>
        /// Derives the computed columns of one 115AD row, and the order matters because each step
        /// reads cells written by the steps before it. Example on a "BE" row with col3 = 100, col4
        /// = 50, col7 = 2000, col9 = 30 and col11 = 100: col5 = 5000, col10 = 3000, col8 = 3000,
        /// col6 = 3000, col12 = 3100 and col13 = 1900.
        /// </summary>
        private void Cal_Capital115AD(short intRow)
        {
            // Column 5 is recomputed as column 3 times column 4 only when column 0 holds exactly
            // "BE", using a case-sensitive compare. On other rows the value already in column 5 is
            // kept.
            if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[intRow, 0].Value, "BE", false))
                sprCG115AD_Sheet1.Cells[intRow, 5].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 4].Value), 4);
            // Column 10 is column 3 times column 9, rounded to four decimals.
            sprCG115AD_Sheet1.Cells[intRow, 10].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 3].Value) * Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 9].Value), 4);
            // Column 8 takes the smaller of columns 10 and 5. IIf evaluates both branches, but
            // both are plain reads here.
            sprCG115AD_Sheet1.Cells[intRow, 8].Value = Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value) > Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 10].Value));
            // Column 6 takes the larger of column 8 and column 7. If column 7 were 4000 in the
            // example above, column 6 would be 4000 and the balance would be 900.
            sprCG115AD_Sheet1.Cells[intRow, 6].Value = Interaction.IIf(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value) < Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 7].Value), Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 8].Value));
            // Column 12 adds column 11 to column 6. Column 13 below subtracts that sum from column
            // 5 to give the row balance that the Change handler totals.
            sprCG115AD_Sheet1.Cells[intRow, 12].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 6].Value) + Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 11].Value), 4);
            sprCG115AD_Sheet1.Cells[intRow, 13].Value = Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 5].Value) - Conversion.Val(sprCG115AD_Sheet1.Cells[intRow, 12].Value), 4);
        }
    }
}
