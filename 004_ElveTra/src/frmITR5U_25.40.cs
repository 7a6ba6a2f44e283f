/*
 * Handles events for a form whose schedules are entered in FarPoint spread grids and text boxes.
 * Each grid's MouseDown handler records it in the shared TPITRMod1.activeSpread. The context-menu
 * delete acts on that recorded grid and then calls the grid's own change handler so its totals are
 * recomputed. Other handlers add a row when the user advances past a grid's end, enlarge a grid
 * while it has focus, and keep running totals in text boxes. After a confirmation, the Save button
 * stores balance-sheet and P&L data and rewrites the P&L detail rows for the assessee and
 * financial year in the FinAmountDetails table.
 */
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Deletes rows from whichever grid last received a mouse-down and then refreshes that
        /// grid's totals. Each grid name is matched case-sensitively, and the first match runs its
        /// change handler and returns. Those handlers are passed null for sender and event args, so
        /// any handler added to this chain must not read either argument.
        /// </summary>
        private void DeleteRowToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // The house-property grid is checked before any deletion, so its rows can never be
            // removed through this menu item.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                return;
            }

            // Deletion happens before the name checks, so every grid except sprHouseProperty loses
            // its rows even when no recalculation follows.
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            // Rows in sprCGDeduct are deleted, but no change handler runs afterwards.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduct", false) == 0)
            {
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSOther", false) == 0)
            {
                sprOSOther_Change(null, null);
                return;
            }

            // The DTAA grid has no handler of its own here and is refreshed through the
            // other-sources handler sprOS2_Change.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprDTAA", false) == 0)
            {
                sprOS2_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprDeduction", false) == 0)
            {
                sprDeduction_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GA", false) == 0)
            {
                spr80GA_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GB", false) == 0)
            {
                spr80GB_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GC", false) == 0)
            {
                spr80GC_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GD", false) == 0)
            {
                spr80GD_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprIncChargebleIT3", false) == 0)
            {
                sprIncChargebleIT3_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprAdvanceTax", false) == 0)
            {
                sprAdvanceTax_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS16A", false) == 0)
            {
                sprTDS16A_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTDS26QB", false) == 0)
            {
                sprTDS26QB_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprTCS", false) == 0)
            {
                sprTCS_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITR2SchdTR", false) == 0)
            {
                sprITR2SchdTR_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSOther", false) == 0)
            {
                sprOSOther_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOS2", false) == 0)
            {
                sprOS2_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchUD", false) == 0)
            {
                sprSchUD_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITRDetails", false) == 0)
            {
                sprITRDetails_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSch10AA", false) == 0)
            {
                sprSch10AA_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprMemberInfo", false) == 0)
            {
                sprMemberInfo_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprPTI", false) == 0)
            {
                sprPTI_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GGA", false) == 0)
            {
                spr80GGA_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80RA", false) == 0)
            {
                spr80RA_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduction54D", false) == 0)
            {
                sprCGDeduction54D_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduction54EC", false) == 0)
            {
                sprCGDeduction54EC_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprCGDeduction54G", false) == 0)
            {
                sprCGDeduction54G_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSOther", false) == 0)
            {
                sprOSOther_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSSI", false) == 0)
            {
                sprOSSI_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOSSI", false) == 0)
            {
                sprOSSI_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOS2", false) == 0)
            {
                sprOS2_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSchICDS", false) == 0)
            {
                sprSchICDS_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80P", false) == 0)
            {
                spr80P_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITR2SchdTR", false) == 0)
            {
                sprITR2SchdTR_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprITR2SchdTR", false) == 0)
            {
                sprITR2SchdTR_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprVDA", false) == 0)
            {
                sprVDA_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr80GGC", false) == 0)
            {
                spr80GGC_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprsch80LA", false) == 0)
            {
                sprsch80LA_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "spr115TDPaymentDetails", false) == 0)
            {
                spr115TDPaymentDetails_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprEmtDTAA", false) == 0)
            {
                sprEmtDTAA_Change(null, null);
                return;
            }

            // The grid name and the handler name differ here: sprOtherExemptDetails is refreshed
            // by sprExempt_Change.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprOtherExemptDetails", false) == 0)
            {
                sprExempt_Change(null, null);
                return;
            }

            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprSTCG4", false) == 0)
            {
                sprSTCG4_Change(null, null);
                return;
            }

            // Any grid whose name matches none of these checks still loses its rows, but its
            // totals are not recomputed. sprValidation and sprGST are examples, since both can
            // become active through their MouseDown handlers.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprDeduct9", false) == 0)
            {
                sprDeduct9_Change(null, null);
                return;
            }
        }

        /// <summary>
        /// Each MouseDown handler below records its grid as the target for the delete-row menu. A
        /// grid without such a handler cannot become the delete target by being clicked.
        /// </summary>
        private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITRDetails;
        }

        private void sprCGDeduction54D_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54D;
        }

        private void sprCGDeduction54EC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54EC;
        }

        private void sprCGDeduction54G_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54G;
        }

        private void sprCGDeduction54GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGDeduction54GA;
        }

        private void sprCGSetOffLOsses_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCGSetOffLOsses;
        }

        private void sprSetOffCY_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSetOffCY;
        }

        private void sprOSOther_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSOther;
        }

        private void sprOSSI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSSI;
        }

        private void sprCurrYearSetoff_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCurrYearSetoff;
        }

        private void sprSetoffBfLosses_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSetoffBfLosses;
        }

        private void sprBfCfLosses_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBfCfLosses;
        }

        private void spr80RA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80RA;
        }

        private void spr80P_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80P;
        }

        private void sprSchAMTC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchAMTC;
        }

        private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }

        private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEIagri;
        }

        private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherExemptDetails;
        }

        private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprEmtDTAA;
        }

        private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA2;
        }

        private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA3;
        }

        private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA4;
        }

        private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG112A;
        }

        private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprCG115AD;
        }

        private void sprValidation_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprValidation;
        }

        private void sprUnlisted_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprUnlisted;
        }

        private void sprAuditReport_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAuditReport;
        }

        private void sprGST_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprGST;
        }

        private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }

        private void sprOSAccruDtls_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSAccruDtls;
        }

        /// <summary>
        /// Totals the partner-detail grid into two text boxes: column 5 into txtTotalAmtOfShare and
        /// column 6 into txtCapitalBalance.
        /// </summary>
        private void sprSchIFPartenerDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Both totals are reset first because the loop accumulates by reading back each box's
            // current text. Without the reset, every edit would add onto the previous total.
            txtTotalAmtOfShare.Text = Conversions.ToString(0);
            txtCapitalBalance.Text = Conversions.ToString(0);
            // The loop bound comes from NonEmptyRowCount, so trailing blank rows are not visited.
            int loopTo = sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo; i++)
            {
                // Val reads only the leading number, so an empty cell counts as 0 and "1,500"
                // counts as 1 because it stops at the comma. With column 5 values 1000 and 2500,
                // the box reads 0, then 1000, then 3500.
                txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value)));
                txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value)));
            }
        }

        /// <summary>
        /// When the user moves forward past the end of the audit-report grid, a blank row is
        /// appended so entry can continue. Moving backward (AdvanceNext false) changes nothing.
        /// </summary>
        private void sprAuditReport_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprAuditReport_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        /// <summary>
        /// Each grid's Enter and Leave handlers come as a pair: MaximiseSpread on focus and
        /// MinimisedSprad on leaving. A grid given only one of the two would stay in the changed
        /// size.
        /// </summary>
        private void spr80GGA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGA);
        }

        private void spr80GGA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGA);
        }

        /// <summary>
        /// Grows the 80RA grid by one row when the user advances forward past its last cell, in the
        /// same way as the audit-report grid.
        /// </summary>
        private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = spr80RA_Sheet1;
                withBlock.RowCount = withBlock.RowCount + 1;
            }
        }

        private void sprsch80LA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprsch80LA);
        }

        private void sprsch80LA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprsch80LA);
        }

        private void sprSch80IAC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSch80IAC);
        }

        private void sprSch80IAC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSch80IAC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGC);
        }

        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGC);
        }

        private void spr80RA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80RA);
        }

        private void spr80RA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80RA);
        }

        /// <summary>
        /// When a dropdown in the sprDeduct9 grid closes, a combined "code - description" choice in
        /// column 2 is split into two cells.
        /// </summary>
        private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string strText = "";
            // Text without a hyphen is left as it is. Because column 2 holds no hyphen after the
            // split, closing the dropdown again without a new choice changes nothing.
            if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                strText = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
                // The text is split at every hyphen, but only the first two pieces are kept. "A -
                // B" gives "A" in column 2 and "B" in column 3. With "A - B - C", the part after
                // the second hyphen is dropped. "A-" leaves column 3 empty.
                sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strText, "-", -1, CompareMethod.Binary)[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strText, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Whenever a row is edited, column 7 is set to the smaller of columns 5 and 6.
        /// </summary>
        private void sprITR2SchdFSI_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // The numbers are compared with Val, but the original cell value is copied. With 800
            // in column 5 and 500 in column 6, column 7 gets 500. On a tie, the column 6 value is
            // used. A blank cell compares as 0, so it wins against any positive amount.
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)), RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value), RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)));
        }



        /// <summary>
        /// Nothing is written unless the user answers Yes.
        /// </summary>
        private void btnSavePL_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                // Balance-sheet data is saved first, then P&L data, and finally the detail rows
                // for the same assessee are written to FinAmountDetails.
                var objSaveData = new clsSaveData();
                objSaveData.SaveBSFirm25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                objSaveData.SavePLFirm25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
            }
        }

        /// <summary>
        /// Replaces the FinAmountDetails rows for one assessee and the current financial year with
        /// the rows now held in the PL data tables. The old rows are deleted first. The same query
        /// then returns an empty table with the right columns, new rows are appended to it, and the
        /// table is written back in one update.
        /// </summary>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // Single quotes are doubled so the year can sit inside a quoted SQL literal. A null
            // year is matched as an empty string.
            string strFYSql = (TPITRMod1.strFY ?? "").Replace("'", "''");
            // The assessee number is numeric, so it goes into the SQL without quotes. The year
            // value is quoted.
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " And FY='" + strFYSql + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Run after the delete, this query returns no rows, so dt serves only as a template
            // for the columns.
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + strFYSql + "'";
            var dt = Connect.GetTable(TPITRMod1.strsql);
            System.Data.DataRow dr;
            // Other-income rows come first. Each section maps Description through GetHeaderText
            // into Header, Col1 into Discription and Col2 into Amount. AccountType is "PL" and
            // BusinessName is left empty.
            int loopTo = dtPL_AOI.Rows.Count - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                dr = dt.NewRow();
                dr["AssesseeNo"] = intFinAss.ToString();
                dr["FY"] = TPITRMod1.strFY;
                // A section code such as "PL_AOI" is stored as its display label, here "Any other
                // income-PL Account".
                dr["Header"] = GetHeaderText(dtPL_AOI.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_AOI.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_AOI.Rows[i]["Col2"].ToString();
                dt.Rows.Add(dr);
            }

            // Other-expense rows are written in the same layout.
            int loopTo1 = dtPL_OthEx.Rows.Count - 1;
            for (int i = 0; i <= loopTo1; i++)
            {
                dr = dt.NewRow();
                dr["AssesseeNo"] = intFinAss.ToString();
                dr["FY"] = TPITRMod1.strFY;
                dr["Header"] = GetHeaderText(dtPL_OthEx.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_OthEx.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_OthEx.Rows[i]["Col2"].ToString();
                dt.Rows.Add(dr);
            }

            // Bad-debt rows are written in the same layout.
            int loopTo2 = dtPL_BadD.Rows.Count - 1;
            for (int i = 0; i <= loopTo2; i++)
            {
                dr = dt.NewRow();
                dr["AssesseeNo"] = intFinAss.ToString();
                dr["FY"] = TPITRMod1.strFY;
                dr["Header"] = GetHeaderText(dtPL_BadD.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_BadD.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_BadD.Rows[i]["Col2"].ToString();
                dt.Rows.Add(dr);
            }

            int loopTo3 = dtPL_OthBadD.Rows.Count - 1;
            for (int i = 0; i <= loopTo3; i++)
            {
                dr = dt.NewRow();
                dr["AssesseeNo"] = intFinAss.ToString();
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
                dt.Rows.Add(dr);
            }

            // The two trading-account sections, other operating revenues and other direct
            // expenses, also use the same layout and the "PL" account type.
            int loopTo4 = dtPL_TR_OOR.Rows.Count - 1;
            for (int i = 0; i <= loopTo4; i++)
            {
                dr = dt.NewRow();
                dr["AssesseeNo"] = intFinAss.ToString();
                dr["FY"] = TPITRMod1.strFY;
                dr["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_TR_OOR.Rows[i]["Col2"].ToString();
                dt.Rows.Add(dr);
            }

            int loopTo5 = dtPL_TR_ODE.Rows.Count - 1;
            for (int i = 0; i <= loopTo5; i++)
            {
                dr = dt.NewRow();
                dr["AssesseeNo"] = intFinAss.ToString();
                dr["FY"] = TPITRMod1.strFY;
                dr["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[i]["Description"].ToString());
                dr["BusinessName"] = "";
                dr["AccountType"] = "PL";
                dr["Discription"] = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                dr["Amount"] = dtPL_TR_ODE.Rows[i]["Col2"].ToString();
                dt.Rows.Add(dr);
            }

            // strsql must still hold the select query here, because the update is built from it.
            // Setting strsql to anything else between the select and this call would redirect the
            // write.
            Connect.UpdateDataSet(TPITRMod1.strsql, dt);
        }

        /// <summary>
        /// Converts a P&amp;L section code into the label stored in the Header column. For example,
        /// "PL_TR_ODE" becomes "Other direct expenses-Trading". A code with no matching case is
        /// returned unchanged.
        /// </summary>
        public string GetHeaderText(string Header)
        {
            // A null argument is matched as an empty string. No case matches it, so null is
            // returned.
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
        /// Recomputes the 80-IB total as the sum of its five category boxes. Val treats an empty or
        /// non-numeric box as 0, so a partly filled form still gives a total.
        /// </summary>
        private void txtINDSRTL_JK_TextChanged(object sender, EventArgs e)
        {
            txtTotSchedule80_IB.Text = Conversions.ToString(Conversion.Val(txtINDSRTL_JK.Text) + Conversion.Val(txtCOMM_PROD.Text) + Conversion.Val(txtHOUSING_PROJECT.Text) + Conversion.Val(txtFRIUTS_VEGTBLE.Text) + Conversion.Val(txtSTOR_TRANS.Text));
        }

        /// <summary>
        /// Recomputes the 80-IC total from three state boxes and the north-east subtotal.
        /// </summary>
        private void txtINDSTRL_SIKKIM_TextChanged(object sender, EventArgs e)
        {
            // txtTotDeductInNorthEast is read at the moment this runs, so this total is current
            // only if that subtotal was updated first.
            txtTotSchedule80_IC.Text = Conversions.ToString(Conversion.Val(txtINDSTRL_SIKKIM.Text) + Conversion.Val(txtINDSRTL_HP.Text) + Conversion.Val(txtINDSRTL_UTTARANCHAL.Text) + Conversion.Val(txtTotDeductInNorthEast.Text));
        }

        /// <summary>
        /// Adds the seven north-eastern state boxes into the subtotal used by the 80-IC total
        /// above. For example, 10000 for Assam and 5000 for Tripura, with the rest empty, give
        /// 15000.
        /// </summary>
        private void txtINDSRTL_ASSAM_TextChanged(object sender, EventArgs e)
        {
            txtTotDeductInNorthEast.Text = Conversions.ToString(Conversion.Val(txtINDSRTL_ASSAM.Text) + Conversion.Val(txtINDSRTL_ARUNPRADESH.Text) + Conversion.Val(txtINDSRTL_MANIPUR.Text) + Conversion.Val(txtINDSRTL_MIZORAM.Text) + Conversion.Val(txtINDSRTL_MEGHALAYA.Text) + Conversion.Val(txtINDSRTL_NAGALND.Text) + Conversion.Val(txtINDSRTL_TRIPURA.Text));
        }

        /// <summary>
        /// Adds the three claimed-deduction boxes into txtAMTTotal, which the adjusted-income total
        /// below also uses.
        /// </summary>
        private void txtDeductClaimSec6A_TextChanged(object sender, EventArgs e)
        {
            txtAMTTotal.Text = Conversions.ToString(Conversion.Val(txtDeductClaimSec6A.Text) + Conversion.Val(txtDeductClaimSec10AA.Text) + Conversion.Val(txtDeductClaimSec35AD.Text));
        }

        /// <summary>
        /// Adjusted income is the item 13 total plus txtAMTTotal. With 400000 and 50000, it reads
        /// 450000. The result depends on txtAMTTotal having been recomputed before this runs.
        /// </summary>
        private void txtTotalIncItem13_TextChanged(object sender, EventArgs e)
        {
            txtAdjustedUnderSec115JC.Text = Conversions.ToString(Conversion.Val(txtTotalIncItem13.Text) + Conversion.Val(txtAMTTotal.Text));
        }
    }
}
