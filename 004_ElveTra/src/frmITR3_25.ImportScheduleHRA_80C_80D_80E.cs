/*
 * Copies deduction details from a parsed ITR-3 return object into this form's spreadsheets and
 * text boxes. It covers four 80D health-insurance lists, the 80E, 80EE, 80EEA and 80EEB
 * loan-interest lists, 80C entries and the HRA calculation grid. Each list goes into its own sheet
 * row by row from row 0, and the sheet gains a row whenever the write index reaches its last row.
 * After most lists are written, that sheet's _Change handler is called with null arguments. Small
 * event handlers then keep the dividend total in step and append sheet rows on forward navigation.
 */
namespace ElveTra
{
    using System;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using BriteRex.API21;

    partial class frmITR3_25
    {
        // Displays HRA, 80C, 80D, 80E and 80EE data in the spreadsheets.
        private void ImportScheduleHRA_80C_80D_80E(ref ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // 80D
            int i = 0;
            // Each 80D list is read only when its text box already holds a positive number, so
            // that box must be filled before this method runs. Conversion.Val returns 0 for empty
            // or non-numeric text such as "abc", which skips the list.
            if (Conversion.Val(txtHealthInsPremSlfFam.Text) > 0d)
            {
                foreach (var sch80DInsDtls in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.Sch80DInsDtls)
                {
                    // The sheet grows once the index reaches RowCount - 1, which keeps a spare row
                    // after the last one written. With RowCount 3, rows 0 and 1 are written as
                    // they are; at i = 2 the test 2 >= 2 raises RowCount to 4, row 2 is written
                    // and row 3 stays empty. Rows past the end of the list keep whatever they held
                    // before.
                    if (i >= spr80DHealthIns1a_Sheet1.RowCount - 1)
                    {
                        // sheetView and withBlock both refer to the same sheet, so the net effect
                        // of this block is RowCount + 1.
                        FarPoint.Win.Spread.SheetView sheetView = default;
                        {
                            var withBlock = spr80DHealthIns1a_Sheet1;
                            sheetView = withBlock;
                            withBlock.RowCount = sheetView.RowCount + 1;
                        }
                    }

                    spr80DHealthIns1a_Sheet1.Cells[i, 0].Text = sch80DInsDtls.InsurerName;
                    spr80DHealthIns1a_Sheet1.Cells[i, 1].Text = sch80DInsDtls.PolicyNo;
                    // The amount is stored as text through Conversions.ToString, like the other
                    // numeric cells filled by this method.
                    spr80DHealthIns1a_Sheet1.Cells[i, 2].Text = Conversions.ToString(sch80DInsDtls.HealthInsAmt);
                    i++;
                }

                // The box is overwritten with the return's TotalPayments, not with a sum of the
                // rows just written. A mismatch between the two is shown as it is.
                txtHealthInsPremSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamHIDtls.TotalPayments);
            }

            // The index goes back to 0 because each sheet is written from its first row.
            i = 0;
            // The same gate as above, based on the self, family and senior-citizen premium box.
            if (Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) > 0d)
            {
                foreach (var sch80DInsDtls in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.Sch80DInsDtls)
                {
                    if (i >= spr80DHealthIns1b_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView sheetView = default;
                        {
                            var withBlock = spr80DHealthIns1b_Sheet1;
                            sheetView = withBlock;
                            withBlock.RowCount = sheetView.RowCount + 1;
                        }
                    }

                    spr80DHealthIns1b_Sheet1.Cells[i, 0].Text = sch80DInsDtls.InsurerName;
                    spr80DHealthIns1b_Sheet1.Cells[i, 1].Text = sch80DInsDtls.PolicyNo;
                    spr80DHealthIns1b_Sheet1.Cells[i, 2].Text = Conversions.ToString(sch80DInsDtls.HealthInsAmt);
                    i++;
                }

                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DSelfFamSrCtznHIDtls.TotalPayments);
            }

            i = 0;
            // The same gate, based on the parents' premium box.
            if (Conversion.Val(txtHlthInsPremParents.Text) > 0d)
            {
                foreach (var sch80DInsDtls in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.Sch80DInsDtls)
                {
                    if (i >= spr80DHealthIns2a_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView sheetView = default;
                        {
                            var withBlock = spr80DHealthIns2a_Sheet1;
                            sheetView = withBlock;
                            withBlock.RowCount = sheetView.RowCount + 1;
                        }
                    }

                    spr80DHealthIns2a_Sheet1.Cells[i, 0].Text = sch80DInsDtls.InsurerName;
                    spr80DHealthIns2a_Sheet1.Cells[i, 1].Text = sch80DInsDtls.PolicyNo;
                    spr80DHealthIns2a_Sheet1.Cells[i, 2].Text = Conversions.ToString(sch80DInsDtls.HealthInsAmt);
                    i++;
                }

                txtHlthInsPremParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsHIDtls.TotalPayments);
            }

            i = 0;
            // The same gate, based on the senior-citizen parents' premium box.
            if (Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) > 0d)
            {
                foreach (var sch80DInsDtls in ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.Sch80DInsDtls)
                {
                    if (i >= spr80DHealthIns2b_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView sheetView = default;
                        {
                            var withBlock = spr80DHealthIns2b_Sheet1;
                            sheetView = withBlock;
                            withBlock.RowCount = sheetView.RowCount + 1;
                        }
                    }

                    spr80DHealthIns2b_Sheet1.Cells[i, 0].Text = sch80DInsDtls.InsurerName;
                    spr80DHealthIns2b_Sheet1.Cells[i, 1].Text = sch80DInsDtls.PolicyNo;
                    spr80DHealthIns2b_Sheet1.Cells[i, 2].Text = Conversions.ToString(sch80DInsDtls.HealthInsAmt);
                    i++;
                }

                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Sec80DParentsSrCtznHIDtls.TotalPayments);
            }
            // The index is reset before the 80E list.
            i = 0;


            // 80E
            if (ITR3.Schedule80E is not null && ITR3.Schedule80E.Schedule80EDtls is not null)
            {
                // Unlike the 80D lists, the loan schedules are gated by null checks on the
                // schedule and its detail list, not by any text box value.
                foreach (var sch80EDtls in ITR3.Schedule80E.Schedule80EDtls)
                {
                    if (i >= sprInt80E_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView sheetView = default;
                        {
                            var withBlock = sprInt80E_Sheet1;
                            sheetView = withBlock;
                            withBlock.RowCount = sheetView.RowCount + 1;
                        }
                    }

                    // The lender type goes in through Value rather than Text, so the cell receives
                    // the object itself instead of its string form.
                    sprInt80E_Sheet1.Cells[i, 0].Value = sch80EDtls.LoanTknFrom;
                    sprInt80E_Sheet1.Cells[i, 1].Text = sch80EDtls.BankOrInstnName;
                    sprInt80E_Sheet1.Cells[i, 2].Text = sch80EDtls.LoanAccNoOfBankOrInstnRefNo;
                    // Information.IsDate decides whether the loan date is written at all. An
                    // unparsable date leaves column 3 of that row unchanged, so an earlier value
                    // there remains.
                    if (Information.IsDate(sch80EDtls.DateofLoan))
                    {
                        // The date is shown as a two-digit day, two-digit month and four-digit
                        // year, separated by slashes.
                        sprInt80E_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(sch80EDtls.DateofLoan), "dd/MM/yyyy");
                    }

                    sprInt80E_Sheet1.Cells[i, 4].Text = Conversions.ToString(sch80EDtls.TotalLoanAmt);
                    sprInt80E_Sheet1.Cells[i, 5].Text = Conversions.ToString(sch80EDtls.LoanOutstndngAmt);
                    sprInt80E_Sheet1.Cells[i, 6].Text = Conversions.ToString(sch80EDtls.Interest80E);
                    i++;
                }

                // The handler runs only after every row is in place, so it sees the complete list.
                // It receives null sender and arguments, so it must not rely on them.
                sprInt80E_Change(null, null);
            }

            i = 0;
            // The 80EE list uses the same seven-column layout and the same row growth as 80E.
            if (ITR3.Schedule80EE is not null && ITR3.Schedule80EE.Schedule80EEDtls is not null)
            {
                foreach (var sch80EEDtls in ITR3.Schedule80EE.Schedule80EEDtls)
                {
                    if (i >= sprInt80EE_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView sheetView = default;
                        {
                            var withBlock = sprInt80EE_Sheet1;
                            sheetView = withBlock;
                            withBlock.RowCount = sheetView.RowCount + 1;
                        }
                    }

                    sprInt80EE_Sheet1.Cells[i, 0].Value = sch80EEDtls.LoanTknFrom;
                    sprInt80EE_Sheet1.Cells[i, 1].Text = sch80EEDtls.BankOrInstnName;
                    sprInt80EE_Sheet1.Cells[i, 2].Text = sch80EEDtls.LoanAccNoOfBankOrInstnRefNo;
                    if (Information.IsDate(sch80EEDtls.DateofLoan))
                    {
                        sprInt80EE_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(sch80EEDtls.DateofLoan), "dd/MM/yyyy");
                    }

                    sprInt80EE_Sheet1.Cells[i, 4].Text = Conversions.ToString(sch80EEDtls.TotalLoanAmt);
                    sprInt80EE_Sheet1.Cells[i, 5].Text = Conversions.ToString(sch80EEDtls.LoanOutstndngAmt);
                    sprInt80EE_Sheet1.Cells[i, 6].Text = Conversions.ToString(sch80EEDtls.Interest80EE);
                    i++;
                }

                // The handler runs once after the 80EE rows are written and, as above, gets nulls.
                sprInt80EE_Change(null, null);
            }

            i = 0;
            // The stamp-duty value is set whenever Schedule80EEA exists, even if its detail list
            // is null. Conversion.Val turns a non-numeric value into 0, which shows as "0".
            if (ITR3.Schedule80EEA is not null)
            {
                txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(ITR3.Schedule80EEA.PropStmpDtyVal));
                if (ITR3.Schedule80EEA.Schedule80EEADtls is not null)
                {
                    foreach (var sch80EEADtls in ITR3.Schedule80EEA.Schedule80EEADtls)
                    {
                        if (i >= sprInt80EEA_Sheet1.RowCount - 1)
                        {
                            FarPoint.Win.Spread.SheetView sheetView = default;
                            {
                                var withBlock = sprInt80EEA_Sheet1;
                                sheetView = withBlock;
                                withBlock.RowCount = sheetView.RowCount + 1;
                            }
                        }

                        sprInt80EEA_Sheet1.Cells[i, 0].Value = sch80EEADtls.LoanTknFrom;
                        sprInt80EEA_Sheet1.Cells[i, 1].Text = sch80EEADtls.BankOrInstnName;
                        sprInt80EEA_Sheet1.Cells[i, 2].Text = sch80EEADtls.LoanAccNoOfBankOrInstnRefNo;
                        if (Information.IsDate(sch80EEADtls.DateofLoan))
                        {
                            sprInt80EEA_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(sch80EEADtls.DateofLoan), "dd/MM/yyyy");
                        }

                        sprInt80EEA_Sheet1.Cells[i, 4].Text = Conversions.ToString(sch80EEADtls.TotalLoanAmt);
                        sprInt80EEA_Sheet1.Cells[i, 5].Text = Conversions.ToString(sch80EEADtls.LoanOutstndngAmt);
                        sprInt80EEA_Sheet1.Cells[i, 6].Text = Conversions.ToString(sch80EEADtls.Interest80EEA);
                        i++;
                    }

                    // This handler is called only when the 80EEA detail list exists, not merely
                    // when the schedule does.
                    sprInt80EEA_Change(null, null);
                }
            }

            i = 0;
            // The 80EEB list follows the 80E pattern but fills one extra column.
            if (ITR3.Schedule80EEB is not null && ITR3.Schedule80EEB.Schedule80EEBDtls is not null)
            {
                foreach (var sch80EEBDtls in ITR3.Schedule80EEB.Schedule80EEBDtls)
                {
                    if (i >= sprInt80EEB_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView sheetView = default;
                        {
                            var withBlock = sprInt80EEB_Sheet1;
                            sheetView = withBlock;
                            withBlock.RowCount = sheetView.RowCount + 1;
                        }
                    }

                    sprInt80EEB_Sheet1.Cells[i, 0].Value = sch80EEBDtls.LoanTknFrom;
                    sprInt80EEB_Sheet1.Cells[i, 1].Text = sch80EEBDtls.BankOrInstnName;
                    sprInt80EEB_Sheet1.Cells[i, 2].Text = sch80EEBDtls.LoanAccNoOfBankOrInstnRefNo;
                    if (Information.IsDate(sch80EEBDtls.DateofLoan))
                    {
                        sprInt80EEB_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(sch80EEBDtls.DateofLoan), "dd/MM/yyyy");
                    }

                    sprInt80EEB_Sheet1.Cells[i, 4].Text = Conversions.ToString(sch80EEBDtls.TotalLoanAmt);
                    sprInt80EEB_Sheet1.Cells[i, 5].Text = Conversions.ToString(sch80EEBDtls.LoanOutstndngAmt);
                    sprInt80EEB_Sheet1.Cells[i, 6].Text = Conversions.ToString(sch80EEBDtls.Interest80EEB);
                    // Column 7, the vehicle registration number, is filled only for 80EEB.
                    sprInt80EEB_Sheet1.Cells[i, 7].Text = sch80EEBDtls.VehicleRegNo;
                    i++;
                }

                sprInt80EEB_Change(null, null);
            }

            // 80C
            i = 0;
            // The 80C list has just two columns, so its rows are filled with the same growth rule
            // but a different layout.
            if (ITR3.Schedule80C is not null && ITR3.Schedule80C.Schedule80CDtls is not null)
            {
                foreach (var sch80CDtls in ITR3.Schedule80C.Schedule80CDtls)
                {
                    if (i >= spr80CDetails_Sheet1.RowCount - 1)
                    {
                        FarPoint.Win.Spread.SheetView sheetView = default;
                        {
                            var withBlock = spr80CDetails_Sheet1;
                            sheetView = withBlock;
                            withBlock.RowCount = sheetView.RowCount + 1;
                        }
                    }

                    // The 80C amount goes in column 0 and the identification number in column 1,
                    // the reverse of the name-first order used for the other sheets.
                    spr80CDetails_Sheet1.Cells[i, 0].Text = Conversions.ToString(sch80CDtls.Amount);
                    spr80CDetails_Sheet1.Cells[i, 1].Text = sch80CDtls.IdentificationNo;
                    i++;
                }

                // The handler runs after all 80C rows are written, with null arguments.
                spr80CDetails_Change(null, null);
            }

            // HRA
            if (ITR3.ScheduleS is not null && ITR3.ScheduleS.Section10_13A is not null)
            {
                // The HRA grid uses fixed cells in column 1. Rows 0 to 3 and 6 to 8 are written
                // here, while rows 4 and 5 are left as they are. The place of work is set through
                // Value, the amounts through Text.
                sprHRACalculation_Sheet1.Cells[0, 1].Value = ITR3.ScheduleS.Section10_13A.Placeofwork;
                sprHRACalculation_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.ActlHRARecv);
                sprHRACalculation_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.ActlRentPaid);
                sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.DtlsSalUsSec171);
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.ActlRentPaid10Per);
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.Sal40Or50Per);
                sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(ITR3.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A);
            }
        }

        /// <summary>
        /// Recomputes the dividend total from all three dividend boxes, not just the one that
        /// changed. Each box goes through Conversion.Val, so an empty box counts as 0: "1000", ""
        /// and "250.5" give 1250.5.
        /// </summary>
        private void txtDividendOthThan22e_TextChanged(object sender, System.EventArgs e)
        {
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text) + Conversion.Val(txtDividend22f.Text));
        }

        /// <summary>
        /// When the event reports forward movement, the foreign bank sheet gains one row. Movement
        /// the other way leaves the row count unchanged.
        /// </summary>
        private void sprBankForeign_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprBankForeign_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        /// <summary>
        /// The same row-append rule as the foreign bank sheet, applied to its own sheet.
        /// </summary>
        private void sprclauseiv7provisio139iType_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                {
                    var withBlock = sprclauseiv7provisio139iType_Sheet1;
                    withBlock.RowCount = withBlock.RowCount + 1;
                }
            }
        }

        private void Label384_Click(object sender, System.EventArgs e)
        {
        }
    }
}
