/*
 * Loads every business-and-profession record stored for the current assessee and assessment year
 * (TPITRMod1.intAssesseeNo and TPITRMod1.strAY) and writes it into the form's spreadsheet sheets:
 * the business activity grid, Schedule BP, the OI sheet, the 10AA, ICDS and GST grids, and four
 * combo boxes. Each query is built in the shared field TPITRMod1.strsql and run through
 * Connect.GetTable or Connect.Getsqlvalue, and the resulting DataTables are read row by row, with
 * Conversion.Val turning stored text into numbers. Many Schedule BP and OI cells are added to
 * rather than replaced, so the sheets are expected to start empty. Two Yes/No message boxes decide
 * where firm income and speculative or specified business results go. Once their cells are filled,
 * sprSchBP_Change and sprSchICDS_Change are called directly.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : Form
    {

        /// <summary>
        /// Everything is keyed by TPITRMod1.intAssesseeNo and TPITRMod1.strAY, so both must be set
        /// before the call. Several target cells, for example Schedule BP column 5 rows 67, 69, 70,
        /// 81 and 105 and many OI column 4 cells, are read back and added to. Running the method
        /// twice on sheets that were not reset therefore counts those amounts twice. The method
        /// also uses the form-level tables dt1, dtPL_44AE, dtBP_IncCredited and dtBP_Exempt, and
        /// clears or replaces each one as it goes.
        /// </summary>
        private void FillScheduleBP()
        {
            // Signed sum of NetProfitLoss over rows whose BusOrProfNature is "Speculation
            // Business". Despite the name it can be positive (a profit) or negative (a loss), and
            // later branches test the sign.
            double TotLossSpecBus = 0;
            // Signed sum of NetProfitLoss over rows whose nature is "Specified Business". Like the
            // speculation total, it can be positive or negative.
            double TotLossSpecifiedBus = 0;
            // Set to true inside the presumptive-income switch when a row's Business column is one
            // of the handled section values. It is reset to false at the end of every iteration,
            // so one row's flag never carries over to the next row.
            bool BussAdded = default;
            double Profit44AE = 0;
            // Net of the "Add" minus "Less" adjustment amounts for the one business row currently
            // being processed in the presumptive loop. It is reset to zero for each such row.
            double TotAddLess = 0;
            // AddTotAmt and LessTotAmt keep growing across the whole adjustment loop, through the
            // prior-period cases and the default case. They end up in Schedule BP rows 66 and 80.
            // NEPPInc totals the deemed-income rows written to rows 55 to 63. OI102Less is the
            // running Add minus Less difference shown in OI row 103.
            double AddTotAmt = 0, LessTotAmt = 0, NEPPInc = 0, OI102Less;
            DataTable dtBusiness = default, dtBook = default, dtBUssAdd = default, dtBAdj = default;
            bool IncFirm, blnpl;
            double noOfFirms, profitLossFirm;
            short a, loopTo, loopTo2, loopToBus, loopTo11, loopTo12;
            // The four queries all filter on the same assessee number and assessment year.
            // TPITRMod1.strsql is a shared module field, so it is overwritten just before each
            // GetTable call and holds only the most recent query text.
            TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' ";
            dtBusiness = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "'";
            dtBook = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            dtBUssAdd = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            dtBAdj = Connect.GetTable(TPITRMod1.strsql);

            // The whole Schedule BP block runs only when at least one business row exists. The
            // later schedules (37, 36, 40, 40A, 43B, 10AA, ICDS, GST and the yes/no details) run
            // regardless, since they read dtBAdj and their own tables.
            if (dtBusiness.Rows.Count > 0)
            {
                cboIsBusinessIncome.Text = "Yes";

                // The loop counter is a short, and the bound is Rows.Count - 1. With no rows the
                // bound is -1 and the body never runs.
                for (a = 0, loopTo = (short)(dtBusiness.Rows.Count - 1); a <= loopTo; a++)
                {
                    // The grid grows one row at a time so that one empty row always stays at the
                    // bottom. For example, with RowCount 3, writing index 2 finds 2 >= 2, so
                    // RowCount becomes 4 before row 2 is filled and row 3 stays empty.
                    if (a >= Conversions.ToInteger(Operators.SubtractObject(sprBusinessActivity_Sheet1.RowCount, 1)))
                    {
                        SheetView argSender = sprBusinessActivity_Sheet1;
                        var withBlock = argSender;
                        withBlock.RowCount += 1;
                    }

                    sprBusinessActivity_Sheet1.Cells[a, 0].Text = dtBusiness.Rows[a]["BusinessCode"].ToString();
                    // Strings.Replace with start 1 and count -1 removes every en dash from the
                    // stored name and nature text before it is shown.
                    sprBusinessActivity_Sheet1.Cells[a, 1].Text = Strings.Replace(dtBusiness.Rows[a]["BusinessName"].ToString(), "–", "", 1, -1, CompareMethod.Binary);
                    sprBusinessActivity_Sheet1.Cells[a, 2].Text = Strings.Replace(dtBusiness.Rows[a]["BusinessNature"].ToString(), "–", "", 1, -1, CompareMethod.Binary);
                    // The nature text is cut to its first 75 characters, so longer descriptions
                    // are shown only in part.
                    if (Strings.Len(sprBusinessActivity_Sheet1.Cells[a, 2].Text) > 75)
                    {
                        sprBusinessActivity_Sheet1.Cells[a, 2].Text = sprBusinessActivity_Sheet1.Cells[a, 2].Text.Substring(0, 75);
                    }

                    // The audit section column maps straight to "44AD" or "44ADA". Every other
                    // value, including an empty one, shows "NA" unless the row's Business column
                    // says it is a 44AE business, in which case it shows "44AE".
                    switch (dtBusiness.Rows[a]["AuditSection"].ToString() ?? "")
                    {
                        case "44AD":
                            {
                                sprBusinessActivity_Sheet1.Cells[a, 3].Text = "44AD";
                                break;
                            }

                        case "44ADA":
                            {
                                sprBusinessActivity_Sheet1.Cells[a, 3].Text = "44ADA";
                                break;
                            }

                        default:
                            {
                                sprBusinessActivity_Sheet1.Cells[a, 3].Text = "NA";

                                if (Operators.CompareString(dtBusiness.Rows[a]["Business"].ToString(), "44AE Details", false) == 0)
                                {
                                    sprBusinessActivity_Sheet1.Cells[a, 3].Text = "44AE";
                                    // The goods-carriage query is not limited to one business
                                    // serial number. Every 44AE business row therefore clears and
                                    // rebuilds dtPL_44AE from the same rows and recomputes the
                                    // same Profit44AE total.
                                    TPITRMod1.strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                                    var tin44AE = Connect.GetTable(TPITRMod1.strsql);
                                    Profit44AE = 0d;
                                    dtPL_44AE.Clear();
                                    for (int i = 0, loopTo1 = (short)(tin44AE.Rows.Count - 1); i <= loopTo1; i++)
                                    {
                                        var dr44AE = dtPL_44AE.NewRow();
                                        dr44AE["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr44AE["AY"] = TPITRMod1.strAY;
                                        // Each detail row takes its Description from the Tag of
                                        // P&L sheet cell row 118, column 5, the same cell that
                                        // receives the total at the end of this block. This ties
                                        // the detail rows to that cell.
                                        dr44AE["Description"] = sprPLAccount_Sheet1.Cells[118, 5].Tag;
                                        dr44AE["col1"] = Strings.UCase(tin44AE.Rows[i]["Desc44AE"].ToString());
                                        // OwnedType maps to OWN, LEASE or HIRED only for exact,
                                        // case-sensitive matches. Any other value leaves col2
                                        // unset on the new row.
                                        if (Operators.CompareString(tin44AE.Rows[i]["OwnedType"].ToString(), "Owned", false) == 0)
                                        {
                                            dr44AE["col2"] = "OWN";
                                        }
                                        else if (Operators.CompareString(tin44AE.Rows[i]["OwnedType"].ToString(), "Leased", false) == 0)
                                        {
                                            dr44AE["col2"] = "LEASE";
                                        }
                                        else if (Operators.CompareString(tin44AE.Rows[i]["OwnedType"].ToString(), "Hired", false) == 0)
                                        {
                                            dr44AE["col2"] = "HIRED";
                                        }

                                        dr44AE["col3"] = Conversion.Val(tin44AE.Rows[i]["NoofTon"].ToString());
                                        dr44AE["col4"] = Conversion.Val(tin44AE.Rows[i]["Months"].ToString());
                                        // The vehicle's income column takes the larger of the
                                        // shown income and the computed income. For example, shown
                                        // 60000 against computed 54000 gives 60000, and shown
                                        // 40000 against computed 54000 gives 54000. Equal values
                                        // take the shown figure.
                                        if (Conversion.Val(tin44AE.Rows[i]["Income44AEShown"].ToString()) >= Conversion.Val(tin44AE.Rows[i]["Income44AE"].ToString()))
                                        {
                                            dr44AE["col5"] = Conversion.Val(tin44AE.Rows[i]["Income44AEShown"].ToString());
                                            Profit44AE += Conversion.Val(tin44AE.Rows[i]["Income44AEShown"].ToString());
                                        }
                                        else
                                        {
                                            dr44AE["col5"] = Conversion.Val(tin44AE.Rows[i]["Income44AE"].ToString());
                                            // Applying Val a second time to a number already
                                            // produced by Val gives the same value, so this adds
                                            // the computed income exactly as the col5 line above
                                            // stores it.
                                            Profit44AE += Conversion.Val(Conversion.Val(tin44AE.Rows[i]["Income44AE"].ToString()));
                                        }

                                        dtPL_44AE.Rows.Add(dr44AE);
                                    }

                                    // Profit44AE is written as a numeric Value, not as Text, into
                                    // the P&L cell whose Tag labels the detail rows built above.
                                    sprPLAccount_Sheet1.Cells[118, 6].Value = Profit44AE;
                                }

                                break;
                            }
                    }
                }
                // These counters are set up for the firm and LLP pass. IncFirm makes sure firm
                // salary and interest are fetched from BussIncomeFromFirm at most once. blnpl
                // makes sure LIC agent income is added at most once.
                IncFirm = false;
                blnpl = false;
                noOfFirms = 0d;
                profitLossFirm = 0d;
                for (a = 0, loopTo2 = (short)(dtBusiness.Rows.Count - 1); a <= loopTo2; a++)
                {
                    // The non-short-circuit | evaluates both comparisons. Either nature, "Income
                    // from Firm" or "Income from LLP", adds the row's NetProfitLoss to
                    // profitLossFirm and counts it in noOfFirms.
                    if (Operators.CompareString(dtBusiness.Rows[a]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBusiness.Rows[a]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
                    {
                        profitLossFirm += Conversion.Val(dtBusiness.Rows[a]["NetProfitLoss"].ToString());
                        noOfFirms += 1;
                    }

                    // Only the first "LIC Agent" row with a NetProfitLoss of exactly 0 triggers
                    // this. Its query sums Income over every BussLICAgent row for the assessee and
                    // year, not only this business, and adds the total to Schedule BP row 69.
                    // blnpl then stops any later zero-profit LIC row from adding it again.
                    if (Conversion.Val(dtBusiness.Rows[a]["NetProfitLoss"].ToString()) == 0d & !blnpl & Operators.CompareString(dtBusiness.Rows[a]["BusOrProfNature"].ToString(), "LIC Agent", false) == 0)
                    {
                        TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "'";
                        sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()));
                        blnpl = true;
                    }
                }

                // When the firm and LLP total is positive, the user decides how salary and
                // interest from firms are placed. A Yes answer replaces rows 67 and 70 with the
                // firm totals. A No answer adds them only when some firm row has a zero
                // NetProfitLoss. A zero or negative total skips the question and uses the
                // zero-profit rule.
                if (profitLossFirm > 0d)
                {
                    if (Interaction.MsgBox("Whether income from Firm/LLP are included in P/L account under the Business head?", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
                    {
                        if (profitLossFirm > 0d & !IncFirm)
                        {
                            // TPITRMod1.blnIsMySql selects the SQL dialect. On SQL Server each
                            // column is converted to bigint before summing. On MySQL the columns
                            // are summed directly. Both forms return SalaryAllowable,
                            // InterestAllowable and TotalSalaryInterest under the same aliases.
                            if (!TPITRMod1.blnIsMySql)
                            {
                                TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                            }
                            else
                            {
                                TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                            }

                            dt1 = new DataTable();
                            dt1 = Connect.GetTable(TPITRMod1.strsql);
                            // In the Yes branch, rows 67 and 70 are assigned the firm totals,
                            // which replaces whatever they held. An aggregate with no matching
                            // rows can return a null sum, and Val turns that into 0.
                            if (dt1.Rows.Count > 0)
                            {
                                sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                                sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                            }

                            IncFirm = true;
                        }
                    }
                    else
                    {
                        // In the No branch, the firm totals are added on top of rows 67 and 70,
                        // but only when a firm or LLP row has a NetProfitLoss of exactly 0.
                        // IncFirm stops the loop from adding them a second time if more rows
                        // qualify.
                        for (int i = 0, loopTo3 = (short)(dtBusiness.Rows.Count - 1); i <= loopTo3; i++)
                        {
                            if (Conversion.Val(dtBusiness.Rows[i]["NetProfitLoss"].ToString()) == 0d & !IncFirm & (Operators.CompareString(dtBusiness.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBusiness.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0))
                            {
                                if (!TPITRMod1.blnIsMySql)
                                {
                                    TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                                }
                                else
                                {
                                    TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                                }

                                dt1 = new DataTable();
                                dt1 = Connect.GetTable(TPITRMod1.strsql);
                                if (dt1.Rows.Count > 0)
                                {
                                    sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                                }

                                IncFirm = true;
                            }
                        }
                    }
                }
                else
                {
                    // With no positive firm profit, the same zero-profit rule as the No branch
                    // applies without asking. For example, with a single firm row whose
                    // NetProfitLoss is 0, the summed salary and interest are added once to rows 67
                    // and 70.
                    for (int i = 0, loopTo4 = (short)(dtBusiness.Rows.Count - 1); i <= loopTo4; i++)
                    {
                        if (Conversion.Val(dtBusiness.Rows[i]["NetProfitLoss"].ToString()) == 0d & !IncFirm & (Operators.CompareString(dtBusiness.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBusiness.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0))
                        {
                            if (!TPITRMod1.blnIsMySql)
                            {
                                TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                            }
                            else
                            {
                                TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                            }

                            dt1 = new DataTable();
                            dt1 = Connect.GetTable(TPITRMod1.strsql);
                            if (dt1.Rows.Count > 0)
                            {
                                sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                                sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                            }

                            IncFirm = true;
                        }
                    }
                }

                // Salary, interest and commission from each book-of-account row are added to rows
                // 67, 70 and 69. This happens after the firm step, so these amounts accumulate on
                // top of the firm or LIC values already there.
                for (int i = 0, loopTo5 = (short)(dtBook.Rows.Count - 1); i <= loopTo5; i++)
                {
                    sprSchBP_Sheet1.Cells[67, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dtBook.Rows[i]["AOPSalary"].ToString()));
                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dtBook.Rows[i]["AOPInterest"].ToString()));
                    sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(dtBook.Rows[i]["AOPCommission"].ToString()));
                }

                // Only the two special natures are summed here. All other rows are counted in the
                // net profit cell in the branches below.
                for (int i = 0, loopTo6 = (short)(dtBusiness.Rows.Count - 1); i <= loopTo6; i++)
                {
                    if (Operators.CompareString(dtBusiness.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
                    {
                        TotLossSpecBus += Conversion.Val(dtBusiness.Rows[i]["NetProfitLoss"].ToString());
                    }
                    else if (Operators.CompareString(dtBusiness.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
                    {
                        TotLossSpecifiedBus += Conversion.Val(dtBusiness.Rows[i]["NetProfitLoss"].ToString());
                    }
                }

                // The question is asked only when speculation or specified business has a non-zero
                // total. Otherwise every row's NetProfitLoss goes straight into row 1.
                if (!(TotLossSpecBus == 0d) | !(TotLossSpecifiedBus == 0d))
                {
                    if (Interaction.MsgBox("Whether Net Profit Loss from Speculative / Specified Business Mention in Profit & Loss Account.", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
                    {
                        // Answering Yes means the P&L already includes these results. Row 1 gets
                        // every business row's NetProfitLoss, including the speculative and
                        // specified ones. Rows 2 and 3 show their separate totals, and rows 103
                        // and 108 copy those totals.
                        for (int i = 0, loopTo7 = dtBusiness.Rows.Count - 1; i <= loopTo7; i++)
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBusiness.Rows[i]["NetProfitLoss"].ToString()));
                        sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(TotLossSpecBus);
                        sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(TotLossSpecifiedBus);
                        sprSchBP_Sheet1.Cells[103, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text; // Speculation Business
                        sprSchBP_Sheet1.Cells[108, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
                    }
                    else
                    {
                        // Answering No means the P&L excludes them. Row 1 sums only rows whose
                        // nature is neither "Speculation Business" nor "Specified Business", using
                        // a DataTable.Select filter.
                        foreach (DataRow dr in dtBusiness.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", ""))
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dr["NetProfitLoss"].ToString()));

                        // If row 2 already holds a value, the speculation total goes to row 103.
                        // Otherwise a profit goes to row 104 and a loss goes to row 105 as a
                        // positive number. For example, a total of -5000 with row 2 empty writes
                        // 5000 to row 105, and a total of 0 writes nothing.
                        if (Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) != 0d)
                        {
                            sprSchBP_Sheet1.Cells[103, 5].Text = Conversions.ToString(TotLossSpecBus);
                        }
                        else if (TotLossSpecBus > 0d)
                        {
                            sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(TotLossSpecBus);
                        }
                        else if (TotLossSpecBus < 0d)
                        {
                            sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(-TotLossSpecBus);
                        }

                        // The specified business total is placed the same way. It goes to row 108
                        // when row 3 already holds a value, otherwise a profit goes to row 109 and
                        // a loss goes, negated, to row 110.
                        if (Conversion.Val(sprSchBP_Sheet1.Cells[3, 5].Value) != 0d)
                        {
                            sprSchBP_Sheet1.Cells[108, 5].Text = Conversions.ToString(TotLossSpecifiedBus);
                        }
                        else if (TotLossSpecifiedBus > 0d)
                        {
                            sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(TotLossSpecifiedBus);
                        }
                        else if (TotLossSpecifiedBus < 0d)
                        {
                            sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(-TotLossSpecifiedBus);
                        }
                    }
                }
                else
                {
                    for (int i = 0, loopTo8 = (short)(dtBusiness.Rows.Count - 1); i <= loopTo8; i++)
                        sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBusiness.Rows[i]["NetProfitLoss"].ToString()));
                }

                // Presumptive income (44AD / 44ADA / 44AE)
                for (a = 0, loopToBus = (short)(dtBusiness.Rows.Count - 1); a <= loopToBus; a++)
                {
                    // Presumptive income is computed only for rows that are neither speculation
                    // nor specified business. For each such row, the Business column selects how
                    // the presumed income is found, and that row's own adjustments are then
                    // compared against it.
                    if (Operators.CompareString(dtBusiness.Rows[a]["BusOrProfNature"].ToString(), "Speculation Business", false) != 0 & Operators.CompareString(dtBusiness.Rows[a]["BusOrProfNature"].ToString(), "Specified Business", false) != 0)
                    {
                        double PresumptiveIncome = 0d;
                        switch (dtBusiness.Rows[a]["Business"].ToString() ?? "")
                        {
                            // For a 44AD business the nature decides the source. LIC agent income
                            // comes from BussLICAgent for this business's SrNo. A government bonds
                            // agent sums GovtAgentIncome from matching book rows. Every other
                            // nature, civil construction included, sums DeemedProfit plus
                            // Account6per from matching book rows.
                            case "44AD Details":
                                {
                                    switch (dtBusiness.Rows[a]["BusOrProfNature"].ToString().Trim() ?? "")
                                    {
                                        case "LIC Agent":
                                            {
                                                TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "' And BussSrNo = " + dtBusiness.Rows[a]["SrNo"].ToString();
                                                PresumptiveIncome = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
                                                break;
                                            }

                                        case "Agents of Govt. Bonds & Securities":
                                            {
                                                // Book rows are matched to the business by comparing
                                                // BussSrNo and SrNo as text with an exact
                                                // comparison. A business with no book rows gets a
                                                // presumptive income of 0.
                                                for (int j = 0, loopToBook = dtBook.Rows.Count - 1; j <= loopToBook; j++)
                                                {
                                                    if (Operators.CompareString(dtBook.Rows[j]["BussSrNo"].ToString(), dtBusiness.Rows[a]["SrNo"].ToString(), false) == 0)
                                                    {
                                                        PresumptiveIncome += Conversion.Val(dtBook.Rows[j]["GovtAgentIncome"].ToString());
                                                    }
                                                }

                                                break;
                                            }

                                        case "Civil Construction (Contractor)":
                                        default:
                                            {
                                                for (int j = 0, loopToBook = dtBook.Rows.Count - 1; j <= loopToBook; j++)
                                                {
                                                    if (Operators.CompareString(dtBook.Rows[j]["BussSrNo"].ToString(), dtBusiness.Rows[a]["SrNo"].ToString(), false) == 0)
                                                    {
                                                        // For example, book rows for this business with
                                                        // DeemedProfit 80000 and Account6per 20000, and
                                                        // another with 10000 and 0, give a presumptive
                                                        // income of 110000.
                                                        PresumptiveIncome = PresumptiveIncome + Conversion.Val(dtBook.Rows[j]["DeemedProfit"].ToString()) + Conversion.Val(dtBook.Rows[j]["Account6per"].ToString());
                                                    }
                                                }

                                                break;
                                            }
                                    }

                                    BussAdded = true;
                                    break;
                                }

                            // For a 44ADA business, only DeemedProfit from the matching book rows
                            // is summed. No Account6per component is added.
                            case "44ADA Details":
                                {
                                    for (int j = 0, loopToBook = dtBook.Rows.Count - 1; j <= loopToBook; j++)
                                    {
                                        if (Operators.CompareString(dtBook.Rows[j]["BussSrNo"].ToString(), dtBusiness.Rows[a]["SrNo"].ToString(), false) == 0)
                                        {
                                            PresumptiveIncome += Conversion.Val(dtBook.Rows[j]["DeemedProfit"].ToString());
                                        }
                                    }

                                    BussAdded = true;
                                    break;
                                }

                            // A 44AF row sets the flag but leaves the presumptive income at 0. The
                            // output switch below has no 44AF case, so such a row updates no
                            // Schedule BP cell.
                            case "44AF Details":
                                {
                                    BussAdded = true;
                                    break;
                                }

                            case "44AE Details":
                                {
                                    // The 44AE presumptive income is the sum of Income44AE for
                                    // this business's SrNo. As with the firm query, the SQL Server
                                    // form converts to bigint and the MySQL form sums directly. A
                                    // null sum becomes 0 through Val.
                                    if (!TPITRMod1.blnIsMySql)
                                    {
                                        TPITRMod1.strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBusiness.Rows[a]["SrNo"].ToString();
                                    }
                                    else
                                    {
                                        TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBusiness.Rows[a]["SrNo"].ToString();
                                    }

                                    PresumptiveIncome = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
                                    BussAdded = true;
                                    break;
                                }
                        }

                        if (BussAdded)
                        {
                            // The adjustment total is rebuilt from scratch for every qualifying
                            // business. It adds every "Add" amount and subtracts every "Less"
                            // amount whose BussSrNo matches this business's SrNo. Rows of any
                            // other type are ignored.
                            double NetProfit = Conversion.Val(dtBusiness.Rows[a]["NetProfitLoss"].ToString());
                            TotAddLess = 0d;
                            for (int j = 0, loopToAdd = dtBUssAdd.Rows.Count - 1; j <= loopToAdd; j++)
                            {
                                if (Operators.CompareString(dtBUssAdd.Rows[j]["AddLessType"].ToString(), "Add", false) == 0 & Operators.CompareString(dtBUssAdd.Rows[j]["BussSrNo"].ToString(), dtBusiness.Rows[a]["SrNo"].ToString(), false) == 0)
                                {
                                    TotAddLess += Conversion.Val(dtBUssAdd.Rows[j]["AddLessAmt"].ToString());
                                }
                            }

                            for (int j = 0, loopToLess = dtBUssAdd.Rows.Count - 1; j <= loopToLess; j++)
                            {
                                if (Operators.CompareString(dtBUssAdd.Rows[j]["AddLessType"].ToString(), "Less", false) == 0 & Operators.CompareString(dtBUssAdd.Rows[j]["BussSrNo"].ToString(), dtBusiness.Rows[a]["SrNo"].ToString(), false) == 0)
                                {
                                    TotAddLess -= Conversion.Val(dtBUssAdd.Rows[j]["AddLessAmt"].ToString());
                                }
                            }

                            // The income shown is the larger of the adjusted book profit and the
                            // presumptive figure, and a tie keeps the book profit. For example, a
                            // NetProfit of 100000 with adds of 20000 and lesses of 5000 gives
                            // 115000. Against a presumptive 120000 this shows 120000, and against
                            // 110000 it shows 115000.
                            double IncomeShown = NetProfit + TotAddLess >= PresumptiveIncome ? NetProfit + TotAddLess : PresumptiveIncome;
                            // Results add up per section: 44AD rows into row 11, 44ADA rows into
                            // row 12 and 44AE rows into row 13. Two 44AD businesses therefore
                            // appear as one combined figure.
                            switch (dtBusiness.Rows[a]["Business"].ToString() ?? "")
                            {
                                case "44AD Details":
                                    {
                                        sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + IncomeShown);
                                        break;
                                    }

                                case "44ADA Details":
                                    {
                                        sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + IncomeShown);
                                        break;
                                    }

                                case "44AE Details":
                                    {
                                        sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + IncomeShown);
                                        break;
                                    }
                            }
                        }

                        BussAdded = false;
                    }
                }

                // Negative section totals are floored at zero. IIf evaluates both branches and
                // returns an object, which Conversions.ToString turns into "0" or the original
                // number.
                sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value)));
                sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value)));
                sprSchBP_Sheet1.Cells[13, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value)));
                // Rows 85 to 87 repeat the floored 44AD, 44ADA and 44AE totals so that they appear
                // in a second place on the schedule.
                sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value));
                sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value));
                sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value));
                if (dtBUssAdd.Rows.Count > 0)
                {
                    // Each adjustment row is routed by its trimmed description. Cases that use
                    // DataTable.Compute sum every row with that description across all businesses,
                    // so repeated descriptions just rewrite the same total. Cases that read the
                    // row's own AddLessAmt accumulate or overwrite per row, as each case notes.
                    for (int i = 0, loopTo9 = (short)(dtBUssAdd.Rows.Count - 1); i <= loopTo9; i++)
                    {
                        switch (dtBUssAdd.Rows[i]["AddLessDesc"].ToString().Trim() ?? "")
                        {
                            case "Depreciation debited to P & L A/c":
                                {
                                    // Compute returns DBNull when no row matches. Val of its
                                    // string form gives 0, so the cell always receives a number.
                                    sprSchBP_Sheet1.Cells[42, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
                                    break;
                                }

                            case "Depreciation allowable as per Income Tax act":
                                {
                                    sprSchBP_Sheet1.Cells[44, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
                                    break;
                                }

                            case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
                                {
                                    sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
                                    break;
                                }

                            // This description triggers the other-heads breakdown, which comes
                            // from dtBAdj rows in section "OtherHeadsIncome" rather than from the
                            // adjustment row itself. Rows 4 to 10 each get the sum for one
                            // description.
                            case "Income credited to P&L A/c consider under other heads of income":
                                {
                                    sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Salaries'").ToString()));
                                    sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[6, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
                                    double dInc = Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
                                    // dtBP_IncCredited is cleared and rebuilt with exactly two
                                    // rows, dividend and non-dividend other-source income. Both
                                    // rows carry the Tag of Schedule BP cell row 7, column 4 as
                                    // their Description, and row 7 receives their sum.
                                    dtBP_IncCredited.Clear();
                                    var drInc = dtBP_IncCredited.NewRow();
                                    drInc["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    drInc["AY"] = TPITRMod1.strAY;
                                    drInc["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                                    drInc["col1"] = "Dividend Income";
                                    drInc["col2"] = dInc;
                                    dtBP_IncCredited.Rows.Add(drInc);
                                    double dInc1 = Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
                                    drInc = dtBP_IncCredited.NewRow();
                                    drInc["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    drInc["AY"] = TPITRMod1.strAY;
                                    drInc["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                                    drInc["col1"] = "Other than Dividend Income";
                                    drInc["col2"] = dInc1;
                                    dtBP_IncCredited.Rows.Add(drInc);
                                    sprSchBP_Sheet1.Cells[7, 5].Value = dInc + dInc1;
                                    sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }

                            case "Expenses debited to P&L A/c considered under other heads of income":
                                {
                                    sprSchBP_Sheet1.Cells[31, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Salaries'").ToString()));
                                    sprSchBP_Sheet1.Cells[32, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[33, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
                                    sprSchBP_Sheet1.Cells[34, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
                                    sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }

                            case "Exempt Income included  in P & L A/c":
                                {
                                    // Shares of income from firms and from AOP/BOI go into rows 26
                                    // and 27. Every other exempt description is listed separately
                                    // in dtBP_Exempt below.
                                    sprSchBP_Sheet1.Cells[26, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
                                    sprSchBP_Sheet1.Cells[27, 5].Text = Conversions.ToString(Conversion.Val(dtBAdj.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
                                    // Rows from the "PL Exempt" section that are not one of the
                                    // two share descriptions are copied one by one into
                                    // dtBP_Exempt, which is cleared first. Each row is tagged with
                                    // Schedule BP cell row 28, column 3. Their amounts accumulate
                                    // in row 28, column 5.
                                    var AmtOth = dtBAdj.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
                                    dtBP_Exempt.Clear();

                                    foreach (DataRow dr in AmtOth)
                                    {
                                        DataRow drnew = dtBP_Exempt.NewRow();
                                        drnew["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        drnew["AY"] = TPITRMod1.strAY;
                                        drnew["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                                        drnew["col1"] = dr["Description"].ToString();
                                        drnew["col2"] = Conversion.Val(dr["Amount"].ToString());
                                        dtBP_Exempt.Rows.Add(drnew);
                                        sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + Conversion.Val(dr["Amount"].ToString());
                                    }

                                    break;
                                }

                            case "Expenses debited to P & L A/c related to exempt income":
                                {
                                    sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
                                    break;
                                }

                            case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
                                {
                                    sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
                                    // The 14A disallowance is also copied into OI row 104, column
                                    // 4, so both sheets show the same amount.
                                    sprOI_Sheet1.Cells[104, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 36":
                                {
                                    sprSchBP_Sheet1.Cells[48, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 37":
                                {
                                    sprSchBP_Sheet1.Cells[49, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40":
                                {
                                    sprSchBP_Sheet1.Cells[50, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
                                {
                                    sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c disallowable u/s 43B":
                                {
                                    sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
                                    break;
                                }

                            case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
                                {
                                    sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
                                    break;
                                }

                            case "Deemed income u/s 41":
                                {
                                    sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
                                    // The section 41 deemed income is mirrored as a numeric value
                                    // into OI row 102.
                                    sprOI_Sheet1.Cells[102, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value);
                                    break;
                                }

                            // The rows used here come from dtBAdj section "33", not from the
                            // adjustment row itself. Each known description writes its own amount
                            // as text into rows 55 to 63 and adds to NEPPInc. Row 64 then shows
                            // the running NEPPInc total. The 33AB and 33ABA amounts are also
                            // mirrored into OI rows 100 and 101.
                            case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
                                {
                                    var Amt33 = dtBAdj.Select("SectionName = '33'", "");
                                    foreach (DataRow dr in Amt33)
                                    {
                                        string strMatch = dr["Description"].ToString();
                                        switch (strMatch ?? "")
                                        {
                                            case "Deemed Income u/s 32AD":
                                                {
                                                    sprSchBP_Sheet1.Cells[55, 5].Text = dr["Amount"].ToString();
                                                    NEPPInc += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 33AB":
                                                {
                                                    sprSchBP_Sheet1.Cells[56, 5].Text = dr["Amount"].ToString();
                                                    NEPPInc += Conversion.Val(dr["Amount"].ToString());
                                                    sprOI_Sheet1.Cells[100, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 33ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[57, 5].Text = dr["Amount"].ToString();
                                                    NEPPInc += Conversion.Val(dr["Amount"].ToString());
                                                    sprOI_Sheet1.Cells[101, 4].Value = Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 35ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[58, 5].Text = dr["Amount"].ToString();
                                                    NEPPInc += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 35ABB":
                                                {
                                                    sprSchBP_Sheet1.Cells[59, 5].Text = dr["Amount"].ToString();
                                                    NEPPInc += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed Income u/s 40A(3A)":
                                                {
                                                    sprSchBP_Sheet1.Cells[60, 5].Text = dr["Amount"].ToString();
                                                    NEPPInc += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 72A":
                                                {
                                                    sprSchBP_Sheet1.Cells[61, 5].Text = dr["Amount"].ToString();
                                                    NEPPInc += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 80HHD":
                                                {
                                                    sprSchBP_Sheet1.Cells[62, 5].Text = dr["Amount"].ToString();
                                                    NEPPInc += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }

                                            case "Deemed income u/s 80-IA":
                                                {
                                                    sprSchBP_Sheet1.Cells[63, 5].Text = dr["Amount"].ToString();
                                                    NEPPInc += Conversion.Val(dr["Amount"].ToString());
                                                    break;
                                                }
                                        }
                                    }

                                    sprSchBP_Sheet1.Cells[64, 5].Text = Conversions.ToString(NEPPInc);
                                    break;
                                }

                            case "Deemed income under section 43CA":
                                {
                                    // From here the Compute result is converted to text directly,
                                    // without the Val step used in the earlier cases, so the cell
                                    // shows exactly what Compute returns.
                                    sprSchBP_Sheet1.Cells[65, 5].Text = Conversions.ToString(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'"));
                                    break;
                                }

                            case "Deduction allowable u/s 32(1)(iii)":
                                {
                                    sprSchBP_Sheet1.Cells[75, 5].Text = Conversions.ToString(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'"));
                                    break;
                                }

                            case "Deduction u/s 35 in excess of amount debited to P & L A/c":
                                {
                                    sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'"));
                                    break;
                                }

                            case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[78, 5].Text = Conversions.ToString(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'"));
                                    break;
                                }

                            case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'"));
                                    break;
                                }

                            // Two letter-case spellings of the same description are accepted. This
                            // row's own amount is added to row 105, which the speculation branch
                            // above may already have filled.
                            case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
                            case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
                                {
                                    sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Additions in accordance with section 28 to 44DA (Speculative Business)":
                                {
                                    sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Deduction in accordance with section 28 to 44DA (Specified Business)":
                                {
                                    // Specified business deductions and additions overwrite rows
                                    // 110 and 109 with this row's amount instead of adding to
                                    // them, so the last matching row wins.
                                    sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Additions in accordance with section 28 to 44DA (Specified Business)":
                                {
                                    sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            // ICDS decreases from both spellings accumulate in row 81. The 145A
                            // decrease case below adds to the same row.
                            case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
                            case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
                                {
                                    sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    // Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A
                                    if (Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()) > 0d)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    }

                                    break;
                                }

                            case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
                            case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
                                {
                                    sprSchBP_Sheet1.Cells[73, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    // Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A
                                    if (Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()) > 0d)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[73, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    }

                                    break;
                                }

                            // Prior-period income adds to AddTotAmt when its type is "Add" and to
                            // LessTotAmt for any other type. OI row 103 is then rewritten with the
                            // running difference. For example, Add 5000 followed by prior-period
                            // expenditure Less 2000 leaves OI row 103 at 3000.
                            case "Income of the prior period credited to the profit and loss account":
                                {
                                    if (Operators.ConditionalCompareObjectEqual(dtBUssAdd.Rows[i]["AddLessType"], "Add", false))
                                    {
                                        AddTotAmt += Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString());
                                    }
                                    else
                                    {
                                        LessTotAmt += Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString());
                                    }

                                    OI102Less = AddTotAmt - LessTotAmt;
                                    sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(OI102Less);
                                    break;
                                }

                            case "Expenditure of the prior period debited to the profit and loss account":
                                {
                                    // Prior-period expenditure treats "Less" as a deduction and
                                    // any other type as an addition, the reverse of the income
                                    // case above. It then refreshes OI row 103 in the same way.
                                    if (Operators.ConditionalCompareObjectEqual(dtBUssAdd.Rows[i]["AddLessType"], "Less", false))
                                    {
                                        LessTotAmt += Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString());
                                    }
                                    else
                                    {
                                        AddTotAmt += Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString());
                                    }

                                    OI102Less = AddTotAmt - LessTotAmt;
                                    sprOI_Sheet1.Cells[103, 4].Text = Conversions.ToString(OI102Less);
                                    break;
                                }

                            case "Deduction in accordance with section 35AD":
                                {
                                    // Section 35AD deductions and "Others income not included"
                                    // amounts accumulate row by row in rows 112 and 71.
                                    sprSchBP_Sheet1.Cells[112, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value) + Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Others income not included in profit and loss account":
                                {
                                    sprSchBP_Sheet1.Cells[71, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[71, 5].Value) + Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            default:
                                {
                                    // Descriptions with no case of their own go into the shared
                                    // running totals according to their type, which must be
                                    // exactly "Add" or "Less". A row of any other type is ignored.
                                    if (Operators.CompareString(dtBUssAdd.Rows[i]["AddLessType"].ToString(), "Add", false) == 0)
                                    {
                                        AddTotAmt += Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString());
                                    }
                                    else if (Operators.CompareString(dtBUssAdd.Rows[i]["AddLessType"].ToString(), "Less", false) == 0)
                                    {
                                        LessTotAmt += Conversion.Val(dtBUssAdd.Rows[i]["AddLessAmt"].ToString());
                                    }

                                    break;
                                }
                        }
                    }

                    // The running totals are written only after every adjustment row has been
                    // seen. Row 66 gets the additions and row 80 the deductions, including those
                    // from the prior-period cases.
                    sprSchBP_Sheet1.Cells[66, 5].Text = Conversions.ToString(AddTotAmt);
                    sprSchBP_Sheet1.Cells[80, 5].Text = Conversions.ToString(LessTotAmt);
                }

                // When speculation or specified business has a non-zero total, each such business
                // also picks up its own generic 28-to-44DA additions and deductions, found by
                // SrNo. These go to rows 104 and 105 for speculation and to rows 109 and 110 for
                // specified business.
                if (!(TotLossSpecBus == 0d) | !(TotLossSpecifiedBus == 0d))
                {
                    for (int i = 0, loopTo10 = (short)(dtBusiness.Rows.Count - 1); i <= loopTo10; i++)
                    {
                        if (Operators.ConditionalCompareObjectEqual(dtBusiness.Rows[i]["BusOrProfNature"], "Speculation Business", false))
                        {
                            // The Compute filter combines a description with BussSrNo equal to
                            // this business's SrNo, so only that business's adjustments are
                            // summed. A missing match gives DBNull, which Val turns into 0.
                            sprSchBP_Sheet1.Cells[104, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBusiness.Rows[i]["SrNo"].ToString()).ToString()));
                            sprSchBP_Sheet1.Cells[105, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBusiness.Rows[i]["SrNo"].ToString()).ToString()));
                        }
                        else if (Operators.ConditionalCompareObjectEqual(dtBusiness.Rows[i]["BusOrProfNature"], "Specified Business", false))
                        {
                            sprSchBP_Sheet1.Cells[109, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[109, 5].Value) + Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBusiness.Rows[i]["SrNo"].ToString()).ToString()));
                            sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) + Conversion.Val(dtBUssAdd.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBusiness.Rows[i]["SrNo"].ToString()).ToString()));
                        }
                    }
                }

                // The Schedule BP change handler is invoked directly with null sender and
                // arguments once every BP cell above is filled, so any value it derives from them
                // sees the final figures.
                sprSchBP_Change(null, null);
            }

            // Schedule 37 start
            var Amt37 = dtBAdj.Select("SectionName = '37'", "");
            // Section 37 disallowances accumulate into OI column 4 rows 38 to 46, one row per
            // known description. Descriptions that do not match exactly are skipped.
            foreach (DataRow dr in Amt37)
            {
                string strMatch = dr["Description"].ToString();
                switch (strMatch ?? "")
                {
                    case "Expenditure of capital nature":
                        {
                            sprOI_Sheet1.Cells[38, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[38, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Expenditure of personal nature":
                        {
                            sprOI_Sheet1.Cells[39, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[39, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
                        {
                            sprOI_Sheet1.Cells[40, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[40, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Expenditure on advertisement in any souvenir etc. published by political party":
                        {
                            sprOI_Sheet1.Cells[41, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[41, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Expenditure by way of penalty or fine":
                        {
                            sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[42, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any other penalty or fine":
                        {
                            sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
                        {
                            sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of any liability of a contingent nature":
                        {
                            sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any other amount not allowable u/s 37":
                        {
                            sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[46, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }
                }
            }

            // Schedule 36 start
            var Amt36 = dtBAdj.Select("SectionName = '36'", "");
            // Section 36 amounts are assigned rather than added to OI rows 18 to 35. If two dtBAdj
            // rows share a description, only the later one remains.
            foreach (DataRow dr in Amt36)
            {
                string strMatch = dr["Description"].ToString();
                switch (strMatch ?? "")
                {
                    case "Premium paid for insurance against risk of damage or destruction of stocks or store":
                        {
                            sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Premium paid for insurance on the health of employees":
                        {
                            sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
                        {
                            sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any amount of interest paid in respect of borrowed capital":
                        {
                            sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of discount on zero coupon bond":
                        {
                            sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to a reconginsed providend fund":
                        {
                            sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to an approved superannuation fund":
                        {
                            sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of contribution to a pension scheme referred to in section 80CCD":
                        {
                            sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to an approved graduity":
                        {
                            sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to any other fund":
                        {
                            sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
                        {
                            sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of bad & doubtful debts":
                        {
                            sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Provision for bad & doubtful debts":
                        {
                            sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount transfer to any special reserve":
                        {
                            sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Expenditure for the purpose of promoting family planning amongst employees":
                        {
                            sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
                        {
                            sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
                        {
                            sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }
                }
            }

            // Schedule 40 start
            var Amt40 = dtBAdj.Select("SectionName = '40'", "");
            // Section 40 amounts are likewise assigned to OI rows 49 to 57. "Any other
            // disallowance" here is matched only within section "40" rows, so it does not collide
            // with the same text under sections 36, 37 or 40A.
            foreach (DataRow dr in Amt40)
            {
                string strMatch = dr["Description"].ToString();
                switch (strMatch ?? "")
                {
                    case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
                        {
                            sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[52, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of tax or rate levied on the basis of profits":
                        {
                            sprOI_Sheet1.Cells[53, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount paid as wealth tax":
                        {
                            sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
                        {
                            sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
                        {
                            sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(dr["Amount"].ToString());
                            break;
                        }
                }
            }

            // Schedule 40A start
            sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value);
            // OI row 59 takes the Schedule BP row 78 value, which the adjustment loop filled from
            // prior-year section 40 items. The section 40A amounts then accumulate into OI rows 61
            // to 65.
            var Amt40A = dtBAdj.Select("SectionName = '40A'", "");
            foreach (DataRow dr in Amt40A)
            {
                string strMatch = dr["Description"].ToString();
                switch (strMatch ?? "")
                {
                    case "Amount paid to persons specified in section 40A(2)(b)":
                        {
                            sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
                        {
                            sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Provision for payment of gradiuty":
                        {
                            sprOI_Sheet1.Cells[63, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
                        {
                            sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[65, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[65, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }
                }
            }

            // Schedule 43(B) start
            var Amt43BDisallowable = dtBAdj.Select("SectionName = '43B disallowable'", "");
            // Section 43B disallowable sums accumulate into OI rows 79 to 87. Both spellings of
            // the provident fund description are accepted here.
            foreach (DataRow dr in Amt43BDisallowable)
            {
                string strMatch = dr["Description"].ToString();
                switch (strMatch ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
                        {
                            sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            sprOI_Sheet1.Cells[82, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            sprOI_Sheet1.Cells[83, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            sprOI_Sheet1.Cells[84, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }
                }
            }

            // Section 43B allowable sums accumulate into OI rows 68 to 76. The provident fund case
            // accepts only one spelling, unlike the disallowable case above.
            var Amt43BAllowable = dtBAdj.Select("SectionName = '43B Allowable'", "");
            foreach (DataRow dr in Amt43BAllowable)
            {
                string strMatch = dr["Description"].ToString();
                switch (strMatch ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                        {
                            sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            sprOI_Sheet1.Cells[71, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            sprOI_Sheet1.Cells[72, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            sprOI_Sheet1.Cells[73, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(dr["Amount"].ToString());
                            break;
                        }
                }
            }

            // Schedule 10AA start
            var Amt10AA = dtBAdj.Select("SectionName in ('10A','10AA')", "");
            // The short counter a is reused as the 10AA grid row index and advanced by hand,
            // because this loop walks a DataRow array rather than an indexed range. The grid keeps
            // one empty row at the bottom, in the same way as the business grid.
            a = 0;
            foreach (DataRow dr in Amt10AA)
            {
                if (a >= Conversions.ToInteger(Operators.SubtractObject(sprSch10AA_Sheet1.RowCount, 1)))
                {
                    SheetView argSender1 = sprSch10AA_Sheet1;
                    var withBlock1 = argSender1;
                    withBlock1.RowCount += 1;
                }

                sprSch10AA_Sheet1.Cells[a, 0].Value = dr["Description"].ToString();
                sprSch10AA_Sheet1.Cells[a, 1].Value = Conversion.Val(dr["Amount"].ToString());
                a = (short)(a + 1);
            }

            // Schedule ICDS start
            TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            // dtBAdj is no longer needed for adjustments at this point, so it is cleared and then
            // replaced by the ScheduleICDS rows for the same assessee and year.
            dtBAdj.Clear();
            dtBAdj = Connect.GetTable(TPITRMod1.strsql);
            for (a = 0, loopTo11 = (short)(dtBAdj.Rows.Count - 1); a <= loopTo11; a++)
            {
                if (a >= Conversions.ToInteger(Operators.SubtractObject(sprSchICDS_Sheet1.RowCount, 1)))
                {
                    SheetView argSender2 = sprSchICDS_Sheet1;
                    var withBlock2 = argSender2;
                    withBlock2.RowCount += 1;
                }

                sprSchICDS_Sheet1.Cells[a, 0].Text = dtBAdj.Rows[a]["ICDSDesc"].ToString();
                // The increase, decrease and net-effect columns are passed through Val, so empty
                // or non-numeric stored values show as 0.
                sprSchICDS_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(dtBAdj.Rows[a]["ICDSAmtInc"].ToString()));
                sprSchICDS_Sheet1.Cells[a, 2].Text = Conversions.ToString(Conversion.Val(dtBAdj.Rows[a]["ICDSAmtDec"].ToString()));
                sprSchICDS_Sheet1.Cells[a, 3].Text = Conversions.ToString(Conversion.Val(dtBAdj.Rows[a]["ICDSNetEffect"].ToString()));
            }

            // The ICDS change handler runs first and the Schedule BP handler runs after it. This
            // lets BP recalculation see the freshly filled ICDS grid, and it runs even when no
            // business rows exist.
            sprSchICDS_Change(null, null);
            sprSchBP_Change(null, null);
            // Schedule ICDS end

            // Schedule GST start
            TPITRMod1.strsql = "select * from GSTDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            // dtBAdj is replaced again, this time with the GST rows. Each row fills one line of
            // the GST grid, which keeps one empty row at the bottom.
            dtBAdj = new DataTable();
            dtBAdj = Connect.GetTable(TPITRMod1.strsql);
            for (a = 0, loopTo12 = (short)(dtBAdj.Rows.Count - 1); a <= loopTo12; a++)
            {
                if (a >= Conversions.ToInteger(Operators.SubtractObject(sprGST_Sheet1.RowCount, 1)))
                {
                    SheetView argSender3 = sprGST_Sheet1;
                    var withBlock3 = argSender3;
                    withBlock3.RowCount += 1;
                }

                sprGST_Sheet1.Cells[a, 0].Text = dtBAdj.Rows[a]["GSTINNo"].ToString();
                sprGST_Sheet1.Cells[a, 1].Text = Conversions.ToString(Conversion.Val(dtBAdj.Rows[a]["GSTAmt"].ToString()));
            }
            // Schedule GST end

            TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            // Only the first yes/no row is read. Its four fields set the combo boxes' text
            // directly, and if no row exists the boxes keep their current text.
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                cboIncDclrdUs.Text = dt1.Rows[0]["DeemedSecApp"].ToString();
                cboTotalSalesExcOneCr.Text = dt1.Rows[0]["Exceed1Crore"].ToString();
                cboAgrOFAllAmtsRcvd.Text = dt1.Rows[0]["AgregateReceive"].ToString();
                cboAgrOFAllPayMade.Text = dt1.Rows[0]["AgregateExp"].ToString();
            }

            // dt1 is a form-level field. It is disposed here after its last use in this method and
            // is reassigned with a new DataTable before any later use above.
            dt1.Dispose();
        }
    }
}
