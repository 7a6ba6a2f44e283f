/*
 * Copies deduction, loan-interest and house-rent-allowance entries from the form's grids and total
 * text boxes into the ITR2 object passed by reference. The 80C, 80E, 80EE, 80EEA and 80EEB
 * schedules are each built only when their total box reads above zero. Each then gets one detail
 * record per grid row, and its total is copied from the box rather than summed from the rows. The
 * HRA block depends on the old-regime flag and a non-empty first grid cell. Every amount goes
 * through Conversion.Val, Math.Round and a checked cast to long, so a value beyond the long range
 * throws OverflowException.
 */
namespace ElveTra
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using FarPoint.Win.Spread;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;

    public partial class frmITR2_26 : Form
    {
        /// <summary>
        /// Fills the deduction schedules and the HRA part of ScheduleS on the caller's ITR2 object,
        /// reading only form controls and blnNewTaxRegime. A schedule whose condition fails is not
        /// assigned here and keeps whatever value ITR2 already held.
        /// </summary>
        private void GenerateHRA_80C_80DIns_80E(ref BriteRex.API21.ITR2_26MainJson.ITRJson.ITR2Json ITR2)
        {
            // Conversion.Val reads only the leading numeric part of the text, so a blank or
            // non-numeric box gives 0 and skips the whole 80C schedule.
            if (Conversion.Val(this.txtTot80C.Text) > 0.0)
            {
                ITR2.Schedule80C = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80CJSon();
                ITR2.Schedule80C.Schedule80CDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
                // The loop covers rows 0 to NonEmptyRowCount - 1; when that count is 0 the loop
                // does not run and Schedule80CDtls stays an empty list.
                for (int i = 0; i <= checked(spr80CDetails_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
                {
                    BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson schdul80CDtls = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
                    // Math.Round uses banker's rounding by default, so 1500.5 becomes 1500 and
                    // 1501.5 becomes 1502 before the checked cast to long.
                    schdul80CDtls.Amount = checked((long)Math.Round(Conversion.Val(spr80CDetails_Sheet1.Cells[i, 0].Value)));
                    schdul80CDtls.IdentificationNo = Strings.Trim(spr80CDetails_Sheet1.Cells[i, 1].Text);
                    ITR2.Schedule80C.Schedule80CDtls.Add(schdul80CDtls);
                }
                // The total comes from the text box, not from the rows, so rows of 100000 and
                // 50000 with 120000 in the box still write 120000.
                ITR2.Schedule80C.TotalAmt = checked((long)Math.Round(Conversion.Val(txtTot80C.Text)));
            }

            // Skipped under the new regime or when cell (0,1) is empty. This block dereferences
            // ITR2.ScheduleS without creating it, so ScheduleS must already be non-null on entry
            // or a NullReferenceException follows.
            if (blnNewTaxRegime == false && Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "", false) != 0)
            {
                ITR2.ScheduleS.Section10_13A = new BriteRex.API21.ITR2_26MainJson.ITRJson.ScheduleSJson.Section10_13AJSon();
                // Place of work is taken from the cell's Value, while the emptiness test above
                // looks at the cell's Text.
                ITR2.ScheduleS.Section10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
                ITR2.ScheduleS.Section10_13A.ActlHRARecv = checked((long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Value)));
                ITR2.ScheduleS.Section10_13A.ActlRentPaid = checked((long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[2, 1].Value)));
                ITR2.ScheduleS.Section10_13A.DtlsSalUsSec171 = checked((long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Value)));
                // The HRA grid is read by fixed position in column 1, using rows 0 to 3 and 6 to
                // 8; rows 4 and 5 are not read, so reordering the grid rows changes which field
                // each value lands in.
                ITR2.ScheduleS.Section10_13A.ActlRentPaid10Per = checked((long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Value)));
                ITR2.ScheduleS.Section10_13A.Sal40Or50Per = checked((long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Value)));
                ITR2.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A = checked((long)Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[8, 1].Value)));
            }

            if (Conversion.Val(txtTot80E.Text) > 0.0)
            {
                ITR2.Schedule80E = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EJSon();
                ITR2.Schedule80E.Schedule80EDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                // The 80E grid has a fixed column layout: 0 lender type, 1 name, 2 account or
                // reference number, 3 loan date, 4 total loan, 5 outstanding amount, 6 interest.
                for (int i = 0; i <= checked(sprInt80E_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
                {
                    BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson schdul80EDtls = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                    schdul80EDtls.LoanTknFrom = Conversions.ToString(sprInt80E_Sheet1.Cells[i, 0].Value);
                    schdul80EDtls.BankOrInstnName = Strings.Trim(sprInt80E_Sheet1.Cells[i, 1].Text);

                    schdul80EDtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80E_Sheet1.Cells[i, 2].Text);
                    // A cell that IsDate rejects leaves DateofLoan unset instead of throwing. An
                    // accepted date is parsed under the current culture and written as yyyy-MM-dd,
                    // so a 5 March 2020 entry becomes 2020-03-05.
                    if (Information.IsDate(sprInt80E_Sheet1.Cells[i, 3].Text))
                    {
                        schdul80EDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }

                    schdul80EDtls.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 4].Value)));
                    schdul80EDtls.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 5].Value)));
                    schdul80EDtls.Interest80E = checked((long)Math.Round(Conversion.Val(sprInt80E_Sheet1.Cells[i, 6].Value)));
                    ITR2.Schedule80E.Schedule80EDtls.Add(schdul80EDtls);
                }
                // As with 80C, the schedule total is the text box value and is not checked against
                // the row interest amounts.
                ITR2.Schedule80E.TotalInterest80E = checked((long)Math.Round(Conversion.Val(txtTot80E.Text)));
            }

            // The 80EE schedule repeats the 80E logic against its own grid and total box, with the
            // same column layout, the same date handling and the same skip when its total is not
            // above zero.
            if (Conversion.Val(txtTot80EE.Text) > 0.0)
            {
                ITR2.Schedule80EE = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEJson();
                ITR2.Schedule80EE.Schedule80EEDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
                for (int i = 0; i <= checked(sprInt80EE_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
                {
                    BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson schdul80EEDtls = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
                    schdul80EEDtls.LoanTknFrom = Conversions.ToString(sprInt80EE_Sheet1.Cells[i, 0].Value);
                    schdul80EEDtls.BankOrInstnName = Strings.Trim(sprInt80EE_Sheet1.Cells[i, 1].Text);

                    schdul80EEDtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EE_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80EE_Sheet1.Cells[i, 3].Text))
                    {
                        schdul80EEDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }

                    schdul80EEDtls.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 4].Value)));
                    schdul80EEDtls.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 5].Value)));
                    schdul80EEDtls.Interest80EE = checked((long)Math.Round(Conversion.Val(sprInt80EE_Sheet1.Cells[i, 6].Value)));
                    ITR2.Schedule80EE.Schedule80EEDtls.Add(schdul80EEDtls);
                }
                ITR2.Schedule80EE.TotalInterest80EE = checked((long)Math.Round(Conversion.Val(txtTot80EE.Text)));
            }

            if (Conversion.Val(txtTot80EEA.Text) > 0.0)
            {
                ITR2.Schedule80EEA = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEAJSon();
                // The property stamp duty value is read once from its own text box, outside the
                // row loop, and is set only when the 80EEA interest total is above zero.
                ITR2.Schedule80EEA.PropStmpDtyVal = checked((long)Math.Round(Conversion.Val(txt80EEAStampValue.Text)));
                ITR2.Schedule80EEA.Schedule80EEADtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
                // Rows of the 80EEA grid use the same seven-column layout as the 80E and 80EE
                // grids.
                for (int i = 0; i <= checked(sprInt80EEA_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
                {
                    BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson schdul80EEADtls = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
                    schdul80EEADtls.LoanTknFrom = Conversions.ToString(sprInt80EEA_Sheet1.Cells[i, 0].Value);
                    schdul80EEADtls.BankOrInstnName = Strings.Trim(sprInt80EEA_Sheet1.Cells[i, 1].Text);

                    schdul80EEADtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEA_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80EEA_Sheet1.Cells[i, 3].Text))
                    {
                        schdul80EEADtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }

                    schdul80EEADtls.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 4].Value)));
                    schdul80EEADtls.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 5].Value)));
                    schdul80EEADtls.Interest80EEA = checked((long)Math.Round(Conversion.Val(sprInt80EEA_Sheet1.Cells[i, 6].Value)));
                    ITR2.Schedule80EEA.Schedule80EEADtls.Add(schdul80EEADtls);
                }
                ITR2.Schedule80EEA.TotalInterest80EEA = checked((long)Math.Round(Conversion.Val(txtTot80EEA.Text)));
            }

            // The 80EEB grid has one more column than the other loan grids; column 7 holds the
            // vehicle registration number.
            if (Conversion.Val(txtTot80EEB.Text) > 0.0)
            {
                ITR2.Schedule80EEB = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEBJSon();
                ITR2.Schedule80EEB.Schedule80EEBDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
                for (int i = 0; i <= checked(sprInt80EEB_Sheet1.NonEmptyRowCount - 1); i = checked(i + 1))
                {
                    BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson schdul80EEBDtls = new BriteRex.API21.ITR2_26MainJson.ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
                    schdul80EEBDtls.LoanTknFrom = Conversions.ToString(sprInt80EEB_Sheet1.Cells[i, 0].Value);
                    schdul80EEBDtls.BankOrInstnName = Strings.Trim(sprInt80EEB_Sheet1.Cells[i, 1].Text);

                    schdul80EEBDtls.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEB_Sheet1.Cells[i, 2].Text);
                    if (Information.IsDate(sprInt80EEB_Sheet1.Cells[i, 3].Text))
                    {
                        schdul80EEBDtls.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[i, 3].Text), "yyyy-MM-dd");
                    }

                    schdul80EEBDtls.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 4].Value)));
                    schdul80EEBDtls.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 5].Value)));
                    schdul80EEBDtls.Interest80EEB = checked((long)Math.Round(Conversion.Val(sprInt80EEB_Sheet1.Cells[i, 6].Value)));
                    // Unlike the other text columns, the registration number is copied from Text
                    // without Strings.Trim, so any leading or trailing spaces in the cell are
                    // kept.
                    schdul80EEBDtls.VehicleRegNo = sprInt80EEB_Sheet1.Cells[i, 7].Text;
                    ITR2.Schedule80EEB.Schedule80EEBDtls.Add(schdul80EEBDtls);
                }
                // The 80EEB total also comes from its text box, which is the same box that decided
                // above whether this schedule is built at all.
                ITR2.Schedule80EEB.TotalInterest80EEB = checked((long)Math.Round(Conversion.Val(txtTot80EEB.Text)));
            }
        }
    }
}
