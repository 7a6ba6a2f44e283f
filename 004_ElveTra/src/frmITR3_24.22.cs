/*
 * Fills the business-and-profession screens for the assessee and assessment year held in TPITRMod1
 * (intAssesseeNo and strAY). FillScheduleBP reads four tables once: business rows, book-account
 * rows, add/less rows and adjustment rows. Only when business rows exist does it write the
 * activity grid, the Schedule BP sheet (column 5) and the 44AE vehicle table, and then call
 * sprSchBP_Change. It always spreads adjustment rows by SectionName into the OI sheet (column 4)
 * and the 10A/10AA grid, then loads ICDS, GST and yes/no answers with further queries.
 * TPITRMod1.strsql holds the text of every query, and the form field dt1 holds firm totals and
 * later the yes/no row.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {

        #region USER SUB PROCEDURES

        /// <summary>
        /// Writes all stored business data for the current assessee and year into the form's sheets
        /// and controls. Many Schedule BP and OI cells are updated as Val(current cell value) plus
        /// a new amount, so those totals include whatever the cells held on entry; the sheets must
        /// not carry figures from an earlier fill when this runs. Conversion.Val turns empty or
        /// non-numeric text into 0, and a DBNull field renders as empty text, so a missing amount
        /// counts as zero rather than raising an error.
        /// </summary>
        private void FillScheduleBP()
        {
            // Running totals of NetProfitLoss for rows whose BusOrProfNature is exactly
            // Speculation Business or Specified Business. Together they choose how the profit is
            // split across cells 1 to 3 and whether the per-business speculative/specified top-up
            // near the end of the filled block runs.
            double TurnoverSpec = 0d, TurnoverSpecified = 0d;
            // Set by the presumptive-income switch when a row's Business label is one of the four
            // handled 44-type details. It decides whether that row's profit is compared with
            // deemed income, and it is reset after every row so no flag leaks to the next
            // business.
            bool Section44ADSelected = false;
            // Sum of the income figure chosen for each goods-carriage vehicle. It is written to
            // the P&L sheet once every vehicle has been read.
            double S44AE;
            // TotalAdd and TotalLess collect add/less amounts that have no cell of their own, plus
            // prior-period items. DeemedTotal sums the section '33' deemed-income rows. All three
            // keep their values for the whole method.
            double TotalAdd = 0d, TotalLess = 0d, DeemedTotal = 0d;
            // Each query reuses the shared strsql string and filters on the same assessee number
            // and year. The four results stay in memory for the whole method: dt holds business
            // rows, dt1000 book-account rows, dt1001 add/less rows and dt1010 adjustment rows.
            TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' ";
            var dt = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
            var dt1000 = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            var dt1001 = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            var dt1010 = Connect.GetTable(TPITRMod1.strsql);
            // Everything up to the first sprSchBP_Change call needs at least one business row.
            // With none, the activity grid and Schedule BP are left untouched, but the OI,
            // 10A/10AA, ICDS, GST and yes/no sections below still run.
            if (dt.Rows.Count > 0)
            {
                for (int i = 0, loopTo = (int)(dt.Rows.Count - 1); i <= loopTo; i++)
                {
                    // Keeps one spare row below the last filled row. With RowCount 3, rows 0 and 1
                    // fit, row 2 grows the sheet to 4, and row 3 stays empty. The check runs
                    // before the write, so the target row always exists.
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount += 1;
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = dt.Rows[i]["BusinessCode"].ToString();
                    // Every en dash in the stored name and nature text is replaced with an empty
                    // string before display. The call starts at position 1, has no count limit and
                    // uses binary comparison.
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = Strings.Replace(dt.Rows[i]["BusinessName"].ToString(), "–", Conversions.ToString(""), 1, -1, CompareMethod.Binary);
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = Strings.Replace(dt.Rows[i]["BusinessNature"].ToString(), "–", Conversions.ToString(""), 1, -1, CompareMethod.Binary);
                    // Nature text longer than 75 characters is cut to its first 75. Strings.Len
                    // counts characters, so Substring(0, 75) is always in range when the branch
                    // runs.
                    if (Strings.Len(sprBusinessActivity_Sheet1.Cells[i, 2].Text) > 75)
                        sprBusinessActivity_Sheet1.Cells[i, 2].Text = sprBusinessActivity_Sheet1.Cells[i, 2].Text.Substring(0, 75);
                    // AuditSection picks the text for column 3. For 44AD and 44ADA the continue
                    // jumps straight to the next business row, so nothing after the switch runs
                    // for those rows. Any other value shows NA unless the row's Business label
                    // marks it as a 44AE row.
                    switch (dt.Rows[i]["AuditSection"].ToString())
                    {
                        case "44AD":
                            {
                                {
                                    var withBlock = sprBusinessActivity_Sheet1.Cells[i, 3];
                                    withBlock.Text = Conversions.ToString("44AD");
                                    continue;
                                }
                            }

                        case "44ADA":
                            {
                                {
                                    var withBlock1 = sprBusinessActivity_Sheet1.Cells[i, 3];
                                    withBlock1.Text = Conversions.ToString("44ADA");
                                    continue;
                                }
                            }

                        default:
                            {
                                sprBusinessActivity_Sheet1.Cells[i, 3].Text = Conversions.ToString("NA");
                                // A 44AE row replaces the NA and rebuilds dtPL_44AE from
                                // BussGoodsCarriage. The query filters only on assessee and year,
                                // not on this business row. So each 44AE business row rebuilds the
                                // same full vehicle list and rewrites the same total into the P&L
                                // sheet.
                                if ((dt.Rows[i]["Business"].ToString() ?? "") == "44AE Details")
                                {
                                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = Conversions.ToString("44AE");
                                    TPITRMod1.strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                                    var dtGoods = Connect.GetTable(TPITRMod1.strsql);
                                    {
                                        S44AE = 0d;
                                        // Clearing first means the table holds only the vehicles
                                        // from the latest rebuild, not one copy for each 44AE
                                        // business row.
                                        dtPL_44AE.Clear();
                                        for (int a = (int)(dtGoods.Rows.Count - 1), a1 = 0; a1 <= a; a1++)
                                        {
                                            // Each vehicle becomes one row of dtPL_44AE, stamped
                                            // with the assessee number and year so it can be
                                            // matched back to this return.
                                            var dr = dtPL_44AE.NewRow();
                                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            dr["AY"] = TPITRMod1.strAY;
                                            // Every vehicle row takes the Tag of the P&L cell at
                                            // row 118, column 5 as its Description, which ties the
                                            // detail rows to that sheet line.
                                            dr["Description"] = sprPLAccount_Sheet1.Cells[118, 5].Tag;
                                            dr["col1"] = Strings.UCase(dtGoods.Rows[a1]["Desc44AE"].ToString());
                                            // OwnedType maps to OWN, LEASE or HIRED. Any other
                                            // value, including an empty one, leaves col2 unset on
                                            // the new row.
                                            if (dtGoods.Rows[a1]["OwnedType"].ToString() == "Owned")
                                                dr["col2"] = "OWN";
                                            else if (dtGoods.Rows[a1]["OwnedType"].ToString() == "Leased")
                                                dr["col2"] = "LEASE";
                                            else if (dtGoods.Rows[a1]["OwnedType"].ToString() == "Hired")
                                                dr["col2"] = "HIRED";
                                            // Tonnage and months are parsed with Val, so blank or
                                            // non-numeric text becomes 0 and a value such as "12
                                            // T" becomes 12.
                                            dr["col3"] = Conversion.Val(dtGoods.Rows[a1]["NoofTon"].ToString());
                                            dr["col4"] = Conversion.Val(dtGoods.Rows[a1]["Months"].ToString());
                                            // The higher of the shown income and the computed 44AE
                                            // income goes into col5 and into S44AE; on a tie the
                                            // shown figure is used. For example, shown 50000 and
                                            // computed 60000 give col5 = 60000 and add 60000 to
                                            // S44AE. Shown 70000 and computed 60000 give 70000.
                                            if (Conversion.Val(dtGoods.Rows[a1]["Income44AEShown"].ToString()) >= Conversion.Val(dtGoods.Rows[a1]["Income44AE"].ToString()))
                                            {
                                                dr["col5"] = Conversion.Val(dtGoods.Rows[a1]["Income44AEShown"].ToString());
                                                S44AE = S44AE + Conversion.Val(dtGoods.Rows[a1]["Income44AEShown"].ToString());
                                            }
                                            else
                                            {
                                                dr["col5"] = Conversion.Val(dtGoods.Rows[a1]["Income44AE"].ToString());
                                                S44AE = S44AE + Conversion.Val(Conversion.Val(dtGoods.Rows[a1]["Income44AE"].ToString()));
                                            }

                                            dtPL_44AE.Rows.Add(dr);
                                        }

                                        // The P&L cell gets the total only after every vehicle is
                                        // read. With no vehicle rows the loop body never runs and
                                        // the cell is set to 0.
                                        sprPLAccount_Sheet1.Cells[118, 6].Value = S44AE;
                                    }
                                }

                                // This break ends the switch for default rows. 44AD and 44ADA rows
                                // never reach it because their cases end in continue.
                                break;
                            }
                    }
                }

                // These flags make the firm/LLP lookup and the LIC lookup run at most once per
                // call, however many qualifying business rows there are.
                bool blnIncFirm, blnLIC;
                blnIncFirm = false;
                blnLIC = false;
                // When the multiple-firm checkbox is ticked, the firm allowances are offset
                // against profits already entered on firm/LLP rows. When it is not ticked, the
                // firm totals are added in full by the loop in the else branch.
                if (ChkMultipleIncomeFromFirm.Checked == true)
                {
                    // Running total of NetProfitLoss over the firm and LLP rows seen so far. It is
                    // read inside the same loop, so at any point it includes only rows up to and
                    // including the current one.
                    double TotFirmId = 0d;
                    for (int a = 0, loopTo1 = (int)(dt.Rows.Count - 1); a <= loopTo1; a++)
                    {
                        // Rows of both Income from Firm and Income from LLP add their
                        // NetProfitLoss to TotFirmId, whether or not they later trigger the
                        // lookup.
                        if ((dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "Income from Firm" | (dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "Income from LLP")
                            TotFirmId = TotFirmId + Conversion.Val(dt.Rows[a]["NetProfitLoss"].ToString());
                        // The lookup fires at the first firm or LLP row whose NetProfitLoss is
                        // exactly zero. For example, rows "firm 10000" then "firm 0" reach this
                        // point with TotFirmId = 10000. A zero-profit firm row placed first sees
                        // TotFirmId = 0, so the order of stored rows changes the result.
                        if (Conversion.Val(dt.Rows[a]["NetProfitLoss"].ToString()) == 0d & blnIncFirm == false & ((dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "Income from Firm" | (dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "Income from LLP"))
                        {
                            {
                                // On SQL Server the columns are converted to bigint before
                                // summing; the MySQL branch sums them directly. Both return one
                                // row whose totals are named SalaryAllowable, InterestAllowable
                                // and TotalSalaryInterest.
                                if (!TPITRMod1.blnIsMySql)
                                {
                                    TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                                }
                                else
                                {
                                    TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                                }

                                // dt1 is a form-level field, not a local variable. The firm totals
                                // stay in it until the yes/no query replaces it near the end of
                                // the method.
                                dt1 = new DataTable();
                                dt1 = Connect.GetTable(TPITRMod1.strsql);
                                if (dt1.Rows.Count > 0)
                                {
                                    // Only one cell changes when an allowance exceeds the firm
                                    // profit, and its text is replaced rather than added to. For
                                    // example, SalaryAllowable 25000 with TotFirmId 10000 sets
                                    // cell [67,5] to 15000. Interest is checked only when salary
                                    // does not exceed TotFirmId.
                                    if (Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()) > TotFirmId)
                                    {
                                        sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()) - TotFirmId);
                                    }
                                    else if (Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()) > TotFirmId)
                                    {
                                        // Interest case: InterestAllowable 12000 against TotFirmId
                                        // 10000, with salary not above 10000, sets cell [70,5] to
                                        // 2000.
                                        sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()) - TotFirmId);
                                    }
                                    else
                                    {
                                        // When neither allowance exceeds TotFirmId, the whole firm
                                        // profit is added to both the salary cell and the interest
                                        // cell. For example, TotFirmId 10000 with the cells at
                                        // 2000 and 0 leaves them at 12000 and 10000.
                                        sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + TotFirmId);
                                        sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + TotFirmId);
                                    }
                                }

                                // The flag is set even when the query returns no rows, so later
                                // zero-profit firm rows do not repeat the lookup.
                                blnIncFirm = true;
                            }
                        }

                        // LIC Income
                        if (Conversion.Val(dt.Rows[a]["NetProfitLoss"].ToString()) == 0d & blnLIC == false & (dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "LIC Agent")
                        {
                            {
                                // The first LIC Agent row with zero NetProfitLoss adds the total
                                // LIC income to cell [69,5]. The total covers all businesses of
                                // the assessee and year. If the returned value's text is empty,
                                // Val reads it as 0.
                                TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
                                sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
                            }

                            blnLIC = true;
                        }
                    }
                }
                else
                {
                    // With the checkbox unticked, the loop follows the ticked branch but has no
                    // TotFirmId, so the firm totals are added unchanged.
                    for (int a = 0, loopTo2 = (int)(dt.Rows.Count - 1); a <= loopTo2; a++)
                    {
                        if (Conversion.Val(dt.Rows[a]["NetProfitLoss"].ToString()) == 0d & blnIncFirm == false & ((dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "Income from Firm" | (dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "Income from LLP"))
                        {
                            {
                                if (!TPITRMod1.blnIsMySql)
                                {
                                    TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                                }
                                else
                                {
                                    TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                                }

                                dt1 = new DataTable();
                                dt1 = Connect.GetTable(TPITRMod1.strsql);
                                if (dt1.Rows.Count > 0)
                                {
                                    // Both allowances are added on top of the existing cell
                                    // values. For example, cell [67,5] at 0 with SalaryAllowable
                                    // 30000 gives 30000, and cell [70,5] at 5000 with
                                    // InterestAllowable 8000 gives 13000.
                                    sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                                }

                                blnIncFirm = true;
                            }
                        }

                        // LIC Income
                        if (Conversion.Val(dt.Rows[a]["NetProfitLoss"].ToString()) == 0d & blnLIC == false & (dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "LIC Agent")
                        {
                            {
                                // Same LIC step as in the ticked branch. It runs once per call, at
                                // the first zero-profit LIC Agent row.
                                TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
                                sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()));
                            }

                            blnLIC = true;
                        }
                    }
                }

                // Check for entry on AoP/BoI Computation

                for (int a = 0, loopTo3 = (int)(dt1000.Rows.Count - 1); a <= loopTo3; a++)
                {
                    // Every book-account row adds its AOP salary, interest and commission to cells
                    // 67, 70 and 69. These are the same cells the firm and LIC steps use, so each
                    // ends up holding the combined figure.
                    sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dt1000.Rows[a]["AOPSalary"].ToString()));
                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dt1000.Rows[a]["AOPInterest"].ToString()));
                    sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(dt1000.Rows[a]["AOPCommission"].ToString()));
                }

                // Net Spec/Sped/Bus
                for (int a = 0, loopTo4 = (int)(dt.Rows.Count - 1); a <= loopTo4; a++)
                {
                    // Only these two exact nature strings count. Any other nature, including
                    // ordinary business, leaves both totals unchanged.
                    if ((dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "Speculation Business")
                    {
                        TurnoverSpec = TurnoverSpec + Conversion.Val(dt.Rows[a]["NetProfitLoss"].ToString());
                    }
                    else if ((dt.Rows[a]["BusOrProfNature"].ToString() ?? "") == "Specified Business")
                    {
                        // Specified Business profits collect separately. For example, specified
                        // rows of 20000 and -5000 give TurnoverSpecified = 15000.
                        TurnoverSpecified = TurnoverSpecified + Conversion.Val(dt.Rows[a]["NetProfitLoss"].ToString());
                    }
                }

                // When any speculative or specified profit exists, the user is asked how it was
                // reported. Otherwise all NetProfitLoss values go straight into cell [1,5].
                if (TurnoverSpec != 0d | TurnoverSpecified != 0d)
                {
                    {
                        // Yes means these profits are already inside the P&L figure. Cell [1,5]
                        // takes the sum over all business rows, cells [2,5] and [3,5] show the
                        // speculative and specified totals, and rows 103 and 108 copy those two
                        // cells.
                        if (Interaction.MsgBox("Whether Net Profit Loss from Speculative / Specified Business Mention in Profit & Loss Account.", MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes)
                        {
                            for (int i = 0, loopTo5 = (int)(dt.Rows.Count - 1); i <= loopTo5; i++)
                                sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dt.Rows[i]["NetProfitLoss"].ToString()));
                            sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(TurnoverSpec);
                            sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(TurnoverSpecified);
                            sprSchBP_Sheet1.Cells[103, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
                            sprSchBP_Sheet1.Cells[108, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
                        }
                        else
                        {
                            // No: cell [1,5] gets only rows of other natures. The DataTable
                            // expression NOT IN leaves out both speculative and specified rows.
                            DataRow[] drs = dt.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");
                            foreach (DataRow dr in drs)
                                sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dr["NetProfitLoss"].ToString()));
                            // If cell [2,5] already holds a non-zero value, TurnoverSpec goes to
                            // row 103. Otherwise its sign picks the row. For example, TurnoverSpec
                            // -5000 with [2,5] empty writes 5000 to row 105, +5000 writes 5000 to
                            // row 104, and 0 writes nothing.
                            if (Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) != 0d)
                            {
                                sprSchBP_Sheet1.Cells[103, 5].Text = Conversions.ToString(TurnoverSpec);
                            }
                            else if (TurnoverSpec > 0d)
                            {
                                sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(TurnoverSpec);
                            }
                            else if (TurnoverSpec < 0d)
                            {
                                sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(-TurnoverSpec);
                            }
                            // The specified total is written to row 108 whatever its sign.
                            sprSchBP_Sheet1.Cells[108, 5].Text = Conversions.ToString(TurnoverSpecified);
                        }
                    }
                }
                else
                {
                    // With no speculative or specified profit, every row's NetProfitLoss adds to
                    // cell [1,5]. Rows of 40000 and -10000 and an empty cell give 30000.
                    for (int i = 0, loopTo6 = (int)(dt.Rows.Count - 1); i <= loopTo6; i++)
                        sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dt.Rows[i]["NetProfitLoss"].ToString()));
                }

                // Section 44AD/DD/AE

                for (int a = 0, loopTo7 = (int)(dt.Rows.Count - 1); a <= loopTo7; a++)
                {
                    // Speculative and specified rows are skipped here because the profit split
                    // above already placed them.
                    if ((dt.Rows[a]["BusOrProfNature"].ToString() ?? "") != "Speculation Business" & (dt.Rows[a]["BusOrProfNature"].ToString() ?? "") != "Specified Business")
                    {
                        // DeemedIncome and Section are fresh for each row, so deemed income never
                        // carries over from one business to the next.
                        double DeemedIncome = 0d;
                        string Section = null;
                        Section = dt.Rows[a]["Business"].ToString();
                        switch (Section ?? "")
                        {
                            // 44AD rows take deemed income from the book-account rows whose
                            // BussSrNo equals this row's SrNo, summing DeemedProfit and
                            // Account6per. LIC agents instead use the LIC income table, and
                            // government bond agents use GovtAgentIncome.
                            case "44AD Details":
                                {
                                    {
                                        string Nature = dt.Rows[a]["BusOrProfNature"].ToString().Trim();
                                        // The nature is trimmed before comparison. The Civil
                                        // Construction branch and the final else do the same sum,
                                        // so every nature other than LIC Agent and the government
                                        // bond agent uses DeemedProfit plus Account6per.
                                        if (Nature == "Civil Construction (Contractor)")
                                        {
                                            for (int b = 0, loopTo8 = (int)(dt1000.Rows.Count - 1); b <= loopTo8; b++)
                                            {
                                                if ((dt1000.Rows[b]["BussSrNo"].ToString() ?? "") == (dt.Rows[a]["SrNo"].ToString() ?? ""))
                                                {
                                                    // Example: two matching book-account rows with
                                                    // DeemedProfit 40000 and Account6per 5000, and
                                                    // DeemedProfit 10000 and Account6per 0, give
                                                    // DeemedIncome 55000.
                                                    DeemedIncome = DeemedIncome + Conversion.Val(dt1000.Rows[b]["DeemedProfit"].ToString()) + Conversion.Val(dt1000.Rows[b]["Account6per"].ToString());
                                                }
                                            }
                                        }
                                        else if (Nature == "LIC Agent")
                                        {
                                            // The LIC sum here is filtered by this business's
                                            // SrNo, unlike the firm-wide LIC lookup earlier. It
                                            // replaces DeemedIncome rather than adding to it.
                                            TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "' And BussSrNo = " + dt.Rows[a]["SrNo"].ToString();
                                            DeemedIncome = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
                                        }
                                        else if (Nature == "Agents of Govt. Bonds & Securities")
                                        {
                                            // For this nature only GovtAgentIncome counts;
                                            // DeemedProfit and Account6per on the same
                                            // book-account rows are not used.
                                            for (int b = 0, loopTo9 = (int)(dt1000.Rows.Count - 1); b <= loopTo9; b++)
                                            {
                                                if ((dt1000.Rows[b]["BussSrNo"].ToString() ?? "") == (dt.Rows[a]["SrNo"].ToString() ?? ""))
                                                {
                                                    DeemedIncome = DeemedIncome + Conversion.Val(dt1000.Rows[b]["GovtAgentIncome"].ToString());
                                                }
                                            }
                                        }
                                        else
                                        {
                                            for (int b = 0, loopTo12 = (int)(dt1000.Rows.Count - 1); b <= loopTo12; b++)
                                            {
                                                if ((dt1000.Rows[b]["BussSrNo"].ToString() ?? "") == (dt.Rows[a]["SrNo"].ToString() ?? ""))
                                                {
                                                    DeemedIncome = DeemedIncome + Conversion.Val(dt1000.Rows[b]["DeemedProfit"].ToString()) + Conversion.Val(dt1000.Rows[b]["Account6per"].ToString());
                                                }
                                            }
                                        }

                                        Section44ADSelected = true;
                                        break;
                                    }
                                }

                            // 44ADA rows sum only DeemedProfit from the matching book-account
                            // rows; Account6per is not used.
                            case "44ADA Details":
                                {
                                    {
                                        for (int b = 0, loopTo13 = (int)(dt1000.Rows.Count - 1); b <= loopTo13; b++)
                                        {
                                            if ((dt1000.Rows[b]["BussSrNo"].ToString() ?? "") == (dt.Rows[a]["SrNo"].ToString() ?? ""))
                                            {
                                                DeemedIncome = DeemedIncome + Conversion.Val(dt1000.Rows[b]["DeemedProfit"].ToString());
                                            }
                                        }

                                        Section44ADSelected = true;
                                        break;
                                    }
                                }

                            // 44AF rows set the flag with DeemedIncome left at 0. Neither switch
                            // below has a 44AF case, so their profit is never written to cells 11
                            // to 13.
                            case "44AF Details":
                                {
                                    {
                                        Section44ADSelected = true;
                                        break;
                                    }
                                }

                            // 44AE deemed income is the stored Income44AE summed over this
                            // business's vehicles, with the same bigint conversion on SQL Server
                            // as the firm query. It uses Income44AE alone, not the higher of shown
                            // and computed used for dtPL_44AE.
                            case "44AE Details":
                                {
                                    {
                                        if (!TPITRMod1.blnIsMySql)
                                        {
                                            TPITRMod1.strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dt.Rows[a]["SrNo"].ToString();
                                        }
                                        else
                                        {
                                            TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dt.Rows[a]["SrNo"].ToString();
                                        }

                                        DeemedIncome = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString());
                                        Section44ADSelected = true;
                                        break;
                                    }
                                }
                        }

                        // For flagged rows the adjusted profit is compared with the deemed income,
                        // and the larger is added to the cell for the row's section: 11 for 44AD,
                        // 12 for 44ADA, 13 for 44AE.
                        if (Section44ADSelected == true)
                        {
                            double AddLessProf;
                            double AddRow;
                            AddRow = 0d;
                            // AddLessProf starts at the row's NetProfitLoss, and every Less amount
                            // for this SrNo is subtracted from it. AddRow sums the matching Add
                            // amounts. Add/less rows of other businesses are ignored.
                            AddLessProf = Conversion.Val(dt.Rows[a]["NetProfitLoss"].ToString());
                            for (int i = 0, loopTo14 = (int)(dt1001.Rows.Count - 1); i <= loopTo14; i++)
                            {
                                if ((dt1001.Rows[i]["AddLessType"].ToString() ?? "") == "Add" & (dt1001.Rows[i]["BussSrNo"].ToString() ?? "") == (dt.Rows[a]["SrNo"].ToString() ?? ""))
                                {
                                    AddRow = AddRow + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString());
                                }
                            }

                            for (int i = 0, loopTo15 = (int)(dt1001.Rows.Count - 1); i <= loopTo15; i++)
                            {
                                if ((dt1001.Rows[i]["AddLessType"].ToString() ?? "") == "Less" & (dt1001.Rows[i]["BussSrNo"].ToString() ?? "") == (dt.Rows[a]["SrNo"].ToString() ?? ""))
                                {
                                    AddLessProf = AddLessProf - Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString());
                                }
                            }

                            // Example: NetProfitLoss 80000, adds 5000 and lesses 10000 give 75000.
                            // With deemed income 90000 the cell receives 90000; with deemed 70000
                            // it receives 75000. A tie takes the profit figure.
                            if (AddLessProf + AddRow >= DeemedIncome)
                            {
                                switch (dt.Rows[a]["Business"].ToString() ?? "")
                                {
                                    case "44AD Details":
                                        {
                                            {
                                                // Amounts add to the existing cell, so several 44AD
                                                // businesses build one combined total in row 11.
                                                sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + (AddLessProf + AddRow));
                                                break;
                                            }
                                        }

                                    case "44ADA Details":
                                        {
                                            {
                                                sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + (AddLessProf + AddRow));
                                                break;
                                            }
                                        }

                                    case "44AE Details":
                                        {
                                            {
                                                sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + (AddLessProf + AddRow));
                                                break;
                                            }
                                        }
                                }
                            }
                            else
                            {
                                switch (dt.Rows[a]["Business"].ToString() ?? "")
                                {
                                    case "44AD Details":
                                        {
                                            {
                                                // The deemed figure replaces the lower adjusted
                                                // profit for this business only; other businesses in
                                                // the same section keep their own comparison.
                                                sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + DeemedIncome);
                                                break;
                                            }
                                        }

                                    case "44ADA Details":
                                        {
                                            {
                                                sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + DeemedIncome);
                                                break;
                                            }
                                        }

                                    case "44AE Details":
                                        {
                                            {
                                                sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + DeemedIncome);
                                                break;
                                            }
                                        }
                                }
                            }
                        }

                        // Reset so the next row's flag depends only on its own Business label.
                        Section44ADSelected = false;
                    }
                }

                // Negative totals in cells 11 to 13 are floored to 0. IIf evaluates both branches
                // and returns an object, which ToString renders as text, so -3000 becomes 0 and
                // 12000 stays 12000.
                sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value)));
                sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value)));
                sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value)));

                // Net Profit 44AD/44ADA/44AE Normal
                sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value));
                // Rows 85, 86 and 87 copy the floored totals of rows 11, 12 and 13, so they can
                // only be zero or positive.
                sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value));
                sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value));

                // Additions / deductions to profit
                if (dt1001.Rows.Count > 0)
                {
                    // Each add/less row is matched on its trimmed description. Cases that use
                    // Compute assign the sum over every row with that description, across all
                    // businesses, so a repeated description writes the same total each time.
                    // Compute returns DBNull when nothing matches, and Val reads its empty text as
                    // 0.
                    for (int i = 0, loopTo16 = (int)(dt1001.Rows.Count - 1); i <= loopTo16; i++)
                    {
                        string AddLessDesc = dt1001.Rows[i]["AddLessDesc"].ToString().Trim();
                        switch (AddLessDesc)
                        {
                            case "Depreciation debited to P & L A/c":
                                // The switch compares the trimmed description, but the Compute
                                // filter compares the stored text exactly. A description saved
                                // with extra spaces therefore reaches this case yet sums to 0.
                                sprSchBP_Sheet1.Cells[42, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
                                break;

                            case "Depreciation allowable as per Income Tax act":
                                sprSchBP_Sheet1.Cells[44, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
                                break;

                            case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
                                sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
                                break;

                            case "Income credited to P&L A/c consider under other heads of income":
                                {
                                    // Income under other heads comes from the adjustment rows
                                    // (dt1010), not from the add/less rows. Each cell from 4 to 10
                                    // sums the OtherHeadsIncome rows for one description.
                                    sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Salaries'").ToString()));
                                    sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
                                    double DividendIncome = Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
                                    // dtBP_IncCredited is cleared and rebuilt with exactly two
                                    // rows, dividend and other-than-dividend, both labelled with
                                    // the Tag of cell [7,4].
                                    dtBP_IncCredited.Clear();
                                    var drInc = dtBP_IncCredited.NewRow();
                                    drInc["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    drInc["AY"] = TPITRMod1.strAY;
                                    drInc["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                                    drInc["col1"] = "Dividend Income";
                                    drInc["col2"] = DividendIncome;
                                    dtBP_IncCredited.Rows.Add(drInc);
                                    double OtherThanDividend = Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
                                    drInc = dtBP_IncCredited.NewRow();
                                    drInc["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    drInc["AY"] = TPITRMod1.strAY;
                                    drInc["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                                    drInc["col1"] = "Other than Dividend Income";
                                    drInc["col2"] = OtherThanDividend;
                                    dtBP_IncCredited.Rows.Add(drInc);
                                    // Cell [7,5] shows the sum of the two detail rows. For
                                    // example, dividend 3000 and other 7000 give 10000.
                                    sprSchBP_Sheet1.Cells[7, 5].Value = DividendIncome + OtherThanDividend;
                                    sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }

                            case "Expenses debited to P&L A/c considered under other heads of income":
                                // Expenses charged to P&L under other heads come from rows whose
                                // SectionName is 'Expence Other Heads Income'. The text must match
                                // exactly, spelling included, for any amount to be found.
                                sprSchBP_Sheet1.Cells[31, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Salaries'").ToString()));
                                sprSchBP_Sheet1.Cells[32, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
                                sprSchBP_Sheet1.Cells[33, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
                                sprSchBP_Sheet1.Cells[34, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
                                sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBF'").ToString()));
                                sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBG'").ToString()));
                                sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBH'").ToString()));
                                break;

                            case "Exempt Income included  in P & L A/c":
                                {
                                    // Firm shares and AOP/BOI shares fill cells 26 and 27. Every
                                    // other PL Exempt row becomes a detail row in dtBP_Exempt,
                                    // labelled with the Tag of cell [28,3], and its amount is
                                    // added to cell [28,5].
                                    sprSchBP_Sheet1.Cells[26, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
                                    sprSchBP_Sheet1.Cells[27, 5].Text = Conversions.ToString(Conversion.Val(dt1010.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
                                    DataRow[] drsExempt = dt1010.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
                                    dtBP_Exempt.Clear();
                                    foreach (DataRow drRow in drsExempt)
                                    {
                                        var drExempt = dtBP_Exempt.NewRow();
                                        drExempt["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        drExempt["AY"] = TPITRMod1.strAY;
                                        drExempt["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                                        drExempt["col1"] = drRow["Description"].ToString();
                                        drExempt["col2"] = Conversion.Val(drRow["Amount"].ToString());
                                        dtBP_Exempt.Rows.Add(drExempt);
                                        sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + Conversion.Val(drRow["Amount"].ToString());
                                    }

                                    break;
                                }

                            case "Expenses debited to P & L A/c related to exempt income":
                                sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
                                break;

                            case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
                                sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
                                // The 14A disallowance is also copied to the OI sheet at [104,4].
                                sprOI_Sheet1.Cells[104, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value));
                                break;

                            case "Amount debited to P & L A/c to the extent disallowable u/s 36":
                                sprSchBP_Sheet1.Cells[48, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
                                break;

                            case "Amount debited to P & L A/c to the extent disallowable u/s 37":
                                sprSchBP_Sheet1.Cells[49, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
                                break;

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40":
                                sprSchBP_Sheet1.Cells[50, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
                                break;

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
                                sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
                                break;

                            case "Amount debited to P & L A/c disallowable u/s 43B":
                                sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
                                break;

                            case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
                                sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
                                break;

                            case "Deemed income u/s 41":
                                sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
                                // Deemed income under section 41 is also mirrored to OI [102,4] as
                                // a number.
                                sprOI_Sheet1.Cells[102, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value);
                                break;

                            case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
                                {
                                    // Deemed-income detail rows come from dt1010 with SectionName
                                    // '33'. Each known description fills its own cell (55 to 63)
                                    // with the raw Amount text and adds its Val to DeemedTotal;
                                    // cell [64,5] shows the total. Descriptions without a case are
                                    // ignored.
                                    DataRow[] drsDeemed = dt1010.Select("SectionName = '33'", "");
                                    foreach (DataRow drDeemed in drsDeemed)
                                    {
                                        switch (drDeemed["Description"].ToString())
                                        {
                                            case "Deemed Income u/s 32AD":
                                                sprSchBP_Sheet1.Cells[55, 5].Text = drDeemed["Amount"].ToString();
                                                DeemedTotal = DeemedTotal + Conversion.Val(drDeemed["Amount"].ToString());
                                                break;

                                            case "Deemed income u/s 33AB":
                                                sprSchBP_Sheet1.Cells[56, 5].Text = drDeemed["Amount"].ToString();
                                                DeemedTotal = DeemedTotal + Conversion.Val(drDeemed["Amount"].ToString());
                                                // The 33AB and 33ABA amounts are also written as
                                                // numbers to OI rows 100 and 101.
                                                sprOI_Sheet1.Cells[100, 4].Value = Conversion.Val(drDeemed["Amount"].ToString());
                                                break;

                                            case "Deemed income u/s 33ABA":
                                                sprSchBP_Sheet1.Cells[57, 5].Text = drDeemed["Amount"].ToString();
                                                DeemedTotal = DeemedTotal + Conversion.Val(drDeemed["Amount"].ToString());
                                                sprOI_Sheet1.Cells[101, 4].Value = Conversion.Val(drDeemed["Amount"].ToString());
                                                break;

                                            case "Deemed income u/s 35ABA":
                                                sprSchBP_Sheet1.Cells[58, 5].Text = drDeemed["Amount"].ToString();
                                                DeemedTotal = DeemedTotal + Conversion.Val(drDeemed["Amount"].ToString());
                                                break;

                                            case "Deemed income u/s 35ABB":
                                                sprSchBP_Sheet1.Cells[59, 5].Text = drDeemed["Amount"].ToString();
                                                DeemedTotal = DeemedTotal + Conversion.Val(drDeemed["Amount"].ToString());
                                                break;

                                            case "Deemed Income u/s 40A(3A)":
                                                sprSchBP_Sheet1.Cells[60, 5].Text = drDeemed["Amount"].ToString();
                                                DeemedTotal = DeemedTotal + Conversion.Val(drDeemed["Amount"].ToString());
                                                break;

                                            case "Deemed income u/s 72A":
                                                sprSchBP_Sheet1.Cells[61, 5].Text = drDeemed["Amount"].ToString();
                                                DeemedTotal = DeemedTotal + Conversion.Val(drDeemed["Amount"].ToString());
                                                break;

                                            case "Deemed income u/s 80HHD":
                                                sprSchBP_Sheet1.Cells[62, 5].Text = drDeemed["Amount"].ToString();
                                                DeemedTotal = DeemedTotal + Conversion.Val(drDeemed["Amount"].ToString());
                                                break;

                                            case "Deemed income u/s 80-IA":
                                                sprSchBP_Sheet1.Cells[63, 5].Text = drDeemed["Amount"].ToString();
                                                DeemedTotal = DeemedTotal + Conversion.Val(drDeemed["Amount"].ToString());
                                                break;
                                        }
                                    }

                                    sprSchBP_Sheet1.Cells[64, 5].Text = Conversions.ToString(DeemedTotal);
                                    break;
                                }

                            case "Deemed income under section 43CA":
                                // These cells take the Compute result's text directly, without
                                // Val.
                                sprSchBP_Sheet1.Cells[65, 5].Text = Conversions.ToString(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'"));
                                break;

                            case "Deduction allowable u/s 32(1)(iii)":
                                sprSchBP_Sheet1.Cells[75, 5].Text = Conversions.ToString(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'"));
                                break;

                            case "Deduction u/s 35 in excess of amount debited to P & L A/c":
                                sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'"));
                                break;

                            case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
                                sprSchBP_Sheet1.Cells[78, 5].Text = Conversions.ToString(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'"));
                                break;

                            case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
                                sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'"));
                                break;

                            // Both spellings, which differ only in letter case, are listed because
                            // string switch matching is case-sensitive; both add to the same cell.
                            // Speculative deductions and additions accumulate in rows 105 and 104,
                            // on top of any values set by the profit split.
                            case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
                            case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
                                sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                break;

                            case "Additions in accordance with section 28 to 44DA (Speculative Business)":
                                sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                break;

                            case "Deduction in accordance with section 28 to 44DA (Specified Business)":
                                // Specified-business deductions and additions are assigned, not
                                // added. With several such rows, rows 110 and 109 show the last
                                // row's amount before the per-business top-up below.
                                sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                break;

                            case "Additions in accordance with section 28 to 44DA (Specified Business)":
                                sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                break;

                            case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
                            case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
                                // ICDS decreases accumulate in row 81 and increases in row 73
                                // (next cases), from either spelling.
                                sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                break;

                            case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
                                // Only a positive 145A amount is used. It marks OI [7,4] as Yes,
                                // records the amount in [9,4] for decreases or [8,4] for
                                // increases, and adds it to the matching ICDS cell.
                                if (Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()) > 0d)
                                {
                                    sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                    sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                    sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                }

                                break;

                            case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
                            case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
                                sprSchBP_Sheet1.Cells[73, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                break;

                            case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
                                if (Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()) > 0d)
                                {
                                    sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                    sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                    sprSchBP_Sheet1.Cells[73, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                }

                                break;

                            // Prior-period income counts as an addition when typed Add and as a
                            // deduction otherwise; prior-period expenditure is the reverse. Both
                            // feed TotalAdd and TotalLess, and OI [103,4] is rewritten with their
                            // running difference. These totals also collect unmatched rows already
                            // read, so that difference includes them too.
                            case "Income of the prior period credited to the profit and loss account":
                                if (dt1001.Rows[i]["AddLessType"].ToString() == "Add")
                                    TotalAdd = TotalAdd + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString());
                                else
                                    TotalLess = TotalLess + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString());
                                // Example with no earlier unmatched rows: income "Add 4000" then
                                // expenditure "Less 1500" leaves OI [103,4] at 2500.
                                sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(TotalAdd - TotalLess);
                                break;

                            case "Expenditure of the prior period debited to the profit and loss account":
                                if (dt1001.Rows[i]["AddLessType"].ToString() == "Less")
                                    TotalLess = TotalLess + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString());
                                else
                                    TotalAdd = TotalAdd + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString());
                                sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(TotalAdd - TotalLess);
                                break;

                            case "Deduction in accordance with section 35AD":
                                // Section 35AD deductions accumulate in row 112 across all rows
                                // with this description.
                                sprSchBP_Sheet1.Cells[112, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value) + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString()));
                                break;

                            default:
                                // Unmatched descriptions go to TotalAdd or TotalLess by
                                // AddLessType. A type other than Add or Less is ignored.
                                if (dt1001.Rows[i]["AddLessType"].ToString() == "Add")
                                    TotalAdd = TotalAdd + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString());
                                else if (dt1001.Rows[i]["AddLessType"].ToString() == "Less")
                                    TotalLess = TotalLess + Conversion.Val(dt1001.Rows[i]["AddLessAmt"].ToString());
                                break;
                        }
                    }

                    // Rows 66 and 80 are written only after every add/less row has been read, so
                    // the order of the rows does not change them.
                    sprSchBP_Sheet1.Cells[66, 5].Text = Conversions.ToString(TotalAdd);
                    sprSchBP_Sheet1.Cells[80, 5].Text = Conversions.ToString(TotalLess);
                }

                // For each speculative or specified business, the add/less rows with the generic
                // 28-to-44DA addition and deduction descriptions, filtered by its SrNo, are added
                // to rows 104/105 or 109/110. These descriptions have no case in the switch above,
                // so the same amounts were also counted in TotalAdd or TotalLess.
                if (TurnoverSpec != 0d | TurnoverSpecified != 0d)
                {
                    for (int a = 0, loopTo17 = (int)(dt.Rows.Count - 1); a <= loopTo17; a++)
                    {
                        if (dt.Rows[a]["BusOrProfNature"].ToString() == "Speculation Business")
                        {
                            sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dt.Rows[a]["SrNo"].ToString()).ToString()));
                            sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dt.Rows[a]["SrNo"].ToString()).ToString()));
                        }
                        else if (dt.Rows[a]["BusOrProfNature"].ToString() == "Specified Business")
                        {
                            sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[109, 5].Value) + Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dt.Rows[a]["SrNo"].ToString()).ToString()));
                            sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) + Conversion.Val(dt1001.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dt.Rows[a]["SrNo"].ToString()).ToString()));
                        }
                    }
                }

                // Runs the Schedule BP change handler once every cell above is filled, passing
                // null sender and arguments.
                sprSchBP_Change(null, null);
            }

            DataRow[] dr1;
            // Section 37 adjustment rows add into OI rows 38 to 46 by description. This runs even
            // when there are no business rows, and descriptions not listed are ignored.
            dr1 = dt1010.Select("SectionName = '37'", "");
            foreach (DataRow dr in dr1)
            {
                switch (dr["Description"].ToString() ?? "")
                {
                    case "Expenditure of capital nature":
                        {
                            {
                                // Amounts add to the existing cell, so two capital-expenditure
                                // rows of 1000 and 2500 leave 3500.
                                sprOI_Sheet1.Cells[38, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[38, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Expenditure of personal nature":
                        {
                            {
                                sprOI_Sheet1.Cells[39, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[39, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
                        {
                            {
                                sprOI_Sheet1.Cells[40, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[40, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Expenditure on advertisement in any souvenir etc. published by political party":
                        {
                            {
                                sprOI_Sheet1.Cells[41, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[41, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Expenditure by way of penalty or fine":
                        {
                            {
                                sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[42, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any other penalty or fine":
                        {
                            {
                                sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
                        {
                            {
                                sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of any liability of a contingent nature":
                        {
                            {
                                sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any other amount not allowable u/s 37":
                        {
                            {
                                sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[46, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }
                }
            }

            DataRow[] dr2;
            // Section 36 rows assign rather than add. If one description appears twice, the last
            // row's amount is what remains in OI rows 18 to 35.
            dr2 = dt1010.Select("SectionName = '36'", "");
            foreach (DataRow dr in dr2)
            {
                switch (dr["Description"].ToString() ?? "")
                {
                    case "Premium paid for insurance against risk of damage or destruction of stocks or store":
                        {
                            {
                                sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Premium paid for insurance on the health of employees":
                        {
                            {
                                sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
                        {
                            {
                                sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any amount of interest paid in respect of borrowed capital":
                        {
                            {
                                sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of discount on zero coupon bond":
                        {
                            {
                                sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of contributions to a reconginsed providend fund":
                        {
                            {
                                sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of contributions to an approved superannuation fund":
                        {
                            {
                                sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of contribution to a pension scheme referred to in section 80CCD":
                        {
                            {
                                sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of contributions to an approved graduity":
                        {
                            {
                                sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of contributions to any other fund":
                        {
                            {
                                sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
                        {
                            {
                                sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of bad & doubtful debts":
                        {
                            {
                                sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Provision for bad & doubtful debts":
                        {
                            {
                                sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount transfer to any special reserve":
                        {
                            {
                                sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Expenditure for the purpose of promoting family planning amongst employees":
                        {
                            {
                                sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
                        {
                            {
                                sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
                        {
                            {
                                sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any other disallowance":
                        {
                            {
                                sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }
                }
            }

            DataRow[] dr3;
            // Section 40 rows also assign, into OI rows 49 to 57. The 'Any other disallowance'
            // text here goes to row 57, apart from the section 36 case with the same text, because
            // each loop reads only its own SectionName.
            dr3 = dt1010.Select("SectionName = '40'", "");
            foreach (DataRow dr in dr3)
            {
                switch (dr["Description"].ToString() ?? "")
                {
                    case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            {
                                sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            {
                                sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
                        {
                            {
                                sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            {
                                sprOI_Sheet1.Cells[52, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of tax or rate levied on the basis of profits":
                        {
                            {
                                sprOI_Sheet1.Cells[53, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount paid as wealth tax":
                        {
                            {
                                sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
                        {
                            {
                                sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
                        {
                            {
                                sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any other disallowance":
                        {
                            {
                                sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }
                }
            }

            // OI [59,4] copies Schedule BP [78,5], which the add/less loop fills from the
            // prior-year section 40 rows. When there were no business rows, that loop did not run
            // and the cell keeps its earlier value.
            sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value);
            DataRow[] dr4;
            // Section 40A rows add into OI rows 61 to 65, so repeated descriptions sum.
            dr4 = dt1010.Select("SectionName = '40A'", "");
            foreach (DataRow dr in dr4)
            {
                switch (dr["Description"].ToString() ?? "")
                {
                    case "Amount paid to persons specified in section 40A(2)(b)":
                        {
                            {
                                sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
                        {
                            {
                                sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Provision for payment of gradiuty":
                        {
                            {
                                sprOI_Sheet1.Cells[63, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
                        {
                            {
                                sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any other disallowance":
                        {
                            {
                                sprOI_Sheet1.Cells[65, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[65, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }
                }
            }

            DataRow[] dr5;
            // Disallowable 43B amounts add into OI rows 79 to 87. The allowable ones in the next
            // loop use rows 68 to 76 with the same descriptions.
            dr5 = dt1010.Select("SectionName = '43B disallowable'", "");
            foreach (DataRow dr in dr5)
            {
                switch (dr["Description"].ToString() ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            {
                                sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    // Two spellings of the fund description both add to row 80.
                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
                        {
                            {
                                sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            {
                                sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            {
                                sprOI_Sheet1.Cells[82, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            {
                                sprOI_Sheet1.Cells[83, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            {
                                sprOI_Sheet1.Cells[84, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            {
                                sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            {
                                sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            {
                                sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }
                }
            }

            DataRow[] dr6;
            dr6 = dt1010.Select("SectionName = '43B Allowable'", "");
            foreach (DataRow dr in dr6)
            {
                switch (dr["Description"].ToString() ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            {
                                sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    // Only this spelling of the fund description is listed for allowable amounts,
                    // so a row stored with the other spelling adds nothing here.
                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                        {
                            {
                                sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            {
                                sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            {
                                sprOI_Sheet1.Cells[71, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            {
                                sprOI_Sheet1.Cells[72, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            {
                                sprOI_Sheet1.Cells[73, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            {
                                sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            {
                                sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            {
                                sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                                break;
                            }
                        }
                }
            }

            DataRow[] dr7;
            // 10A and 10AA rows go to their grid in dt1010 order, one grid row each. The grid
            // grows with the same spare-row rule as the activity grid.
            dr7 = dt1010.Select("SectionName in ('10A','10AA')", "");
            {
                // Row counter for the grid. It advances once per copied row, so the filled grid
                // rows stay contiguous from row 0.
                int rShtOIAdjRow = 0;
                foreach (DataRow dr in dr7)
                {
                    if (rShtOIAdjRow >= sprSch10AA_Sheet1.RowCount - 1)
                        sprSch10AA_Sheet1.RowCount += 1;
                    sprSch10AA_Sheet1.Cells[rShtOIAdjRow, 0].Value = dr["Description"].ToString();
                    // The amount is stored as a number through Val, so blank amounts show as 0.
                    sprSch10AA_Sheet1.Cells[rShtOIAdjRow, 1].Value = Conversion.Val(dr["Amount"].ToString());
                    rShtOIAdjRow = rShtOIAdjRow + 1;
                }
            }

            // The ICDS query reuses dt1010, so every use of the adjustment rows has to come before
            // this point.
            TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            // Clear empties the adjustment table before the variable is pointed at the new ICDS
            // result.
            dt1010.Clear();
            dt1010 = Connect.GetTable(TPITRMod1.strsql);
            for (int a = 0, loopTo26 = (int)(dt1010.Rows.Count - 1); a <= loopTo26; a++)
            {
                // Same spare-row growth as the other grids: the ICDS sheet always keeps one empty
                // row below the last one written.
                if (a >= sprSchICDS_Sheet1.RowCount - 1)
                    sprSchICDS_Sheet1.RowCount += 1;
                sprSchICDS_Sheet1.Cells[a, 0].Text = dt1010.Rows[a]["ICDSDesc"].ToString();
                // Increase, decrease and net effect are parsed with Val and written back as text,
                // so blank amounts show as 0.
                sprSchICDS_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(dt1010.Rows[a]["ICDSAmtInc"].ToString()));
                sprSchICDS_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(dt1010.Rows[a]["ICDSAmtDec"].ToString()));
                sprSchICDS_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(dt1010.Rows[a]["ICDSNetEffect"].ToString()));
            }

            // The ICDS handler runs before the second Schedule BP handler call. Both run whether
            // or not business rows were found.
            sprSchICDS_Change(null, null);
            sprSchBP_Change(null, null);
            TPITRMod1.strsql = "select * from GSTDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            // GST rows replace dt1010 again. Each gives a GSTIN and an amount in the GST grid,
            // which grows the same way.
            dt1010 = new DataTable();
            dt1010 = Connect.GetTable(TPITRMod1.strsql);
            for (int a = 0, loopTo27 = (int)(dt1010.Rows.Count - 1); a <= loopTo27; a++)
            {
                if (a >= sprGST_Sheet1.RowCount - 1)
                    sprGST_Sheet1.RowCount += 1;
                sprGST_Sheet1.Cells[a, 0].Text = dt1010.Rows[a]["GSTINNo"].ToString();
                sprGST_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(dt1010.Rows[a]["GSTAmt"].ToString()));
            }

            // Only the first yes/no row is used; its four stored answers are set as the combo
            // boxes' text.
            TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                {
                    var withBlock2 = dt1.Rows[0];
                    cboIncDclrdUs.Text = withBlock2["DeemedSecApp"].ToString();
                    cboTotalSalesExcOneCr.Text = withBlock2["Exceed1Crore"].ToString();
                    cboAgrOFAllAmtsRcvd.Text = withBlock2["AgregateReceive"].ToString();
                    cboAgrOFAllPayMade.Text = withBlock2["AgregateExp"].ToString();
                }
            }

            // dt1 is disposed here, after holding first the firm totals and then the yes/no row.
            dt1.Dispose();
        }
        #endregion
    }
}
