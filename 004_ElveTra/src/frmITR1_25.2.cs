/*
 * Loads saved records for the current assessee and assessment year from database tables into the
 * form's spreadsheet grids: the 80CCE investments, house-property loan interest, the
 * 80E/80EE/80EEA/80EEB loan-interest deductions, and the TDS/TCS entries. Each method builds its
 * SQL in the shared TPITRMod1.strsql from TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so both
 * must be set before any of them runs. Each then fetches a DataTable through Connect.GetTable and
 * writes it row by row into a sheet, adding rows when the write index reaches the end. Finally it
 * calls that sheet's Change handler so the form's change logic runs on the loaded data.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR1_25
    {
        /// <summary>
        /// Refills the 80CCE grid from Investment80CCE, skipping the 80CCD(1) and 80CCC entries.
        /// Any exception is caught, logged under a fixed label and reported, so a failure leaves
        /// the grid partly filled and does not propagate to the caller.
        /// </summary>
        private void Fill80CCEDetails()
        {
            ProjectData.ClearProjectError();
            try
            {
                DataTable dt8080c = new DataTable();
                string inv8080c = "";
                // Wipes the existing cells across the sheet's full current row and column count
                // first, so records from an earlier load do not linger below the new ones.
                spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.RowCount, spr80CDetails_Sheet1.ColumnCount, true);

                // Single quotes in the year are doubled so the value stays inside its SQL literal;
                // the assessee number is quoted here as a string, unlike the numeric form used by
                // the house-property and TDS queries.
                TPITRMod1.strsql = "select * from Investment80CCE where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString().Replace("'", "''") + "'";
                dt8080c = Connect.GetTable(TPITRMod1.strsql);
                short row80c = 0;

                int loopTo = checked(dt8080c.Rows.Count - 1);
                
                for (int ind = 0;ind <= loopTo;ind++)
                {
                    inv8080c = dt8080c.Rows[ind]["InvestmentDesc"].ToString();
                    // row80c counts only the rows actually written, so grid rows stay contiguous;
                    // for table rows [A, 80CCC item, B], A lands in grid row 0 and B in grid row
                    // 1.
                    if (!(inv8080c.Contains("80CCD(1)") || inv8080c.Contains("80CCC")))
                    {
                        // Grows the sheet when the write index reaches the last row, which keeps
                        // one empty row at the bottom: with RowCount 5, writing index 4 first
                        // raises RowCount to 6.
                        if (row80c >= checked(spr80CDetails_Sheet1.RowCount - 1))
                        {
                            var argsheetViewController = spr80CDetails_Sheet1;
                            argsheetViewController.RowCount = argsheetViewController.RowCount + 1;
                        }

                        // The amount goes into column 0 as a cell Value (still the raw string),
                        // and the other-info text goes into column 1.
                        spr80CDetails_Sheet1.Cells[(int)row80c, 0].Value = dt8080c.Rows[ind]["InvestmentAmt"].ToString();
                        spr80CDetails_Sheet1.Cells[(int)row80c, 1].Text = dt8080c.Rows[ind]["InvestmentOthInfo"].ToString();
                        // The counter is a short in a checked context, so more than 32767 written
                        // rows would throw; the catch below would then handle it.
                        row80c = checked((short)(row80c + 1));
                    }
                }

                // Called with null sender and args, so the handler must tolerate nulls; it runs
                // even when no rows were loaded.
                spr80CDetails_Change(null, null);
            }
            catch (Exception ex)
            {
                // Stores the exception in the Visual Basic project-error state, logs it under the
                // method label, reports it, then clears that state so later code does not see a
                // stale error.
                ProjectData.SetProjectError(ex);
                string functionName = "frmITR-1_25 - Fill80CCEDetails()";
                ClsError.LogError(ref functionName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Unlike the 80CCE loader, this one has no try/catch, so query or conversion errors reach
        /// the caller. It also does not clear the grid before writing, so extra rows from an
        /// earlier load can remain.
        /// </summary>
        private void FillHPInterestonBorrowedcapital()
        {
            TPITRMod1.strsql = "Select InterestFrom,BankName,LoanACNo,LoanSanctionDate,LoanTotAmt,LoanOutStandingAmt,IntAmt From HPIntBorrowCap WHERE  AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // Conversion.Val reads only a leading number, so empty or non-numeric text in
            // txtHpInterest gives 0 and no records are loaded; the Change handler below still runs
            // either way.
            if (Conversion.Val(txtHpInterest.Text) > 0d)
            {
                if (dt.Rows.Count > 0)
                {
                    var loopTo = checked((short)(dt.Rows.Count - 1));
                    for (short i = 0;i <= (int)loopTo;i = checked((short)unchecked(i + 1)))
                    {
                        // Adds a row only when the index equals RowCount, with no spare row kept:
                        // with RowCount 3 and four records, index 3 raises RowCount to 4.
                        if (i >= sprHPInterest_Sheet1.RowCount)
                        {
                            var argsheetViewController = sprHPInterest_Sheet1;
                            argsheetViewController.RowCount = argsheetViewController.RowCount + 1;
                        }

                        sprHPInterest_Sheet1.Cells[i, 0].Text = dt.Rows[i]["InterestFrom"].ToString();
                        sprHPInterest_Sheet1.Cells[i, 1].Text = dt.Rows[i]["BankName"].ToString();
                        sprHPInterest_Sheet1.Cells[i, 2].Text = dt.Rows[i]["LoanACNo"].ToString();
                        // A sanction date that does not parse as a date is skipped, leaving column
                        // 3 with whatever text it already held.
                        if (Information.IsDate(dt.Rows[i]["LoanSanctionDate"].ToString()))
                        {
                            sprHPInterest_Sheet1.Cells[i, 3].Text = dt.Rows[i]["LoanSanctionDate"].ToString();
                        }

                        // Amounts are passed through Val and back to text, so an empty or
                        // non-numeric field shows as "0".
                        sprHPInterest_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["LoanTotAmt"].ToString()));
                        sprHPInterest_Sheet1.Cells[i, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["LoanOutStandingAmt"].ToString()));
                        sprHPInterest_Sheet1.Cells[i, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["IntAmt"].ToString()));
                    }
                }
            }
            sprHPInterest_Change(null, null);
        } //FillHPInterestonBorrowedcapital

        /// <summary>
        /// Runs four passes over Deduction80EDetails, one per Section value, each shown in its own
        /// grid. Each query always runs, but a grid is filled and its Change handler called only
        /// when the matching form flag is set. Like the house-property loader, it has no error
        /// handling, and grids are not cleared first.
        /// </summary>
        private void FillDeduction80E_80EE_80EEA_80EEB_Details()
        {
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString().Replace("'", "''") + "' and Section='80E'";
            DataTable dt80e = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EDetails)
            {
                // With no matching records the bound is -1 and the loop body never runs; a short
                // bound in a checked context throws past 32767 records.
                var loopTo = checked((short)(dt80e.Rows.Count - 1));
                for (short i = 0;i <= (int)loopTo;i = checked((short)unchecked(i + 1)))
                {
                    // The same spare-row rule as the 80CCE grid applies to all four grids here: a
                    // sheet grows once the index reaches RowCount - 1.
                    if (i >= checked(sprInt80E_Sheet1.RowCount - 1))
                    {
                        var argsheetViewController = sprInt80E_Sheet1;
                        argsheetViewController.RowCount = argsheetViewController.RowCount + 1;
                    }

                    sprInt80E_Sheet1.Cells[i, 0].Text = dt80e.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80E_Sheet1.Cells[i, 1].Text = dt80e.Rows[i]["BankName"].ToString();
                    sprInt80E_Sheet1.Cells[i, 2].Text = dt80e.Rows[i]["LoanACNo"].ToString();
                    sprInt80E_Sheet1.Cells[i, 3].Text = dt80e.Rows[i]["LoanSanctionDate"].ToString();
                    // Amount columns get numeric Values from Val, not text; missing or non-numeric
                    // fields become 0.
                    sprInt80E_Sheet1.Cells[i, 4].Value = Conversion.Val(dt80e.Rows[i]["LoanTotAmt"].ToString());
                    sprInt80E_Sheet1.Cells[i, 5].Value = Conversion.Val(dt80e.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80E_Sheet1.Cells[i, 6].Value = Conversion.Val(dt80e.Rows[i]["LoanIntAmt"].ToString());
                }
                // The handler runs only inside the flag check, so an unset flag leaves both the
                // grid and its dependent state untouched.
                sprInt80E_Change(null, null);
            }

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString().Replace("'", "''") + "' and Section='80EE'";
            dt80e = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEDetails)
            {
                var loopTo1 = checked((short)(dt80e.Rows.Count - 1));
                for (short i = 0;i <= (int)loopTo1;i = checked((short)unchecked(i + 1)))
                {
                    if (i >= checked(sprInt80EE_Sheet1.RowCount - 1))
                    {
                        var argsheetViewController1 = sprInt80EE_Sheet1;
                        argsheetViewController1.RowCount = argsheetViewController1.RowCount + 1;
                    }

                    sprInt80EE_Sheet1.Cells[i, 0].Text = dt80e.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 1].Text = dt80e.Rows[i]["BankName"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 2].Text = dt80e.Rows[i]["LoanACNo"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 3].Text = dt80e.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80EE_Sheet1.Cells[i, 4].Value = Conversion.Val(dt80e.Rows[i]["LoanTotAmt"].ToString());
                    sprInt80EE_Sheet1.Cells[i, 5].Value = Conversion.Val(dt80e.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80EE_Sheet1.Cells[i, 6].Value = Conversion.Val(dt80e.Rows[i]["LoanIntAmt"].ToString());
                }
                sprInt80EE_Change(null, null);
            }

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString().Replace("'", "''") + "' and Section='80EEA'";
            dt80e = Connect.GetTable(TPITRMod1.strsql);
            // The stamp-value box is reset before the flag check, so it ends up empty when
            // bln80EEADetails is false and otherwise holds the sum for 80EEA records only.
            txt80EEAStampValue.Text = "";
            if (bln80EEADetails)
            {
                var loopTo2 = checked((short)(dt80e.Rows.Count - 1));
                for (short i = 0;i <= (int)loopTo2;i = checked((short)unchecked(i + 1)))
                {
                    if (i >= checked(sprInt80EEA_Sheet1.RowCount - 1))
                    {
                        var argsheetViewController2 = sprInt80EEA_Sheet1;
                        argsheetViewController2.RowCount = argsheetViewController2.RowCount + 1;
                    }

                    // Keeps a running total by reparsing the box's text on each record: stamp
                    // values 2500000 and 1000000 give "2500000" and then "3500000".
                    txt80EEAStampValue.Text = Conversions.ToString(Conversion.Val(txt80EEAStampValue.Text) + Conversion.Val(dt80e.Rows[i]["PropertyStampValue"].ToString()));
                    sprInt80EEA_Sheet1.Cells[i, 0].Text = dt80e.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 1].Text = dt80e.Rows[i]["BankName"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 2].Text = dt80e.Rows[i]["LoanACNo"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 3].Text = dt80e.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80EEA_Sheet1.Cells[i, 4].Value = Conversion.Val(dt80e.Rows[i]["LoanTotAmt"].ToString());
                    sprInt80EEA_Sheet1.Cells[i, 5].Value = Conversion.Val(dt80e.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80EEA_Sheet1.Cells[i, 6].Value = Conversion.Val(dt80e.Rows[i]["LoanIntAmt"].ToString());
                }
                sprInt80EEA_Change(null, null);
            }

            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString().Replace("'", "''") + "' and Section='80EEB'";
            dt80e = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEBDetails)
            {
                var loopTo3 = checked((short)(dt80e.Rows.Count - 1));
                for (short i = 0;i <= (int)loopTo3;i = checked((short)unchecked(i + 1)))
                {
                    if (i >= checked(sprInt80EEB_Sheet1.RowCount - 1))
                    {
                        var argsheetViewController3 = sprInt80EEB_Sheet1;
                        argsheetViewController3.RowCount = argsheetViewController3.RowCount + 1;
                    }

                    sprInt80EEB_Sheet1.Cells[i, 0].Text = dt80e.Rows[i]["LoanTakenFrom"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 1].Text = dt80e.Rows[i]["BankName"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 2].Text = dt80e.Rows[i]["LoanACNo"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 3].Text = dt80e.Rows[i]["LoanSanctionDate"].ToString();
                    sprInt80EEB_Sheet1.Cells[i, 4].Value = Conversion.Val(dt80e.Rows[i]["LoanTotAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[i, 5].Value = Conversion.Val(dt80e.Rows[i]["LoanOutSandingAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[i, 6].Value = Conversion.Val(dt80e.Rows[i]["LoanIntAmt"].ToString());
                    // Only the 80EEB grid has an eighth column, which takes the vehicle
                    // registration number as plain text.
                    sprInt80EEB_Sheet1.Cells[i, 7].Value = dt80e.Rows[i]["VehicleRegNo"].ToString();
                }
                sprInt80EEB_Change(null, null);
            }
        }

        /// <summary>
        /// Reads all TDSDetails rows for the assessee and year in one query and routes each record
        /// to exactly one of four grids, each with its own write counter. It does not clear the
        /// grids before writing and has no error handling.
        /// </summary>
        private void FillTDSTCSDetails()
        {
            int row16AB = 0;
            int row16A = 0;
            int rowTCS = 0;
            int row26QC = 0;
            var dt = new DataTable();
            TPITRMod1.strsql = "select TDSTCS,DeductedYear,CertificateNo,Description,DeductorTAN,DeductorName,AmountPaid,TaxDeducted,AmountClaimed,Section from TDSDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY.Replace("'", "''") + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                var loopTo = checked(dt.Rows.Count - 1);
                for (int row = 0;row <= loopTo;row = checked(row + 1))
                {
                    // The four growth checks run before routing, so a grid whose counter already
                    // equals its RowCount gains an empty row even when the current record goes
                    // elsewhere. Since its counter is then below RowCount, it grows at most once
                    // until it receives a record.
                    if (row16AB >= sprTDS16AB_Sheet1.RowCount)
                    {
                        var argsheetViewController = sprTDS16AB_Sheet1;
                        argsheetViewController.RowCount = argsheetViewController.RowCount + 1;
                    }

                    if (row16A >= sprTDS16A_Sheet1.RowCount)
                    {
                        var argsheetViewController1 = sprTDS16A_Sheet1;
                        argsheetViewController1.RowCount = argsheetViewController1.RowCount + 1;
                    }

                    if (rowTCS >= sprTCS_Sheet1.RowCount)
                    {
                        var argsheetViewController2 = sprTCS_Sheet1;
                        argsheetViewController2.RowCount = argsheetViewController2.RowCount + 1;
                    }

                    if (row26QC >= sprTDS26QC_Sheet1.RowCount)
                    {
                        var argsheetViewController3 = sprTDS26QC_Sheet1;
                        argsheetViewController3.RowCount = argsheetViewController3.RowCount + 1;
                    }

                    // The order of the tests decides the grid. An exact, case-sensitive
                    // Description of "from Salary" wins first, even for a record marked TCS. Then
                    // TDSTCS equal to "TCS" goes to the TCS grid. Then a DeductorTAN failing
                    // TPITRMod1.CheckPAN goes to the 26QC grid, and everything else goes to the
                    // 16A grid.
                    if (Operators.CompareString(dt.Rows[row]["Description"].ToString(), "from Salary", false) == 0)
                    {
                        sprTDS16AB_Sheet1.Cells[row16AB, 0].Text = dt.Rows[row]["DeductorTAN"].ToString();
                        sprTDS16AB_Sheet1.Cells[row16AB, 1].Text = dt.Rows[row]["DeductorName"].ToString();
                        // Salary rows copy AmountPaid and TaxDeducted as raw text, without the Val
                        // conversion the other grids apply.
                        sprTDS16AB_Sheet1.Cells[row16AB, 2].Text = dt.Rows[row]["AmountPaid"].ToString();
                        sprTDS16AB_Sheet1.Cells[row16AB, 3].Text = dt.Rows[row]["TaxDeducted"].ToString();
                        row16AB = checked(row16AB + 1);
                    }
                    else if (Operators.CompareString(dt.Rows[row]["TDSTCS"].ToString(), "TCS", false) == 0)
                    {
                        sprTCS_Sheet1.Cells[rowTCS, 0].Text = dt.Rows[row]["DeductorTAN"].ToString();
                        sprTCS_Sheet1.Cells[rowTCS, 1].Text = dt.Rows[row]["DeductorName"].ToString();
                        sprTCS_Sheet1.Cells[rowTCS, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[row]["AmountPaid"].ToString()));
                        sprTCS_Sheet1.Cells[rowTCS, 3].Text = dt.Rows[row]["DeductedYear"].ToString();
                        sprTCS_Sheet1.Cells[rowTCS, 4].Value = Conversion.Val(dt.Rows[row]["TaxDeducted"].ToString());
                        sprTCS_Sheet1.Cells[rowTCS, 5].Value = Conversion.Val(dt.Rows[row]["AmountClaimed"].ToString());
                        rowTCS = checked(rowTCS + 1);
                    }
                    else if (!TPITRMod1.CheckPAN(Conversions.ToString(dt.Rows[row]["DeductorTAN"])))
                    {
                        // Column 1 of the 26QC grid is not written here; the name goes to column
                        // 2.
                        sprTDS26QC_Sheet1.Cells[row26QC, 0].Text = dt.Rows[row]["DeductorTAN"].ToString();
                        sprTDS26QC_Sheet1.Cells[row26QC, 2].Text = dt.Rows[row]["DeductorName"].ToString();
                        sprTDS26QC_Sheet1.Cells[row26QC, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[row]["AmountPaid"].ToString()));
                        sprTDS26QC_Sheet1.Cells[row26QC, 4].Text = dt.Rows[row]["DeductedYear"].ToString();
                        sprTDS26QC_Sheet1.Cells[row26QC, 5].Value = Conversion.Val(dt.Rows[row]["TaxDeducted"].ToString());
                        sprTDS26QC_Sheet1.Cells[row26QC, 6].Value = Conversion.Val(dt.Rows[row]["AmountClaimed"].ToString());
                        // Keeps only the part of Section before the first hyphen, trimmed: "X - Y"
                        // gives "X", and a value without a hyphen is just trimmed.
                        if (dt.Rows[row]["Section"].ToString().Contains("-"))
                        {
                            sprTDS26QC_Sheet1.Cells[row26QC, 7].Text = dt.Rows[row]["Section"].ToString().Split('-')[0].Trim();
                        }
                        else
                        {
                            sprTDS26QC_Sheet1.Cells[row26QC, 7].Text = dt.Rows[row]["Section"].ToString().Trim();
                        }

                        row26QC = checked(row26QC + 1);
                    }
                    else
                    {
                        sprTDS16A_Sheet1.Cells[row16A, 0].Text = dt.Rows[row]["DeductorTAN"].ToString();
                        sprTDS16A_Sheet1.Cells[row16A, 1].Text = dt.Rows[row]["DeductorName"].ToString();
                        sprTDS16A_Sheet1.Cells[row16A, 2].Text = Conversions.ToString(Conversion.Val(dt.Rows[row]["AmountPaid"].ToString()));
                        sprTDS16A_Sheet1.Cells[row16A, 3].Text = dt.Rows[row]["DeductedYear"].ToString();
                        sprTDS16A_Sheet1.Cells[row16A, 4].Text = dt.Rows[row]["TaxDeducted"].ToString();
                        // In the 16A grid the tax and claimed amounts stay as raw text, whereas
                        // the TCS and 26QC grids store them as numeric Values.
                        sprTDS16A_Sheet1.Cells[row16A, 5].Text = dt.Rows[row]["AmountClaimed"].ToString();
                        if (dt.Rows[row]["Section"].ToString().Contains("-"))
                        {
                            sprTDS16A_Sheet1.Cells[row16A, 6].Text = dt.Rows[row]["Section"].ToString().Split('-')[0].Trim();
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[row16A, 6].Text = dt.Rows[row]["Section"].ToString().Trim();
                        }

                        row16A = checked(row16A + 1);
                    }
                }
            }

            // The three handlers get a fresh placeholder sender and a ChangeEventArgs for row 0,
            // column 0 on a new SpreadView over each control, while the 26QC handler gets nulls.
            // All four run even when the query returned no records.
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16A), 0, 0));
            sprTDS16AB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS16AB), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTCS), 0, 0));
            sprTDS26QC_Change(null, null);
        }
    }
}
