/*
 * Event handlers for the frmITR6_25 form: they track which spread grid was last clicked, resize
 * schedule grids as they gain or lose focus, add rows as the user tabs forward, and keep summary
 * text boxes in step with grid contents. Mouse-down handlers write the clicked grid into the
 * shared TPITRMod1.activeSpread field. The capital-gain change handlers total the 112A and 115AD
 * grids into text boxes and copy three of those totals into fixed cells of sprLTCG. They then call
 * sprLTCG_Change so dependent figures refresh, unless blnLoadFormITR is set.
 * SavePL_BS_DetailsinFin replaces an assessee's FinAmountDetails rows for the year with rows built
 * from several in-memory tables, using GetHeaderText to turn section codes into header captions.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
public partial class frmITR6_25 : System.Windows.Forms.Form
{
        /// <summary>
        /// Each MouseDown handler stores its grid in TPITRMod1.activeSpread, a static field shared
        /// across forms, so code that acts on the current spread works on whichever grid the user
        /// clicked last.
        /// </summary>
        private void sprITR2SchFAG_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }

        private void spr80RA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80RA;
        }

        /// <summary>
        /// Shows the frmITR622_Oth default instance from My.MyProject.Forms and then brings it to
        /// the front, so a form that is already open but hidden behind others becomes visible
        /// again.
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
        /// Appends one empty row when navigation advances forward past the sheet's edge. The user
        /// can keep tabbing to enter new detail lines without the row count being set beforehand.
        /// </summary>
        private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprITRDetails_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Grows the GST sheet by one row on forward advance, the same way as the details grid, so
        /// new GST entries can be typed in order.
        /// </summary>
        private void sprGST_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprGST_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Recomputes the GST total from scratch on every cell change, adding column 1 of each
        /// counted row. Clearing the text box first matters: Val("") is 0, so the running sum
        /// starts at zero rather than at the old total. Example: cells 100 and 250 give "100" after
        /// the first row and "350" after the second.
        /// </summary>
        private void sprGST_Change(object sender, ChangeEventArgs e)
        {
            txtTotGST.Text = "";
            // With no non-empty rows loopTo is -1, the loop body never runs, and the total box is
            // left as an empty string.
            int loopTo = (short)(sprGST_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i++)
                txtTotGST.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotGST.Text), sprGST_Sheet1.Cells[i, 1].Value));
        }

        private void sprGST_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGST;
        }

        /// <summary>
        /// Each Enter and Leave pair passes the same control to MaximiseSpread and to
        /// MinimisedSprad. A grid is enlarged while it has focus and put back once focus moves
        /// away.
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
        /// This handler's name differs from the control it acts on; it passes sprITR2SchFAB, the
        /// same grid as the Enter handler below, so the pair stays matched.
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
        /// Rewrites the FinAmountDetails rows for one assessee and the current TPITRMod1.strFY. It
        /// deletes the stored set, loads an empty table with the same query, appends rows from the
        /// balance-sheet and P&amp;L source tables, and saves the table back. Running it again for
        /// the same assessee and year replaces the earlier rows rather than adding to them.
        /// </summary>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // Single quotes in the year are doubled so the value fits inside the quoted SQL
            // literal, and a null year becomes an empty string. The raw, undoubled year is still
            // what gets written into each new row below.
            string safeFY = (TPITRMod1.strFY ?? "").Replace("'", "''");
            // The delete must run before the select: the select then returns no rows but carries
            // the table's columns, which NewRow needs to build rows of the right shape.
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + safeFY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + safeFY + "'";
            var dt = Connect.GetTable(TPITRMod1.strsql);
            DataRow row;
            // Balance-sheet reserve rows get AccountType "BS". Their section code from
            // "description" becomes the caption, "col1" goes into Discription and "col2" into
            // Amount. BusinessName is always set to an empty string.
            int loopTo = dtBS_OthReserve.Rows.Count - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                row = dt.NewRow();
                row["AssesseeNo"] = intFinAss.ToString();
                row["FY"] = TPITRMod1.strFY;
                row["Header"] = GetHeaderText(dtBS_OthReserve.Rows[i]["description"].ToString());
                row["BusinessName"] = "";
                row["AccountType"] = "BS";
                row["Discription"] = dtBS_OthReserve.Rows[i]["col1"].ToString();
                row["Amount"] = dtBS_OthReserve.Rows[i]["col2"].ToString();
                dt.Rows.Add(row);
            }

            // The other-income, other-expense and bad-debt loops use the same layout as the
            // reserve loop but with AccountType "PL". Each takes its header from that table's own
            // Description code.
            int loopTo1 = dtPL_AOI.Rows.Count - 1;
            for (int i = 0; i <= loopTo1; i++)
            {
                row = dt.NewRow();
                row["AssesseeNo"] = intFinAss.ToString();
                row["FY"] = TPITRMod1.strFY;
                row["Header"] = GetHeaderText(dtPL_AOI.Rows[i]["Description"].ToString());
                row["BusinessName"] = "";
                row["AccountType"] = "PL";
                row["Discription"] = dtPL_AOI.Rows[i]["Col1"].ToString();
                row["Amount"] = dtPL_AOI.Rows[i]["Col2"].ToString();
                dt.Rows.Add(row);
            }

            int loopTo2 = dtPL_OthEx.Rows.Count - 1;
            for (int i = 0; i <= loopTo2; i++)
            {
                row = dt.NewRow();
                row["AssesseeNo"] = intFinAss.ToString();
                row["FY"] = TPITRMod1.strFY;
                row["Header"] = GetHeaderText(dtPL_OthEx.Rows[i]["Description"].ToString());
                row["BusinessName"] = "";
                row["AccountType"] = "PL";
                row["Discription"] = dtPL_OthEx.Rows[i]["Col1"].ToString();
                row["Amount"] = dtPL_OthEx.Rows[i]["Col2"].ToString();
                dt.Rows.Add(row);
            }

            int loopTo3 = dtPL_BadD.Rows.Count - 1;
            for (int i = 0; i <= loopTo3; i++)
            {
                row = dt.NewRow();
                row["AssesseeNo"] = intFinAss.ToString();
                row["FY"] = TPITRMod1.strFY;
                row["Header"] = GetHeaderText(dtPL_BadD.Rows[i]["Description"].ToString());
                row["BusinessName"] = "";
                row["AccountType"] = "PL";
                row["Discription"] = dtPL_BadD.Rows[i]["Col1"].ToString();
                row["Amount"] = dtPL_BadD.Rows[i]["Col2"].ToString();
                dt.Rows.Add(row);
            }

            int loopTo4 = dtPL_OthBadD.Rows.Count - 1;
            for (int i = 0; i <= loopTo4; i++)
            {
                row = dt.NewRow();
                row["AssesseeNo"] = intFinAss.ToString();
                row["AY"] = TPITRMod1.strFY;
                row["Description"] = "PLBaddbts";
                row["Col1"] = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                row["Col2"] = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                row["Col3"] = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                row["Col4"] = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                row["Col5"] = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                row["Col6"] = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                row["Col7"] = dtPL_OthBadD.Rows[i]["Col7"].ToString();
                row["Col8"] = dtPL_OthBadD.Rows[i]["Col8"].ToString();
                row["Col9"] = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                row["Col10"] = dtPL_OthBadD.Rows[i]["Col10"].ToString();
                row["ITRType"] = "";
                dt.Rows.Add(row);
            }

            // Trading-account revenue and direct-expense rows are also stored with AccountType
            // "PL". GetHeaderText maps their codes PL_TR_OOR and PL_TR_ODE to trading captions.
            int loopTo5 = dtPL_TR_OOR.Rows.Count - 1;
            for (int i = 0; i <= loopTo5; i++)
            {
                row = dt.NewRow();
                row["AssesseeNo"] = intFinAss.ToString();
                row["FY"] = TPITRMod1.strFY;
                row["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[i]["Description"].ToString());
                row["BusinessName"] = "";
                row["AccountType"] = "PL";
                row["Discription"] = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                row["Amount"] = dtPL_TR_OOR.Rows[i]["Col2"].ToString();
                dt.Rows.Add(row);
            }

            int loopTo6 = dtPL_TR_ODE.Rows.Count - 1;
            for (int i = 0; i <= loopTo6; i++)
            {
                row = dt.NewRow();
                row["AssesseeNo"] = intFinAss.ToString();
                row["FY"] = TPITRMod1.strFY;
                row["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[i]["Description"].ToString());
                row["BusinessName"] = "";
                row["AccountType"] = "PL";
                row["Discription"] = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                row["Amount"] = dtPL_TR_ODE.Rows[i]["Col2"].ToString();
                dt.Rows.Add(row);
            }

            // Sends the filled table back through Connect.UpdateDataSet together with the select
            // text that produced its schema. Nothing from the loops is stored until this call.
            Connect.UpdateDataSet(TPITRMod1.strsql, dt);
        }

        /// <summary>
        /// Turns an internal section code into the caption saved in FinAmountDetails.Header.
        /// Example: "PL_BadD" returns "Bad debts-PL Account", and "PL_OthBadD" returns "PLBaddbts".
        /// </summary>
        public string GetHeaderText(string Header)
        {
            // A null argument is switched on as "" and matches no case, so the parameter keeps its
            // null and null is returned.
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

            // Any code not listed, including one with different letter case such as "pl_aoi",
            // comes back unchanged.
            return Header;
        }

        /// <summary>
        /// Rebuilds every section 112A summary box from the grid on each change. The sums run over
        /// rows 0 to NonEmptyRowCount-1, are rounded once at the end, and three of the results are
        /// pushed into sprLTCG. Text boxes serve as the accumulators, so each step parses the
        /// running text with Val and writes it back.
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
            txtTot112ABef23July.Text = "";
            txtTot112AAft23July.Text = "";
            txtTot112A.Text = "";
            // The boxes are emptied first so Val starts each sum at 0. An empty grid leaves every
            // box at "" until the rounding step turns them into "0".
            int loopTo = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i++)
            {
                // Columns 6 to 14 feed their own boxes in order: sale value, cost without
                // indexation, acquisition cost, gain before the lower-value step, two market-value
                // columns, transfer expenses, deductions and balance. Conversion.Val reads a blank
                // cell as 0.
                txtSaleValue112A.Text = Conversions.ToString(Conversion.Val(txtSaleValue112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 6].Value));
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 7].Value));
                txtAcquisitionCost112A.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 8].Value));
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 9].Value));
                txtFMV112A.Text = Conversions.ToString(Conversion.Val(txtFMV112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 10].Value));
                txtFairMktValueCapAst112A.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 11].Value));
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 12].Value));
                txtDeductions112A.Text = Conversions.ToString(Conversion.Val(txtDeductions112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 13].Value));
                txtBalance112A.Text = Conversions.ToString(Conversion.Val(txtBalance112A.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 14].Value));
                // Column 14 is also split by the code in column 1: "BE" rows go to the before
                // total and "AE" rows to the after total. The comparison is case-sensitive, so a
                // row with any other code, including "be", counts in the balance but in neither
                // split.
                if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[i, 1].Value, "BE", false))
                    txtTot112ABef23July.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 14].Value));
                else if (Operators.ConditionalCompareObjectEqual(sprCG112A_Sheet1.Cells[i, 1].Value, "AE", false))
                    txtTot112AAft23July.Text = Conversions.ToString(Conversion.Val(txtTot112AAft23July.Text) + Conversion.Val(sprCG112A_Sheet1.Cells[i, 14].Value));
            }

            // Rounding comes after the loop, so fractions are summed first and rounded once.
            // Math.Round with no mode uses round-half-to-even, so 2.5 becomes 2 and 3.5 becomes 4.
            txtSaleValue112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtSaleValue112A.Text)));
            txtCostAcqWithoutIndx112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)));
            txtAcquisitionCost112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)));
            txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)));
            txtFMV112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFMV112A.Text)));
            txtFairMktValueCapAst112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
            txtExpExclCnctTransfer112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)));
            txtDeductions112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtDeductions112A.Text)));
            txtBalance112A.Text = Conversions.ToString(Math.Round(Conversion.Val(txtBalance112A.Text)));
            txtTot112ABef23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot112ABef23July.Text)));
            txtTot112AAft23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot112AAft23July.Text)));
            // The grand total adds the two rounded splits. Example: a BE balance of 1000.4 and an
            // AE balance of 500.6 give 1000 and 501, so txtTot112A is 1501; txtBalance112A also
            // shows 1501 because it rounds the 1501.0 sum.
            txtTot112A.Text = Conversions.ToString(Conversion.Val(txtTot112ABef23July.Text) + Conversion.Val(txtTot112AAft23July.Text));
            // Zero-based rows 47, 48 and 49 in column 4 of sprLTCG receive the balance, the before
            // total and the after total, in that order.
            sprLTCG_Sheet1.Cells[47, 4].Value = Conversion.Val(txtBalance112A.Text);
            sprLTCG_Sheet1.Cells[48, 4].Value = Conversion.Val(txtTot112ABef23July.Text);
            sprLTCG_Sheet1.Cells[49, 4].Value = Conversion.Val(txtTot112AAft23July.Text);

            // While blnLoadFormITR is true the dependent sprLTCG recalculation is skipped; it runs
            // only after loading has finished.
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }

        /// <summary>
        /// Recomputes the edited row through Cal_Capital112A as soon as its cell editor reports a
        /// change, before the Change handler rebuilds the totals.
        /// </summary>
        private void sprCG112A_EditChange(object sender, EditorNotifyEventArgs e)
        {
            Cal_Capital112A((short)e.Row);
        }

        /// <summary>
        /// Follows the same pattern as the 112A handler for the 115AD grid, using the same column
        /// numbers and the same "BE"/"AE" split on column 1. Its three results go to rows 87, 88
        /// and 89 of sprLTCG instead.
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
            txtTot115AD.Text = "";
            txtTot115ADAft23July.Text = "";
            txtTot115ADBef23July.Text = "";
            int loopTo = (short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
            for (int i = 0; i <= loopTo; i++)
            {
                txtSaleValue115AD.Text = Conversions.ToString(Conversion.Val(txtSaleValue115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 6].Value));
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(Conversion.Val(txtCostAcqWithoutIndx115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 7].Value));
                txtAcquisitionCost115AD.Text = Conversions.ToString(Conversion.Val(txtAcquisitionCost115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 8].Value));
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 9].Value));
                txtFMV115AD.Text = Conversions.ToString(Conversion.Val(txtFMV115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 10].Value));
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(Conversion.Val(txtFairMktValueCapAst115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 11].Value));
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(Conversion.Val(txtExpExclCnctTransfer115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 12].Value));
                txtDeductions115AD.Text = Conversions.ToString(Conversion.Val(txtDeductions115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 13].Value));
                txtBalance115AD.Text = Conversions.ToString(Conversion.Val(txtBalance115AD.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 14].Value));
                if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[i, 1].Value, "BE", false))
                    txtTot115ADBef23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 14].Value));
                else if (Operators.ConditionalCompareObjectEqual(sprCG115AD_Sheet1.Cells[i, 1].Value, "AE", false))
                    txtTot115ADAft23July.Text = Conversions.ToString(Conversion.Val(txtTot115ADAft23July.Text) + Conversion.Val(sprCG115AD_Sheet1.Cells[i, 14].Value));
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
            txtTot115ADBef23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot115ADBef23July.Text)));
            txtTot115ADAft23July.Text = Conversions.ToString(Math.Round(Conversion.Val(txtTot115ADAft23July.Text)));
            // As in 112A, the total is the sum of the two rounded splits, so rows whose column 1
            // code is neither "BE" nor "AE" count toward txtBalance115AD but not toward
            // txtTot115AD.
            txtTot115AD.Text = Conversions.ToString(Conversion.Val(txtTot115ADBef23July.Text) + Conversion.Val(txtTot115ADAft23July.Text));
            // These values are already whole numbers at this point, so the extra Math.Round here
            // leaves the stored figures unchanged.
            sprLTCG_Sheet1.Cells[87, 4].Value = Math.Round(Conversion.Val(txtBalance115AD.Text));
            sprLTCG_Sheet1.Cells[88, 4].Value = Math.Round(Conversion.Val(txtTot115ADBef23July.Text));
            sprLTCG_Sheet1.Cells[89, 4].Value = Math.Round(Conversion.Val(txtTot115ADAft23July.Text));
            // Skipped during form loading, like the 112A handler, so sprLTCG recalculates only for
            // changes made after loading.
            if (!blnLoadFormITR)
                sprLTCG_Change(null, null);
        }
    }
}
