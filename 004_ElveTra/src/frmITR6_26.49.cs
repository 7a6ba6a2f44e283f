/*
 * Event handlers and helpers for a tax-return form built on FarPoint Spread grids. Mouse-down
 * handlers store the clicked grid in the shared TPITRMod1.activeSpread. Enter/Leave pairs call
 * MaximiseSpread and MinimisedSprad on the schedule grids as focus moves. Change handlers on the
 * GST and capital-gains grids rebuild column totals in text boxes. The two capital-gains handlers
 * also write a rounded balance into fixed cells of sprLTCG and rerun sprLTCG_Change unless
 * blnLoadFormITR is set. SavePL_BS_DetailsinFin replaces the stored FinAmountDetails rows for one
 * assessee and TPITRMod1.strFY, using GetHeaderText for header labels and SqlText to escape quoted
 * SQL values.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Each MouseDown handler here overwrites the shared static TPITRMod1.activeSpread, so it
        /// always names the grid most recently clicked. Any code that reads that field acts on that
        /// grid, not on the one that has focus.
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
        /// Show on an already visible form leaves it open, and BringToFront then raises it above
        /// other windows. Repeated clicks reuse the one default instance from My.MyProject.Forms.
        /// </summary>
        private void btnSH_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmITR622_Oth.Show();
            My.MyProject.Forms.frmITR622_Oth.BringToFront();
        }

        private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        /// <summary>
        /// A forward advance out of the sheet adds one row, so typing can continue into a fresh
        /// line. A backward advance (AdvanceNext false) changes nothing.
        /// </summary>
        private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprITRDetails_Sheet1.RowCount = sprITRDetails_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Same row-growing rule as the details grid. Each forward advance adds exactly one row to
        /// the GST sheet.
        /// </summary>
        private void sprGST_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprGST_Sheet1.RowCount = sprGST_Sheet1.RowCount + 1;
            }
        }

        /// <summary>
        /// Rebuilds the total from column 1 on every change rather than adjusting it, so edits and
        /// deletions are always reflected. Example: rows holding 100 and 250 give "" (Val 0), then
        /// 100, then 350.
        /// </summary>
        private void sprGST_Change(object sender, ChangeEventArgs e)
        {
            txtTotGST.Text = "";
            // With no non-empty rows loopTo is -1, so the loop is skipped and the total box stays
            // empty text instead of showing 0.
            int loopTo = Convert.ToInt32(sprGST_Sheet1.NonEmptyRowCount - 1);
            for (int Row = 0; Row <= loopTo; Row++)
                txtTotGST.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotGST.Text), sprGST_Sheet1.Cells[Row, 1].Value));
        }

        private void sprGST_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGST;
        }

        /// <summary>
        /// The Enter/Leave pairs that follow all use the same pattern: MaximiseSpread when the grid
        /// gains focus and MinimisedSprad when it loses it. Each handler passes the control the
        /// pair is built around, even where the handler name spells the grid differently.
        /// </summary>
        private void sprSchITR2FAA_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprSchITR2FAA);
        }

        private void sprSchITR2FA2_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprSchITR2FA2);
        }

        private void sprSchITR2FA2_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprSchITR2FA2);
        }

        private void sprSchITR2FA3_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprSchITR2FA3);
        }

        private void sprSchITR2FA3_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprSchITR2FA3);
        }

        private void sprSchITR2FA4_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprSchITR2FA4);
        }

        private void sprSchITR2FA4_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprSchITR2FA4);
        }

        private void sprSchITR2FAB_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprITR2SchFAB);
        }

        private void sprITR2SchFAB_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprITR2SchFAB);
        }

        private void sprITR2SchFAC_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprITR2SchFAC);
        }

        private void sprSchITR2FAC_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprITR2SchFAC);
        }

        private void sprSchITR2FAD_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprITR2SchFAD);
        }

        private void sprITR2SchFAD_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprITR2SchFAD);
        }

        private void sprITR2SchFAE_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprITR2SchFAE);
        }

        private void sprSchITR2FAE_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprITR2SchFAE);
        }

        private void sprITR2SchFAF_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprITR2SchFAF);
        }

        private void sprITR2SchFAF_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprITR2SchFAF);
        }

        private void sprITR2SchFAG_Leave(object sender, EventArgs e)
        {
            this.MinimisedSprad(sprITR2SchFAG);
        }

        private void sprITR2SchFAG_Enter(object sender, EventArgs e)
        {
            this.MaximiseSpread(sprITR2SchFAG);
        }

        /// <summary>
        /// Escapes text for a single-quoted SQL literal. Each backslash is doubled first, then each
        /// single quote, so O'Neil becomes O''Neil. Null becomes an empty string.
        /// </summary>
        private static string SqlText(string value)
        {
            return (value ?? "").Replace("\\", "\\\\").Replace("'", "''");
        }

        /// <summary>
        /// Replaces all FinAmountDetails rows for the given assessee and the current
        /// TPITRMod1.strFY. The delete must run before the select. Otherwise the select would
        /// return the old rows, and the new rows would be added beside them.
        /// </summary>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // The assessee number is a long written as digits, so only the FY text needs SqlText
            // escaping.
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + SqlText(TPITRMod1.strFY) + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Run after the delete, this select returns the table's columns with no stored rows
            // for this key. New rows created by NewRow therefore match the table's schema.
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + SqlText(TPITRMod1.strFY) + "'";
            var dtFinance = Connect.GetTable(TPITRMod1.strsql);
            System.Data.DataRow drFinance;
            int Loop;
            // BS rows come from dtBS_OthReserve: description is mapped through GetHeaderText, col1
            // becomes the line text and col2 the amount. An empty source table adds nothing.
            int loopTo = dtBS_OthReserve.Rows.Count - 1;
            for (Loop = 0; Loop <= loopTo; Loop++)
            {
                drFinance = dtFinance.NewRow();
                drFinance["AssesseeNo"] = TPITRMod1.intAssesseeNo.ToString();
                drFinance["FY"] = TPITRMod1.strFY;
                drFinance["Header"] = GetHeaderText(dtBS_OthReserve.Rows[Loop]["description"].ToString());
                drFinance["BusinessName"] = "";
                drFinance["AccountType"] = "BS";
                drFinance["Discription"] = dtBS_OthReserve.Rows[Loop]["col1"].ToString();
                drFinance["Amount"] = dtBS_OthReserve.Rows[Loop]["col2"].ToString();
                dtFinance.Rows.Add(drFinance);
            }
            // The P&L sources (other income, other expenses, bad debts) are copied the same way
            // with AccountType "PL". They are appended in source order after the BS rows.
            int loopTo1 = dtPL_AOI.Rows.Count - 1;
            for (Loop = 0; Loop <= loopTo1; Loop++)
            {
                drFinance = dtFinance.NewRow();
                drFinance["AssesseeNo"] = intFinAss.ToString();
                drFinance["FY"] = TPITRMod1.strFY;
                drFinance["Header"] = GetHeaderText(dtPL_AOI.Rows[Loop]["Description"].ToString());
                drFinance["BusinessName"] = "";
                drFinance["AccountType"] = "PL";
                drFinance["Discription"] = dtPL_AOI.Rows[Loop]["Col1"].ToString();
                drFinance["Amount"] = dtPL_AOI.Rows[Loop]["Col2"].ToString();
                dtFinance.Rows.Add(drFinance);
            }
            int loopTo2 = dtPL_OthEx.Rows.Count - 1;
            for (Loop = 0; Loop <= loopTo2; Loop++)
            {
                drFinance = dtFinance.NewRow();
                drFinance["AssesseeNo"] = intFinAss.ToString();
                drFinance["FY"] = TPITRMod1.strFY;
                drFinance["Header"] = GetHeaderText(dtPL_OthEx.Rows[Loop]["Description"].ToString());
                drFinance["BusinessName"] = "";
                drFinance["AccountType"] = "PL";
                drFinance["Discription"] = dtPL_OthEx.Rows[Loop]["Col1"].ToString();
                drFinance["Amount"] = dtPL_OthEx.Rows[Loop]["Col2"].ToString();
                dtFinance.Rows.Add(drFinance);
            }
            int loopTo3 = dtPL_BadD.Rows.Count - 1;
            for (Loop = 0; Loop <= loopTo3; Loop++)
            {
                drFinance = dtFinance.NewRow();
                drFinance["AssesseeNo"] = intFinAss.ToString();
                drFinance["FY"] = TPITRMod1.strFY;
                drFinance["Header"] = GetHeaderText(dtPL_BadD.Rows[Loop]["Description"].ToString());
                drFinance["BusinessName"] = "";
                drFinance["AccountType"] = "PL";
                drFinance["Discription"] = dtPL_BadD.Rows[Loop]["Col1"].ToString();
                drFinance["Amount"] = dtPL_BadD.Rows[Loop]["Col2"].ToString();
                dtFinance.Rows.Add(drFinance);
            }
            int loopTo4 = dtPL_OthBadD.Rows.Count - 1;
            for (Loop = 0; Loop <= loopTo4; Loop++)
            {
                drFinance = dtFinance.NewRow();
                drFinance["AssesseeNo"] = intFinAss.ToString();
                drFinance["AY"] = TPITRMod1.strFY;
                drFinance["Description"] = "PLBaddbts";
                drFinance["Col1"] = dtPL_OthBadD.Rows[Loop]["Col1"].ToString();
                drFinance["Col2"] = dtPL_OthBadD.Rows[Loop]["Col2"].ToString();
                drFinance["Col3"] = dtPL_OthBadD.Rows[Loop]["Col3"].ToString();
                drFinance["Col4"] = dtPL_OthBadD.Rows[Loop]["Col4"].ToString();
                drFinance["Col5"] = dtPL_OthBadD.Rows[Loop]["Col5"].ToString();
                drFinance["Col6"] = dtPL_OthBadD.Rows[Loop]["Col6"].ToString();
                drFinance["Col7"] = dtPL_OthBadD.Rows[Loop]["Col7"].ToString();
                drFinance["Col8"] = dtPL_OthBadD.Rows[Loop]["Col8"].ToString();
                drFinance["Col9"] = dtPL_OthBadD.Rows[Loop]["Col9"].ToString();
                drFinance["Col10"] = dtPL_OthBadD.Rows[Loop]["Col10"].ToString();
                drFinance["ITRType"] = "";
                dtFinance.Rows.Add(drFinance);
            }

            //PL Trading OOR
            int loopTo5 = dtPL_TR_OOR.Rows.Count - 1;
            // Trading-account rows for other operating revenues and other direct expenses follow.
            // They also carry AccountType "PL" and differ only in the source table.
            for (Loop = 0; Loop <= loopTo5; Loop++)
            {
                drFinance = dtFinance.NewRow();
                drFinance["AssesseeNo"] = intFinAss.ToString();
                drFinance["FY"] = TPITRMod1.strFY;
                drFinance["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[Loop]["Description"].ToString());
                drFinance["BusinessName"] = "";
                drFinance["AccountType"] = "PL";
                drFinance["Discription"] = dtPL_TR_OOR.Rows[Loop]["Col1"].ToString();
                drFinance["Amount"] = dtPL_TR_OOR.Rows[Loop]["Col2"].ToString();
                dtFinance.Rows.Add(drFinance);
            }

            //PL Trading ODE
            int loopTo6 = dtPL_TR_ODE.Rows.Count - 1;
            for (Loop = 0; Loop <= loopTo6; Loop++)
            {
                drFinance = dtFinance.NewRow();
                drFinance["AssesseeNo"] = intFinAss.ToString();
                drFinance["FY"] = TPITRMod1.strFY;
                drFinance["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[Loop]["Description"].ToString());
                drFinance["BusinessName"] = "";
                drFinance["AccountType"] = "PL";
                drFinance["Discription"] = dtPL_TR_ODE.Rows[Loop]["Col1"].ToString();
                drFinance["Amount"] = dtPL_TR_ODE.Rows[Loop]["Col2"].ToString();
                dtFinance.Rows.Add(drFinance);
            }

            // Writes every appended row in one call, passing the same select text that produced
            // dtFinance. Nothing is written until this point, so a failure in any loop above
            // leaves the table with only the delete applied.
            Connect.UpdateDataSet(TPITRMod1.strsql, dtFinance);
        }

        /// <summary>
        /// Maps a section code to its display header. For example, "PL_BadD" returns "Bad debts-PL
        /// Account" and "PL_TR_OOR" returns "Other operating revenues-Trading". Any other code is
        /// returned unchanged.
        /// </summary>
        public string GetHeaderText(string Header)
        {
            // The null-coalesce only selects the case. A null Header matches no case and is
            // returned as null, not as an empty string.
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

            // Returns the mapped text when a case matched, otherwise the caller's own value.
            return Header;
        }

        /// <summary>
        /// Clears and rebuilds nine totals from columns 6 to 14 of the 112A grid. Column 10 feeds
        /// txtFMV112A and column 11 feeds txtFairMktValueCapAst112A. Each running total is kept as
        /// text and re-read with Conversion.Val on every step.
        /// </summary>
        private void sprCG112A_Change(object sender, ChangeEventArgs e)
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
            // With no non-empty rows the loop is skipped. The rounding below then turns each empty
            // box into "0", since Val("") is 0.
            int loopTo = Convert.ToInt32(sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (int Loop = 0; Loop <= loopTo; Loop++)
            {
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[Loop, 6].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[Loop, 7].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[Loop, 8].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[Loop, 9].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[Loop, 10].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[Loop, 11].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[Loop, 12].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[Loop, 13].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[Loop, 14].Value));
            }

            // Only the final sums are rounded, not each cell. Math.Round uses round-half-to-even,
            // so 10.25 + 2.25 = 12.5 shows 12 and 13.5 shows 14.
            txtSaleValue112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue112A.Text)));
            txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)));
            txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)));
            txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)));
            txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV112A.Text)));
            txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
            txtExpExclCnctTransfer112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)));
            txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions112A.Text)));
            txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text)));
            // 112A
            sprLTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(txtBalance112A.Text);
            // While blnLoadFormITR is true, the LTCG recalculation is skipped, so loading many
            // cells does not rerun it on each change. When it is false, sprLTCG_Change runs with
            // null sender and arguments, so that handler must not use them.
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }

        /// <summary>
        /// Recalculates only the row being edited, as each keystroke arrives. Convert.ToInt16
        /// throws OverflowException for a row index above 32767.
        /// </summary>
        private void sprCG112A_EditChange(object sender, EditorNotifyEventArgs e)
        {
            Cal_Capital112A(Convert.ToInt16(e.Row));
        }

        /// <summary>
        /// Same totalling as the 112A handler, over columns 6 to 14 of the 115AD grid. The
        /// difference is where the balance is written in the LTCG sheet.
        /// </summary>
        private void sprCG115AD_Change(object sender, ChangeEventArgs e)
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
            int loopTo = Convert.ToInt32(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            for (int Loop = 0; Loop <= loopTo; Loop++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[Loop, 6].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[Loop, 7].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[Loop, 8].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[Loop, 9].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[Loop, 10].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[Loop, 11].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[Loop, 12].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[Loop, 13].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[Loop, 14].Value));
            }

            txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue115AD.Text)));
            txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)));
            txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)));
            txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)));
            txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV115AD.Text)));
            txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)));
            txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)));
            txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions115AD.Text)));
            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text)));
            // Row 87, column 4 receives the 115AD balance. Rounding the already rounded text again
            // leaves it unchanged. The LTCG recalculation below follows the same blnLoadFormITR
            // rule as for 112A.
            sprLTCG_Sheet1.Cells[87, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }
    }
}
