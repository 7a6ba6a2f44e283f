/*
 * Fills the business and profession grids of the return form for the current assessee and
 * assessment year. It reads the business list, book accounts, add/less adjustments and
 * section-wise adjustments from the database, writes them into the activity grid, the BP schedule,
 * the P&L grid and the other-information grid, and then loads the 10A/10AA, ICDS, GST and yes/no
 * details. Every query is built in the static TPITRMod1.strsql from TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY, so each query string must be run before the next one is written there. Many
 * schedule cells are added onto their current value rather than set, so what a cell holds
 * beforehand becomes part of the total. The BP and ICDS change handlers are called after the grids
 * are filled.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private void FillScheduleBP()
        {

            // t sums NetProfitLoss over "Speculation Business" rows and AS over "Specified
            // Business" rows. Both start at zero, and later tests of "either is non-zero" decide
            // whether the speculative/specified handling runs at all. IsFound is set by the
            // presumptive-income switch to show that a business row matched a handled Business
            // type.
            double t = 0, AS = 0;
            bool IsFound = false;
            DataTable dtBussinesList, dtBusiness, dtAddLess, dtAdjustment;
            // The loops cast Count - 1 to Int16 and test i <= that bound. With zero rows the bound
            // is -1, so the body never runs.
            Int16 i;
            double d1, d2;
            // dDeemed is the running total of the section '33' deemed-income amounts. It starts at
            // zero here and is not cleared in the add/less loop, so every pass through the
            // deemed-income branch adds to the same total.
            double dDeemed = 0;
            double DiffICProirePeriod;
            string sValue;

            // The assessee number is placed in the query unquoted and the AY inside quotes. Each
            // of the four queries below reuses TPITRMod1.strsql, so a query has to be passed to
            // Connect.GetTable before the next assignment overwrites it.
            TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' ";
            dtBussinesList = new DataTable();
            // The empty DataTable created on the line before is replaced by whatever GetTable
            // returns. The same pattern is used for every table below.
            dtBussinesList = Connect.GetTable(TPITRMod1.strsql);

            // BookAccountDetails rows carry a BussSrNo that is matched against the SrNo of a
            // business row. They supply the AOP salary, interest and commission amounts as well as
            // the deemed-profit figures for presumptive businesses.
            TPITRMod1.strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "'";
            dtBusiness = new DataTable();
            dtBusiness = Connect.GetTable(TPITRMod1.strsql);

            // dtAddLess holds the per-business add/less items: BussSrNo, AddLessType ("Add" or
            // "Less"), AddLessDesc and AddLessAmt. The variable is later reused for the ICDS and
            // GST tables, so everything that depends on the add/less items has to run before that
            // reuse.
            TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            dtAddLess = new DataTable();
            dtAddLess = Connect.GetTable(TPITRMod1.strsql);

            // dtAdjustment rows are keyed by SectionName and Description and carry an Amount.
            // Every Compute and Select filter below works on this in-memory table rather than on a
            // new query.
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            dtAdjustment = new DataTable();
            dtAdjustment = Connect.GetTable(TPITRMod1.strsql);
            // The whole schedule BP computation is skipped when the assessee has no business rows.
            // The section 36/37/40/40A/43B, 10A/10AA, ICDS, GST and yes/no steps further down
            // still run in that case.
            if (dtBussinesList.Rows.Count > 0)
            {
                for (i = 0; i <= (Int16)(dtBussinesList.Rows.Count - 1); i = (Int16)(i + 1))
                {
                    // The activity grid grows one row at a time once the index reaches its last
                    // row, which leaves one spare row after the data. For example, with RowCount
                    // 3, rows 0 and 1 are filled directly; at i = 2 the test 2 >= 2 adds a row,
                    // making 4.
                    if (i >= Convert.ToInt16(sprBusinessActivity_Sheet1.RowCount - 1))
                    {
                        var withBlock = sprBusinessActivity_Sheet1; withBlock.RowCount = withBlock.RowCount + 1;
                    }
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = dtBussinesList.Rows[i]["BusinessCode"].ToString();
                    // Strings.Replace with start 1, count -1 and a binary compare removes every en
                    // dash from the business name and the nature text before they are shown.
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = Strings.Replace(dtBussinesList.Rows[i]["BusinessName"].ToString(), "–", "", 1, -1, CompareMethod.Binary);
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = Strings.Replace(dtBussinesList.Rows[i]["BusinessNature"].ToString(), "–", "", 1, -1, CompareMethod.Binary);
                    // The nature text is cut to its first 75 characters. Strings.Len measures the
                    // text already written to the cell, after the dashes were removed.
                    if (Strings.Len(sprBusinessActivity_Sheet1.Cells[i, 2].Text) > 75)
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 2].Text = sprBusinessActivity_Sheet1.Cells[i, 2].Text.Substring(0, 75);
                    }
                    // Column 3 shows the AuditSection only when it is exactly "44AD" or "44ADA".
                    // Any other value becomes "NA", unless the row's Business column is "44AE
                    // Details", in which case "44AE" is shown and the goods-carriage detail is
                    // built.
                    sValue = dtBussinesList.Rows[i]["AuditSection"].ToString();
                    if ((sValue ?? "") == ("44AD" ?? ""))
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AD";
                    }
                    else if ((sValue ?? "") == ("44ADA" ?? ""))
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44ADA";
                    }
                    else
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 3].Text = "NA";
                        if (dtBussinesList.Rows[i]["Business"].ToString() == "44AE Details")
                        {
                            sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AE";
                            // This query loads every goods-carriage row for the assessee and year,
                            // not only those with this business's SrNo. If more than one business
                            // row is "44AE Details", each one clears dtPL_44AE and rebuilds it,
                            // together with the P&L total, from the same full set.
                            TPITRMod1.strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
                            DataTable dt44ae = Connect.GetTable(TPITRMod1.strsql);
                            d1 = 0;
                            // dtPL_44AE is cleared first so it holds only the vehicles from this
                            // query. d1 is reset so that the total written to the P&L grid covers
                            // only these vehicles.
                            dtPL_44AE.Clear();
                            for (Int16 j = 0, loopTo = (Int16)(dt44ae.Rows.Count - 1); j <= loopTo; j = (Int16)(j + 1))
                            {
                                DataRow dr = dtPL_44AE.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                // Each detail row takes its Description from the Tag of P&L cell
                                // (118,5), which links the rows to that P&L line.
                                dr["Description"] = sprPLAccount_Sheet1.Cells[118, 5].Tag;
                                dr["col1"] = Strings.UCase(dt44ae.Rows[j]["Desc44AE"].ToString());
                                // OwnedType is mapped to "OWN", "LEASE" or "HIRED". Any other
                                // value leaves col2 unset on the new row.
                                if (dt44ae.Rows[j]["OwnedType"].ToString() == "Owned")
                                {
                                    dr["col2"] = "OWN";
                                }

                                else if (dt44ae.Rows[j]["OwnedType"].ToString() == "Leased")
                                {
                                    dr["col2"] = "LEASE";
                                }

                                else if (dt44ae.Rows[j]["OwnedType"].ToString() == "Hired")
                                {
                                    dr["col2"] = "HIRED";
                                }

                                // Tonnage and months are parsed with Conversion.Val, which reads
                                // the leading numeric part of the text and gives 0 for text that
                                // does not start with a number.
                                dr["col3"] = Convert.ToDouble(Conversion.Val(dt44ae.Rows[j]["NoofTon"].ToString()));
                                dr["col4"] = Convert.ToDouble(Conversion.Val(dt44ae.Rows[j]["Months"].ToString()));
                                // For each vehicle the larger of the shown income and the computed
                                // 44AE income is stored and totalled; a tie takes the shown
                                // figure. For example, shown 50000 against computed 45000 stores
                                // 50000 and adds 50000 to d1. Shown 40000 against computed 45000
                                // stores 45000.
                                if (Conversion.Val(dt44ae.Rows[j]["Income44AEShown"].ToString()) >= Conversion.Val(dt44ae.Rows[j]["Income44AE"].ToString()))
                                {
                                    dr["col5"] = Convert.ToDouble(Conversion.Val(dt44ae.Rows[j]["Income44AEShown"].ToString()));
                                    d1 = d1 + Conversion.Val(dt44ae.Rows[j]["Income44AEShown"].ToString());
                                }

                                else
                                {
                                    dr["col5"] = Convert.ToDouble(Conversion.Val(dt44ae.Rows[j]["Income44AE"].ToString()));
                                    d1 = d1 + Conversion.Val(Conversion.Val(dt44ae.Rows[j]["Income44AE"].ToString()));
                                }

                                dtPL_44AE.Rows.Add(dr);
                            }

                            // The total of the chosen vehicle incomes becomes the value of P&L
                            // cell (118,6). This is set, not added, so the last 44AE business row
                            // processed decides it.
                            sprPLAccount_Sheet1.Cells[118, 6].Value = d1;
                        }
                    }
                }

                // IsIncomeShown and LICShown make the firm/LLP lookup and the LIC lookup run at
                // most once each. Both queries sum over every matching record for the assessee and
                // year, so a second run would add the same totals again.
                bool IsIncomeShown = false;
                bool LICShown = false;

                // When the checkbox is ticked, the profit already shown for firm/LLP rows is
                // netted against the allowable salary or interest. Otherwise the allowable amounts
                // are added in full.
                if (ChkMultipleIncomeFromFirm.Checked)
                {
                    d1 = 0;
                    for (i = 0; i <= (Int16)(dtBussinesList.Rows.Count - 1); i = (Int16)(i + 1))
                    {
                        // d1 grows with each firm/LLP row as the loop advances. When the lookup
                        // fires on the first zero-profit firm/LLP row, d1 holds only the rows up
                        // to that one. The | operator evaluates both comparisons, which gives the
                        // same result as || here.
                        if (dtBussinesList.Rows[i]["BusOrProfNature"].ToString() == "Income from Firm" | dtBussinesList.Rows[i]["BusOrProfNature"].ToString() == "Income from LLP")
                        {
                            d1 = d1 + Conversion.Val(dtBussinesList.Rows[i]["NetProfitLoss"].ToString());
                        }

                        // The lookup is triggered only by a firm or LLP row whose NetProfitLoss is
                        // exactly zero, and only once.
                        if (Conversion.Val(dtBussinesList.Rows[i]["NetProfitLoss"].ToString()) == 0 & !IsIncomeShown & (dtBussinesList.Rows[i]["BusOrProfNature"].ToString() == "Income from Firm" | dtBussinesList.Rows[i]["BusOrProfNature"].ToString() == "Income from LLP"))
                        {
                            // blnIsMySql selects the SQL dialect. The non-MySQL form converts each
                            // column to bigint before summing, and the MySQL form sums the columns
                            // directly. Both return the same three aliases.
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
                                // The first test that passes wins. If salary exceeds d1, row 67 is
                                // set to salary - d1. Otherwise, if interest exceeds d1, row 70 is
                                // set to interest - d1. Otherwise d1 is added to both rows.
                                // Example: salary 120000 and d1 20000 give row 67 = 100000. Salary
                                // 10000, interest 30000 and d1 20000 give row 70 = 10000.
                                if (Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()) > d1)
                                {
                                    // A double minus a double plus "" turns the result into text
                                    // with default number formatting. The first two branches
                                    // overwrite the cell text, while the third adds to the cell's
                                    // current value.
                                    sprSchBP_Sheet1.Cells[67, 5].Text = Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()) - d1 + "";
                                }

                                else if (Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()) > d1)
                                {
                                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()) - d1 + "";
                                }

                                else
                                {
                                    sprSchBP_Sheet1.Cells[67, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + d1 + "";
                                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + d1 + "";
                                }
                            }

                            IsIncomeShown = true;
                        }

                        // The LIC Agent total is taken from BussLICAgent across all LIC businesses
                        // and added to row 69. It is triggered once, by the first LIC Agent row
                        // with zero NetProfitLoss.
                        if (Conversion.Val(dtBussinesList.Rows[i]["NetProfitLoss"].ToString()) == 0 & !LICShown & dtBussinesList.Rows[i]["BusOrProfNature"].ToString() == "LIC Agent")
                        {
                            // had to write this seperately as primary income cannot be picked from BussinessName hence need to specify case seperateley
                            TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "'";
                            sprSchBP_Sheet1.Cells[69, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()) + "";
                            LICShown = true;
                        }
                    }
                }

                else
                {
                    // Without the checkbox, the same zero-profit firm/LLP trigger adds the full
                    // SalaryAllowable and InterestAllowable sums to rows 67 and 70 with no
                    // netting.
                    for (i = 0; i <= (Int16)(dtBussinesList.Rows.Count - 1); i = (Int16)(i + 1))
                    {
                        if (Conversion.Val(dtBussinesList.Rows[i]["NetProfitLoss"].ToString()) == 0 & !IsIncomeShown & (dtBussinesList.Rows[i]["BusOrProfNature"].ToString() == "Income from Firm" | dtBussinesList.Rows[i]["BusOrProfNature"].ToString() == "Income from LLP"))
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
                                // An aggregate over no matching rows comes back as a null field.
                                // Its text is empty, so Conversion.Val gives 0 and the cell keeps
                                // its value.
                                sprSchBP_Sheet1.Cells[67, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()) + "";
                                sprSchBP_Sheet1.Cells[70, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()) + "";
                            }

                            IsIncomeShown = true;
                        }

                        if (Conversion.Val(dtBussinesList.Rows[i]["NetProfitLoss"].ToString()) == 0 & !LICShown & dtBussinesList.Rows[i]["BusOrProfNature"].ToString() == "LIC Agent")
                        {
                            // had to write this seperately as primary income cannot be picked from BussinessName hence need to specify case seperateley
                            TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "'";
                            sprSchBP_Sheet1.Cells[69, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString()) + "";
                            LICShown = true;
                        }
                    }
                }

                // TO capture  AOP which is not mentioned in Business  details
                for (Int16 j = 0, loopTo1 = (Int16)(dtBusiness.Rows.Count - 1); j <= loopTo1; j = (Int16)(j + 1))
                {
                    // AOP salary, interest and commission from every book-account row are added to
                    // rows 67, 70 and 69. Those cells therefore combine the firm/LIC amounts above
                    // with the AOP amounts.
                    sprSchBP_Sheet1.Cells[67, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[67, 5].Value) + Conversion.Val(dtBusiness.Rows[j]["AOPSalary"].ToString()) + "";
                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[70, 5].Value) + Conversion.Val(dtBusiness.Rows[j]["AOPInterest"].ToString()) + "";
                    sprSchBP_Sheet1.Cells[69, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[69, 5].Value) + Conversion.Val(dtBusiness.Rows[j]["AOPCommission"].ToString()) + "";
                }

                // This pass only totals the speculation (t) and specified (AS) results. Every
                // other nature is ignored here.
                for (Int16 k = 0, loopTo2 = (Int16)(dtBussinesList.Rows.Count - 1); k <= loopTo2; k = (Int16)(k + 1))
                {
                    if (dtBussinesList.Rows[k]["BusOrProfNature"].ToString() == "Speculation Business")
                    {
                        t = t + Conversion.Val(dtBussinesList.Rows[k]["NetProfitLoss"].ToString());
                    }
                    else if (dtBussinesList.Rows[k]["BusOrProfNature"].ToString() == "Specified Business")
                    {
                        AS = AS + Conversion.Val(dtBussinesList.Rows[k]["NetProfitLoss"].ToString());
                    }
                }

                // The branch runs when either total is non-zero, and the user's answer to the
                // message box decides where those results go. A Yes answer means they are already
                // inside the P&L figure, so row 1 takes every business's result and rows 2 and 3
                // carry t and AS. A No answer keeps them out of row 1.
                if (t != 0 | AS != 0)
                {
                    if (Interaction.MsgBox("Whether Net Profit Loss from Speculative / Specified Business Mention in Profit & Loss Account.", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
                    {

                        // noraml profit is not shown directly in prolift loss schedule as it may include agri income hence cal normal profit below
                        for (Int16 k = 0, loopTo3 = (Int16)(dtBussinesList.Rows.Count - 1); k <= loopTo3; k = (Int16)(k + 1))
                        {
                            // Row 1 accumulates NetProfitLoss of every business row, including
                            // speculation and specified ones, on top of its current value.
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBussinesList.Rows[k]["NetProfitLoss"].ToString()) + "";
                        }

                        sprSchBP_Sheet1.Cells[2, 5].Text = t + "";
                        sprSchBP_Sheet1.Cells[3, 5].Text = AS + "";
                        // Rows 103 and 108 copy the text just written to rows 2 and 3, so both
                        // places show the same speculation and specified totals.
                        sprSchBP_Sheet1.Cells[103, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
                        sprSchBP_Sheet1.Cells[108, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
                    }
                    else
                    {
                        // DataTable.Select with a Not In filter returns every business row whose
                        // nature is neither speculation nor specified. Only those rows feed row 1
                        // in this branch.
                        var foundRows = dtBussinesList.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");
                        for (int k = 0; k < foundRows.Length; k++)
                        {
                            var row = foundRows[k];
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(row["NetProfitLoss"].ToString()) + "";
                        }

                        // Row 2 is not written in this branch, so its current value decides the
                        // placement. If it is non-zero, t goes to row 103. Otherwise a profit goes
                        // to row 104 and a loss goes to row 105 as a positive figure. For example,
                        // t = -5000 with row 2 empty writes 5000 to row 105.
                        if (Conversion.Val(sprSchBP_Sheet1.Cells[2, 5].Value) != 0)
                        {
                            sprSchBP_Sheet1.Cells[103, 5].Text = t + "";
                        }
                        else if (t > 0)
                        {
                            sprSchBP_Sheet1.Cells[104, 5].Text = t + "";
                        }
                        else if (t < 0)
                        {
                            sprSchBP_Sheet1.Cells[105, 5].Text = -t + "";
                        }

                        // The specified-business total goes to row 108 whatever its sign.
                        sprSchBP_Sheet1.Cells[108, 5].Text = AS + "";
                    }
                }
                else
                {
                    // With no speculation or specified result, row 1 simply accumulates every
                    // business row's NetProfitLoss.
                    for (Int16 k = 0, loopTo4 = (Int16)(dtBussinesList.Rows.Count - 1); k <= loopTo4; k = (Int16)(k + 1))
                    {
                        sprSchBP_Sheet1.Cells[1, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBussinesList.Rows[k]["NetProfitLoss"].ToString()) + "";
                    }
                }

                // TO Update Data in Sch BP
                // For Non Speculative & Non Specified Business
                for (Int16 x = 0, loopTo5 = (Int16)(dtBussinesList.Rows.Count - 1); x <= loopTo5; x = (Int16)(x + 1))
                {
                    // For each ordinary business, d1 becomes the minimum income required for its
                    // Business type, and d2, computed below, is its book result after add/less
                    // items. IsFound marks that the type was recognised.
                    if (dtBussinesList.Rows[x]["BusOrProfNature"].ToString() != "Speculation Business" & dtBussinesList.Rows[x]["BusOrProfNature"].ToString() != "Specified Business")
                    {
                        d1 = 0;
                        switch (dtBussinesList.Rows[x]["Business"].ToString() ?? "")
                        {

                            case "44AD Details":
                                {
                                    // Within 44AD the nature, trimmed, chooses where the
                                    // presumptive figure comes from. Civil construction and the
                                    // default case both sum DeemedProfit plus Account6per over the
                                    // book-account rows whose BussSrNo equals this row's SrNo.
                                    string sNature = dtBussinesList.Rows[x]["BusOrProfNature"].ToString().Trim();
                                    if ((sNature ?? "") == ("Civil Construction (Contractor)" ?? ""))
                                    {
                                        for (var y = 0; y <= (int)dtBusiness.Rows.Count - 1; y += 1)
                                        {
                                            if (dtBusiness.Rows[y]["BussSrNo"].ToString() == dtBussinesList.Rows[x]["SrNo"].ToString())
                                            {
                                                d1 = d1 + Conversion.Val(dtBusiness.Rows[y]["DeemedProfit"].ToString()) + Conversion.Val(dtBusiness.Rows[y]["Account6per"].ToString());
                                            }
                                        }
                                    }

                                    else if ((sNature ?? "") == ("LIC Agent" ?? ""))
                                    {
                                        // had to write this seperately as primary income cannot be picked from BussinessName hence need to specify case seperateley
                                        TPITRMod1.strsql = "SELECT sum(Income) FROM BussLICAgent WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " And AY = '" + TPITRMod1.strAY + "' And BussSrNo = " + dtBussinesList.Rows[x]["SrNo"].ToString();
                                        // For an LIC agent under 44AD, d1 is replaced by the
                                        // BussLICAgent income summed for this business's SrNo
                                        // only. It is assigned rather than added.
                                        d1 = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
                                    }

                                    else if ((sNature ?? "") == ("Agents of Govt. Bonds & Securities" ?? ""))
                                    {
                                        // had to write this seperately as primary income cannot be picked from BussinessName hence need to specify case seperateley
                                        for (Int16 j = 0, loopTo6 = (Int16)(dtBusiness.Rows.Count - 1); j <= loopTo6; j = (Int16)(j + 1))
                                        {
                                            if (dtBusiness.Rows[j]["BussSrNo"].ToString() == dtBussinesList.Rows[x]["SrNo"].ToString())
                                            {
                                                // For agents of government bonds, d1 sums
                                                // GovtAgentIncome over the book-account rows linked
                                                // by SrNo.
                                                d1 = d1 + Conversion.Val(dtBusiness.Rows[j]["GovtAgentIncome"].ToString());
                                            }
                                        }
                                    }

                                    else
                                    {
                                        for (Int16 j = 0, loopTo7 = (Int16)(dtBusiness.Rows.Count - 1); j <= loopTo7; j = (Int16)(j + 1))
                                        {
                                            if (dtBusiness.Rows[j]["BussSrNo"].ToString() == dtBussinesList.Rows[x]["SrNo"].ToString())
                                            {
                                                d1 = d1 + Conversion.Val(dtBusiness.Rows[j]["DeemedProfit"].ToString()) + Conversion.Val(dtBusiness.Rows[j]["Account6per"].ToString());
                                            }
                                        }
                                    }

                                    IsFound = true;
                                    break;
                                }
                            case "44ADA Details":
                                {
                                    // For 44ADA only DeemedProfit from the linked book-account
                                    // rows is used; Account6per is not added.
                                    for (Int16 j = 0, loopTo8 = (Int16)(dtBusiness.Rows.Count - 1); j <= loopTo8; j = (Int16)(j + 1))
                                    {
                                        if (dtBusiness.Rows[j]["BussSrNo"].ToString() == dtBussinesList.Rows[x]["SrNo"].ToString())
                                        {
                                            d1 = d1 + Conversion.Val(dtBusiness.Rows[j]["DeemedProfit"].ToString());
                                        }
                                    }

                                    IsFound = true;
                                    break;
                                }
                            case "44AF Details":
                                {
                                    // 44AF sets IsFound with d1 still zero. Neither output switch
                                    // below has a 44AF case, so nothing is written to the schedule
                                    // for it.
                                    IsFound = true;
                                    break;
                                }
                            case "44AE Details":
                                {
                                    // For 44AE, d1 is the sum of the computed Income44AE for this
                                    // business's SrNo. The dialect choice is the same as for the
                                    // firm query.
                                    if (!TPITRMod1.blnIsMySql)
                                    {
                                        TPITRMod1.strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBussinesList.Rows[x]["SrNo"].ToString();
                                    }
                                    else
                                    {
                                        TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBussinesList.Rows[x]["SrNo"].ToString();
                                    }

                                    d1 = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
                                    IsFound = true;
                                    break;
                                }
                        }

                        if (IsFound)
                        {
                            // d2 starts from this business's NetProfitLoss. The two passes over
                            // dtAddLess then add every "Add" amount and subtract every "Less"
                            // amount whose BussSrNo matches this row's SrNo. Types other than
                            // "Add" and "Less" are ignored.
                            d2 = Conversion.Val(dtBussinesList.Rows[x]["NetProfitLoss"].ToString());
                            for (Int16 i4 = 0, loopTo9 = (Int16)(dtAddLess.Rows.Count - 1); i4 <= loopTo9; i4 = (Int16)(i4 + 1))
                            {
                                if (dtAddLess.Rows[i4]["AddLessType"].ToString() == "Add" & dtAddLess.Rows[i4]["BussSrNo"].ToString() == dtBussinesList.Rows[x]["SrNo"].ToString())
                                {
                                    d2 = d2 + Conversion.Val(dtAddLess.Rows[i4]["AddLessAmt"].ToString());
                                }
                            }

                            for (Int16 i5 = 0, loopTo10 = (Int16)(dtAddLess.Rows.Count - 1); i5 <= loopTo10; i5 = (Int16)(i5 + 1))
                            {
                                if (dtAddLess.Rows[i5]["AddLessType"].ToString() == "Less" & dtAddLess.Rows[i5]["BussSrNo"].ToString() == dtBussinesList.Rows[x]["SrNo"].ToString())
                                {
                                    d2 = d2 - Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString());
                                }
                            }

                            // The larger of the book result d2 and the presumptive figure d1 is
                            // added to row 11 (44AD), 12 (44ADA) or 13 (44AE); a tie takes d2.
                            // Example: net 80000, add 5000, less 2000 gives d2 = 83000. A deemed
                            // d1 of 90000 then adds 90000 to row 11; with d2 = 95000 instead,
                            // 95000 would be added.
                            if (d2 >= d1)
                            {
                                switch (dtBussinesList.Rows[x]["Business"].ToString() ?? "")
                                {

                                    case "44AD Details":
                                        {
                                            sprSchBP_Sheet1.Cells[11, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + d2 + "";
                                            break;
                                        }
                                    case "44ADA Details":
                                        {
                                            sprSchBP_Sheet1.Cells[12, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + d2 + "";
                                            break;
                                        }
                                    case "44AE Details":
                                        {
                                            sprSchBP_Sheet1.Cells[13, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + d2 + "";
                                            break;
                                        }
                                }
                            }
                            else
                            {
                                switch (dtBussinesList.Rows[x]["Business"].ToString() ?? "")
                                {

                                    case "44AD Details":
                                        {
                                            sprSchBP_Sheet1.Cells[11, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + d1 + "";
                                            break;
                                        }
                                    case "44ADA Details":
                                        {
                                            sprSchBP_Sheet1.Cells[12, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + d1 + "";
                                            break;
                                        }
                                    case "44AE Details":
                                        {
                                            sprSchBP_Sheet1.Cells[13, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + d1 + "";
                                            break;
                                        }
                                }
                            }
                        }

                        // IsFound is cleared after each business so that a row with an unhandled
                        // Business type does not reuse the previous row's match.
                        IsFound = false;
                    }
                }

                // Once all businesses are placed, a negative total in rows 11 to 13 is replaced by
                // 0. IIf evaluates both of its arguments before choosing. The cleaned values are
                // then copied to rows 85 to 87.
                sprSchBP_Sheet1.Cells[11, 5].Text = Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value)) + "";
                sprSchBP_Sheet1.Cells[12, 5].Text = Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value)) + "";
                sprSchBP_Sheet1.Cells[13, 5].Text = Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) < 0, 0, Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value)) + "";
                sprSchBP_Sheet1.Cells[85, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[11, 5].Value) + "";
                sprSchBP_Sheet1.Cells[86, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[12, 5].Value) + "";
                sprSchBP_Sheet1.Cells[87, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[13, 5].Value) + "";

                // TO Update Incomes In Business
                d2 = 0;
                // d1 and d2 are reused as the totals of add and less items that no specific branch
                // below handles. The prior-period branches also feed them.
                d1 = 0;
                if (dtAddLess.Rows.Count > 0)
                {
                    // Each add/less row is dispatched on its trimmed AddLessDesc, compared
                    // case-sensitively. Some branches set a cell to a Compute sum over every row
                    // with that description, so repeated rows rewrite the same total. Others add
                    // only the current row's amount, so each row counts once.
                    for (Int16 i5 = 0, loopTo11 = (Int16)(dtAddLess.Rows.Count - 1); i5 <= loopTo11; i5 = (Int16)(i5 + 1))
                    {
                        string sAddLessDesc = dtAddLess.Rows[i5]["AddLessDesc"].ToString().Trim();
                        sValue = sAddLessDesc;
                        if ((sValue ?? "") == ("Depreciation debited to P & L A/c" ?? ""))
                        {
                            // DataTable.Compute gives DBNull when no row matches the filter. Its
                            // text is empty, so Conversion.Val gives 0.
                            sprSchBP_Sheet1.Cells[42, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Depreciation allowable as per Income Tax act" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[44, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[45, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Income credited to P&L A/c consider under other heads of income" ?? ""))
                        {
                            // This item fills rows 4 to 10 from the "OtherHeadsIncome" adjustment
                            // sums by description. The add/less amount itself is not used.
                            sprSchBP_Sheet1.Cells[4, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Salaries'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[5, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[6, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()) + "";
                            double OtherIncomeDividend = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
                            // dtBP_IncCredited is cleared and rebuilt with exactly two rows,
                            // dividend and other-than-dividend. Both are tagged with the Tag of
                            // cell (7,4), and their sum becomes the value of cell (7,5).
                            dtBP_IncCredited.Clear();
                            DataRow dr;
                            dr = dtBP_IncCredited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                            dr["col1"] = "Dividend Income";
                            dr["col2"] = OtherIncomeDividend;
                            dtBP_IncCredited.Rows.Add(dr);
                            double OtherIncomeothnDividend = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
                            dr = dtBP_IncCredited.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprSchBP_Sheet1.Cells[7, 4].Tag;
                            dr["col1"] = "Other than Dividend Income";
                            dr["col2"] = OtherIncomeothnDividend;
                            dtBP_IncCredited.Rows.Add(dr);
                            sprSchBP_Sheet1.Cells[7, 5].Value = OtherIncomeDividend + OtherIncomeothnDividend;
                            sprSchBP_Sheet1.Cells[8, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[9, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[10, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Expenses debited to P&L A/c considered under other heads of income" ?? ""))
                        {
                            // Rows 31 to 37 take the "Expence Other Heads Income" adjustment sums
                            // by description. The SectionName must match that spelling exactly for
                            // the filter to find rows.
                            sprSchBP_Sheet1.Cells[31, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Salaries'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[32, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[33, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[34, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[35, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBF'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[36, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBG'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[37, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBH'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Exempt Income included  in P & L A/c" ?? ""))
                        {
                            // Exempt shares from firms and from AOP/BOI go to rows 26 and 27.
                            // Every other "PL Exempt" row becomes one dtBP_Exempt line and is
                            // added onto cell (28,5), whose current value is kept as the starting
                            // point.
                            sprSchBP_Sheet1.Cells[26, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()) + "";
                            sprSchBP_Sheet1.Cells[27, 5].Text = Conversion.Val(dtAdjustment.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()) + "";
                            var foundRows = dtAdjustment.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
                            dtBP_Exempt.Clear();
                            foreach (var row in foundRows)
                            {
                                DataRow dr = dtBP_Exempt.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprSchBP_Sheet1.Cells[28, 3].Tag;
                                dr["col1"] = row["Description"].ToString();
                                dr["col2"] = Conversion.Val(row["Amount"].ToString());
                                dtBP_Exempt.Rows.Add(dr);
                                sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[28, 5].Value) + Conversion.Val(row["Amount"].ToString());
                            }
                        }
                        else if ((sValue ?? "") == ("Expenses debited to P & L A/c related to exempt income" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[38, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[39, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()) + "";
                            // The 14A disallowance in row 39 is also copied into the
                            // other-information grid at (104,4).
                            sprOI_Sheet1.Cells[104, 4].Text = Conversion.Val(sprSchBP_Sheet1.Cells[39, 5].Value) + "";     // Updating in other income also
                        }
                        else if ((sValue ?? "") == ("Amount debited to P & L A/c to the extent disallowable u/s 36" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[48, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Amount debited to P & L A/c to the extent disallowable u/s 37" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[49, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Amount debited to P & L A/c to the extent disallowable u/s 40" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[50, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Amount debited to P & L A/c to the extent disallowable u/s 40A" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[51, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Amount debited to P & L A/c disallowable u/s 43B" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[52, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[53, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Deemed income u/s 41" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[54, 5].Text = Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()) + "";
                            // The section 41 deemed income is also set as the value of
                            // other-information cell (102,4).
                            sprOI_Sheet1.Cells[102, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[54, 5].Value);               // Adding Deemed income u/s 41 t Other Income
                        }
                        else if ((sValue ?? "") == ("Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA" ?? ""))
                        {
                            // Each section '33' adjustment row is routed by description into rows
                            // 55 to 63. The cell is set to the row's raw Amount text, so with
                            // repeated descriptions the last one shows, while dDeemed adds every
                            // amount and its total goes to row 64.
                            var foundRows = dtAdjustment.Select("SectionName = '33'", "");
                            foreach (var row in foundRows)
                            {
                                string s33Desc = row["Description"].ToString();
                                sValue = s33Desc;
                                if ((sValue ?? "") == ("Deemed Income u/s 32AD" ?? ""))
                                {
                                    sprSchBP_Sheet1.Cells[55, 5].Text = row["Amount"].ToString();
                                    dDeemed = dDeemed + Conversion.Val(row["Amount"].ToString());
                                }
                                else if ((sValue ?? "") == ("Deemed income u/s 33AB" ?? ""))
                                {
                                    sprSchBP_Sheet1.Cells[56, 5].Text = row["Amount"].ToString();
                                    dDeemed = dDeemed + Conversion.Val(row["Amount"].ToString());
                                    // The 33AB and 33ABA amounts are also set in other-information
                                    // cells (100,4) and (101,4).
                                    sprOI_Sheet1.Cells[100, 4].Value = Conversion.Val(row["Amount"].ToString());    // Adding Deemed income u/s 33AB to other income
                                }
                                else if ((sValue ?? "") == ("Deemed income u/s 33ABA" ?? ""))
                                {
                                    sprSchBP_Sheet1.Cells[57, 5].Text = row["Amount"].ToString();
                                    dDeemed = dDeemed + Conversion.Val(row["Amount"].ToString());
                                    sprOI_Sheet1.Cells[101, 4].Value = Conversion.Val(row["Amount"].ToString());     // Adding Deemed income u/s 33ABA to  other income
                                }
                                else if ((sValue ?? "") == ("Deemed income u/s 35ABA" ?? ""))
                                {
                                    sprSchBP_Sheet1.Cells[58, 5].Text = row["Amount"].ToString();
                                    dDeemed = dDeemed + Conversion.Val(row["Amount"].ToString());
                                }
                                else if ((sValue ?? "") == ("Deemed income u/s 35ABB" ?? ""))
                                {
                                    sprSchBP_Sheet1.Cells[59, 5].Text = row["Amount"].ToString();
                                    dDeemed = dDeemed + Conversion.Val(row["Amount"].ToString());
                                }
                                else if ((sValue ?? "") == ("Deemed Income u/s 40A(3A)" ?? ""))
                                {
                                    sprSchBP_Sheet1.Cells[60, 5].Text = row["Amount"].ToString();
                                    dDeemed = dDeemed + Conversion.Val(row["Amount"].ToString());
                                }
                                else if ((sValue ?? "") == ("Deemed income u/s 72A" ?? ""))
                                {
                                    sprSchBP_Sheet1.Cells[61, 5].Text = row["Amount"].ToString();
                                    dDeemed = dDeemed + Conversion.Val(row["Amount"].ToString());
                                }
                                else if ((sValue ?? "") == ("Deemed income u/s 80HHD" ?? ""))
                                {
                                    sprSchBP_Sheet1.Cells[62, 5].Text = row["Amount"].ToString();
                                    dDeemed = dDeemed + Conversion.Val(row["Amount"].ToString());
                                }
                                else if ((sValue ?? "") == ("Deemed income u/s 80-IA" ?? ""))
                                {
                                    sprSchBP_Sheet1.Cells[63, 5].Text = row["Amount"].ToString();
                                    dDeemed = dDeemed + Conversion.Val(row["Amount"].ToString());
                                }
                            }

                            sprSchBP_Sheet1.Cells[64, 5].Text = dDeemed + "";
                        }
                        else if ((sValue ?? "") == ("Deemed income under section 43CA" ?? ""))
                        {
                            // Here the Compute result is joined to "" directly, without
                            // Conversion.Val. A DBNull sum therefore leaves the cell text empty
                            // rather than "0".
                            sprSchBP_Sheet1.Cells[65, 5].Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'") + "";
                        }
                        else if ((sValue ?? "") == ("Deduction allowable u/s 32(1)(iii)" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[75, 5].Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'") + "";
                        }
                        else if ((sValue ?? "") == ("Deduction u/s 35 in excess of amount debited to P & L A/c" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[77, 5].Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'") + "";
                        }
                        else if ((sValue ?? "") == ("Amt disallowable u/s 40 in any preceding PY but allowable during PY" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[78, 5].Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'") + "";
                        }
                        else if ((sValue ?? "") == ("Amt disallowable u/s 43B in any preceding PY but allowable during PY" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[79, 5].Text = dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'") + "";
                        }
                        else if ((sValue ?? "") == ("Deduction in accordance with section 28 to 44DA (Speculative Business)" ?? ""))
                        {
                            // Both capitalisations of this description are accepted because the
                            // comparison is case-sensitive. The row's amount is added onto row
                            // 105, which may already hold a speculation loss placed earlier.
                            sprSchBP_Sheet1.Cells[105, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Deduction In accordance With section 28 To 44DA (Speculative Business)" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[105, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Additions in accordance with section 28 to 44DA (Speculative Business)" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[104, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Deduction in accordance with section 28 to 44DA (Specified Business)" ?? ""))
                        {
                            // The specified-business deduction and addition rows are set, not
                            // added, from the current row alone, so the last matching row wins.
                            // The per-business sums later in the method are added on top.
                            sprSchBP_Sheet1.Cells[110, 5].Text = Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Additions in accordance with section 28 to 44DA (Specified Business)" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[109, 5].Text = Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Decrease in Profit or Increase in Loss on account of ICDS adjustments" ?? ""))
                        {
                            // ICDS decreases in profit build up in row 81, one row's amount at a
                            // time.
                            sprSchBP_Sheet1.Cells[81, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Decrease In Profit Or Increase In Loss On account Of ICDS adjustments" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[81, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A" ?? ""))
                        {
                            // Only a positive 145A decrease is used. It marks other-information
                            // cell (7,4) "Yes", writes the amount to (9,4) and adds it to row 81.
                            // With several positive rows, (9,4) keeps the last one.
                            if (Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) > 0)
                            {
                                sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                sprOI_Sheet1.Cells[9, 4].Text = Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                                sprSchBP_Sheet1.Cells[81, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[81, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                            }
                        }
                        else if ((sValue ?? "") == ("Increase in Profit or Decrease in Loss on account of ICDS adjustments" ?? ""))
                        {
                            // ICDS increases in profit build up in row 73.
                            sprSchBP_Sheet1.Cells[73, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Increase In Profit Or Decrease In Loss On account Of ICDS adjustments" ?? ""))
                        {
                            sprSchBP_Sheet1.Cells[73, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else if ((sValue ?? "") == ("Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A" ?? ""))
                        {
                            // A positive 145A increase sets (7,4) to "Yes", writes the amount to
                            // (8,4) and adds it to row 73.
                            if (Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) > 0)
                            {
                                sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                sprOI_Sheet1.Cells[8, 4].Text = Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                                sprSchBP_Sheet1.Cells[73, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[73, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                            }
                        }
                        else if ((sValue ?? "") == ("Income of the prior period credited to the profit and loss account" ?? ""))
                        {
                            // Prior-period income puts "Add" amounts into d1 and every other type
                            // into d2. The difference is rewritten to other-information (103,4)
                            // after each such row. d1 and d2 also carry the unmatched items, so an
                            // earlier unmatched Add of 1000 plus a prior-period Add of 500 gives
                            // d1 = 1500 and (103,4) = 1500 - d2.
                            if (dtAddLess.Rows[i5]["AddLessType"].ToString() == "Add")
                            {
                                d1 = d1 + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString());
                            }
                            else
                            {
                                d2 = d2 + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString());
                            }

                            DiffICProirePeriod = d1 - d2;
                            sprOI_Sheet1.Cells[103, 4].Text = DiffICProirePeriod + "";              // Updating Other Income's New Expenses 
                        }
                        else if ((sValue ?? "") == ("Expenditure of the prior period debited to the profit and loss account" ?? ""))
                        {
                            // For prior-period expenditure the roles are reversed: "Less" amounts
                            // go into d2 and every other type into d1. The same running difference
                            // is written to (103,4).
                            if (dtAddLess.Rows[i5]["AddLessType"].ToString() == "Less")
                            {
                                d2 = d2 + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString());
                            }
                            else
                            {
                                d1 = d1 + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString());
                            }

                            DiffICProirePeriod = d1 - d2;
                            sprOI_Sheet1.Cells[103, 4].Text = DiffICProirePeriod + "";      // Updating Other Income's New Expenses 
                        }

                        else if ((sValue ?? "") == ("Deduction in accordance with section 35AD" ?? ""))
                        {
                            // Section 35AD deductions build up in row 112.
                            sprSchBP_Sheet1.Cells[112, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value) + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString()) + "";
                        }
                        else
                        {
                            // Descriptions with no branch of their own are totalled by type: "Add"
                            // into d1 and "Less" into d2. Any other type is skipped.
                            if (dtAddLess.Rows[i5]["AddLessType"].ToString() == "Add")
                            {
                                d1 = d1 + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString());
                            }
                            else if (dtAddLess.Rows[i5]["AddLessType"].ToString() == "Less")
                            {
                                d2 = d2 + Conversion.Val(dtAddLess.Rows[i5]["AddLessAmt"].ToString());
                            }
                        }
                    }

                    // The totals are written once, after the loop, to rows 66 and 80. Because this
                    // sits inside the row-count check, both rows keep their earlier values when
                    // there are no add/less items.
                    sprSchBP_Sheet1.Cells[66, 5].Text = d1 + "";
                    sprSchBP_Sheet1.Cells[80, 5].Text = d2 + "";
                }

                // For each speculation or specified business, the two section 28-44DA item
                // descriptions are summed for that business's SrNo. The sums are added to rows
                // 104/105 or 109/110 respectively. The SrNo is appended to the filter unquoted.
                if (t != 0 | AS != 0)
                {
                    for (Int16 i1 = 0, loopTo12 = (Int16)(dtBussinesList.Rows.Count - 1); i1 <= loopTo12; i1 = (Int16)(i1 + 1))
                    {
                        if (dtBussinesList.Rows[i1]["BusOrProfNature"].ToString() == "Speculation Business") // Speculation Business
                        {
                            sprSchBP_Sheet1.Cells[104, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[104, 5].Value) + Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBussinesList.Rows[i1]["SrNo"]).ToString()) + "";
                            sprSchBP_Sheet1.Cells[105, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[105, 5].Value) + Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBussinesList.Rows[i1]["SrNo"]).ToString()) + "";
                        }
                        else if (dtBussinesList.Rows[i1]["BusOrProfNature"].ToString() == "Specified Business") // Specified Business
                        {
                            sprSchBP_Sheet1.Cells[109, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[109, 5].Value) + Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBussinesList.Rows[i1]["SrNo"]).ToString()) + "";
                            sprSchBP_Sheet1.Cells[110, 5].Text = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) + Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBussinesList.Rows[i1]["SrNo"]).ToString()) + "";
                        }
                    }
                }

                // The BP grid's change handler is called directly, with null sender and arguments,
                // once the schedule values are in place.
                sprSchBP_Change(null, null);
            }

            // Section 37 adjustment rows are added, by description, onto other-information rows 38
            // to 46. This and the later section loops run even when there are no business rows.
            var foundRows1 = dtAdjustment.Select("SectionName = '37'", "");
            foreach (var row in foundRows1)
            {
                string s37Desc = row["Description"].ToString();
                sValue = s37Desc;
                if ((sValue ?? "") == ("Expenditure of capital nature" ?? ""))
                {
                    sprOI_Sheet1.Cells[38, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[38, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Expenditure of personal nature" ?? ""))
                {
                    sprOI_Sheet1.Cells[39, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[39, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession" ?? ""))
                {
                    sprOI_Sheet1.Cells[40, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[40, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Expenditure on advertisement in any souvenir etc. published by political party" ?? ""))
                {
                    sprOI_Sheet1.Cells[41, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[41, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Expenditure by way of penalty or fine" ?? ""))
                {
                    sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[42, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any other penalty or fine" ?? ""))
                {
                    sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Expenditure incurred for any purpose which is an offence or which is provibited by law" ?? ""))
                {
                    sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of any liability of a contingent nature" ?? ""))
                {
                    sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any other amount not allowable u/s 37" ?? ""))
                {
                    sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[46, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
            }

            // For 36 (disallowables)
            var foundRows2 = dtAdjustment.Select("SectionName = '36'", "");
            // Section 36 rows set, rather than add to, other-information rows 18 to 35, so a
            // repeated description keeps only its last amount.
            foreach (var row in foundRows2)
            {
                string s36Desc = row["Description"].ToString();
                sValue = s36Desc;
                if ((sValue ?? "") == ("Premium paid for insurance against risk of damage or destruction of stocks or store" ?? ""))
                {
                    sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Premium paid for insurance on the health of employees" ?? ""))
                {
                    sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend" ?? ""))
                {
                    sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any amount of interest paid in respect of borrowed capital" ?? ""))
                {
                    sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of discount on zero coupon bond" ?? ""))
                {
                    sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of contributions to a reconginsed providend fund" ?? ""))
                {
                    sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of contributions to an approved superannuation fund" ?? ""))
                {
                    sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of contribution to a pension scheme referred to in section 80CCD" ?? ""))
                {
                    sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of contributions to an approved graduity" ?? ""))
                {
                    sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of contributions to any other fund" ?? ""))
                {
                    sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act" ?? ""))
                {
                    sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of bad & doubtful debts" ?? ""))
                {
                    sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Provision for bad & doubtful debts" ?? ""))
                {
                    sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount transfer to any special reserve" ?? ""))
                {
                    sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Expenditure for the purpose of promoting family planning amongst employees" ?? ""))
                {
                    sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income" ?? ""))
                {
                    sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]" ?? ""))
                {
                    sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any other disallowance" ?? ""))
                {
                    sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
            }

            // For 40 (disallowables)
            var foundRows3 = dtAdjustment.Select("SectionName = '40'", "");
            // Section 40 rows also set other-information rows 49 to 57, one cell per description.
            foreach (var row in foundRows3)
            {
                string s40Desc = row["Description"].ToString();
                sValue = s40Desc;
                if ((sValue ?? "") == ("Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B" ?? ""))
                {
                    sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B" ?? ""))
                {
                    sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016" ?? ""))
                {
                    sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B" ?? ""))
                {
                    sprOI_Sheet1.Cells[52, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of tax or rate levied on the basis of profits" ?? ""))
                {
                    sprOI_Sheet1.Cells[53, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount paid as wealth tax" ?? ""))
                {
                    sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)" ?? ""))
                {
                    sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Amount of interest, salary, bonus, commission or remuneration paid to any partner or member" ?? ""))
                {
                    sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any other disallowance" ?? ""))
                {
                    sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(row["Amount"].ToString());
                }
            }

            // Updating Disallowance u/s 40
            sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[78, 5].Value);


            // For 40A (disallowables)
            var foundRows4 = dtAdjustment.Select("SectionName = '40A'", "");
            // Section 40A rows are added onto other-information rows 61 to 65 by description.
            foreach (var row in foundRows4)
            {
                string sDescription = row["Description"].ToString();
                if ((sDescription ?? "") == ("Amount paid to persons specified in section 40A(2)(b)" ?? ""))
                {
                    sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sDescription ?? "") == ("Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft" ?? ""))
                {
                    sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sDescription ?? "") == ("Provision for payment of gradiuty" ?? ""))
                {
                    sprOI_Sheet1.Cells[63, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[63, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sDescription ?? "") == ("Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution" ?? ""))
                {
                    sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[64, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sDescription ?? "") == ("Any other disallowance" ?? ""))
                {
                    sprOI_Sheet1.Cells[65, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[65, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
            }

            // For 43B disallowables
            var foundRows5 = dtAdjustment.Select("SectionName = '43B disallowable'", "");
            // 43B disallowable rows are added onto other-information rows 79 to 87. Both the
            // "gratuity" and the "graduity" wordings of the fund description go into row 80.
            foreach (var row in foundRows5)
            {
                string s43BDisallowDesc = row["Description"].ToString();
                sValue = s43BDisallowDesc;
                if ((sValue ?? "") == ("Any sum in the nature of tax, duty, cess or fee under any law" ?? ""))
                {
                    sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees" ?? ""))
                {
                    sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees" ?? ""))
                {
                    sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable to an employee as bonus or commission for services rendered" ?? ""))
                {
                    sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation" ?? ""))
                {
                    sprOI_Sheet1.Cells[82, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing" ?? ""))
                {
                    sprOI_Sheet1.Cells[83, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[83, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank" ?? ""))
                {
                    sprOI_Sheet1.Cells[84, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable towards leave encashment" ?? ""))
                {
                    sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable to the Indian Railways for the use of railway assets" ?? ""))
                {
                    sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006" ?? ""))
                {
                    sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
            }

            // For 43B allowables
            var foundRows6 = dtAdjustment.Select("SectionName = '43B Allowable'", "");
            // 43B allowable rows are added onto other-information rows 68 to 76. Here only the
            // "gratuity" wording of the fund description is matched.
            foreach (var row in foundRows6)
            {
                string s43BAllowDesc = row["Description"].ToString();
                sValue = s43BAllowDesc;
                if ((sValue ?? "") == ("Any sum in the nature of tax, duty, cess or fee under any law" ?? ""))
                {
                    sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees" ?? ""))
                {
                    sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable to an employee as bonus or commission for services rendered" ?? ""))
                {
                    sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation" ?? ""))
                {
                    sprOI_Sheet1.Cells[71, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing" ?? ""))
                {
                    sprOI_Sheet1.Cells[72, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[72, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank" ?? ""))
                {
                    sprOI_Sheet1.Cells[73, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable towards leave encashment" ?? ""))
                {
                    sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable to the Indian Railways for the use of railway assets" ?? ""))
                {
                    sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
                else if ((sValue ?? "") == ("Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006" ?? ""))
                {
                    sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(row["Amount"].ToString());
                }
            }

            // Adjustment rows in sections 10A and 10AA fill the 10AA grid with description and
            // amount. i is reset to zero and reused as the row counter, and the grid grows in the
            // same one-spare-row way.
            var foundRows10AA = dtAdjustment.Select("SectionName in ('10A','10AA')", "");
            i = 0;
            foreach (var row in foundRows10AA)
            {
                if (i >= Convert.ToInt16(sprSch10AA_Sheet1.RowCount - 1))
                {
                    var withBlock1 = sprSch10AA_Sheet1; withBlock1.RowCount = withBlock1.RowCount + 1;
                }
                sprSch10AA_Sheet1.Cells[i, 0].Value = row["Description"].ToString();
                sprSch10AA_Sheet1.Cells[i, 1].Value = Conversion.Val(row["Amount"].ToString());
                i = (Int16)(i + 1);
            }

            // ScheduleICDS is loaded into the dtAddLess variable, replacing the add/less items,
            // which are no longer needed. Each row fills the description and the increase,
            // decrease and net-effect amounts of the ICDS grid.
            TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtAddLess.Clear();
            dtAddLess = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= (Int16)(dtAddLess.Rows.Count - 1); i = (Int16)(i + 1))
            {
                if (i >= Convert.ToInt16(sprSchICDS_Sheet1.RowCount - 1))
                {
                    var withBlock3 = sprSchICDS_Sheet1; withBlock3.RowCount = withBlock3.RowCount + 1;
                }
                sprSchICDS_Sheet1.Cells[i, 0].Text = dtAddLess.Rows[i]["ICDSDesc"].ToString();
                sprSchICDS_Sheet1.Cells[i, 1].Text = Conversion.Val(dtAddLess.Rows[i]["ICDSAmtInc"].ToString()) + "";
                sprSchICDS_Sheet1.Cells[i, 2].Text = Conversion.Val(dtAddLess.Rows[i]["ICDSAmtDec"].ToString()) + "";
                sprSchICDS_Sheet1.Cells[i, 3].Text = Conversion.Val(dtAddLess.Rows[i]["ICDSNetEffect"].ToString()) + "";
            }

            // The ICDS handler is called first, then the BP handler again, so the BP handler runs
            // once more after the ICDS grid is filled.
            sprSchICDS_Change(null, null);
            sprSchBP_Change(null, null);
            // For GST

            TPITRMod1.strsql = "select * from GSTDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            // GSTDetails rows fill the GST grid with the GSTIN and amount, growing the grid in the
            // same way as the other grids.
            dtAddLess = new DataTable();
            dtAddLess = Connect.GetTable(TPITRMod1.strsql);
            for (i = 0; i <= (Int16)(dtAddLess.Rows.Count - 1); i = (Int16)(i + 1))
            {
                if (i >= Convert.ToInt16(sprGST_Sheet1.RowCount - 1))
                {
                    var withBlock4 = sprGST_Sheet1; withBlock4.RowCount = withBlock4.RowCount + 1;
                }
                sprGST_Sheet1.Cells[i, 0].Text = dtAddLess.Rows[i]["GSTINNo"].ToString();
                sprGST_Sheet1.Cells[i, 1].Text = Conversion.Val(dtAddLess.Rows[i]["GSTAmt"].ToString()) + "";
            }

            // Only the first BussYesNoDtls row is used to set the four combo boxes. With no row,
            // the boxes keep their current text.
            TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                cboIncDclrdUs.Text = dt1.Rows[0]["DeemedSecApp"].ToString();
                cboTotalSalesExcOneCr.Text = dt1.Rows[0]["Exceed1Crore"].ToString();
                cboAgrOFAllAmtsRcvd.Text = dt1.Rows[0]["AgregateReceive"].ToString();
                cboAgrOFAllPayMade.Text = dt1.Rows[0]["AgregateExp"].ToString();
            }

            // dt1 is a field reassigned in several places above. The table it holds at this point,
            // the yes/no details, is disposed.
            dt1.Dispose();
        }
    }
}
