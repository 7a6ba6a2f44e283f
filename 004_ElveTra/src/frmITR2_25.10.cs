/*
 * Copies deduction and exemption entries from the form's spreadsheets and text boxes into the
 * nested schedule objects of the ITR2 return passed in by reference. The 80C, 80E, 80EE, 80EEA and
 * 80EEB schedules are each built only when their total text box parses above zero; the HRA block
 * is built only when the old regime is in use and a place of work is given. When a schedule's
 * condition fails, whatever that schedule already held is left untouched. Each amount goes through
 * Conversion.Val, Math.Round and a checked cast to long.
 */
#define TRACE
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using ITRJson = BriteRex.API21.ITR2_25MainJson.ITRJson;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocIO.ReaderWriter;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;


namespace ElveTra
{
	public partial class frmITR2_25 : Form
	{
        #region

        /// <summary>
        /// Fills ITR2's schedules in place. ITR2.ScheduleS must already exist before the HRA block
        /// runs, because that block only assigns Section10_13A onto it.
        /// </summary>
        private void GenerateHRA_80C_80DIns_80E(ref ITRJson.ITR2Json ITR2)
        {
            #region "80C"

            // Val reads the leading numeric part of the text, so an empty or non-numeric box gives
            // 0 and the whole 80C schedule is skipped.
            if (Conversion.Val(txtTot80C.Text) > 0.0)
            {
                // A fresh schedule and list replace any earlier ones, so repeated calls do not
                // pile up duplicate rows.
                ITR2.Schedule80C = new ITRJson.Schedule80CJSon();
                ITR2.Schedule80C.Schedule80CDtls = new List<ITRJson.Schedule80CJSon.Schedule80CDtlsJson>();
                // Rows 0 to NonEmptyRowCount-1 are read. If the count is 0, the schedule still
                // gets created with an empty list and a total.
                for (var N = 0; N <= spr80CDetails_Sheet1.NonEmptyRowCount - 1; N++)
                {
                    ITRJson.Schedule80CJSon.Schedule80CDtlsJson Dr = new ITRJson.Schedule80CJSon.Schedule80CDtlsJson();
                    // Math.Round defaults to banker's rounding, so 2.5 becomes 2 and 3.5 becomes
                    // 4. The checked cast throws OverflowException if the value is beyond the
                    // range of long.
                    Dr.Amount =checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr80CDetails_Sheet1.Cells[N, 0].Value))));
                    Dr.IdentificationNo = Strings.Trim(spr80CDetails_Sheet1.Cells[N, 1].Text);
                    ITR2.Schedule80C.Schedule80CDtls.Add(Dr);

                }
                // The total comes from the text box and is not summed from the rows, so nothing
                // here makes the two agree.
                ITR2.Schedule80C.TotalAmt = checked((long)Math.Round(Conversion.Val(txtTot80C.Text)));
            }

            #endregion

            #region "HRA - 10(13A)"
            // HRA exemption details are exported only when blnNewTaxRegime is false.
            if (!blnNewTaxRegime)
            {
                // An empty place-of-work cell (column 1, row 0) means no HRA details, so
                // Section10_13A is not replaced.
                if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "", false) != 0)
                {
                    ITR2.ScheduleS.Section10_13A = new ITRJson.ScheduleSJson.Section10_13AJSon();
                    // The HRA sheet is a fixed layout of values in column 1. Rows 0–3 and 6–8 are
                    // mapped here; rows 4 and 5 are not read by this method.
                    ITR2.ScheduleS.Section10_13A.Placeofwork = Conversions.ToString(sprHRACalculation_Sheet1.Cells[0, 1].Value);
                    ITR2.ScheduleS.Section10_13A.ActlHRARecv = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[1, 1].Value))));
                    ITR2.ScheduleS.Section10_13A.ActlRentPaid = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value))));
                    ITR2.ScheduleS.Section10_13A.DtlsSalUsSec171 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[3, 1].Value))));
                    // Rows 6 to 8 hold the amounts that the sheet itself derives, for example 10%
                    // of salary taken from rent paid. They are copied as displayed and not
                    // recomputed here.
                    ITR2.ScheduleS.Section10_13A.ActlRentPaid10Per = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[6, 1].Value))));
                    ITR2.ScheduleS.Section10_13A.Sal40Or50Per = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[7, 1].Value))));
                    ITR2.ScheduleS.Section10_13A.EligbleExmpAllwncUs13A = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[8, 1].Value))));
                }
            }
            #endregion

            #region "80E"

            // The 80E block follows the same pattern as 80C: build only when the total is
            // positive, then copy one detail object per spreadsheet row.
            if (Conversion.Val(txtTot80E.Text) > 0.0)
            {
                ITR2.Schedule80E = new ITRJson.Schedule80EJSon();
                ITR2.Schedule80E.Schedule80EDtls = new List<ITRJson.Schedule80EJSon.Schedule80EDtlsJson>();
                for (var N = 0; N <= sprInt80E_Sheet1.NonEmptyRowCount - 1; N++)
                {
                    ITRJson.Schedule80EJSon.Schedule80EDtlsJson Dr = new ITRJson.Schedule80EJSon.Schedule80EDtlsJson();
                    // Column 0 holds the lender type as the cell's raw value converted to a
                    // string. Columns 1 and 2 are trimmed text.
                    Dr.LoanTknFrom = Conversions.ToString(sprInt80E_Sheet1.Cells[N, 0].Value);
                    Dr.BankOrInstnName = Strings.Trim(sprInt80E_Sheet1.Cells[N, 1].Text);
                    Dr.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80E_Sheet1.Cells[N, 2].Text);
                    // If the date cell is not a recognisable date, DateofLoan is left at its
                    // default instead of throwing.
                    if (Information.IsDate(sprInt80E_Sheet1.Cells[N, 3].Text))
                    {
                        // The date is parsed under the current culture and written as ISO text;
                        // for example, a parsed 15 April 2021 becomes "2021-04-15".
                        Dr.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80E_Sheet1.Cells[N, 3].Text), "yyyy-MM-dd");
                    }
                    // Columns 4, 5 and 6 are the total loan, the outstanding amount and the
                    // interest, each rounded to a whole number.
                    Dr.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[N, 4].Value))));
                    Dr.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[N, 5].Value))));
                    Dr.Interest80E = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80E_Sheet1.Cells[N, 6].Value))));

                    ITR2.Schedule80E.Schedule80EDtls.Add(Dr);

                }
                ITR2.Schedule80E.TotalInterest80E = checked((long)Math.Round(Conversion.Val(txtTot80E.Text)));
            }
            #endregion

            #region "80EE"

            // The 80EE sheet has the same seven-column layout as 80E, with interest in column 6.
            if (Conversion.Val(txtTot80EE.Text) > 0.0)
            {
                ITR2.Schedule80EE = new ITRJson.Schedule80EEJson();
                ITR2.Schedule80EE.Schedule80EEDtls = new List<ITRJson.Schedule80EEJson.Schedule80EEDtlsJson>();
                for (var N = 0; N <= sprInt80EE_Sheet1.NonEmptyRowCount - 1; N++)
                {
                    ITRJson.Schedule80EEJson.Schedule80EEDtlsJson Dr = new ITRJson.Schedule80EEJson.Schedule80EEDtlsJson();
                    Dr.LoanTknFrom = Conversions.ToString(sprInt80EE_Sheet1.Cells[N, 0].Value);
                    Dr.BankOrInstnName = Strings.Trim(sprInt80EE_Sheet1.Cells[N, 1].Text);
                    Dr.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EE_Sheet1.Cells[N, 2].Text);
                    if (Information.IsDate(sprInt80EE_Sheet1.Cells[N, 3].Text))
                    {
                        Dr.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EE_Sheet1.Cells[N, 3].Text), "yyyy-MM-dd");
                    }
                    Dr.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[N, 4].Value))));
                    Dr.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[N, 5].Value))));
                    Dr.Interest80EE = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EE_Sheet1.Cells[N, 6].Value))));

                    ITR2.Schedule80EE.Schedule80EEDtls.Add(Dr);

                }
                ITR2.Schedule80EE.TotalInterest80EE = checked((long)Math.Round(Conversion.Val(txtTot80EE.Text)));
            }

            #endregion

            #region "80EEA"

            // The 80EEA schedule carries one extra header value, the property's stamp duty value,
            // taken from its own text box.
            if (Conversion.Val(txtTot80EEA.Text) > 0.0)
            {

                ITR2.Schedule80EEA = new ITRJson.Schedule80EEAJSon();
                // The stamp duty value is stored even if that text box is empty, in which case it
                // becomes 0, as long as the 80EEA total is positive.
                ITR2.Schedule80EEA.PropStmpDtyVal= checked((long)Math.Round(Conversion.Val(txt80EEAStampValue.Text)));
                ITR2.Schedule80EEA.Schedule80EEADtls = new List<ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson>();
                // Detail rows use the same column order as 80E and 80EE.
                for (var N = 0; N <= sprInt80EEA_Sheet1.NonEmptyRowCount - 1; N++)
                {
                    ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson Dr = new ITRJson.Schedule80EEAJSon.Schedule80EEADtlsJson();
                    Dr.LoanTknFrom = Conversions.ToString(sprInt80EEA_Sheet1.Cells[N, 0].Value);
                    Dr.BankOrInstnName = Strings.Trim(sprInt80EEA_Sheet1.Cells[N, 1].Text);
                    Dr.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEA_Sheet1.Cells[N, 2].Text);
                    if (Information.IsDate(sprInt80EEA_Sheet1.Cells[N, 3].Text))
                    {
                        Dr.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEA_Sheet1.Cells[N, 3].Text), "yyyy-MM-dd");
                    }
                    Dr.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[N, 4].Value))));
                    Dr.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[N, 5].Value))));
                    Dr.Interest80EEA = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEA_Sheet1.Cells[N, 6].Value))));

                    ITR2.Schedule80EEA.Schedule80EEADtls.Add(Dr);

                }
                // As with the other schedules, the 80EEA total is the text box figure, not a sum
                // of the rows.
                ITR2.Schedule80EEA.TotalInterest80EEA = checked((long)Math.Round(Conversion.Val(txtTot80EEA.Text)));
            }

            #endregion

            #region "80EEB"

            // The 80EEB sheet extends the shared loan layout with an eighth column.
            if (Conversion.Val(txtTot80EEB.Text) > 0.0)
            {
                ITR2.Schedule80EEB = new ITRJson.Schedule80EEBJSon();
                ITR2.Schedule80EEB.Schedule80EEBDtls = new List<ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson>();
                for (var N = 0; N <= sprInt80EEB_Sheet1.NonEmptyRowCount - 1; N++)
                {
                    ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson Dr = new ITRJson.Schedule80EEBJSon.Schedule80EEBDtlsJson();
                    Dr.LoanTknFrom = Conversions.ToString(sprInt80EEB_Sheet1.Cells[N, 0].Value);
                    Dr.BankOrInstnName = Strings.Trim(sprInt80EEB_Sheet1.Cells[N, 1].Text);
                    Dr.LoanAccNoOfBankOrInstnRefNo = Strings.Trim(sprInt80EEB_Sheet1.Cells[N, 2].Text);
                    if (Information.IsDate(sprInt80EEB_Sheet1.Cells[N, 3].Text))
                    {
                        Dr.DateofLoan = Strings.Format(Conversions.ToDate(sprInt80EEB_Sheet1.Cells[N, 3].Text), "yyyy-MM-dd");
                    }
                    Dr.TotalLoanAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[N, 4].Value))));
                    Dr.LoanOutstndngAmt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[N, 5].Value))));
                    Dr.Interest80EEB = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprInt80EEB_Sheet1.Cells[N, 6].Value))));
                    // The vehicle registration number is copied as the cell's text without
                    // trimming, unlike the bank name and account columns.
                    Dr.VehicleRegNo = sprInt80EEB_Sheet1.Cells[N, 7].Text;

                    ITR2.Schedule80EEB.Schedule80EEBDtls.Add(Dr);

                }
                // The 80EEB total comes from txtTot80EEB and goes through the same rounding and
                // checked long conversion as every other amount.
                ITR2.Schedule80EEB.TotalInterest80EEB = checked((long)Math.Round(Conversion.Val(txtTot80EEB.Text)));
            }

            #endregion
        }

        #endregion
    }
}
