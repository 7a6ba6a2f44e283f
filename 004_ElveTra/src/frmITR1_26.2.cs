/*
 * Loads an assessee's saved deduction and tax-credit records for the selected assessment year into
 * the form's spreadsheet grids. Each query is built from the shared TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY values and placed in TPITRMod1.strsql before Connect.GetTable runs it. Each grid
 * is grown row by row as records are written. After filling, each grid's own Change handler is
 * invoked directly, so whatever those handlers compute from the grid cells reflects the loaded
 * data. Both fill methods write over existing rows from index 0 and do not clear rows beyond those
 * they write.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.IE;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread.CellType;
using System.IO.Ports;
using System.Drawing.Imaging;
using Microsoft.VisualBasic;
using Syncfusion.DocIO.DLS;
using System.Runtime.CompilerServices;
using System.Runtime.ExceptionServices;
using Microsoft.VisualBasic.FileIO;
using System.Security.Cryptography;
using Microsoft.Win32;

namespace ElveTra
{
    public partial class frmITR1_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Runs one query per section (80E, 80EE, 80EEA, 80EEB) against the same table, differing
        /// only in the Section filter. Each grid is filled only when its matching bln flag is true;
        /// when the flag is false the query still runs and its result is discarded.
        /// </summary>
        private void FillDeduction80E_80EE_80EEA_80EEB_Details()
        {
            //80E
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() +
                "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80E'";
            // AssesseeNo and AY are compared as quoted strings here.
            System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EDetails == true)
            {
                // When the table is empty, loopTo is -1, so the loop body never runs but the
                // Change handler below is still called.
                var loopTo = (int)(dt.Rows.Count - 1);
                for (short r = 0; r <= loopTo; r++)
                {
                    // Growing when r reaches RowCount - 1 keeps one spare row after the last
                    // filled one. Example: RowCount 3 and three records: at r = 2 the test 2 >= 2
                    // adds a row, giving 4 rows with row 3 left blank.
                    if (r >= sprInt80E_Sheet1.RowCount - 1)
                        this.sprInt80E_Sheet1.RowCount += 1;
                    sprInt80E_Sheet1.Cells[r, 0].Text = dt.Rows[r]["LoanTakenFrom"].ToString();
                    sprInt80E_Sheet1.Cells[r, 1].Text = dt.Rows[r]["BankName"].ToString();
                    sprInt80E_Sheet1.Cells[r, 2].Text = dt.Rows[r]["LoanACNo"].ToString();
                    sprInt80E_Sheet1.Cells[r, 3].Text = dt.Rows[r]["LoanSanctionDate"].ToString();
                    // Conversion.Val reads the leading numeric part of the text and yields 0 for
                    // empty or non-numeric text, so these three amount cells always receive a
                    // number.
                    sprInt80E_Sheet1.Cells[r, 4].Value = Conversion.Val(dt.Rows[r]["LoanTotAmt"].ToString());
                    sprInt80E_Sheet1.Cells[r, 5].Value = Conversion.Val(dt.Rows[r]["LoanOutSandingAmt"].ToString());
                    sprInt80E_Sheet1.Cells[r, 6].Value = Conversion.Val(dt.Rows[r]["LoanIntAmt"].ToString());
                }
                // Invoked with null sender and args, so the handler must not dereference either
                // when called from here.
                sprInt80E_Change(null, null);
            }

            //80EE
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() +
                "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EE'";
            // The same variable dt is reused for each section's result.
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEDetails == true)
            {
                var loopTo1 = (int)(dt.Rows.Count - 1);
                for (short r = 0; r <= loopTo1; r++)
                {
                    // Same spare-row growth rule as the 80E grid.
                    if (r >= sprInt80EE_Sheet1.RowCount - 1)
                        this.sprInt80EE_Sheet1.RowCount += 1;
                    sprInt80EE_Sheet1.Cells[r, 0].Text = dt.Rows[r]["LoanTakenFrom"].ToString();
                    sprInt80EE_Sheet1.Cells[r, 1].Text = dt.Rows[r]["BankName"].ToString();
                    sprInt80EE_Sheet1.Cells[r, 2].Text = dt.Rows[r]["LoanACNo"].ToString();
                    sprInt80EE_Sheet1.Cells[r, 3].Text = dt.Rows[r]["LoanSanctionDate"].ToString();
                    sprInt80EE_Sheet1.Cells[r, 4].Value = Conversion.Val(dt.Rows[r]["LoanTotAmt"].ToString());
                    sprInt80EE_Sheet1.Cells[r, 5].Value = Conversion.Val(dt.Rows[r]["LoanOutSandingAmt"].ToString());
                    sprInt80EE_Sheet1.Cells[r, 6].Value = Conversion.Val(dt.Rows[r]["LoanIntAmt"].ToString());
                }
                // Same direct handler call with null arguments as for 80E.
                sprInt80EE_Change(null, null);
            }

            //80EEA
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() +
                "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEA'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            // Cleared before the flag test, so the stamp-value box ends up empty when
            // bln80EEADetails is false, not left with an earlier value.
            this.txt80EEAStampValue.Text = "";
            if (bln80EEADetails == true)
            {
                var loopTo2 = (int)(dt.Rows.Count - 1);
                for (short r = 0; r <= loopTo2; r++)
                {
                    if (r >= sprInt80EEA_Sheet1.RowCount - 1)
                        this.sprInt80EEA_Sheet1.RowCount += 1;
                    // Sums PropertyStampValue across all 80EEA records into the box, reading the
                    // running total back with Val each time. Example: records 2500000 and 1000000
                    // give "2500000" then "3500000".
                    txt80EEAStampValue.Text = Convert.ToString(Conversion.Val(txt80EEAStampValue.Text) + Conversion.Val(dt.Rows[r]["PropertyStampValue"].ToString()));
                    sprInt80EEA_Sheet1.Cells[r, 0].Text = dt.Rows[r]["LoanTakenFrom"].ToString();
                    sprInt80EEA_Sheet1.Cells[r, 1].Text = dt.Rows[r]["BankName"].ToString();
                    sprInt80EEA_Sheet1.Cells[r, 2].Text = dt.Rows[r]["LoanACNo"].ToString();
                    sprInt80EEA_Sheet1.Cells[r, 3].Text = dt.Rows[r]["LoanSanctionDate"].ToString();
                    sprInt80EEA_Sheet1.Cells[r, 4].Value = Conversion.Val(dt.Rows[r]["LoanTotAmt"].ToString());
                    sprInt80EEA_Sheet1.Cells[r, 5].Value = Conversion.Val(dt.Rows[r]["LoanOutSandingAmt"].ToString());
                    sprInt80EEA_Sheet1.Cells[r, 6].Value = Conversion.Val(dt.Rows[r]["LoanIntAmt"].ToString());
                }
                // Called after the loop, so the handler sees the final stamp-value total as well
                // as all grid rows.
                sprInt80EEA_Change(null, null);
            }

            //80EEB
            TPITRMod1.strsql = "select * from Deduction80EDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() +
                "'  and AY='" + TPITRMod1.strAY.ToString() + "' and Section='80EEB'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (bln80EEBDetails == true)
            {
                var loopTo3 = (int)(dt.Rows.Count - 1);
                for (short r = 0; r <= loopTo3; r++)
                {
                    // Same spare-row growth rule as the other loan grids.
                    if (r >= sprInt80EEB_Sheet1.RowCount - 1)
                        this.sprInt80EEB_Sheet1.RowCount += 1;
                    sprInt80EEB_Sheet1.Cells[r, 0].Text = dt.Rows[r]["LoanTakenFrom"].ToString();
                    sprInt80EEB_Sheet1.Cells[r, 1].Text = dt.Rows[r]["BankName"].ToString();
                    sprInt80EEB_Sheet1.Cells[r, 2].Text = dt.Rows[r]["LoanACNo"].ToString();
                    sprInt80EEB_Sheet1.Cells[r, 3].Text = dt.Rows[r]["LoanSanctionDate"].ToString();
                    sprInt80EEB_Sheet1.Cells[r, 4].Value = Conversion.Val(dt.Rows[r]["LoanTotAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[r, 5].Value = Conversion.Val(dt.Rows[r]["LoanOutSandingAmt"].ToString());
                    sprInt80EEB_Sheet1.Cells[r, 6].Value = Conversion.Val(dt.Rows[r]["LoanIntAmt"].ToString());
                    // Only the 80EEB grid has this eighth column; it is set through Value, but as
                    // the string from ToString, not a number.
                    sprInt80EEB_Sheet1.Cells[r, 7].Value = dt.Rows[r]["VehicleRegNo"].ToString();
                }
                sprInt80EEB_Change(null, null);
            }
        }

        /// <summary>
        /// Reads every TDS/TCS record for the assessee and year in one query and routes each record
        /// to exactly one of four grids, each with its own counter giving the next free row in that
        /// grid.
        /// </summary>
        private void FillTDSTCSDetails()
        {
            // Each counter starts at 0 and rises only when a record is written to its grid, so the
            // four grids fill independently of one another.
            int TDS16ABCounter = 0, TDS16ACounter = 0, TCSCounter = 0, TDS26QCCounter = 0;
            System.Data.DataTable dt = new System.Data.DataTable();
            // Unlike the 80E queries, AssesseeNo is compared here without quotes, so the value is
            // used as a number.
            TPITRMod1.strsql = "select TDSTCS,DeductedYear,CertificateNo,Description,DeductorTAN,DeductorName,AmountPaid,"
                    + "TaxDeducted,AmountClaimed,Section from TDSDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString()
                    + " and AY='" + TPITRMod1.strAY + "'";
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                var loopTo = (int)(dt.Rows.Count - 1);
                for (int Itr = 0; Itr <= loopTo; Itr++)
                {
                    // All four grids are checked every iteration, whichever grid this record goes
                    // to, ensuring RowCount exceeds every counter before any write. No spare row
                    // is added beyond that.
                    if (TDS16ABCounter >= sprTDS16AB_Sheet1.RowCount)
                        this.sprTDS16AB_Sheet1.RowCount += 1;
                    if (TDS16ACounter >= sprTDS16A_Sheet1.RowCount)
                        this.sprTDS16A_Sheet1.RowCount += 1;
                    if (TCSCounter >= sprTCS_Sheet1.RowCount)
                        this.sprTCS_Sheet1.RowCount += 1;
                    if (TDS26QCCounter >= sprTDS26QC_Sheet1.RowCount)
                        this.sprTDS26QC_Sheet1.RowCount += 1;
                    // Routing order matters: a "from Salary" description wins even when TDSTCS is
                    // "TCS". The last argument false makes this a case-sensitive binary
                    // comparison, so "From Salary" does not match.
                    if (Operators.CompareString(dt.Rows[Itr]["Description"].ToString(), "from Salary", false) == 0)
                    {
                        sprTDS16AB_Sheet1.Cells[TDS16ABCounter, 0].Text = dt.Rows[Itr]["DeductorTAN"].ToString();
                        sprTDS16AB_Sheet1.Cells[TDS16ABCounter, 1].Text = dt.Rows[Itr]["DeductorName"].ToString();
                        // The salary grid stores AmountPaid as the raw text, without passing it
                        // through Val.
                        sprTDS16AB_Sheet1.Cells[TDS16ABCounter, 2].Text = dt.Rows[Itr]["AmountPaid"].ToString();
                        sprTDS16AB_Sheet1.Cells[TDS16ABCounter, 3].Text = dt.Rows[Itr]["TaxDeducted"].ToString();
                        TDS16ABCounter += 1;
                    }
                    else if (Operators.CompareString(dt.Rows[Itr]["TDSTCS"].ToString(), "TCS", false) == 0)
                    {
                        sprTCS_Sheet1.Cells[TCSCounter, 0].Text = dt.Rows[Itr]["DeductorTAN"].ToString();
                        sprTCS_Sheet1.Cells[TCSCounter, 1].Text = dt.Rows[Itr]["DeductorName"].ToString();
                        // Val then ToString turns empty or non-numeric text into "0" and drops any
                        // trailing non-numeric text.
                        sprTCS_Sheet1.Cells[TCSCounter, 2].Text = Convert.ToString(Conversion.Val(dt.Rows[Itr]["AmountPaid"].ToString()));
                        sprTCS_Sheet1.Cells[TCSCounter, 3].Text = dt.Rows[Itr]["DeductedYear"].ToString();
                        sprTCS_Sheet1.Cells[TCSCounter, 4].Value = Conversion.Val(dt.Rows[Itr]["TaxDeducted"].ToString());
                        sprTCS_Sheet1.Cells[TCSCounter, 5].Value = Conversion.Val(dt.Rows[Itr]["AmountClaimed"].ToString());
                        TCSCounter += 1;
                    }
                    else if (!TPITRMod1.CheckPAN(Convert.ToString(dt.Rows[Itr]["DeductorTAN"])))
                    {
                        // Column 1 of the 26QC grid is skipped, so the layout here is shifted by
                        // one from the TCS grid.
                        sprTDS26QC_Sheet1.Cells[TDS26QCCounter, 0].Text = dt.Rows[Itr]["DeductorTAN"].ToString();
                        sprTDS26QC_Sheet1.Cells[TDS26QCCounter, 2].Text = dt.Rows[Itr]["DeductorName"].ToString();
                        sprTDS26QC_Sheet1.Cells[TDS26QCCounter, 3].Text = Convert.ToString(Conversion.Val(dt.Rows[Itr]["AmountPaid"].ToString()));
                        sprTDS26QC_Sheet1.Cells[TDS26QCCounter, 4].Text = dt.Rows[Itr]["DeductedYear"].ToString();
                        sprTDS26QC_Sheet1.Cells[TDS26QCCounter, 5].Value = Conversion.Val(dt.Rows[Itr]["TaxDeducted"].ToString());
                        sprTDS26QC_Sheet1.Cells[TDS26QCCounter, 6].Value = Conversion.Val(dt.Rows[Itr]["AmountClaimed"].ToString());
                        // Keeps only the text before the first hyphen. Example: "194A - Interest"
                        // becomes "194A"; a value without a hyphen is only trimmed.
                        if (dt.Rows[Itr]["Section"].ToString().Contains("-"))
                        {
                            sprTDS26QC_Sheet1.Cells[TDS26QCCounter, 7].Text = dt.Rows[Itr]["Section"].ToString().Split('-')[0].Trim();
                        }
                        else
                        {
                            sprTDS26QC_Sheet1.Cells[TDS26QCCounter, 7].Text = dt.Rows[Itr]["Section"].ToString().Trim();
                        }
                        TDS26QCCounter += 1;
                    }
                    else
                    {
                        // Records for which CheckPAN returned true land here.
                        sprTDS16A_Sheet1.Cells[TDS16ACounter, 0].Text = dt.Rows[Itr]["DeductorTAN"].ToString();
                        sprTDS16A_Sheet1.Cells[TDS16ACounter, 1].Text = dt.Rows[Itr]["DeductorName"].ToString();
                        sprTDS16A_Sheet1.Cells[TDS16ACounter, 2].Text = Convert.ToString(Conversion.Val(dt.Rows[Itr]["AmountPaid"].ToString()));
                        sprTDS16A_Sheet1.Cells[TDS16ACounter, 3].Text = dt.Rows[Itr]["DeductedYear"].ToString();
                        // TaxDeducted and AmountClaimed are copied as raw text here, while the TCS
                        // and 26QC grids store them as numbers through Val.
                        sprTDS16A_Sheet1.Cells[TDS16ACounter, 4].Text = dt.Rows[Itr]["TaxDeducted"].ToString();
                        sprTDS16A_Sheet1.Cells[TDS16ACounter, 5].Text = dt.Rows[Itr]["AmountClaimed"].ToString();
                        if (dt.Rows[Itr]["Section"].ToString().Contains("-"))
                        {
                            sprTDS16A_Sheet1.Cells[TDS16ACounter, 6].Text = dt.Rows[Itr]["Section"].ToString().Split('-')[0].Trim();
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[TDS16ACounter, 6].Text = dt.Rows[Itr]["Section"].ToString().Trim();
                        }
                        TDS16ACounter += 1;
                    }
                }
            }
            // These handlers run even when no records were found. The first three get a fresh
            // object as sender and ChangeEventArgs for cell 0,0 of a new view on the grid.
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
            sprTDS16AB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16AB), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
            // The 26QC handler is given null sender and args, unlike the other three.
            sprTDS26QC_Change(null, null);
        }
    }
}
