/*
 * Fills four tax-credit grids on the ITR form from database tables for the current assessee and
 * assessment year, and records which grid was last pressed with the mouse. FillScheduleTDS first
 * appends challan rows from three payment tables into the advance-tax grid, then sorts each
 * TDSDetails record into the TCS, 26QB or 16A grid. Each grid has its own write pointer starting
 * at row 0, and grids grow one row at a time as the pointers reach their row counts. After
 * filling, the method calls each grid's change handler directly with cell 0,0 so that handler runs
 * on the finished contents.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Reads TPITRMod1.intAssesseeNo and TPITRMod1.strAY and overwrites the shared
        /// TPITRMod1.strsql before each of its four queries. Writing starts at row 0 of every grid,
        /// and any cell a record does not write keeps whatever it held before.
        /// </summary>
        private void FillScheduleTDS()
        {
            // p1, p2, p3 and p4 are the next row to write in the 16A, 26QB, TCS and advance-tax
            // grids. Each moves only when a record is actually placed in its grid.
            int p1;
            int p2;
            int p3;
            int p4;

            p1 = 0;
            p2 = 0;
            p3 = 0;
            p4 = 0;
            // The assessee number goes into the SQL as is. Single quotes in the year are doubled,
            // and a null year becomes an empty string.
            TPITRMod1.strsql = "Select * from AdvTaxDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";

            var dt= Connect.GetTable(TPITRMod1.strsql);
            int i;
            int loopTo = dt.Rows.Count - 1;
            for (i = 0; i <= loopTo; i++)
            {
                // The grid gets one more row only when the pointer has reached the row count, so
                // there is always a row at p4 to write into. If a record is then skipped, that row
                // is reused on the next pass.
                if (p4 >= sprAdvanceTax_Sheet1.RowCount)

                sprAdvanceTax_Sheet1.RowCount += 1;
                // Only challans whose amount parses to more than zero are listed. For example,
                // Val("0") or Val("") gives 0 and the record adds no row, while Val("2500") gives
                // 2500 and the record is placed.
                if (Conversion.Val(dt.Rows[i]["ChallanAmount"].ToString()) > 0)
                {
                    sprAdvanceTax_Sheet1.Cells[p4, 0].Text =  "Advance Tax";
                    sprAdvanceTax_Sheet1.Cells[p4, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                    sprAdvanceTax_Sheet1.Cells[p4, 2].Text = dt.Rows[i]["ChallanDate"].ToString();
                    sprAdvanceTax_Sheet1.Cells[p4, 3].Text = dt.Rows[i]["ChallanNo"].ToString();
                    sprAdvanceTax_Sheet1.Cells[p4, 4].Value = Conversion.Val(dt.Rows[i]["ChallanAmount"].ToString());
                    p4 += 1;
                }
            }

            // Self-assessment payments from this table are appended after the advance-tax rows,
            // continuing from the same p4. Every row here is listed, whatever its amount.
            TPITRMod1.strsql = "Select * FROM TaxPaidbeforeSelfAssessment WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' ;";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            int loopTo1 = dt.Rows.Count - 1;
            for (i = 0; i <= loopTo1; i++)
            {
                if (p4 >= sprAdvanceTax_Sheet1.RowCount)
                sprAdvanceTax_Sheet1.RowCount += 1;
                // These rows carry the same "SA Tax" label and column layout as the SATax rows
                // that follow. Both tables read DateOfPayment and ChallanSrNo where the
                // advance-tax rows read ChallanDate and ChallanNo.
                sprAdvanceTax_Sheet1.Cells[p4, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[p4, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[p4, 2].Text = dt.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[p4, 3].Text = dt.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[p4, 4].Value = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                p4 += 1;
            }

            // A third payment table adds more rows under the "SA Tax" label, still continuing from
            // p4.
            TPITRMod1.strsql = "Select * from SATax where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            int loopTo2 = dt.Rows.Count - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                if (p4 >= sprAdvanceTax_Sheet1.RowCount)

                sprAdvanceTax_Sheet1.RowCount += 1;
                sprAdvanceTax_Sheet1.Cells[p4, 0].Text = "SA Tax";
                sprAdvanceTax_Sheet1.Cells[p4, 1].Text = dt.Rows[i]["BSRCode"].ToString();
                sprAdvanceTax_Sheet1.Cells[p4, 2].Text = dt.Rows[i]["DateOfPayment"].ToString();
                sprAdvanceTax_Sheet1.Cells[p4, 3].Text = dt.Rows[i]["ChallanSrNo"].ToString();
                sprAdvanceTax_Sheet1.Cells[p4, 4].Value = Conversion.Val(dt.Rows[i]["Amount"].ToString());
                p4 += 1;
            }

            // The advance-tax change handler runs only after all three payment tables are in the
            // grid. It gets a new object as sender and row 0, column 0 as the changed cell.
            sprAdvanceTax_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprAdvanceTax), 0, 0));
            // Every TDS or TCS record for the assessee and year is read in one query. Each record
            // is then sent to exactly one of the three grids.
            TPITRMod1.strsql = "Select * From TDSDetails Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                int loopTo3 = dt.Rows.Count - 1;
                for (i = 0; i <= loopTo3; i++)
                {
                    // Before the record is sorted, each of the three grids is grown if its own
                    // pointer has reached its row count. So a grid can gain a row even when this
                    // record goes to a different grid.
                    if (p2 >= sprTDS26QB_Sheet1.RowCount)

                        sprTDS26QB_Sheet1.RowCount += 1;
                    if (p1 >= sprTDS16A_Sheet1.RowCount)

                        sprTDS16A_Sheet1.RowCount += 1;
                    if (p3 >= sprTCS_Sheet1.RowCount)

                        sprTCS_Sheet1.RowCount += 1;
                    // Records sort three ways. A TDSTCS of exactly "TCS" goes to the TCS grid.
                    // Otherwise, a 194IB or 194IA description, or a deductor value that
                    // TPITRMod1.CheckPAN rejects, goes to the 26QB grid; everything else goes to
                    // 16A. The comparisons are case-sensitive, and the non-short-circuit | means
                    // CheckPAN runs for every non-TCS record.
                    if (Operators.CompareString(dt.Rows[i]["TDSTCS"].ToString(), "TCS", false) == 0)
                    {
                        // A TDSFor that is non-blank after trimming marks the credit as claimed
                        // for another PAN. A blank or all-space TDSFor means self.
                        if (!string.Equals(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "", StringComparison.OrdinalIgnoreCase))
                        {
                            sprTCS_Sheet1.Cells[p3, 0].Text = "O - Other PAN";
                            sprTCS_Sheet1.Cells[p3, 1].Text = dt.Rows[i]["DeductorTAN"].ToString();
                            sprTCS_Sheet1.Cells[p3, 2].Text = dt.Rows[i]["OthPAN"].ToString();
                            sprTCS_Sheet1.Cells[p3, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTCS_Sheet1.Cells[p3, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTCS_Sheet1.Cells[p3, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()));
                        }

                        else
                        {
                            sprTCS_Sheet1.Cells[p3, 0].Text = "S - Self";
                            sprTCS_Sheet1.Cells[p3, 1].Text = dt.Rows[i]["DeductorTAN"].ToString();
                            sprTCS_Sheet1.Cells[p3, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTCS_Sheet1.Cells[p3, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTCS_Sheet1.Cells[p3, 9].Text = dt.Rows[i]["SpousePAN"].ToString();
                            sprTCS_Sheet1.Cells[p3, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountCarryfd"].ToString()));
                        }

                        // The deduction year and brought-forward amount are filled only when the
                        // brought-forward value parses above zero. Otherwise columns 3 and 4 keep
                        // their old text.
                        if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0)
                        {
                            sprTCS_Sheet1.Cells[p3, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["DeductedYear"].ToString()));
                            sprTCS_Sheet1.Cells[p3, 4].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()));
                        }

                        p3 += 1;
                    }

                    else if (Operators.CompareString(dt.Rows[i]["Description"].ToString(), "Rent Paid by Ind/HUF u/s 194IB", false) == 0 | Operators.CompareString(dt.Rows[i]["Description"].ToString(), "Sales of Immovable Property u/s 194IA", false) == 0 | !TPITRMod1.CheckPAN(dt.Rows[i]["DeductorTAN"].ToString()))
                    {
                        // For this grid the deductor value goes in column 3. Brought-forward data
                        // uses columns 5 and 6, and the section code uses column 17.
                        sprTDS26QB_Sheet1.Cells[p2, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();
                        if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) > 0)
                        {
                            sprTDS26QB_Sheet1.Cells[p2, 5].Text = dt.Rows[i]["DeductedYear"].ToString();
                            sprTDS26QB_Sheet1.Cells[p2, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()));
                        }

                        // The section code is the text before the first en dash, or failing that
                        // before the first hyphen, trimmed. For example, "192 - Salary" becomes
                        // "192", and a value with neither dash is only trimmed. En dash is checked
                        // first, so "A – B-C" yields "A".
                        if (dt.Rows[i]["Section"].ToString().Contains("–"))
                        {
                            sprTDS26QB_Sheet1.Cells[p2, 17].Text = dt.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                        }
                        else if (dt.Rows[i]["Section"].ToString().Contains("-"))
                        {
                            sprTDS26QB_Sheet1.Cells[p2, 17].Text = dt.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[p2, 17].Text = dt.Rows[i]["Section"].ToString().Trim();
                        }
                        // In the other-PAN layout the claimed amount is written to both columns 9
                        // and 10, and OthIncome to column 8. Tax deducted (column 7) is left
                        // unwritten.
                        if (!string.Equals(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "", StringComparison.OrdinalIgnoreCase))
                        {
                            sprTDS26QB_Sheet1.Cells[p2, 0].Text = "O - Other PAN";
                            sprTDS26QB_Sheet1.Cells[p2, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                            sprTDS26QB_Sheet1.Cells[p2, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS26QB_Sheet1.Cells[p2, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS26QB_Sheet1.Cells[p2, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                            sprTDS26QB_Sheet1.Cells[p2, 14].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                            // The description picks a head-of-income code for column 15. The 194IB
                            // rent and 194IA property-sale records are grouped with house property
                            // and capital gain. A description matching no case leaves column 15
                            // unchanged.
                            var switchExpr = dt.Rows[i]["Description"].ToString();
                            switch (switchExpr ?? "")
                            {
                                case "from House Property":
                                case "Rent Paid by Ind/HUF u/s 194IB":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "HP";
                                        break;
                                    }

                                case "from Business / Profession":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "BP";
                                        break;
                                    }

                                case "from Capital Gain":
                                case "Sales of Immovable Property u/s 194IA":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "CG";
                                        break;
                                    }

                                case "from Other Sources":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "OS";
                                        break;
                                    }

                                case "from Exempt Income":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "EI";
                                        break;
                                    }
                            }

                            // The carried-forward amount is copied as raw text, not passed through
                            // Val, unlike the numeric columns around it.
                            sprTDS26QB_Sheet1.Cells[p2, 16].Text =  dt.Rows[i]["AmountCarryfd"].ToString();
                        }

                        else
                        {
                            // In the self layout, tax deducted goes in column 7 and the claimed
                            // amount only in column 10. Columns 8 and 9 stay unwritten.
                            sprTDS26QB_Sheet1.Cells[p2, 0].Text = "S - Self";
                            sprTDS26QB_Sheet1.Cells[p2, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTDS26QB_Sheet1.Cells[p2, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS26QB_Sheet1.Cells[p2, 14].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                            var switchExpr1 = dt.Rows[i]["Description"].ToString();
                            switch (switchExpr1 ?? "")
                            {
                                case "from House Property":
                                case "Rent Paid by Ind/HUF u/s 194IB":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "HP";
                                        break;
                                    }

                                case "from Business / Profession":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "BP";
                                        break;
                                    }

                                case "from Capital Gain":
                                case "Sales of Immovable Property u/s 194IA":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "CG";
                                        break;
                                    }

                                case "from Other Sources":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "OS";
                                        break;
                                    }

                                case "from Exempt Income":
                                    {
                                        sprTDS26QB_Sheet1.Cells[p2, 15].Value = "EI";
                                        break;
                                    }
                            }

                            sprTDS26QB_Sheet1.Cells[p2, 16].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                        }

                        // Spouse columns 11 to 13 are filled only when TDSSpouse, trimmed, is
                        // exactly "Yes" (case-sensitive). "yes" or "YES" leaves them untouched.
                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[p2, 11].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseInc"].ToString()));
                            sprTDS26QB_Sheet1.Cells[p2, 12].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseAmount"].ToString()));
                            sprTDS26QB_Sheet1.Cells[p2, 13].Text = dt.Rows[i]["SpousePAN"].ToString();
                        }

                        p2 += 1;
                    }

                    else
                    {
                        // Records that are neither TCS nor routed to 26QB land here. The grid
                        // layout is shifted one column left of the 26QB grid: deductor value in
                        // column 3 and section in column 16.
                        sprTDS16A_Sheet1.Cells[p1, 3].Text = dt.Rows[i]["DeductorTAN"].ToString();
                        // Unlike the 26QB and TCS branches, this test is non-zero rather than
                        // greater than zero. So a negative brought-forward amount such as -500 is
                        // also written.
                        if (Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()) != 0)
                        {
                            sprTDS16A_Sheet1.Cells[p1, 4].Text = dt.Rows[i]["DeductedYear"].ToString();
                            sprTDS16A_Sheet1.Cells[p1, 5].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountBroughtfd"].ToString()));
                        }

                        if (dt.Rows[i]["Section"].ToString().Contains("–"))
                        {
                            sprTDS16A_Sheet1.Cells[p1, 16].Text = dt.Rows[i]["Section"].ToString().Split('–')[0].Trim();
                        }
                        else if (dt.Rows[i]["Section"].ToString().Contains("-"))
                        {
                            sprTDS16A_Sheet1.Cells[p1, 16].Text = dt.Rows[i]["Section"].ToString().Split('-')[0].Trim();
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[p1, 16].Text = dt.Rows[i]["Section"].ToString().Trim();
                        }
                        // In the other-PAN layout OthPAN goes to both column 1 and column 12, and
                        // the claimed amount to both columns 8 and 9.
                        if (!string.Equals(Strings.Trim(dt.Rows[i]["TDSFor"].ToString()), "", StringComparison.OrdinalIgnoreCase))
                        {
                            sprTDS16A_Sheet1.Cells[p1, 0].Text = "O - Other PAN";
                            sprTDS16A_Sheet1.Cells[p1, 1].Text = dt.Rows[i]["OthPAN"].ToString();
                            sprTDS16A_Sheet1.Cells[p1, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS16A_Sheet1.Cells[p1, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS16A_Sheet1.Cells[p1, 7].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["OthIncome"].ToString()));
                            sprTDS16A_Sheet1.Cells[p1, 12].Text = dt.Rows[i]["OthPAN"].ToString();
                            sprTDS16A_Sheet1.Cells[p1, 13].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                            var switchExpr2 = dt.Rows[i]["Description"].ToString();
                            switch (switchExpr2 ?? "")
                            {
                                case "from House Property":
                                case "Rent Paid by Ind/HUF u/s 194IB":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "HP";
                                        break;
                                    }

                                case "from Business / Profession":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "BP";
                                        break;
                                    }

                                case "from Capital Gain":
                                case "Sales of Immovable Property u/s 194IA":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "CG";
                                        break;
                                    }

                                case "from Other Sources":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "OS";
                                        break;
                                    }

                                case "from Exempt Income":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "EI";
                                        break;
                                    }

                                // This grid alone maps the 194N description, writing "NA" as its
                                // head code. The other five codes match the 26QB mapping.
                                case "TDS Deducted u/s 194N":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "NA";
                                        break;
                                    }
                            }

                            sprTDS16A_Sheet1.Cells[p1, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                        }

                        else
                        {
                            // The self layout writes tax deducted in column 6 and leaves columns
                            // 7, 8 and 12 unwritten here.
                            sprTDS16A_Sheet1.Cells[p1, 0].Text = "S - Self";
                            sprTDS16A_Sheet1.Cells[p1, 6].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["TaxDeducted"].ToString()));
                            sprTDS16A_Sheet1.Cells[p1, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountClaimed"].ToString()));
                            sprTDS16A_Sheet1.Cells[p1, 13].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["AmountPaid"].ToString()));
                            var switchExpr3 = dt.Rows[i]["Description"].ToString();
                            switch (switchExpr3 ?? "")
                            {
                                case "from House Property":
                                case "Rent Paid by Ind/HUF u/s 194IB":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "HP";
                                        break;
                                    }

                                case "from Business / Profession":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "BP";
                                        break;
                                    }

                                case "from Capital Gain":
                                case "Sales of Immovable Property u/s 194IA":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "CG";
                                        break;
                                    }

                                case "from Other Sources":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "OS";
                                        break;
                                    }

                                case "from Exempt Income":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "EI";
                                        break;
                                    }

                                case "TDS Deducted u/s 194N":
                                    {
                                        sprTDS16A_Sheet1.Cells[p1, 14].Value = "NA";
                                        break;
                                    }
                            }

                            sprTDS16A_Sheet1.Cells[p1, 15].Text = dt.Rows[i]["AmountCarryfd"].ToString();
                        }

                        // This runs after the other-PAN block, so for a spouse record the spouse
                        // PAN replaces the OthPAN value already in column 12.
                        if (Operators.CompareString(Strings.Trim(dt.Rows[i]["TDSSpouse"].ToString()), "Yes", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[p1, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseInc"].ToString()));
                            sprTDS16A_Sheet1.Cells[p1, 11].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["SpouseAmount"].ToString()));
                            sprTDS16A_Sheet1.Cells[p1, 12].Text = dt.Rows[i]["SpousePAN"].ToString();
                        }

                        p1 += 1;
                    }
                }
            }

            // Only the last table read is disposed here. The earlier tables were replaced by
            // reassignment.
            dt.Dispose();
            // The three TDS and TCS change handlers run after the loop, each with cell 0,0, so
            // they see every placed row. Their order follows the order of these calls.
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));
            sprTDS16A_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS16A), 0, 0));
            sprTCS_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTCS), 0, 0));
        }

        /// <summary>
        /// On mouse down, this grid is stored in the shared TPITRMod1.activeSpread field. Any code
        /// that reads that field then sees it as the active grid.
        /// </summary>
        private void spr115TDPaymentDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr115TDPaymentDetails;
        }
    }
}
