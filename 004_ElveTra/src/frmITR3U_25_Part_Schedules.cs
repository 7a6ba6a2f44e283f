/*
 * Fills the form's 80C, 80D, 80E/80EE/80EEA/80EEB and HRA grids and text boxes from an imported
 * ITR3 JSON object, and keeps a dividend total and two grids' row counts in step with user input.
 * The import method runs one block per schedule, and every block follows the same pattern. It
 * resets a shared row index and walks the schedule's detail list. It adds one row to the target
 * sheet when the index reaches the sheet's last row, then writes the entry's fields into fixed
 * columns. The 80D blocks run only when their premium text box already holds a positive amount, so
 * those boxes must be filled before the import is called.
 */
#pragma warning disable 0162
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EJson;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEJson;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEAJson;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80EEBJson;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80DJson.Sec80DSelfFamSrCtznHealthJson;
using static BriteRex.API21.ITR3U_25MainJson.ITRJSon.Schedule80CJson;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        #region "Method"
        /// <summary>
        /// Reads ITR3 section by section. Each of the 80E, 80EE, 80EEA, 80EEB and 80C blocks, and
        /// the HRA block, is skipped when its schedule or its detail list is null. The 80D blocks
        /// test a text box instead and read the nested 80D objects without a null test. Rows
        /// already in a grid beyond the last imported entry keep their old contents.
        /// </summary>
        private void ImportScheduleHRA_80C_80D_80E(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // One index is shared by all the blocks. It is set back to 0 before each one, so every
            // grid is written from its top row.
            int currentRow = 0;


            // Conversion.Val gives 0 for an empty or non-numeric box, so the self/family policy
            // rows are imported only when this box already shows a positive premium.
            if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0)
            {

                foreach (Sch80DInsDtlsJson Sch80DInsDtls1 in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls)
                {
                    // Growing the sheet when the index reaches RowCount - 1 keeps one blank row at
                    // the bottom. For example, with 3 rows and 4 entries, rows 0 and 1 fit. At
                    // index 2, RowCount becomes 4, and at index 3 it becomes 5, which leaves row 4
                    // empty.
                    if (currentRow >= spr80DHealthIns1a_Sheet1.RowCount - 1)
                    {
                        spr80DHealthIns1a_Sheet1.RowCount += 1;
                    }
                    spr80DHealthIns1a_Sheet1.Cells[currentRow, 0].Text = Sch80DInsDtls1.InsurerName;
                    spr80DHealthIns1a_Sheet1.Cells[currentRow, 1].Text = Sch80DInsDtls1.PolicyNo;
                    // The amount is written as text, and the grid's cell type decides how it is
                    // shown.
                    spr80DHealthIns1a_Sheet1.Cells[currentRow, 2].Text = Conversions.ToString(Sch80DInsDtls1.HealthInsAmt);
                    currentRow++;
                }
                // The box is overwritten with the JSON's TotalPayments figure. It is not
                // recomputed from the rows just written, so the two can differ if the JSON's total
                // and its rows disagree.
                txtHealthInsPremSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments);
            }

            currentRow = 0;

            // The senior-citizen self/family rows depend on their own premium box, in the same way
            // as the block above.
            if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0)
            {

                foreach (Sch80DInsDtlsJson Sch80DInsDtls1 in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls)
                {
                    if (currentRow >= spr80DHealthIns1b_Sheet1.RowCount - 1)
                    {
                        spr80DHealthIns1b_Sheet1.RowCount += 1;
                    }
                    spr80DHealthIns1b_Sheet1.Cells[currentRow, 0].Text = Sch80DInsDtls1.InsurerName;
                    spr80DHealthIns1b_Sheet1.Cells[currentRow, 1].Text = Sch80DInsDtls1.PolicyNo;
                    spr80DHealthIns1b_Sheet1.Cells[currentRow, 2].Text = Conversions.ToString(Sch80DInsDtls1.HealthInsAmt);
                    currentRow++;
                }
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments);
            }

            currentRow = 0;

            // The parents' rows go to the 2a grid only when the parents' premium box holds a
            // positive amount.
            if (Conversion.Val(txtHlthInsPremParents.Text) > 0)
            {

                foreach (Sch80DInsDtlsJson Sch80DInsDtls1 in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls)
                {
                    if (currentRow >= spr80DHealthIns2a_Sheet1.RowCount - 1)
                    {
                        spr80DHealthIns2a_Sheet1.RowCount += 1;
                    }
                    spr80DHealthIns2a_Sheet1.Cells[currentRow, 0].Text = Sch80DInsDtls1.InsurerName;
                    spr80DHealthIns2a_Sheet1.Cells[currentRow, 1].Text = Sch80DInsDtls1.PolicyNo;
                    spr80DHealthIns2a_Sheet1.Cells[currentRow, 2].Text = Conversions.ToString(Sch80DInsDtls1.HealthInsAmt);
                    currentRow++;
                }
                txtHlthInsPremParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments);
            }

            currentRow = 0;

            // The senior-citizen parents' rows go to the 2b grid under the same positive-premium
            // test.
            if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0)
            {

                foreach (Sch80DInsDtlsJson Sch80DInsDtls1 in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls)
                {
                    if (currentRow >= spr80DHealthIns2b_Sheet1.RowCount - 1)
                    {
                        spr80DHealthIns2b_Sheet1.RowCount += 1;
                    }
                    spr80DHealthIns2b_Sheet1.Cells[currentRow, 0].Text = Sch80DInsDtls1.InsurerName;
                    spr80DHealthIns2b_Sheet1.Cells[currentRow, 1].Text = Sch80DInsDtls1.PolicyNo;
                    spr80DHealthIns2b_Sheet1.Cells[currentRow, 2].Text = Conversions.ToString(Sch80DInsDtls1.HealthInsAmt);
                    currentRow++;
                }
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments);
            }

            currentRow = 0;
            // `is object` is a null test. When there is no 80E schedule, the 80E grid keeps
            // whatever it held before.
            if (ITR3.Schedule80E is object)
            {
                if (ITR3.Schedule80E.Schedule80EDtls is object)
                {
                    foreach (Schedule80EDtlsJson Sch80EDtls in ITR3.Schedule80E.Schedule80EDtls)
                    {
                        if (currentRow >= sprInt80E_Sheet1.RowCount - 1)
                        {
                            sprInt80E_Sheet1.RowCount += 1;
                        }
                        // Column 0 is set through Value rather than Text, so the raw LoanTknFrom
                        // value reaches the cell and the column's cell type decides what is
                        // displayed.
                        sprInt80E_Sheet1.Cells[currentRow, 0].Value = Sch80EDtls.LoanTknFrom;
                        sprInt80E_Sheet1.Cells[currentRow, 1].Text = Sch80EDtls.BankOrInstnName;
                        sprInt80E_Sheet1.Cells[currentRow, 2].Text = Sch80EDtls.LoanAccNoOfBankOrInstnRefNo;
                        // Only a value that Information.IsDate accepts is written, as
                        // day/month/four-digit year. Otherwise column 3 keeps its previous text.
                        if (Information.IsDate(Sch80EDtls.DateofLoan))
                            sprInt80E_Sheet1.Cells[currentRow, 3].Text = Strings.Format(Conversions.ToDate(Sch80EDtls.DateofLoan), "dd/MM/yyyy");
                        sprInt80E_Sheet1.Cells[currentRow, 4].Text = Conversions.ToString(Sch80EDtls.TotalLoanAmt);
                        sprInt80E_Sheet1.Cells[currentRow, 5].Text = Conversions.ToString(Sch80EDtls.LoanOutstndngAmt);
                        sprInt80E_Sheet1.Cells[currentRow, 6].Text = Conversions.ToString(Sch80EDtls.Interest80E);
                        currentRow++;
                    }
                    // The change handler is called directly with null sender and arguments once
                    // all rows are in place. It runs only when the detail list existed, so it must
                    // accept nulls.
                    sprInt80E_Change(null, null);
                }
            }

            currentRow = 0;
            // The 80EE block mirrors the 80E one, writing to its own grid and taking Interest80EE
            // for column 6.
            if (ITR3.Schedule80EE is object)
            {
                if (ITR3.Schedule80EE.Schedule80EEDtls is object)
                {
                    foreach (Schedule80EEDtlsJson Sch80EEDtls in ITR3.Schedule80EE.Schedule80EEDtls)
                    {
                        if (currentRow >= sprInt80EE_Sheet1.RowCount - 1)
                        {
                            sprInt80EE_Sheet1.RowCount += 1;
                        }
                        sprInt80EE_Sheet1.Cells[currentRow, 0].Value = Sch80EEDtls.LoanTknFrom;
                        sprInt80EE_Sheet1.Cells[currentRow, 1].Text = Sch80EEDtls.BankOrInstnName;
                        sprInt80EE_Sheet1.Cells[currentRow, 2].Text = Sch80EEDtls.LoanAccNoOfBankOrInstnRefNo;
                        if (Information.IsDate(Sch80EEDtls.DateofLoan)) sprInt80EE_Sheet1.Cells[currentRow, 3].Text = Strings.Format(Conversions.ToDate(Sch80EEDtls.DateofLoan), "dd/MM/yyyy");
                        sprInt80EE_Sheet1.Cells[currentRow, 4].Text = Conversions.ToString(Sch80EEDtls.TotalLoanAmt);
                        sprInt80EE_Sheet1.Cells[currentRow, 5].Text = Conversions.ToString(Sch80EEDtls.LoanOutstndngAmt);
                        sprInt80EE_Sheet1.Cells[currentRow, 6].Text = Conversions.ToString(Sch80EEDtls.Interest80EE);
                        currentRow++;
                    }
                    // As with 80E, the 80EE change handler runs once after all rows are written,
                    // with null arguments.
                    sprInt80EE_Change(null, null);
                }
            }

            currentRow = 0;
            if (ITR3.Schedule80EEA is object)
            {
                // The stamp duty value is set whenever the 80EEA schedule exists, even if it has
                // no detail rows. Conversion.Val turns a missing or non-numeric value into 0.
                txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(ITR3.Schedule80EEA.PropStmpDtyVal));
                if (ITR3.Schedule80EEA.Schedule80EEADtls is object)
                {
                    foreach (Schedule80EEADtlsJson Sch80EEADtls in ITR3.Schedule80EEA.Schedule80EEADtls)
                    {
                        if (currentRow >= sprInt80EEA_Sheet1.RowCount - 1)
                        {
                            sprInt80EEA_Sheet1.RowCount += 1;
                        }
                        sprInt80EEA_Sheet1.Cells[currentRow, 0].Value = Sch80EEADtls.LoanTknFrom;
                        sprInt80EEA_Sheet1.Cells[currentRow, 1].Text = Sch80EEADtls.BankOrInstnName;
                        sprInt80EEA_Sheet1.Cells[currentRow, 2].Text = Sch80EEADtls.LoanAccNoOfBankOrInstnRefNo;
                        if (Information.IsDate(Sch80EEADtls.DateofLoan)) sprInt80EEA_Sheet1.Cells[currentRow, 3].Text = Strings.Format(Conversions.ToDate(Sch80EEADtls.DateofLoan), "dd/MM/yyyy");
                        sprInt80EEA_Sheet1.Cells[currentRow, 4].Text = Conversions.ToString(Sch80EEADtls.TotalLoanAmt);
                        sprInt80EEA_Sheet1.Cells[currentRow, 5].Text = Conversions.ToString(Sch80EEADtls.LoanOutstndngAmt);
                        sprInt80EEA_Sheet1.Cells[currentRow, 6].Text = Conversions.ToString(Sch80EEADtls.Interest80EEA);
                        currentRow++;
                    }
                    // The 80EEA change handler runs after the loop, and only when the detail list
                    // was present.
                    sprInt80EEA_Change(null, null);
                }
            }

            currentRow = 0;
            // The 80EEB block fills the same seven columns as the other loan grids plus an eighth,
            // column 7, for the vehicle registration number.
            if (ITR3.Schedule80EEB is object)
            {
                if (ITR3.Schedule80EEB.Schedule80EEBDtls is object)
                {
                    foreach (Schedule80EEBDtlsJson Sch80EEBDtls in ITR3.Schedule80EEB.Schedule80EEBDtls)
                    {
                        if (currentRow >= sprInt80EEB_Sheet1.RowCount - 1)
                        {
                            sprInt80EEB_Sheet1.RowCount += 1;
                        }
                        sprInt80EEB_Sheet1.Cells[currentRow, 0].Value = Sch80EEBDtls.LoanTknFrom;
                        sprInt80EEB_Sheet1.Cells[currentRow, 1].Text = Sch80EEBDtls.BankOrInstnName;
                        sprInt80EEB_Sheet1.Cells[currentRow, 2].Text = Sch80EEBDtls.LoanAccNoOfBankOrInstnRefNo;
                        if (Information.IsDate(Sch80EEBDtls.DateofLoan)) sprInt80EEB_Sheet1.Cells[currentRow, 3].Text = Strings.Format(Conversions.ToDate(Sch80EEBDtls.DateofLoan), "dd/MM/yyyy");
                        sprInt80EEB_Sheet1.Cells[currentRow, 4].Text = Conversions.ToString(Sch80EEBDtls.TotalLoanAmt);
                        sprInt80EEB_Sheet1.Cells[currentRow, 5].Text = Conversions.ToString(Sch80EEBDtls.LoanOutstndngAmt);
                        sprInt80EEB_Sheet1.Cells[currentRow, 6].Text = Conversions.ToString(Sch80EEBDtls.Interest80EEB);
                        sprInt80EEB_Sheet1.Cells[currentRow, 7].Text = Sch80EEBDtls.VehicleRegNo;
                        currentRow++;
                    }
                    // The 80EEB change handler is called with nulls after all rows are in place.
                    sprInt80EEB_Change(null, null);
                }
            }


            currentRow = 0;
            // The 80C grid uses two columns in a different order from the loan grids: the amount
            // goes in column 0 and the identification number in column 1.
            if (ITR3.Schedule80C is object)
            {
                if (ITR3.Schedule80C.Schedule80CDtls is object)
                {
                    foreach (Schedule80CDtlsJson Sch80CDtls in ITR3.Schedule80C.Schedule80CDtls)
                    {
                        if (currentRow >= spr80CDetails_Sheet1.RowCount - 1)
                        {
                            spr80CDetails_Sheet1.RowCount += 1;
                        }
                        spr80CDetails_Sheet1.Cells[currentRow, 0].Text = Conversions.ToString(Sch80CDtls.Amount);
                        spr80CDetails_Sheet1.Cells[currentRow, 1].Text = Sch80CDtls.IdentificationNo;
                        currentRow++;
                    }
                    // The 80C change handler runs after the loop with null arguments, and only
                    // when the detail list existed.
                    spr80CDetails_Change(null, null);
                }
            }
            // Import the HRA sheet data from the json data
            if (!(ITR3.ScheduleS == null))
            {
                // The HRA values go to fixed cells in column 1 of rows 0 to 3 and 6 to 8. Rows 4
                // and 5 are not written here and keep whatever the sheet holds.
                if (!(ITR3.ScheduleS.Section10_13A == null))
                {
                    // Place of work is set through Value, so the cell type of this cell controls
                    // how it is shown.
                    sprHRACalculation_Sheet1.Cells[0, 1].Value = ITR3.ScheduleS.Section10_13A.Placeofwork;
                    sprHRACalculation_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.ActlHRARecv);
                    sprHRACalculation_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.ActlRentPaid);
                    sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.DtlsSalUsSec171);
                    sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.ActlRentPaid10Per);
                    sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.Sal40Or50Per);
                    sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A);
                }
            }
        }
        #endregion


        #region "Dividend Income"
        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            // The total is rebuilt from all three boxes on every change, so it stays a full sum
            // whichever value changed. Empty boxes count as 0 under Val. For example, "1000", ""
            // and "250.5" give 1250.5.
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text) + Conversion.Val(txtDividend22f.Text));
        }
        #endregion

        #region "Dividend Income (From accounts located outside India) which is Exempted"
        private void sprBankForeign_Advance(object sender,AdvanceEventArgs e)
        {
            // Only forward movement adds a row. With 3 rows, advancing from the last cell gives 4
            // rows and lets entry continue on the new row. Moving backward leaves the count
            // unchanged.
            if (e.AdvanceNext)
            {
                sprBankForeign_Sheet1.RowCount += 1;
            }
        }

        #endregion

        #region "Interest to be paid in respect of deposits or savings certificate"
        /// <summary>
        /// The same forward-only rule adds one row per forward advance, so the user can keep
        /// entering rows in this grid.
        /// </summary>
        private void sprclauseiv7provisio139iType_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprclauseiv7provisio139iType_Sheet1.RowCount += 1;
            }
        }
        #endregion

        private void Label384_Click(object sender, EventArgs e)
        {
        }
    }
}
