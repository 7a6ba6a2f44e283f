/*
 * Event handlers and helpers for part of a tax-return form that holds many FarPoint spreadsheets.
 * Mouse-down handlers store the clicked sheet in the shared TPITRMod1.activeSpread. Enter and
 * Leave handlers enlarge and shrink schedule sheets, and Advance handlers add a row when the user
 * moves forward past the end. Change handlers on the GST and capital-gains sheets add up their
 * columns into text boxes and copy the totals into fixed cells of sprLTCG, then rerun
 * sprLTCG_Change unless blnLoadFormITR is set. SavePL_BS_DetailsinFin replaces the
 * FinAmountDetails rows for one assessee and year with rows from several in-memory tables, using
 * GetHeaderText to label them.
 */
using System;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.ComponentModel;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {

        private void sprITR2SchFAG_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {

            // Code elsewhere can act on the sheet the user clicked last through
            // TPITRMod1.activeSpread; every MouseDown handler in this form writes to this same
            // shared field, so only the most recent click is kept.
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }

        private void spr80RA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80RA;
        }

        private void btnSH_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            // Uses the project's default form instance, so repeated clicks reuse one window
            // instead of opening new ones; BringToFront raises it if it is already open behind
            // this form.
            My.MyProject.Forms.frmITR622_Oth.Show();
            My.MyProject.Forms.frmITR622_Oth.BringToFront();
        }
        private void sprITRDetails_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
        {

            TPITRMod1.activeSpread = sprITRDetails;
        }

        private void sprITRDetails_Advance(System.Object eventSender, AdvanceEventArgs eventArgs)
        {

            // Adds a blank row only when the user advances forward off the sheet, so the cursor
            // always has a row to land in; moving backward leaves the row count unchanged.
            if (eventArgs.AdvanceNext == true)
            {
                sprITRDetails_Sheet1.RowCount = sprITRDetails_Sheet1.RowCount + 1;
            }
        }

        private void sprGST_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
        {

            if (eventArgs.AdvanceNext == true)
            {
                // Same growth rule as the details sheet: one extra row for each forward advance
                // past the end, so the GST sheet only ever gains rows here.
                sprGST_Sheet1.RowCount = sprGST_Sheet1.RowCount + 1;
            }

        }

        private void sprGST_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            object I = null;
            // The total is rebuilt from scratch on every change; if the sheet has no non-empty
            // rows the loop does not run and the box stays empty rather than showing zero.
            txtTotGST.Text = "";
            for (I = 0; Convert.ToDouble(I) <= Convert.ToDouble(sprGST_Sheet1.NonEmptyRowCount - 1); I = Convert.ToInt16(Convert.ToDouble(I) + 1D))
            {
                // The text box itself is the running total: each pass reads it back with Val and
                // adds the row's column-1 cell, so cells of 100 and 250 give "100" and then "350".
                txtTotGST.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotGST.Text), sprGST_Sheet1.Cells[Convert.ToInt32(I), 1].Value));
            }
        }

        private void sprGST_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {

            // Registering the GST sheet here lets the shared module code that uses activeSpread
            // work on it in the same way as the other sheets.
            TPITRMod1.activeSpread = sprGST;
        }

        private void sprSchITR2FAA_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            // Enter and Leave come in pairs for each schedule sheet. Entering calls MaximiseSpread
            // and leaving calls MinimisedSprad on the same control, so a sheet is enlarged only
            // while it has focus. The control passed in, not the handler name, decides which sheet
            // is resized: for example, sprSchITR2FAB_Leave resizes sprITR2SchFAB.
            MinimisedSprad(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprSchITR2FAA);
        }

        private void sprSchITR2FA2_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            MinimisedSprad(sprSchITR2FA2);
        }

        private void sprSchITR2FA2_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprSchITR2FA2);
        }

        private void sprSchITR2FA3_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            MinimisedSprad(sprSchITR2FA3);
        }

        private void sprSchITR2FA3_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprSchITR2FA3);
        }

        private void sprSchITR2FA4_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprSchITR2FA4);
        }

        private void sprSchITR2FA4_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            MinimisedSprad(sprSchITR2FA4);
        }

        private void sprSchITR2FAB_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            MinimisedSprad(sprITR2SchFAB);
        }

        private void sprITR2SchFAB_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprITR2SchFAB);
        }

        private void sprITR2SchFAC_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            MinimisedSprad(sprITR2SchFAC);
        }

        private void sprSchITR2FAC_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprITR2SchFAC);
        }

        private void sprSchITR2FAD_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprITR2SchFAD);
        }

        private void sprITR2SchFAD_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            MinimisedSprad(sprITR2SchFAD);
        }

        private void sprITR2SchFAE_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            MinimisedSprad(sprITR2SchFAE);
        }

        private void sprSchITR2FAE_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprITR2SchFAE);
        }

        private void sprITR2SchFAF_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprITR2SchFAF);
        }

        private void sprITR2SchFAF_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            MinimisedSprad(sprITR2SchFAF);
        }

        private void sprITR2SchFAG_Leave(System.Object eventSender, System.EventArgs eventArgs)
        {
            MinimisedSprad(sprITR2SchFAG);
        }

        private void sprITR2SchFAG_Enter(System.Object eventSender, System.EventArgs eventArgs)
        {
            MaximiseSpread(sprITR2SchFAG);
        }
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // Single quotes are doubled so the year can sit inside the quoted SQL literal; a null
            // year becomes an empty string before quoting.
            string strSafeFY = (TPITRMod1.strFY ?? "").Replace("'", "''");
            // Existing rows for this assessee and year are removed first, so saving more than once
            // does not pile up duplicate entries.
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss + " and FY='" + strSafeFY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Because it runs after the delete, this query returns no rows but still gives a table
            // with the FinAmountDetails columns; the new rows are built on that layout, and the
            // same query text is later passed to UpdateDataSet.
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss + " and FY='" + strSafeFY + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            DataRow Row;
            // Each source table adds one row per entry. The section code in its description column
            // is turned into a readable Header by GetHeaderText, col1 becomes Discription and col2
            // becomes Amount, and BusinessName is left empty.
            for (int i = 0; i <= dtBS_OthReserve.Rows.Count - 1; i++)
            {
                Row = dt.NewRow();
                Row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                Row["FY"] = TPITRMod1.strFY;
                Row["Header"] = GetHeaderText(dtBS_OthReserve.Rows[i]["description"].ToString());
                Row["BusinessName"] = "";
                // Rows from dtBS_OthReserve are tagged "BS"; the loops below that build rows from
                // the PL tables tag theirs "PL".
                Row["AccountType"] = "BS";
                Row["Discription"] = dtBS_OthReserve.Rows[i]["col1"].ToString();
                // Amount is stored as the cell's string text; this method does not convert it to a
                // number.
                Row["Amount"] = dtBS_OthReserve.Rows[i]["col2"].ToString();
                dt.Rows.Add(Row);

            }
            for (int i = 0; i <= dtPL_AOI.Rows.Count - 1; i++)
            {
                Row = dt.NewRow();
                Row["AssesseeNo"] = intFinAss;
                Row["FY"] = TPITRMod1.strFY;
                Row["Header"] = GetHeaderText(dtPL_AOI.Rows[i]["Description"].ToString());
                Row["BusinessName"] = "";
                Row["AccountType"] = "PL";
                Row["Discription"] = dtPL_AOI.Rows[i]["Col1"].ToString();
                Row["Amount"] = dtPL_AOI.Rows[i]["Col2"].ToString();
                dt.Rows.Add(Row);

            }
            for (int i = 0; i <= dtPL_OthEx.Rows.Count - 1; i++)
            {
                Row = dt.NewRow();
                Row["AssesseeNo"] = intFinAss;
                Row["FY"] = TPITRMod1.strFY;
                Row["Header"] = GetHeaderText(dtPL_OthEx.Rows[i]["Description"].ToString());
                Row["BusinessName"] = "";
                Row["AccountType"] = "PL";
                Row["Discription"] = dtPL_OthEx.Rows[i]["Col1"].ToString();
                Row["Amount"] = dtPL_OthEx.Rows[i]["Col2"].ToString();
                dt.Rows.Add(Row);

            }
            for (int i = 0; i <= dtPL_BadD.Rows.Count - 1; i++)
            {
                Row = dt.NewRow();
                Row["AssesseeNo"] = intFinAss;
                Row["FY"] = TPITRMod1.strFY;
                Row["Header"] = GetHeaderText(dtPL_BadD.Rows[i]["Description"].ToString());
                Row["BusinessName"] = "";
                Row["AccountType"] = "PL";
                Row["Discription"] = dtPL_BadD.Rows[i]["Col1"].ToString();
                Row["Amount"] = dtPL_BadD.Rows[i]["Col2"].ToString();
                dt.Rows.Add(Row);

            }
            for (int i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i++)
            {
                Row = dt.NewRow();
                Row["AssesseeNo"] = intFinAss;
                Row["AY"] = TPITRMod1.strFY;
                Row["Description"] = "PLBaddbts";
                Row["Col1"] = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                Row["Col2"] = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                Row["Col3"] = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                Row["Col4"] = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                Row["Col5"] = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                Row["Col6"] = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                Row["Col7"] = dtPL_OthBadD.Rows[i]["Col7"].ToString();
                Row["Col8"] = dtPL_OthBadD.Rows[i]["Col8"].ToString();
                Row["Col9"] = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                Row["Col10"] = dtPL_OthBadD.Rows[i]["Col10"].ToString();
                Row["ITRType"] = "";
                dt.Rows.Add(Row);

            }
            for (int i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i++)
            {
                Row = dt.NewRow();
                Row["AssesseeNo"] = intFinAss;
                Row["FY"] = TPITRMod1.strFY;
                Row["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[i]["Description"].ToString());
                Row["BusinessName"] = "";
                Row["AccountType"] = "PL";
                Row["Discription"] = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                Row["Amount"] = dtPL_TR_OOR.Rows[i]["Col2"].ToString();
                dt.Rows.Add(Row);

            }
            for (int i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i++)
            {
                Row = dt.NewRow();
                Row["AssesseeNo"] = intFinAss;
                Row["FY"] = TPITRMod1.strFY;
                Row["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[i]["Description"].ToString());
                Row["BusinessName"] = "";
                Row["AccountType"] = "PL";
                Row["Discription"] = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                Row["Amount"] = dtPL_TR_ODE.Rows[i]["Col2"].ToString();
                dt.Rows.Add(Row);

            }
            // All rows added above are sent in this single call after every loop has finished;
            // before this, the delete is the only change made to the database.
            Connect.UpdateDataSet(TPITRMod1.strsql, dt);
        }
        /// <summary>
        /// Maps the section codes found in the source tables' description column to display
        /// headings; for example, "PL_BadD" returns "Bad debts-PL Account". A code that is not
        /// listed comes back unchanged, so a new section needs its own case here to get a readable
        /// heading.
        /// </summary>
        public string GetHeaderText(string Header)
        {
            switch (Header)
            {
                case "PL_AOI":
                    Header = "Any other income-PL Account";
                    break;
                case "PL_OthEx":
                    Header = "Other Expences-PL Account";
                    break;
                case "PL_BadD":
                    Header = "Bad debts-PL Account";
                    break;
                case "PL_OthBadD":
                    Header = "PLBaddbts";
                    break;
                case "PL_TR_OOR":
                    Header = "Other operating revenues-Trading";
                    break;
                case "PL_TR_ODE":
                    Header = "Other direct expenses-Trading";
                    break;
            }
            return Header;
        }

        private void sprCG112A_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            // All twelve totals are cleared before summing so that they reflect only the current
            // contents of the sheet and nothing from earlier runs.
            txtSaleValue112A.Text = "";
            txtCostAcqWithoutIndx112A.Text = "";
            txtAcquisitionCost112A.Text = "";
            txtLTCGBeforelowerB1B2112A.Text = "";
            txtFairMktValueCapAst112A.Text = "";
            txtFMV112A.Text = "";
            txtExpExclCnctTransfer112A.Text = "";
            txtDeductions112A.Text = "";
            txtBalance112A.Text = "";
            txtTot112ABef23July.Text = "";
            txtTot112AAft23July.Text = "";
            txtTot112A.Text = "";
            // NonEmptyRowCount sets the loop bound, so rows after the last filled row are skipped;
            // on an empty sheet every total ends up as "0" after the rounding step below.
            for (int I = 0; I <= sprCG112A_Sheet1.NonEmptyRowCount - 1; I++)
            {
                // Columns 6 to 14 are each added into their own text box, which holds the running
                // total; Val turns both the box text and the cell value into a double before
                // adding.
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 6].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 7].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 8].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 9].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 10].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 11].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 12].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 13].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 14].Value));
                // Column 1 sends each row's column-14 balance to one of two subtotals: rows equal
                // to "BE" go to the Bef23July box and rows equal to "AE" go to the Aft23July box.
                // The match is exact and case-sensitive, and a row with any other value counts
                // only toward txtBalance112A.
                if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[I, 1].Value, "BE", false))
                {
                    txtTot112ABef23July.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 14].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[I, 1].Value, "AE", false))
                {
                    txtTot112AAft23July.Text = Conversions.ToString(Conversion.Val(txtTot112AAft23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[I, 14].Value));
                }
            }
            // Totals are rounded to whole numbers only after summing, so fractions in individual
            // rows still count. Math.Round rounds halves to even, so 2.5 becomes 2 and 3.5 becomes
            // 4.
            txtSaleValue112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue112A.Text), 0));
            txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text), 0));
            txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text), 0));
            txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text), 0));
            txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV112A.Text), 0));
            txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text), 0));
            txtExpExclCnctTransfer112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text), 0));
            txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions112A.Text), 0));
            txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text), 0));
            txtTot112ABef23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot112ABef23July.Text), 0));
            txtTot112AAft23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot112AAft23July.Text), 0));
            // The grand total adds the two rounded subtotals instead of using the balance, so it
            // can differ from txtBalance112A. For example, row balances of 100.4 ("BE") and 200.4
            // ("AE") give a balance of 301 but a total of 100 + 200 = 300.
            txtTot112A.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(txtTot112AAft23July.Text));
            //LTCGL
            sprLTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(txtBalance112A.Text);
            // The "BE" subtotal goes to row 48 and the "AE" subtotal to row 49, next to the
            // balance in row 47; all three are fixed zero-based positions in column 4 of sprLTCG
            // and must be updated if that sheet's rows move.
            sprLTCG_Sheet1.Cells[48, 4].Value = Conversion.Val(txtTot112ABef23July.Text);
            sprLTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(txtTot112AAft23July.Text);

            // While the form is loading (blnLoadFormITR true) the recalculation is skipped.
            // Otherwise sprLTCG_Change is called directly with a null sender and null arguments so
            // the LTCG figures pick up the new values; it must therefore not depend on those
            // parameters.
            if (blnLoadFormITR == false)
            {
                sprLTCG_Change(null, null);
            }

        }

        private void sprCG112A_EditChange(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
        {
            // Recalculates the edited row while the user is still typing; the row index is
            // narrowed with Convert.ToInt16, which throws OverflowException for rows above 32767.
            Cal_Capital112A(Convert.ToInt16(eventArgs.Row));
        }

        private void sprCG115AD_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            // Uses the same totalling steps as sprCG112A_Change, applied to the 115AD sheet: it
            // reads columns 6 to 14 and the "BE"/"AE" flag in column 1, and clears every total
            // first.
            txtSaleValue115AD.Text = "";
            txtCostAcqWithoutIndx115AD.Text = "";
            txtAcquisitionCost115AD.Text = "";
            txtLTCGBeforelowerB1B2115AD.Text = "";
            txtFairMktValueCapAst115AD.Text = "";
            txtFMV115AD.Text = "";
            txtExpExclCnctTransfer115AD.Text = "";
            txtDeductions115AD.Text = "";
            txtBalance115AD.Text = "";
            txtTot115AD.Text = "";
            txtTot115ADAft23July.Text = "";
            txtTot115ADBef23July.Text = "";

            // The loop covers rows up to the last non-empty one; rows whose column 1 is neither
            // "BE" nor "AE" add to the column totals but to neither dated subtotal.
            for (int I = 0; I <= sprCG115AD_Sheet1.NonEmptyRowCount - 1; I++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 6].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 7].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 8].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 9].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 10].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 11].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 12].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 13].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 14].Value));
                if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[I, 1].Value, "BE", false))
                {
                    txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 14].Value));
                }
                else if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[I, 1].Value, "AE", false))
                {
                    txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADAft23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[I, 14].Value));
                }
            }
            // Rounding happens after all rows are summed and uses the same round-half-to-even rule
            // as the 112A totals.
            txtSaleValue115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue115AD.Text), 0));
            txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text), 0));
            txtAcquisitionCost115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text), 0));
            txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text), 0));
            txtFMV115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV115AD.Text), 0));
            txtFairMktValueCapAst115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text), 0));
            txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text), 0));
            txtDeductions115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions115AD.Text), 0));
            txtBalance115AD.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance115AD.Text), 0));
            txtTot115ADBef23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot115ADBef23July.Text), 0));
            txtTot115ADAft23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot115ADAft23July.Text), 0));
            // As with 112A, the grand total is the sum of the two rounded subtotals, not the
            // rounded txtBalance115AD.
            txtTot115AD.Text = Conversions.ToString(Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(txtTot115ADAft23July.Text));
            //LTCGL
            sprLTCG_Sheet1.Cells[87, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text), 0);
            // Rows 87 to 89 of sprLTCG column 4 receive the 115AD balance and the two subtotals;
            // rounding again changes nothing because the text boxes already hold whole numbers.
            sprLTCG_Sheet1.Cells[88, 4].Value = Math.Round(Conversion.Val(txtTot115ADBef23July.Text), 0);
            sprLTCG_Sheet1.Cells[89, 4].Value = Math.Round(Conversion.Val(txtTot115ADAft23July.Text), 0);

            // Same load guard as in sprCG112A_Change: the LTCG sheet is recalculated only after
            // the form has finished loading.
            if (blnLoadFormITR == false)
            {
                sprLTCG_Change(null, null);
            }
        }
    }
}
