/*
 * Part of the return-entry form that resets its grids and tab controls, maps function keys F2 to
 * F11 to toolbar actions, and reloads stored deduction data from the database. The two loaders
 * build a query in the shared TPITRMod1.strsql field from the current assessee number and
 * assessment year, fetch it with Connect.GetTable, and copy each record into a FarPoint grid row.
 * After each bulk fill they call the grid's change handler once, with null arguments. The
 * section-80E family of loaders only writes into a grid when that section's bln flag is set. The
 * 80C loader wraps its whole run in an error handler that logs and reports the failure.
 */
using Keys = System.Windows.Forms.Keys;
using System;
using System.Data;
using System.Windows.Forms;
using System.Xml.Serialization;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using FarPoint.Win.Spread;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium;
using Microsoft.VisualBasic;
using OpenQA.Selenium.Interactions;
using System.Windows.Forms.VisualStyles;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR4_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Empties every entry grid and control on the form. Grids are cleared in one of two ways:
        /// ClearRange with the final argument true removes only the data inside the used area and
        /// keeps formatting, while setting RowCount to 0 and back discards all rows and rebuilds a
        /// fixed number of blank ones.
        /// </summary>
        void ClearForm()
        {
          

            sprDeduction_Sheet1.ClearRange(0, 0, this.sprDeduction_Sheet1.NonEmptyRowCount, this.sprDeduction_Sheet1.NonEmptyColumnCount, true);
            sprExemptIncome_Sheet1.ClearRange(0, 0, this.sprExemptIncome_Sheet1.NonEmptyRowCount, this.sprExemptIncome_Sheet1.NonEmptyColumnCount, true);
            sprTaxPayment_Sheet1.ClearRange(0, 0, this.sprTaxPayment_Sheet1.NonEmptyRowCount, this.sprTaxPayment_Sheet1.NonEmptyColumnCount, true);
            sprNatureOfBusiness_Sheet1.ClearRange(0, 0, this.sprNatureOfBusiness_Sheet1.NonEmptyRowCount, this.sprNatureOfBusiness_Sheet1.NonEmptyColumnCount, true);

            spr44AE_Sheet1.ClearRange(0, 0, this.spr44AE_Sheet1.NonEmptyRowCount, this.spr44AE_Sheet1.NonEmptyColumnCount, true);

            sprTDSOnSalary_Sheet1.ClearRange(0, 0, this.sprTDSOnSalary_Sheet1.NonEmptyRowCount, this.sprTDSOnSalary_Sheet1.NonEmptyColumnCount, true);
            sprTDSOnOthThanSal_Sheet1.ClearRange(0, 0, this.sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount, this.sprTDSOnOthThanSal_Sheet1.NonEmptyColumnCount, true);

            sprTCS_Sheet1.ClearRange(0, 0, this.sprTCS_Sheet1.NonEmptyRowCount, this.sprTCS_Sheet1.NonEmptyColumnCount, true);
            // Dropping RowCount to 0 and then raising it leaves exactly one empty row, however
            // many rows the earlier data had grown the grid to.
            sprTDS26QC_Sheet1.RowCount = 0;
            sprTDS26QC_Sheet1.RowCount = 1;
            sprOS_Sheet1.RowCount = 0;
            sprOS_Sheet1.RowCount = 1;
            sprSalAllowance_Sheet1.RowCount = 0;
            sprSalAllowance_Sheet1.RowCount = 1;
            // The exempt-income grid was already range-cleared above; this reset also shrinks it
            // back to a single row.
            sprExemptIncome_Sheet1.RowCount = 0;
            sprExemptIncome_Sheet1.RowCount = 1;
            sprSal89A_Sheet1.RowCount = 0;
            sprSal89A_Sheet1.RowCount = 1;
            spr80GA_Sheet1.ClearRange(0, 0, this.spr80GA_Sheet1.NonEmptyRowCount, this.spr80GA_Sheet1.NonEmptyColumnCount, true);
            spr80GB_Sheet1.ClearRange(0, 0, this.spr80GB_Sheet1.NonEmptyRowCount, this.spr80GB_Sheet1.NonEmptyColumnCount, true);
            spr80GC_Sheet1.ClearRange(0, 0, this.spr80GC_Sheet1.NonEmptyRowCount, this.spr80GC_Sheet1.NonEmptyColumnCount, true);
            spr80GD_Sheet1.ClearRange(0, 0, this.spr80GD_Sheet1.NonEmptyRowCount, this.spr80GD_Sheet1.NonEmptyColumnCount, true);
            sprSchBA_Sheet1.ClearRange(0, 0, this.sprSchBA_Sheet1.NonEmptyRowCount, this.sprSchBA_Sheet1.NonEmptyColumnCount, true);
            // Only row 0, columns 1 to 5, are blanked here, so whatever column 0 holds is kept.
            sprOSAccruDtls_Sheet1.Cells[0, 1].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 2].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 3].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 4].Text = "";
            sprOSAccruDtls_Sheet1.Cells[0, 5].Text = "";
            sprGST_Sheet1.RowCount = 0;
            // The GST grid is rebuilt with two blank rows rather than one.
            sprGST_Sheet1.RowCount = 2;
         
            
            spr80GGC_Sheet1.ClearRange(0, 0, this.spr80GGC_Sheet1.NonEmptyRowCount, this.spr80GGC_Sheet1.NonEmptyColumnCount, true);
            spr80DD_Sheet1.ClearRange(0, 0, this.spr80DD_Sheet1.NonEmptyRowCount, this.spr80DD_Sheet1.NonEmptyColumnCount, true);
            spr80U_Sheet1.ClearRange(0, 0, this.spr80U_Sheet1.NonEmptyRowCount, this.spr80U_Sheet1.NonEmptyColumnCount, true);
            
            spr80DHealthIns1a_Sheet1.ClearRange(0, 0, this.spr80DHealthIns1a_Sheet1.NonEmptyRowCount, this.spr80DHealthIns1a_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns2a_Sheet1.ClearRange(0, 0, this.spr80DHealthIns2a_Sheet1.NonEmptyRowCount, this.spr80DHealthIns2a_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns1b_Sheet1.ClearRange(0, 0, this.spr80DHealthIns1b_Sheet1.NonEmptyRowCount, this.spr80DHealthIns1b_Sheet1.NonEmptyColumnCount, true);
            spr80DHealthIns2b_Sheet1.ClearRange(0, 0, this.spr80DHealthIns2b_Sheet1.NonEmptyRowCount, this.spr80DHealthIns2b_Sheet1.NonEmptyColumnCount, true);
            // Only column 1 of each used HRA row is blanked, so the other columns keep their
            // contents.
            for (short lopCnt = 0; lopCnt <= sprHRACalculation_Sheet1.NonEmptyRowCount - 1; lopCnt++)
                sprHRACalculation_Sheet1.Cells[lopCnt, 1].Text = "";
            sprInt80E_Sheet1.ClearRange(0, 0, this.sprInt80E_Sheet1.NonEmptyRowCount, this.sprInt80E_Sheet1.NonEmptyColumnCount, true);
            sprInt80EE_Sheet1.ClearRange(0, 0, this.sprInt80EE_Sheet1.NonEmptyRowCount, this.sprInt80EE_Sheet1.NonEmptyColumnCount, true);
            sprInt80EEA_Sheet1.ClearRange(0, 0, this.sprInt80EEA_Sheet1.NonEmptyRowCount, this.sprInt80EEA_Sheet1.NonEmptyColumnCount, true);
            sprInt80EEB_Sheet1.ClearRange(0, 0, this.sprInt80EEB_Sheet1.NonEmptyRowCount, this.sprInt80EEB_Sheet1.NonEmptyColumnCount, true);
            sprHPInterest_Sheet1.ClearRange(0, 0, this.sprHPInterest_Sheet1.NonEmptyRowCount, this.sprHPInterest_Sheet1.NonEmptyColumnCount, true);
            spr80CDetails_Sheet1.ClearRange(0, 0, this.spr80CDetails_Sheet1.NonEmptyRowCount, this.spr80CDetails_Sheet1.NonEmptyColumnCount, true);
            //iterate thru. each controls in the form and call a subroutine to clear value based on the control type.
            foreach (TabPage dsTab in this.TabControl1.TabPages)
            {
                // ClearControlText takes its argument as a ref object, so each TabPage is boxed
                // into a local before the call.
                object tabPage = dsTab;
                TPITRMod1.ClearControlText(ref tabPage);
            }


            
        }
        /// <summary>
        /// When the form closes, rereads the return file identified by File_No in the first
        /// assessee row. dtAssesseeInfo must have at least one row by then, or the Rows[0] index
        /// throws.
        /// </summary>
        private void frmITR4_FormClosing(System.Object sender, FormClosingEventArgs e)
        {
            clsReturnFile objClass = new clsReturnFile();
            objClass.ReadFile(dtAssesseeInfo.Rows[0]["File_No"].ToString());
        }
        /// <summary>
        /// Routes F2 to F11 to the matching toolbar click handler, passing the key event's sender
        /// and arguments through. Any other key does nothing.
        /// </summary>
        private void frmITR4S_KeyDown(object sender, KeyEventArgs e)
        {
            if (e.KeyCode == Keys.F2)
            {
                PicFillFrmComputation_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F3)
            {
                PicSave_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F4)
            {
                PicValidateData_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F5)
            {
                PicNonEReturnAckno_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F6)
            {
                PicGenerateJson_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F7)
            {
                picValidateJson_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F8)
            {
                PicPreview_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F9)
            {
                PicPrint_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F10)
            {
                PicImportJson_Click(sender, e);
            }
            else if (e.KeyCode == Keys.F11)
            {
                PicUploadReturn_Click(sender, e);
            }
        }
        /// <summary>
        /// Loads saved education and housing loan records for sections 80E, 80EE, 80EEA and 80EEB
        /// into their four grids. Each section is queried in turn through the shared strsql field
        /// and reuses one DataTable variable. Every query runs, but its rows are copied only when
        /// that section's bln flag is true.
        /// </summary>
        private void FillDeduction80E_80EE_80EEA_80EEB_Details()
        {
           
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "' and Section='80E'";
            DataTable dtDeduction80E_24 = Connect.GetTable(TPITRMod1.strsql);


            if (bln80EDetails)
            {
                for (short Cnt = 0; Cnt <= dtDeduction80E_24.Rows.Count - 1; Cnt++)
                {
                    // Adds a row whenever the index reaches the last row, which keeps one spare
                    // blank row below the data. Example with three records and RowCount 1: Cnt 0
                    // grows it to 2, Cnt 1 grows it to 3, Cnt 2 grows it to 4, so rows 0 to 2 hold
                    // data and row 3 stays empty.
                    if (Cnt >= sprInt80E_Sheet1.RowCount - 1)
                        sprInt80E_Sheet1.RowCount += 1;

                    sprInt80E_Sheet1.Cells[Cnt, 0].Text = dtDeduction80E_24.Rows[Cnt]["LoanTakenFrom"].ToString();

                    sprInt80E_Sheet1.Cells[Cnt, 1].Text = dtDeduction80E_24.Rows[Cnt]["BankName"].ToString();

                    sprInt80E_Sheet1.Cells[Cnt, 2].Text = dtDeduction80E_24.Rows[Cnt]["LoanACNo"].ToString();

                    sprInt80E_Sheet1.Cells[Cnt, 3].Text = dtDeduction80E_24.Rows[Cnt]["LoanSanctionDate"].ToString();

                    // Conversion.Val reads the leading numeric part of the text and gives 0 for an
                    // empty or non-numeric value, so a blank amount column becomes 0 in the grid
                    // instead of throwing.
                    sprInt80E_Sheet1.Cells[Cnt, 4].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanTotAmt"].ToString());

                    sprInt80E_Sheet1.Cells[Cnt, 5].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanOutSandingAmt"].ToString());

                    sprInt80E_Sheet1.Cells[Cnt, 6].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanIntAmt"].ToString());
                }

                // Invoked once after the loop, not once per cell, so the handler's work on the
                // grid runs after the filled data is complete; the handler must accept null sender
                // and arguments.
                sprInt80E_Change(null, null);
            }

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "' and Section='80EE'";
            dtDeduction80E_24 = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEDetails)
            {
                for (short Cnt = 0; Cnt <= dtDeduction80E_24.Rows.Count - 1; Cnt++)
                {
                    if (Cnt >= sprInt80EE_Sheet1.RowCount - 1)
                        sprInt80EE_Sheet1.RowCount += 1;

                    sprInt80EE_Sheet1.Cells[Cnt, 0].Text = dtDeduction80E_24.Rows[Cnt]["LoanTakenFrom"].ToString();

                    sprInt80EE_Sheet1.Cells[Cnt, 1].Text = dtDeduction80E_24.Rows[Cnt]["BankName"].ToString();

                    sprInt80EE_Sheet1.Cells[Cnt, 2].Text = dtDeduction80E_24.Rows[Cnt]["LoanACNo"].ToString();

                    sprInt80EE_Sheet1.Cells[Cnt, 3].Text = dtDeduction80E_24.Rows[Cnt]["LoanSanctionDate"].ToString();

                    sprInt80EE_Sheet1.Cells[Cnt, 4].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanTotAmt"].ToString());

                    sprInt80EE_Sheet1.Cells[Cnt, 5].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanOutSandingAmt"].ToString());

                    sprInt80EE_Sheet1.Cells[Cnt, 6].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanIntAmt"].ToString());
                }

                sprInt80EE_Change(null, null);
            }

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "' and Section='80EEA'";
            dtDeduction80E_24 = Connect.GetTable(TPITRMod1.strsql);
            // The stamp-value box is reset before the flag check, so it ends up empty when 80EEA
            // loading is disabled.
            txt80EEAStampValue.Text ="";
            if (bln80EEADetails)
            {
                for (short Cnt = 0; Cnt <= dtDeduction80E_24.Rows.Count - 1; Cnt++)
                {
                    if (Cnt >= sprInt80EEA_Sheet1.RowCount - 1)
                        sprInt80EEA_Sheet1.RowCount += 1;

                    // Accumulates a running total of PropertyStampValue across all 80EEA records.
                    // Example: records with 40 and 25 give "40" after the first row and "65" after
                    // the second; a blank value adds 0.
                    txt80EEAStampValue.Text =(Conversion.Val(txt80EEAStampValue.Text ) + Conversion.Val(dtDeduction80E_24.Rows[Cnt]["PropertyStampValue"].ToString())).ToString();

                    sprInt80EEA_Sheet1.Cells[Cnt, 0].Text = dtDeduction80E_24.Rows[Cnt]["LoanTakenFrom"].ToString();
                    sprInt80EEA_Sheet1.Cells[Cnt, 1].Text = dtDeduction80E_24.Rows[Cnt]["BankName"].ToString();
                    sprInt80EEA_Sheet1.Cells[Cnt, 2].Text = dtDeduction80E_24.Rows[Cnt]["LoanACNo"].ToString();
                    sprInt80EEA_Sheet1.Cells[Cnt, 3].Text = dtDeduction80E_24.Rows[Cnt]["LoanSanctionDate"].ToString();
                    sprInt80EEA_Sheet1.Cells[Cnt, 4].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanTotAmt"].ToString());
                    sprInt80EEA_Sheet1.Cells[Cnt, 5].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanOutSandingAmt"].ToString());
                    sprInt80EEA_Sheet1.Cells[Cnt, 6].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanIntAmt"].ToString());
                }

                sprInt80EEA_Change(null, null);
            }

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "' and Section='80EEB'";
            dtDeduction80E_24 = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEBDetails)
            {
                for (short Cnt = 0; Cnt <= dtDeduction80E_24.Rows.Count - 1; Cnt++)
                {
                    if (Cnt >= sprInt80EEB_Sheet1.RowCount - 1)
                        sprInt80EEB_Sheet1.RowCount += 1;

                    sprInt80EEB_Sheet1.Cells[Cnt, 0].Text = dtDeduction80E_24.Rows[Cnt]["LoanTakenFrom"].ToString();
                    sprInt80EEB_Sheet1.Cells[Cnt, 1].Text = dtDeduction80E_24.Rows[Cnt]["BankName"].ToString();
                    sprInt80EEB_Sheet1.Cells[Cnt, 2].Text = dtDeduction80E_24.Rows[Cnt]["LoanACNo"].ToString();
                    sprInt80EEB_Sheet1.Cells[Cnt, 3].Text = dtDeduction80E_24.Rows[Cnt]["LoanSanctionDate"].ToString();
                    sprInt80EEB_Sheet1.Cells[Cnt, 4].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanTotAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[Cnt, 5].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanOutSandingAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[Cnt, 6].Value = Conversion.Val(dtDeduction80E_24.Rows[Cnt]["LoanIntAmt"].ToString());
                    // The 80EEB grid has an extra eighth column for the vehicle registration
                    // number, stored as plain text rather than parsed.
                    sprInt80EEB_Sheet1.Cells[Cnt, 7].Value = dtDeduction80E_24.Rows[Cnt]["VehicleRegNo"].ToString();
                }
                sprInt80EEB_Change(null, null);
            }
        }
       
        /// <summary>
        /// Reloads the 80C investment grid from Investment80CCE for the current assessee and year.
        /// Records whose description mentions 80CCD(1) or 80CCC are left out of this grid. Any
        /// exception is logged under a fixed context string and reported instead of propagating.
        /// </summary>
        private void Fill80CCEDetails()
        {

            try
            {
                DataTable dt80CCEDetails = new DataTable();
                string strInvestmentDesc = "";
                // Unlike the loan grids, the whole grid area (RowCount by ColumnCount) is cleared
                // here first, so rows from an earlier load do not remain.
                spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.RowCount, spr80CDetails_Sheet1.ColumnCount, true);
                TPITRMod1.strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo + "'  and AY='" + TPITRMod1.strAY + "'";
                dt80CCEDetails = Connect.GetTable(TPITRMod1.strsql);

                for (int lopCnt = 0; lopCnt <= dt80CCEDetails.Rows.Count - 1; lopCnt++)
                {
                    strInvestmentDesc = dt80CCEDetails.Rows[lopCnt]["InvestmentDesc"].ToString();
                    // Uses the non-short-circuit | operator, so both Contains checks always run. A
                    // description containing either marker skips the record.
                    if (!(strInvestmentDesc.Contains("80CCD(1)") | strInvestmentDesc.Contains("80CCC")))
                    {
                        // Grid rows are indexed by the record position lopCnt, so a skipped record
                        // leaves its grid row blank, and the next kept record still lands on its
                        // own index. The spare-row growth rule is the same as in the loan loaders.
                        if (lopCnt >= spr80CDetails_Sheet1.RowCount - 1)
                            spr80CDetails_Sheet1.RowCount += 1;
                        // The amount is stored as the raw text of the column, not passed through
                        // Conversion.Val as the loan amounts are.
                        spr80CDetails_Sheet1.Cells[lopCnt, 0].Value = dt80CCEDetails.Rows[lopCnt]["InvestmentAmt"].ToString();
                        spr80CDetails_Sheet1.Cells[lopCnt, 1].Text = dt80CCEDetails.Rows[lopCnt]["InvestmentOthInfo"].ToString();
                    }
                }
                // Runs once after all kept records are written, even when the query returned no
                // rows.
                spr80CDetails_Change(null, null);
            }
            catch (Exception ex)
            {
                // LogError takes its context string by ref, so the literal is first placed in a
                // local variable; the caught exception object is not passed on.
                string vNewVarStr = "frmITR-4_25 - Fill80CCEDetails()";
                ClsError.LogError(ref vNewVarStr);
                ClsError.ReportErrors();
            }

        }

    }
}
