/*
 * Handles grid and text-box events on the return-entry form. Each MouseDown handler stores its
 * grid in the shared TPITRMod1.activeSpread. The Delete Row menu action later reads that field to
 * remove rows and re-run the grid's totals handler, so a grid must be clicked before deletion
 * targets it. Enter/Leave handlers pair MaximiseSpread and MinimisedSprad calls, Advance handlers
 * append rows, and Change/TextChanged handlers rebuild totals from parsed text. The P&L save asks
 * for confirmation, saves through clsSaveData, then replaces the assessee's FinAmountDetails rows
 * for the year with rows built from in-memory detail tables.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{

    public partial class frmITR5_26
    {
        /// <summary>
        /// Deletes rows from whichever grid a MouseDown handler last stored in
        /// TPITRMod1.activeSpread, then re-runs that grid's Change handler so its totals reflect
        /// the removed rows. Those handlers are called with null sender and event args, so each
        /// must get its result without reading them.
        /// </summary>
        private void DeleteRowToolStripMenuItem_Click(object sender, EventArgs e)
        {
            // The house-property grid is excluded entirely: returning before DeleteRows leaves its
            // rows untouched.
            if (TPITRMod1.activeSpread.Name == "sprHouseProperty")
            {
                return;
            }
            // Deletion happens before the name checks, so any grid other than the house-property
            // one loses its rows even when no branch below recalculates anything for it.
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            // The capital-gains deduction grid stops right after deletion, with no totals handler
            // run.
            if (TPITRMod1.activeSpread.Name == "sprCGDeduct")
            {
                return;
            }
            // The first matching name in this chain decides which handler runs.
            if (TPITRMod1.activeSpread.Name == "sprOSOther")
            {
                sprOSOther_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprDTAA")
            {
                // The DTAA grid has no handler of its own here and reuses the sprOS2 totals
                // handler.
                sprOS2_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprDeduction")
            {
                sprDeduction_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "spr80GA")
            {
                spr80GA_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "spr80GB")
            {
                spr80GB_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "spr80GC")
            {
                spr80GC_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "spr80GD")
            {
                spr80GD_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprIncChargebleIT3")
            {
                sprIncChargebleIT3_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprAdvanceTax")
            {
                sprAdvanceTax_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprTDS16A")
            {
                sprTDS16A_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprTDS26QB")
            {
                sprTDS26QB_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprTCS")
            {
                sprTCS_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprITR2SchdTR" )
            {
                sprITR2SchdTR_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprOSOther")
            {
                sprOSOther_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprOS2")
            {
                sprOS2_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprSchUD")
            {
                sprSchUD_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name ==  "sprITRDetails")
            {
                sprITRDetails_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprSch10AA")
            {
                sprSch10AA_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprMemberInfo")
            {
                sprMemberInfo_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name ==  "sprPTI")
            {
                sprPTI_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "spr80GGA")
            {
                spr80GGA_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "spr80RA")
            {
                spr80RA_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprCGDeduction54D") 
            {
                sprCGDeduction54D_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprCGDeduction54EC" )
            {
                sprCGDeduction54EC_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprCGDeduction54G")
            {
                sprCGDeduction54G_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprOSOther")
            {
                sprOSOther_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprOSSI")
            {
                sprOSSI_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprOSSI")
            {
                sprOSSI_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprOS2")
            {
                sprOS2_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprSchICDS")
            {
                sprSchICDS_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "spr80P")
            {
                spr80P_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprITR2SchdTR")
            {
                sprITR2SchdTR_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprITR2SchdTR")
            {
                sprITR2SchdTR_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprVDA")
            {
                sprVDA_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "spr80GGC")
            {
                spr80GGC_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprsch80LA")
            {
                sprsch80LA_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "spr115TDPaymentDetails")
            {
                spr115TDPaymentDetails_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprEmtDTAA")
            {
                sprEmtDTAA_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprOtherExemptDetails")
            {
                // The other-exemption grid maps to sprExempt_Change, whose name does not follow
                // the grid's name.
                sprExempt_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprSTCG4")
            {
                sprSTCG4_Change(null, null);
            }
            else if (TPITRMod1.activeSpread.Name == "sprDeduct9")
            {
                sprDeduct9_Change(null, null);
            }
        }

        /// <summary>
        /// Stores the clicked grid as the Delete Row target. Each MouseDown handler below does the
        /// same for its own grid. A grid whose MouseDown is not wired this way leaves the previous
        /// target in place.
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
        /// <summary>
        /// Clicking the validation grid makes it a delete target, though DeleteRow has no
        /// recalculation branch for it.
        /// </summary>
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
        /// <summary>
        /// The foreign-bank grid likewise becomes a delete target with no totals handler run after
        /// deletion.
        /// </summary>
        private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }
        private void sprOSAccruDtls_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOSAccruDtls;
        }

        /// <summary>
        /// Rebuilds both totals from scratch on every change: the boxes are reset to "0", then each
        /// row adds column 5 to the share total and column 6 to the capital balance. The running
        /// sum lives as text and is re-parsed with Val on every pass. For example, column 5 values
        /// 100 and 250 give "0", then "100", then "350". Val stops at the first non-numeric
        /// character, so "1,000" counts as 1.
        /// </summary>
        private void sprSchIFPartenerDetail_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAmtOfShare.Text = Conversions.ToString(0);
            txtCapitalBalance.Text = Conversions.ToString(0);
            
            // Rows 0 through NonEmptyRowCount - 1 are read. On an empty sheet the loop does not
            // run and both totals stay "0".
            for (i = 0; i <= sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtTotalAmtOfShare.Text = Conversions.ToString(Conversion.Val(txtTotalAmtOfShare.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Value)));
                txtCapitalBalance.Text = Conversions.ToString(Conversion.Val(txtCapitalBalance.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Value)));
            }
        }

        /// <summary>
        /// When the Advance event reports forward movement, one row is appended so entry can
        /// continue. Backward advances change nothing.
        /// </summary>
        private void sprAuditReport_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAuditReport_Sheet1.RowCount = sprAuditReport_Sheet1.RowCount + 1;
            }
        }
        /// <summary>
        /// Focus gain and loss call MaximiseSpread and MinimisedSprad with the same grid, so each
        /// Enter is matched by a Leave for that grid. The pairs below follow the same pattern.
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
        /// Applies the same row-append rule as the audit-report grid to spr80RA.
        /// </summary>
        private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80RA_Sheet1.RowCount = spr80RA_Sheet1.RowCount + 1;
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

        /// <summary>
        /// spr80RA has both this focus pair and the Advance row-append handler.
        /// </summary>
        private void spr80RA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80RA);
        }

        private void spr80RA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80RA);
        }

        /// <summary>
        /// Splits a combo choice of the form "code - text". Column 2 keeps the trimmed part before
        /// the first dash, and column 3 gets the trimmed part between the first and second dash, so
        /// "A1 - Item" gives "A1" and "Item". Anything after a second dash is dropped, and text
        /// without a dash is left as it is.
        /// </summary>
        private void sprDeduct9_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string StrFieldValue;
            StrFieldValue = "";
            if (sprDeduct9_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                // The text is copied first because the next line overwrites column 2, and column 3
                // is split from this copy.
                StrFieldValue = sprDeduct9_Sheet1.Cells[e.Row, 2].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(StrFieldValue, @"-")[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(StrFieldValue, "-")[1]);
            }
            
        }

        /// <summary>
        /// Column 7 becomes the smaller of columns 5 and 6, compared as Val numbers but copied as
        /// the original cell value; a tie picks column 6. For example, 1200 and 800 give 800. Blank
        /// cells compare as 0.
        /// </summary>
        private void sprITR2SchdFSI_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf((Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value))), RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value), RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)));
        }

        /// <summary>
        /// Answering No writes nothing. On Yes, the balance sheet, then the P&amp;L, then the
        /// detail rows are saved for TPITRMod1.intAssesseeNo.
        /// </summary>
        private void btnSavePL_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                var objSD = new clsSaveData();
                objSD.SaveBSFirm25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                objSD.SavePLFirm25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
            }
        }

        /// <summary>
        /// Replaces the assessee's FinAmountDetails rows for TPITRMod1.strFY. Existing rows are
        /// deleted, then a select with the same filter returns an empty table with the target
        /// schema. Rows from the detail tables are added to it, and UpdateDataSet writes them using
        /// the select left in strsql. If every table is empty, the net effect is that the year's
        /// rows are removed.
        /// </summary>
        private void SavePL_BS_DetailsinFin(long intFinAss)
        {
            // Single quotes are doubled so the year stays one SQL string literal, and a null year
            // becomes empty text in the filter. The row fields below take the raw value, since
            // they pass through the DataTable rather than query text.
            string strSafeFY = (TPITRMod1.strFY ?? "").Replace("'", "''");
            TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " And FY='" + strSafeFY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // strsql must end up holding this select, because UpdateDataSet receives it at the
            // end; swapping these assignments would hand it the delete statement.
            TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + strSafeFY + "'";
            DataTable dsITR = Connect.GetTable(TPITRMod1.strsql);
            DataRow drITR;
            // Each source row becomes one PL row. GetHeaderText turns its Description code into a
            // heading, Col1 goes to Discription and Col2 to Amount, and BusinessName is left
            // empty. The other-expense, bad-debt and trading loops repeat this mapping.
            for (int i = 0; i <= dtPL_AOI.Rows.Count - 1; i++)
            {
                drITR = dsITR.NewRow();
                drITR["AssesseeNo"] = intFinAss.ToString();
                drITR["FY"] = TPITRMod1.strFY;
                drITR["Header"] = GetHeaderText(dtPL_AOI.Rows[i]["Description"].ToString());
                drITR["BusinessName"] = "";
                drITR["AccountType"] = "PL";
                drITR["Discription"] = dtPL_AOI.Rows[i]["Col1"].ToString();
                drITR["Amount"] = dtPL_AOI.Rows[i]["Col2"].ToString();
                dsITR.Rows.Add(drITR);
            }

            for (int i = 0; i <= dtPL_OthEx.Rows.Count - 1; i++)
            {
                drITR = dsITR.NewRow();
                drITR["AssesseeNo"] = intFinAss.ToString();
                drITR["FY"] = TPITRMod1.strFY;
                drITR["Header"] =  GetHeaderText(dtPL_OthEx.Rows[i]["Description"].ToString());
                drITR["BusinessName"] = "";
                drITR["AccountType"] = "PL";
                drITR["Discription"] = dtPL_OthEx.Rows[i]["Col1"].ToString();
                drITR["Amount"] = dtPL_OthEx.Rows[i]["Col2"].ToString();
                dsITR.Rows.Add(drITR);
            }

            for (int i = 0; i <= dtPL_BadD.Rows.Count - 1; i++)
            {
                drITR = dsITR.NewRow();
                drITR["AssesseeNo"] = intFinAss.ToString();
                drITR["FY"] = TPITRMod1.strFY;
                drITR["Header"] = GetHeaderText(dtPL_BadD.Rows[i]["Description"].ToString());
                drITR["BusinessName"] = "";
                drITR["AccountType"] = "PL";
                drITR["Discription"] = dtPL_BadD.Rows[i]["Col1"].ToString();
                drITR["Amount"] = dtPL_BadD.Rows[i]["Col2"].ToString();
                dsITR.Rows.Add(drITR);
            }

            for (int i = 0; i <= dtPL_OthBadD.Rows.Count - 1; i++)
            {
                drITR = dsITR.NewRow();
                drITR["AssesseeNo"] = intFinAss.ToString();
                drITR["AY"] = TPITRMod1.strFY;
                drITR["Description"] = "PLBaddbts";
                drITR["Col1"] = dtPL_OthBadD.Rows[i]["Col1"].ToString();
                drITR["Col2"] = dtPL_OthBadD.Rows[i]["Col2"].ToString();
                drITR["Col3"] = dtPL_OthBadD.Rows[i]["Col3"].ToString();
                drITR["Col4"] = dtPL_OthBadD.Rows[i]["Col4"].ToString();
                drITR["Col5"] = dtPL_OthBadD.Rows[i]["Col5"].ToString();
                drITR["Col6"] = dtPL_OthBadD.Rows[i]["Col6"].ToString();
                drITR["Col7"] = dtPL_OthBadD.Rows[i]["Col7"].ToString();
                drITR["Col8"] = dtPL_OthBadD.Rows[i]["Col8"].ToString();
                drITR["Col9"] = dtPL_OthBadD.Rows[i]["Col9"].ToString();
                drITR["Col10"] = dtPL_OthBadD.Rows[i]["Col10"].ToString();
                drITR["ITRType"] = "";
                dsITR.Rows.Add(drITR);
            }

            // Trading revenue rows and, in the next loop, direct-expense rows are also stored with
            // AccountType "PL"; only the Header text tells them apart.
            for (int i = 0; i <= dtPL_TR_OOR.Rows.Count - 1; i++)
            {
                drITR = dsITR.NewRow();
                drITR["AssesseeNo"] = intFinAss.ToString();
                drITR["FY"] = TPITRMod1.strFY;
                drITR["Header"] = GetHeaderText(dtPL_TR_OOR.Rows[i]["Description"].ToString());
                drITR["BusinessName"] = "";
                drITR["AccountType"] = "PL";
                drITR["Discription"] = dtPL_TR_OOR.Rows[i]["Col1"].ToString();
                drITR["Amount"] = dtPL_TR_OOR.Rows[i]["Col2"].ToString();
                dsITR.Rows.Add(drITR);
            }

            for (int i = 0; i <= dtPL_TR_ODE.Rows.Count - 1; i++)
            {
                drITR = dsITR.NewRow();
                drITR["AssesseeNo"] = intFinAss.ToString();
                drITR["FY"] = TPITRMod1.strFY;
                drITR["Header"] = GetHeaderText(dtPL_TR_ODE.Rows[i]["Description"].ToString());
                drITR["BusinessName"] = "";
                drITR["AccountType"] = "PL";
                drITR["Discription"] = dtPL_TR_ODE.Rows[i]["Col1"].ToString();
                drITR["Amount"] = dtPL_TR_ODE.Rows[i]["Col2"].ToString();
                dsITR.Rows.Add(drITR);
            }

            // All rows added since the select are written in this one call; nothing reaches
            // storage before it.
            Connect.UpdateDataSet(TPITRMod1.strsql, dsITR);
        }

        /// <summary>
        /// Maps section codes to display headings, and returns any other value unchanged. For
        /// example, "PL_BadD" gives "Bad debts-PL Account", while "XYZ" or an already converted
        /// heading comes back as is.
        /// </summary>
        public string GetHeaderText(string Header)
        {
            switch (Header)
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
        /// Sums five boxes into the 80-IB total. Val reads a blank box as 0 and stops at the first
        /// non-numeric character.
        /// </summary>
        private void txtINDSRTL_JK_TextChanged(object sender, EventArgs e)
        {
            txtTotSchedule80_IB.Text = Conversions.ToString(Conversion.Val(txtINDSRTL_JK.Text) + Conversion.Val(txtCOMM_PROD.Text) + Conversion.Val(txtHOUSING_PROJECT.Text) + Conversion.Val(txtFRIUTS_VEGTBLE.Text) + Conversion.Val(txtSTOR_TRANS.Text));
        }

        /// <summary>
        /// The north-east total is one of the addends, so this sum only reflects current figures
        /// after that total has been recomputed.
        /// </summary>
        private void txtINDSTRL_SIKKIM_TextChanged(object sender, EventArgs e)
        {
            txtTotSchedule80_IC.Text = Conversions.ToString(Conversion.Val(txtINDSTRL_SIKKIM.Text) + Conversion.Val(txtINDSRTL_HP.Text) + Conversion.Val(txtINDSRTL_UTTARANCHAL.Text) + Conversion.Val(txtTotDeductInNorthEast.Text));
        }
            
        /// <summary>
        /// Sums seven state boxes into txtTotDeductInNorthEast, which is an input to the sum in
        /// txtINDSTRL_SIKKIM_TextChanged.
        /// </summary>
        private void txtINDSRTL_ASSAM_TextChanged(object sender, EventArgs e)
        {
            txtTotDeductInNorthEast.Text = Conversions.ToString(Conversion.Val(txtINDSRTL_ASSAM.Text) + Conversion.Val(txtINDSRTL_ARUNPRADESH.Text) + Conversion.Val(txtINDSRTL_MANIPUR.Text) + Conversion.Val(txtINDSRTL_MIZORAM.Text) + Conversion.Val(txtINDSRTL_MEGHALAYA.Text) + Conversion.Val(txtINDSRTL_NAGALND.Text) + Conversion.Val(txtINDSRTL_TRIPURA.Text));
        }

        /// <summary>
        /// The result in txtAMTTotal is an addend in txtTotalIncItem13_TextChanged.
        /// </summary>
        private void txtDeductClaimSec6A_TextChanged(object sender, EventArgs e)
        {
            txtAMTTotal.Text = Conversions.ToString(Conversion.Val(txtDeductClaimSec6A.Text) + Conversion.Val(txtDeductClaimSec10AA.Text) + Conversion.Val(txtDeductClaimSec35AD.Text));
        }

        /// <summary>
        /// Adds the item-13 income to the deduction total; for example, 5000 and 1500 give "6500".
        /// </summary>
        private void txtTotalIncItem13_TextChanged(object sender, EventArgs e)
        {
            txtAdjustedUnderSec115JC.Text = Conversions.ToString(Conversion.Val(txtTotalIncItem13.Text) + Conversion.Val(txtAMTTotal.Text));
        }
    }
}
