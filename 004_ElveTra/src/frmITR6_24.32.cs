/*
 * Reads one assessee's business and profession records for the selected assessment year from the
 * database and copies them, with running totals, into the form's Schedule BP, OI, 10AA and ICDS
 * spread sheets and several combo boxes. FillScheduleBP builds each query in the shared
 * TPITRMod1.strsql field, filters it by TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and uses
 * TPITRMod1.blnIsMySql to choose between a MySQL and a T-SQL form of the aggregate queries. It
 * handles the business rows first, then the add/less entries, then the adjustment rows grouped by
 * SectionName, and the ICDS rows last. Many target cells have new amounts added to what they
 * already hold, so the values read here stack on top of any earlier contents. The method ends by
 * calling the sheets' change handlers directly, after every cell has been written.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        /// <summary>
        /// Fills the schedule from five stored tables (BusinessProfessionDetails, BussAddLess,
        /// BussAdjDetails, BussYesNoDtls, ScheduleICDS) and two aggregate lookups
        /// (BussIncomeFromFirm, BussGoodsCarriage). The first large block depends on the assessee
        /// having at least one BusinessProfessionDetails row. The yes/no flags, the section-wise
        /// adjustments and the 10AA and ICDS parts run even when there are no business rows.
        /// </summary>
        private void FillScheduleBP() // Populate data in schedule BP if any 
        {
            // These hold the net profit totals for speculation and specified business rows. A
            // nonzero value in either one switches the Schedule BP profit rows to the split layout
            // further down.
            double TotNPSpeculateProfit = 0d;
            double TotNPSpecifideProfit = 0d;
            // blnIsFound marks the current business row as a goods-carriage (44AE) row. It is set
            // inside the per-row loop and reset at the end of each iteration, so it never carries
            // over from one business to the next.
            bool blnIsFound = false;
            // TotAmtAdd and TotAmtLess collect add/less amounts that have no dedicated Schedule BP
            // cell, plus the prior-period items. TotDeemedIncome sums the section '33' deemed
            // income rows. All three start at zero once per call.
            double TotAmtLess = 0, TotAmtAdd = 0, TotDeemedIncome = 0;
            // Every query string is built in the shared TPITRMod1.strsql field and passed straight
            // to Connect.GetTable, so each assignment must sit right before its own call. The
            // assessee number goes in as a bare number and the assessment year as a quoted string.
            TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' ";
            DataTable dtBussProf = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            // All add/less entries for the assessee and year are loaded once. Later they are
            // matched to individual businesses by comparing BussSrNo with the business row's SrNo.
            DataTable dtAddLess = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            // This first copy of BussAdjDetails serves the add/less switch below, which covers
            // other-heads income and expenses, exempt income and the section '33' deemed income.
            // The same variable is later pointed at other tables.
            DataTable dtBussAdj = Connect.GetTable(TPITRMod1.strsql);
            // i is shared by several loops in this method and is reset before each one.
            int i = 0;
            if (dtBussProf.Rows.Count > 0) // Populate data in in sprBusinessActivity_Sheet1
            {
                // The sheet rows are written in the same order as the rows returned by the query.
                int loopTo = dtBussProf.Rows.Count - 1;
                i = 0;
                for (i = 0; i <= loopTo; i++)
                {
                    // The sheet grows whenever the row about to be written is its last existing
                    // row, so one blank row always stays below the filled ones. Example: with
                    // RowCount 1, writing row 0 raises RowCount to 2; writing row 1 then raises it
                    // to 3.
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount += 1;
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = dtBussProf.Rows[i]["BusinessCode"].ToString();
                    // Business codes of three characters or fewer get a single leading zero, so
                    // "601" becomes "0601" and "5" becomes "05". Longer codes are kept as stored.
                    if (Strings.Len(sprBusinessActivity_Sheet1.Cells[i, 0].Text) <= 3)
                        sprBusinessActivity_Sheet1.Cells[i, 0].Text = "0" + sprBusinessActivity_Sheet1.Cells[i, 0].Text;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = dtBussProf.Rows[i]["BusinessNature"].ToString();
                    // A DBNull SetOffFlag gives false. Otherwise the flag is the numeric value of
                    // the stored text, and any nonzero number converts to true. Every business row
                    // assigns the same field, so the value from the last row is what remains.
                    blnBPSetOff = Conversions.ToBoolean(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtBussProf.Rows[i]["SetOffFlag"])), false, Conversion.Val(dtBussProf.Rows[i]["SetOffFlag"].ToString())));
                    // A stored "False" is shown as "NA", and any other text is shown as stored. As
                    // with the flag above, the last business row decides what the combo box
                    // finally shows.
                    cboSectionCurrAY.Text = Operators.CompareString(dtBussProf.Rows[i]["Opting115BA"].ToString(), "False", false) == 0 ? "NA" : dtBussProf.Rows[i]["Opting115BA"].ToString();
                    // The turnover question is filled only when no current-year section option is
                    // chosen. A stored TotalTurnOver of "True" shows "No" and every other value
                    // shows "Yes". When an option is chosen the box is cleared. The | operator
                    // evaluates both comparisons.
                    if (Operators.CompareString(cboSectionCurrAY.Text, "", false) == 0 | Operators.CompareString(cboSectionCurrAY.Text, "NA", false) == 0)
                    {
                        cboTurnOver.Text = Operators.CompareString(dtBussProf.Rows[i]["TotalTurnOver"].ToString(), "True", false) == 0 ? "No" : "Yes";
                    }
                    else
                    {
                        cboTurnOver.Text = "";
                    }
                    // Firm and LLP rows take the partner salary and interest totals. The aggregate
                    // query is not limited to the current business row, so it returns sums over
                    // all BussIncomeFromFirm rows of the assessee and year. A second firm or LLP
                    // row writes those same totals again.
                    if (Operators.CompareString(dtBussProf.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBussProf.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
                    {
                        if (TPITRMod1.blnIsMySql == false)
                        {
                            // When blnIsMySql is false, each column is converted to bigint with
                            // the T-SQL convert before summing. The MySQL branch sums the columns
                            // directly. Both branches return the same three column names, which
                            // the reads below depend on.
                            TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                        }
                        else
                        {
                            TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                        }
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        // A SUM query returns one row even when nothing matches, with NULL sums.
                        // ToString of such a value is empty, and Conversion.Val of an empty string
                        // is 0, so both cells then show "0".
                        if (dt1.Rows.Count > 0)
                        {
                            // Cell [71,5] receives the salary total and cell [74,5] the interest
                            // total, each converted through Conversion.Val so that text holding no
                            // number shows 0.
                            sprSchBP_Sheet1.Cells[71, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                            sprSchBP_Sheet1.Cells[74, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                        }
                    }
                }

                // Speculation rows are totalled by their NetProfitLoss; for example, rows of 500
                // and -200 give 300. The next loop totals specified business rows the same way.
                // Both loops compare the nature text exactly and case-sensitively.
                int loopTo3 = dtBussProf.Rows.Count - 1;
                for (int j = 0; j <= loopTo3; j++)
                {
                    if (Operators.CompareString(dtBussProf.Rows[j]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
                    {
                        TotNPSpeculateProfit += Conversion.Val(dtBussProf.Rows[j]["NetProfitLoss"].ToString());
                    }
                }

                int loopTo4 = dtBussProf.Rows.Count - 1;
                for (int j = 0; j <= loopTo4; j++)
                {
                    if (Operators.CompareString(dtBussProf.Rows[j]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
                    {
                        TotNPSpecifideProfit += Conversion.Val(dtBussProf.Rows[j]["NetProfitLoss"].ToString());
                    }
                }

                // A nonzero value in either total selects the split layout. Other businesses go
                // into cell [1,5], speculation into [2,5] and [110,5], and specified into [3,5]
                // and [115,5]. If both totals are zero, for instance rows of 500 and -500, every
                // row is summed into [1,5] and the split cells are not written.
                if (!(TotNPSpeculateProfit == 0d) | !(TotNPSpecifideProfit == 0d))
                {
                    // The DataTable.Select filter keeps every business whose nature is neither
                    // speculation nor specified. Their profits are then added one by one to the
                    // current value of cell [1,5].
                    DataRow[] selDtRows = dtBussProf.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");
                    for (int j = 0; j < selDtRows.Length; j++)
                    {
                        var rRow = selDtRows[j];
                        sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) + Conversion.Val(rRow["NetProfitLoss"].ToString()));
                    }
                    // The speculation and specified totals are written to two places each, so both
                    // the summary rows and the separate section rows show the same figure.
                    sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(TotNPSpeculateProfit);
                    sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(TotNPSpecifideProfit);
                    sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(TotNPSpeculateProfit);
                    sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(TotNPSpecifideProfit);
                }
                else
                {
                    // Without speculation or specified totals, every business row of any nature is
                    // added into cell [1,5]. As in the split branch, the addition starts from
                    // whatever the cell already holds.
                    int loopTo5 = dtBussProf.Rows.Count - 1;
                    for (int j = 0; j <= loopTo5; j++)
                    {
                        sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[1, 5].Value)) + Conversion.Val(dtBussProf.Rows[j]["NetProfitLoss"].ToString()));
                    }
                }

                // nprofit collects the computed profit of goods-carriage rows only, and is written
                // to cell [10,5] after the loop.
                double nprofit = 0d;
                int loopTo6 = dtBussProf.Rows.Count - 1;
                i = 0;
                for (i = 0; i <= loopTo6; i++)
                {
                    // The & operator evaluates both comparisons. Only rows that are neither
                    // speculation nor specified reach the goods-carriage check.
                    if (Operators.CompareString(dtBussProf.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) != 0 & Operators.CompareString(dtBussProf.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) != 0) // Speculation and specified are seperately handled 
                    {
                        double GoodCarPres = 0d;
                        // A business counts as goods carriage when the first four characters of
                        // its Business text are "44AE". All other rows fall through with
                        // blnIsFound false and add nothing to nprofit or cell [90,5].
                        string strGoodCarPres = Strings.Left(dtBussProf.Rows[i]["Business"].ToString(), 4);
                        if (Operators.CompareString(strGoodCarPres, "44AE", false) == 0)
                        {
                            if (TPITRMod1.blnIsMySql == false)
                            {
                                // This sums the 44AE income for this business alone, matched
                                // through BussSrNo = SrNo. The two branches differ only in the
                                // convert to bigint.
                                TPITRMod1.strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBussProf.Rows[i]["SrNo"];
                            }
                            else
                            {
                                TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + dtBussProf.Rows[i]["SrNo"];
                            }
                            // The scalar result is turned into a number with Conversion.Val on its
                            // text. Setting blnIsFound here is what lets the comparison below run
                            // for this row.
                            GoodCarPres = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString());
                            blnIsFound = true;
                        }

                        if (blnIsFound)
                        {
                            // TotalAddLessAmt gathers this business's own add/less entries, and
                            // TotProfitOrLoss is its stored NetProfitLoss. Both start fresh for
                            // each goods-carriage row.
                            double TotalAddLessAmt = 0d;
                            double TotProfitOrLoss = Conversion.Val(dtBussProf.Rows[i]["NetProfitLoss"].ToString());
                            // For Adding------------
                            short j = 0;
                            // The loop counter and bound are shorts, so the cast holds only while
                            // the add/less table has no more than 32768 rows.
                            var loopTo7 = (short)(dtAddLess.Rows.Count - 1);
                            for (j = 0; j <= loopTo7; j++)
                            {
                                // An Add entry counts for this business only when its BussSrNo
                                // text equals the business row's SrNo text.
                                if (Operators.CompareString(dtAddLess.Rows[j]["AddLessType"].ToString(), "Add", false) == 0 & Operators.CompareString(dtAddLess.Rows[j]["BussSrNo"].ToString(), dtBussProf.Rows[i]["SrNo"].ToString(), false) == 0)
                                {
                                    TotalAddLessAmt += Conversion.Val(dtAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                            }

                            // For Less-----------
                            short loopTo8 = (short)(dtAddLess.Rows.Count - 1);
                            for (j = 0; j <= loopTo8; j++)
                            {
                                // Less entries are also summed with +=, so a Less amount moves
                                // TotalAddLessAmt by its own stored sign, exactly as an Add amount
                                // does.
                                if (Operators.CompareString(dtAddLess.Rows[j]["AddLessType"].ToString(), "Less", false) == 0 & Operators.CompareString(dtAddLess.Rows[j]["BussSrNo"].ToString(), dtBussProf.Rows[i]["SrNo"].ToString(), false) == 0)
                                {
                                    TotalAddLessAmt += Conversion.Val(dtAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                            }

                            // Cell [90,5] gets the larger of the computed profit and the 44AE
                            // income, while nprofit always gets the computed profit. Example:
                            // NetProfitLoss 50000 plus add/less 5000 is 55000, below a 44AE income
                            // of 80000, so [90,5] grows by 80000 and nprofit by 55000. With a
                            // profit of 100000 both grow by 100000. Equal values take the first
                            // branch.
                            if (TotProfitOrLoss + TotalAddLessAmt >= GoodCarPres)
                            {
                                nprofit = nprofit + TotProfitOrLoss + TotalAddLessAmt;
                                sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[90, 5].Value)) + (TotProfitOrLoss + TotalAddLessAmt));
                            }
                            else
                            {
                                sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[90, 5].Value)) + GoodCarPres);
                                nprofit += TotProfitOrLoss + TotalAddLessAmt;
                            }
                        }
                        // The reset means the next business row must pass the 44AE test again.
                        blnIsFound = false;
                    }
                }

                // A negative total is floored at zero; for example, -3000 is written as "0". IIf
                // evaluates both of its result arguments before choosing, so the cell is read
                // twice.
                sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[90, 5].Value)) < 0d, 0, Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[90, 5].Value))));
                // nprofit is floored the same way when it goes to cell [10,5]. A loss of -1200
                // shows "0", and a profit of 4500 shows "4500".
                sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Interaction.IIf(nprofit < 0d, 0, nprofit));
                // Cells [70,5] and [85,5] are written only when add/less rows exist. Otherwise
                // they keep their earlier contents.
                if (dtAddLess.Rows.Count > 0)
                {
                    int loopTo9 = dtAddLess.Rows.Count - 1;
                    for (i = 0; i <= loopTo9; i++)
                    {
                        string ADLDesc = dtAddLess.Rows[i]["AddLessDesc"].ToString().Trim();
                        // The switch uses the trimmed description and matches case-sensitively.
                        // Most cases overwrite their cell with a DataTable.Compute sum over every
                        // add/less row that has that description, so a second row with the same
                        // text writes the same total again. The cases that read dtAddLess.Rows[i]
                        // instead add the current row's amount onto the cell.
                        switch (ADLDesc)
                        {
                            case "Depreciation debited to P & L A/c":
                                {
                                    // Compute returns DBNull when no row matches, and
                                    // Conversion.Val of its empty text gives 0. The same pattern
                                    // repeats for each depreciation and disallowance case below,
                                    // each writing its own cell.
                                    sprSchBP_Sheet1.Cells[43, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
                                    break;
                                }
                            case "Depreciation allowable as per Income Tax act":
                                {
                                    sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
                                    break;
                                }
                            case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
                                {
                                    sprSchBP_Sheet1.Cells[46, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
                                    break;
                                }
                            case "Income credited to P&L A/c consider under other heads of income":
                                {
                                    // These amounts come from the BussAdjDetails rows with
                                    // SectionName 'OtherHeadsIncome', not from the add/less table;
                                    // the add/less row only triggers the lookup. Each cell gets
                                    // the sum for one Description, or 0 when there are none.
                                    sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
                                    double num1 = Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
                                    // dtBP_IncCredited is emptied and refilled with two rows,
                                    // dividend and other than dividend. Each row carries the
                                    // assessee, the year and the label held in the Tag of cell
                                    // [6,4]. Clearing first means a repeated description does not
                                    // leave duplicate rows.
                                    dtBP_IncCredited.Clear();
                                    DataRow dataRow = dtBP_IncCredited.NewRow();
                                    dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dataRow["AY"] = TPITRMod1.strAY;
                                    dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
                                    dataRow["col1"] = "Dividend Income";
                                    dataRow["col2"] = num1;
                                    dtBP_IncCredited.Rows.Add(dataRow);
                                    double num2 = Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
                                    dataRow = dtBP_IncCredited.NewRow();
                                    dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dataRow["AY"] = TPITRMod1.strAY;
                                    dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
                                    dataRow["col1"] = "Other than Dividend Income";
                                    dataRow["col2"] = num2;
                                    dtBP_IncCredited.Rows.Add(dataRow);
                                    // Cell [6,5] shows the sum of both rows; for example, 1200
                                    // dividend and 800 other gives 2000. Value is set as a number
                                    // here rather than through Text.
                                    sprSchBP_Sheet1.Cells[6, 5].Value = num1 + num2;
                                    sprSchBP_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }
                            case "Expenses debited to P&L A/c considered under other heads of income":
                                {
                                    // Expenses booked under other heads are read from
                                    // BussAdjDetails rows whose SectionName is exactly 'Expence
                                    // Other Heads Income', with one Description per cell.
                                    sprSchBP_Sheet1.Cells[33, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[34, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
                                    sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
                                    sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }
                            case "Exempt Income included  in P & L A/c":
                                {
                                    // Shares of income from firms and from AOP/BOI have their own
                                    // cells. Every other 'PL Exempt' row is listed separately
                                    // below.
                                    sprSchBP_Sheet1.Cells[28, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
                                    sprSchBP_Sheet1.Cells[29, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
                                    DataRow[] selExemptRows = dtBussAdj.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
                                    // Each remaining exempt row is added to dtBP_Exempt under the
                                    // label held in the Tag of cell [30,3], and its amount is
                                    // added onto cell [30,5]. Example: rows of 300 and 700 raise
                                    // [30,5] by 1000.
                                    dtBP_Exempt.Clear();
                                    for (int j = 0; j < selExemptRows.Length; j++)
                                    {
                                        var exRow = selExemptRows[j];
                                        DataRow dataRow = dtBP_Exempt.NewRow();
                                        dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dataRow["AY"] = TPITRMod1.strAY;
                                        dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 3].Tag);
                                        dataRow["col1"] = exRow["Description"].ToString();
                                        dataRow["col2"] = Conversion.Val(exRow["Amount"].ToString());
                                        dtBP_Exempt.Rows.Add(dataRow);
                                        sprSchBP_Sheet1.Cells[30, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[30, 5].Value)) + Conversion.Val(exRow["Amount"].ToString());
                                    }
                                    break;
                                }
                            case "Expenses debited to P & L A/c related to exempt income":
                                {
                                    // Like the other single-cell cases, this rewrites the cell
                                    // with the full sum for the description, so repeats do not
                                    // change the result.
                                    sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
                                    break;
                                }
                            case "Amount debited to P & L A/c to the extent disallowable u/s 36":
                                {
                                    sprSchBP_Sheet1.Cells[49, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
                                    break;
                                }
                            case "Amount debited to P & L A/c to the extent disallowable u/s 37":
                                {
                                    sprSchBP_Sheet1.Cells[50, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
                                    break;
                                }
                            case "Amount debited to P & L A/c to the extent disallowable u/s 40":
                                {
                                    sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
                                    break;
                                }
                            case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
                                {
                                    sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
                                    break;
                                }
                            case "Amount debited to P & L A/c disallowable u/s 43B":
                                {
                                    sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
                                    break;
                                }
                            case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
                                {
                                    sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
                                    break;
                                }
                            case "Deemed income u/s 41":
                                {
                                    sprSchBP_Sheet1.Cells[55, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
                                    // The u/s 41 amount is copied into the OI sheet at [108,4],
                                    // read back from the Schedule BP cell just written.
                                    sprOI_Sheet1.Cells[108, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[55, 5].Value));
                                    break;
                                }
                            case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
                                {
                                    // Section '33' rows from BussAdjDetails are placed by exact,
                                    // case-sensitive Description into cells [56,5] to [67,5]. The
                                    // stored Amount text is copied as is, and its numeric value is
                                    // added to TotDeemedIncome for cell [68,5]. Descriptions not
                                    // listed are skipped and left out of the total. Example: 32AC
                                    // 1000 and 72A 500 give 1500.
                                    DataRow[] selDeemedRows = dtBussAdj.Select("SectionName = '33'", "");
                                    for (int j = 0; j < selDeemedRows.Length; j++)
                                    {
                                        var dRow = selDeemedRows[j];
                                        switch (dRow["Description"].ToString())
                                        {
                                            case "Deemed Income u/s 32AC":
                                                {
                                                    sprSchBP_Sheet1.Cells[56, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed Income u/s 32AD":
                                                {
                                                    sprSchBP_Sheet1.Cells[57, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 33AB":
                                                {
                                                    sprSchBP_Sheet1.Cells[58, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    // The 33AB, 33ABA and 33AC amounts are also copied
                                                    // to the OI sheet, at [105,4], [106,4] and [107,4].
                                                    sprOI_Sheet1.Cells[105, 4].Value = Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 33ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[59, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    sprOI_Sheet1.Cells[106, 4].Value = Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 35ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[60, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 35ABB":
                                                {
                                                    sprSchBP_Sheet1.Cells[61, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed Income u/s 35AC":
                                                {
                                                    sprSchBP_Sheet1.Cells[62, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed Income u/s 40A(3A)":
                                                {
                                                    sprSchBP_Sheet1.Cells[63, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 33AC":
                                                {
                                                    sprSchBP_Sheet1.Cells[64, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    sprOI_Sheet1.Cells[107, 4].Value = Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 72A":
                                                {
                                                    sprSchBP_Sheet1.Cells[65, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 80HHD":
                                                {
                                                    sprSchBP_Sheet1.Cells[66, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 80-IA":
                                                {
                                                    sprSchBP_Sheet1.Cells[67, 5].Text = dRow["Amount"].ToString();
                                                    TotDeemedIncome += Conversion.Val(dRow["Amount"].ToString());
                                                    break;
                                                }
                                        }
                                    }
                                    // The deemed income total is written after all section '33'
                                    // rows have been processed.
                                    sprSchBP_Sheet1.Cells[68, 5].Text = Conversions.ToString(TotDeemedIncome);
                                    break;
                                }
                            case "Deemed income under section 43CA":
                                {
                                    sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString()));
                                    break;
                                }
                            case "Deduction allowable u/s 32(1)(iii)":
                                {
                                    sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString()));
                                    break;
                                }
                            case "Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]":
                                {
                                    // Unlike the other cases, this Compute result is converted
                                    // straight to text without Conversion.Val.
                                    sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]'"));
                                    break;
                                }
                            case "Deduction u/s 35 in excess of amount debited to P & L A/c":
                                {
                                    sprSchBP_Sheet1.Cells[82, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'").ToString()));
                                    break;
                                }
                            case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[83, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'").ToString()));
                                    // The amount allowed this year for earlier section 40
                                    // disallowances is also copied into OI cell [64,4].
                                    sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[83, 5].Value));
                                    break;
                                }
                            case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[84, 5].Text = Conversions.ToString(Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'").ToString()));
                                    break;
                                }
                            case "Additions in accordance with section 28 to 44DA (Speculative Business)":
                                {
                                    // The speculation and specified addition and deduction cases
                                    // add the current row's amount onto the cell instead of
                                    // recomputing a sum, so each matching add/less row counts
                                    // once. Two capitalisations of the speculative deduction text
                                    // share one cell.
                                    sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[111, 5].Value)) + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    break;
                                }
                            case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
                            case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
                                {
                                    sprSchBP_Sheet1.Cells[112, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[112, 5].Value)) + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    break;
                                }
                            case "Additions in accordance with section 28 to 44DA (Specified Business)":
                                {
                                    sprSchBP_Sheet1.Cells[116, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value)) + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    break;
                                }
                            case "Deduction in accordance with section 28 to 44DA (Specified Business)":
                                {
                                    sprSchBP_Sheet1.Cells[117, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[117, 5].Value)) + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    break;
                                }
                            case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
                            case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
                                {
                                    // ICDS decreases of profit, under either capitalisation,
                                    // accumulate into cell [86,5]. The 145A valuation decrease
                                    // below goes into the same cell.
                                    sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[86, 5].Value)) + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }
                            case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    // The 145A valuation decrease is used only when it is
                                    // positive. It then sets OI [7,4] to "Yes", writes the amount
                                    // to OI [9,4] (replacing any earlier amount), and adds it to
                                    // [86,5]. A zero or negative amount changes nothing.
                                    if (Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString()) > 0d)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[86, 5].Value)) + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString()));
                                    }
                                    break;
                                }
                            case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
                            case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
                                {
                                    // ICDS increases of profit accumulate into cell [77,5], which
                                    // the 145A valuation increase below also adds to.
                                    sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[77, 5].Value)) + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }
                            case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    // A positive 145A valuation increase sets OI [7,4] to "Yes",
                                    // writes OI [8,4] and adds to [77,5]. A zero or negative
                                    // amount is ignored.
                                    if (Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString()) > 0d)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[77, 5].Value)) + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString()));
                                    }
                                    break;
                                }
                            case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
                                {
                                    // Cell [40,5] accumulates each matching row. OI [110,4] is
                                    // refreshed from it after every addition, so it ends equal to
                                    // [40,5].
                                    sprSchBP_Sheet1.Cells[40, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[40, 5].Value)) + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString()));
                                    sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[40, 5].Value)));
                                    break;
                                }
                            case "Income of the prior period credited to the profit and loss account":
                                {
                                    // Prior-period income counts toward TotAmtAdd when its type is
                                    // "Add" and toward TotAmtLess for any other type. These
                                    // amounts also end up in cells [70,5] and [85,5].
                                    if (Operators.ConditionalCompareObjectEqual(dtAddLess.Rows[i]["AddLessType"], "Add", false))
                                        TotAmtAdd += Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    else
                                        TotAmtLess += Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    // OI [109,4] shows the net of both totals as they stand at
                                    // this point, so entries handled later by the default branch
                                    // are not reflected in it.
                                    sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(TotAmtAdd - TotAmtLess);
                                    break;
                                }
                            case "Expenditure of the prior period debited to the profit and loss account":
                                {
                                    // For prior-period expenditure the test is reversed: "Less"
                                    // goes to TotAmtLess and anything else to TotAmtAdd. Example:
                                    // with no other unmatched entries, income Add 1000 followed by
                                    // expenditure Less 400 leaves OI [109,4] at "600".
                                    if (Operators.ConditionalCompareObjectEqual(dtAddLess.Rows[i]["AddLessType"], "Less", false))
                                        TotAmtLess += Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    else
                                        TotAmtAdd += Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(TotAmtAdd - TotAmtLess);
                                    break;
                                }
                            default:
                                {
                                    // Any description without its own case lands here and is
                                    // sorted by type: "Add" goes to TotAmtAdd, "Less" to
                                    // TotAmtLess, and other types are ignored. This includes the
                                    // 'Any other item or items of addition u/s 28 to 44DA' entries
                                    // and the deductions without a business suffix, which are
                                    // summed again per business further down.
                                    if (Operators.ConditionalCompareObjectEqual(dtAddLess.Rows[i]["AddLessType"], "Add", false))
                                    {
                                        TotAmtAdd = TotAmtAdd + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    }
                                    else if (Operators.ConditionalCompareObjectEqual(dtAddLess.Rows[i]["AddLessType"], "Less", false))
                                    {
                                        TotAmtLess = TotAmtLess + Conversion.Val(dtAddLess.Rows[i]["AddLessAmt"].ToString());
                                    }
                                    break;
                                }
                        }
                    }
                    // Cell [70,5] receives all Add totals collected above and cell [85,5] all Less
                    // totals.
                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(TotAmtAdd);
                    sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(TotAmtLess);
                }

                // For each speculation business, its matching additions and deductions are added
                // onto cells [111,5] and [112,5], matched by BussSrNo. Specified businesses add
                // onto [116,5] and [117,5], and their 35AD deductions onto [119,5]. A business
                // with no matching entries adds 0.
                if (!(TotNPSpeculateProfit == 0d) | !(TotNPSpecifideProfit == 0d))
                {
                    int loopTo12 = dtBussProf.Rows.Count - 1;
                    for (int j = 0; j <= loopTo12; j++)
                    {
                        if (Operators.ConditionalCompareObjectEqual(dtBussProf.Rows[j]["BusOrProfNature"], "Speculation Business", false))
                        {
                            sprSchBP_Sheet1.Cells[111, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[111, 5].Value)) + Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBussProf.Rows[j]["SrNo"]).ToString()));
                            sprSchBP_Sheet1.Cells[112, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[112, 5].Value)) + Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBussProf.Rows[j]["SrNo"]).ToString()));
                        }
                        else if (Operators.ConditionalCompareObjectEqual(dtBussProf.Rows[j]["BusOrProfNature"], "Specified Business", false))
                        {
                            sprSchBP_Sheet1.Cells[116, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value)) + Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBussProf.Rows[j]["SrNo"]).ToString()));
                            sprSchBP_Sheet1.Cells[117, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[117, 5].Value)) + Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBussProf.Rows[j]["SrNo"]).ToString()));
                            sprSchBP_Sheet1.Cells[119, 5].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[119, 5].Value)) + Conversion.Val(dtAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " + dtBussProf.Rows[j]["SrNo"]).ToString()));
                        }
                    }
                }
                // The handler is invoked with a null sender and null arguments, and is invoked
                // again at the end of the method.
                sprSchBP_Change(null, null); // FxNetIncome is depend this event, it should be lastly called
            }

            // The yes/no answers are loaded into dtBussAdj, replacing the adjustment table, and
            // only their first row is read.
            TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dtBussAdj = Connect.GetTable(TPITRMod1.strsql);
            if (dtBussAdj.Rows.Count > 0)
            {
                cboIncDclrdUs.Text = dtBussAdj.Rows[0]["DeemedSecApp"].ToString();
                cboTotalSalesExcOneCr.Text = dtBussAdj.Rows[0]["Exceed1Crore"].ToString();
                cboAgrOFAllAmtsRcvd.Text = dtBussAdj.Rows[0]["AgregateReceive"].ToString();
                cboAgrOFAllPayMade.Text = dtBussAdj.Rows[0]["AgregateExp"].ToString();

                // The current-year section text loaded from the business rows is kept here so it
                // can be put back after the 115BA handler call below.
                var cboSectionCurrAYText = cboSectionCurrAY.Text;

                cbo115BA.Text = dtBussAdj.Rows[0]["PreAYYN"].ToString();
                cboSection115BAnoAY.Text = dtBussAdj.Rows[0]["PreAY"].ToString();

                // There are three outcomes. A previous-year choice containing "115" fills the
                // 115BA acknowledgement fields. Otherwise a turnover answer of "No" clears both
                // current-year section boxes. In every other case the current-year boxes are
                // filled from the same Ackno and AckDate. cboTurnOver keeps whatever the business
                // block set, or its earlier text when there were no business rows.
                if (cbo115BA.Text.Contains("115"))
                {
                    txtReceiptNo115BA.Text = dtBussAdj.Rows[0]["Ackno"].ToString();
                    msk115BAFormFiledDate.Text = dtBussAdj.Rows[0]["AckDate"].ToString();
                }
                else if (Operators.CompareString(cboTurnOver.Text, "No", false) == 0)
                {
                    cboSection115CurrAY.Text = "";
                    cboSectionCurrAY.Text = "";
                }
                else
                {
                    cbo115BA_SelectedIndexChanged(null, null); // for set cboSectionCurrAY text as NA
                    // The text is restored right after the handler, so the value from
                    // BusinessProfessionDetails survives. The local copy is then cleared.
                    cboSectionCurrAY.Text = cboSectionCurrAYText;
                    cboSectionCurrAYText = "";
                    cboSection115CurrAY.Text = "Yes";
                    txtSection115CurrAYRecNo.Text = dtBussAdj.Rows[0]["Ackno"].ToString();
                    mskSection115CurrAYDate.Text = dtBussAdj.Rows[0]["AckDate"].ToString();
                }
            }
            // BussAdjDetails is loaded again because dtBussAdj now holds the yes/no table. Every
            // Select below filters on SectionName and needs the adjustment columns.
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            dtBussAdj = new DataTable();
            dtBussAdj = Connect.GetTable(TPITRMod1.strsql);
            DataRow[] selDtRows1;
            // Each section 37 row overwrites one OI cell from [42,4] to [51,4], chosen by exact
            // Description. A repeated description keeps the last amount, and unknown descriptions
            // are ignored.
            selDtRows1 = dtBussAdj.Select("SectionName = '37'", "");
            for (int j = 0, loopTo13 = selDtRows1.Length - 1; j <= loopTo13; j++)
            {
                var rRow = selDtRows1[j];
                string ADLDesc = rRow["Description"].ToString();
                switch (ADLDesc)
                {
                    case "Expenditure of capital nature":
                        {
                            sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Expenditure of personal nature":
                        {
                            sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
                        {
                            sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Expenditure on advertisement in any souvenir etc. published by political party":
                        {
                            sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Expenditure by way of penalty or fine":
                        {
                            sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Any other penalty or fine":
                        {
                            sprOI_Sheet1.Cells[47, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
                        {
                            sprOI_Sheet1.Cells[48, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Expenditure incurred on corporate social responsibility (CSR)":
                        {
                            sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Amount of any liability of a contingent nature":
                        {
                            sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Any other amount not allowable u/s 37":
                        {
                            sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                }
            }
            object[] expRows;
            DataRow drRows;
            // Section 36 rows map to OI rows 18 to 34, and any unlisted description goes to row
            // 35. Each amount is added onto the cell. Example: two bad-debt rows of 100 and 50
            // raise OI [29,4] by 150.
            expRows = dtBussAdj.Select("SectionName = '36'", "");
            for (int j = 0, loopTo14 = expRows.Length - 1; j <= loopTo14; j++)
            {
                drRows = (DataRow)expRows[j];
                string ADLDesc = drRows["Description"].ToString();
                int intOIRow;
                switch (ADLDesc)
                {
                    case "Premium paid for insurance against risk of damage or destruction of stocks or store":
                        intOIRow = 18;
                        break;
                    case "Premium paid for insurance on the health of employees":
                        intOIRow = 19;
                        break;
                    case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
                        intOIRow = 20;
                        break;
                    case "Any amount of interest paid in respect of borrowed capital":
                        intOIRow = 21;
                        break;
                    case "Amount of discount on zero coupon bond":
                        intOIRow = 22;
                        break;
                    case "Amount of contributions to a reconginsed providend fund":
                        intOIRow = 23;
                        break;
                    case "Amount of contributions to an approved superannuation fund":
                        intOIRow = 24;
                        break;
                    case "Amount of contribution to a pension scheme referred to in section 80CCD":
                        intOIRow = 25;
                        break;
                    case "Amount of contributions to an approved graduity":
                        intOIRow = 26;
                        break;
                    case "Amount of contributions to any other fund":
                        intOIRow = 27;
                        break;
                    case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
                        intOIRow = 28;
                        break;
                    case "Amount of bad & doubtful debts":
                        intOIRow = 29;
                        break;
                    case "Provision for bad & doubtful debts":
                        intOIRow = 30;
                        break;
                    case "Amount transfer to any special reserve":
                        intOIRow = 31;
                        break;
                    case "Expenditure for the purpose of promoting family planning amongst employees":
                        intOIRow = 32;
                        break;
                    case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
                        intOIRow = 33;
                        break;
                    case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
                        intOIRow = 34;
                        break;
                    default:
                        intOIRow = 35;
                        break;
                }
                // Column 4 of the OI sheet holds every amount in these section loops. The row
                // number alone picks the line.
                sprOI_Sheet1.Cells[intOIRow, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[intOIRow, 4].Value)) + Conversion.Val(drRows["Amount"].ToString());
            }
            // Section 40 rows overwrite OI cells [54,4] to [62,4] by exact Description. The
            // partner payments in [61,4] are the exception and accumulate. Unlisted descriptions
            // are ignored.
            expRows = dtBussAdj.Select("SectionName = '40'", "");
            for (int j = 0; j < expRows.Length; j++)
            {
                drRows = (DataRow)expRows[j];
                string ADLDesc = drRows["Description"].ToString();
                switch (ADLDesc)
                {
                    case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(drRows["Amount"].ToString());
                            break;
                        }
                    case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(drRows["Amount"].ToString());
                            break;
                        }
                    case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
                        {
                            sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(drRows["Amount"].ToString());
                            break;
                        }
                    case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(drRows["Amount"].ToString());
                            break;
                        }
                    case "Amount of tax or rate levied on the basis of profits":
                        {
                            sprOI_Sheet1.Cells[58, 4].Value = Conversion.Val(drRows["Amount"].ToString());
                            break;
                        }
                    case "Amount paid as wealth tax":
                        {
                            sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(drRows["Amount"].ToString());
                            break;
                        }
                    case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
                        {
                            sprOI_Sheet1.Cells[60, 4].Value = Conversion.Val(drRows["Amount"].ToString());
                            break;
                        }
                    case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
                        {
                            sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[61, 4].Value)) + Conversion.Val(drRows["Amount"].ToString());
                            break;
                        }
                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(drRows["Amount"].ToString());
                            break;
                        }
                }
            }
            // Section 40A rows accumulate into OI [66,4] to [70,4]. Unlisted descriptions are
            // skipped.
            DataRow[] drRows2 = dtBussAdj.Select("SectionName = '40A'", "");
            for (int j = 0; j < drRows2.Length; j++)
            {
                var rRow = drRows2[j];
                string ADLDesc = rRow["Description"].ToString();
                switch (ADLDesc ?? "")
                {
                    case "Amount paid to persons specified in section 40A(2)(b)":
                        {
                            sprOI_Sheet1.Cells[66, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[66, 4].Value)) + Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
                        {
                            sprOI_Sheet1.Cells[67, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[67, 4].Value)) + Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Provision for payment of gradiuty":
                        {
                            sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[68, 4].Value)) + Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
                        {
                            sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[69, 4].Value)) + Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[70, 4].Value)) + Conversion.Val(rRow["Amount"].ToString());
                            break;
                        }
                }
            }
            // Allowable 43B amounts go to OI rows 73 to 81. The default case uses continue, so an
            // unknown description skips the addition entirely.
            object[] dfRows = dtBussAdj.Select("SectionName = '43B Allowable'", "");
            for (int j = 0, loopTo15 = dfRows.Length - 1; j <= loopTo15; j++)
            {
                var rRow = (DataRow)dfRows[j];
                string ADLDesc = rRow["Description"].ToString();
                int intOIRow;
                switch (ADLDesc)
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        intOIRow = 73;
                        break;
                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                        intOIRow = 74;
                        break;
                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        intOIRow = 75;
                        break;
                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        intOIRow = 76;
                        break;
                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        intOIRow = 77;
                        break;
                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        intOIRow = 78;
                        break;
                    case "Any sum payable towards leave encashment":
                        intOIRow = 79;
                        break;
                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        intOIRow = 80;
                        break;
                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        intOIRow = 81;
                        break;
                    default:
                        continue;
                }
                sprOI_Sheet1.Cells[intOIRow, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[intOIRow, 4].Value)) + Conversion.Val(rRow["Amount"].ToString());
            }
            // Disallowable 43B amounts follow the same pattern at rows 84 to 92. Each description
            // must match its case string exactly to be counted.
            object[] dgRows = dtBussAdj.Select("SectionName = '43B disallowable'", "");
            for (int j = 0, loopTo16 = dgRows.Length - 1; j <= loopTo16; j++)
            {
                var rRow = (DataRow)dgRows[j];
                string ADLDesc = rRow["Description"].ToString();
                int intOIRow;
                switch (ADLDesc)
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        intOIRow = 84;
                        break;
                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
                        intOIRow = 85;
                        break;
                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        intOIRow = 86;
                        break;
                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        intOIRow = 87;
                        break;
                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        intOIRow = 88;
                        break;
                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        intOIRow = 89;
                        break;
                    case "Any sum payable towards leave encashment":
                        intOIRow = 90;
                        break;
                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        intOIRow = 91;
                        break;
                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        intOIRow = 92;
                        break;
                    default:
                        continue;
                }
                sprOI_Sheet1.Cells[intOIRow, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprOI_Sheet1.Cells[intOIRow, 4].Value)) + Conversion.Val(rRow["Amount"].ToString());
            }
            // 10AA rows are listed on their own sheet in table order, with the description in
            // column 0 and the amount in column 1. i restarts at 0 here and counts the written
            // rows.
            DataRow[] diRows = dtBussAdj.Select("SectionName = '10AA'", "");
            i = 0;
            DataRow[] loopTo17 = diRows;
            for (int j = 0; j < loopTo17.Length; j++)
            {
                DataRow rRow = loopTo17[j];
                // This sheet grows only when the row about to be written does not exist yet, so no
                // spare blank row is kept. Example: with RowCount 2, a third row raises it to 3.
                if (i >= sprSch10AA_Sheet1.RowCount)
                    sprSch10AA_Sheet1.RowCount += 1;
                sprSch10AA_Sheet1.Cells[i, 0].Text = rRow["Description"].ToString();
                sprSch10AA_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(rRow["Amount"].ToString()));
                i += 1;
            }
            // Fill data in ScheduleICDS
            TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            // Clear empties the old adjustment table's rows before the variable is pointed at the
            // ICDS result.
            dtBussAdj.Clear();
            dtBussAdj = Connect.GetTable(TPITRMod1.strsql);
            int loopTo18 = dtBussAdj.Rows.Count - 1;
            for (i = 0; i <= loopTo18; i++)
            {
                // The same one-spare-row rule as the business activity sheet applies here.
                if (i >= sprSchICDS_Sheet1.RowCount - 1)
                    sprSchICDS_Sheet1.RowCount += 1;

                // Each ICDS row fills four columns: description, increase, decrease and net
                // effect. The numbers pass through Conversion.Val, so blank values show 0.
                sprSchICDS_Sheet1.Cells[i, 0].Text = dtBussAdj.Rows[i]["ICDSDesc"].ToString();
                sprSchICDS_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Rows[i]["ICDSAmtInc"].ToString()));
                sprSchICDS_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Rows[i]["ICDSAmtDec"].ToString()));
                sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(dtBussAdj.Rows[i]["ICDSNetEffect"].ToString()));
            }

            // The local tables are emptied once their values are on the sheets, and from here on
            // the form's cells hold the data.
            dtBussAdj.Clear();
            dtAddLess.Clear();
            dtBussAdj.Clear();
            // The change handlers are called directly after all cells are written, with the ICDS
            // one before Schedule BP.
            sprSchICDS_Change(null, null);
            sprSchBP_Change(null, null); // FxNetIncome is depend this event, it should be lastly called
            // The 10AA handler gets a fresh sender object and a ChangeEventArgs built from a new
            // SpreadView over sprSch10AA, pointing at row 0, column 0, instead of nulls.
            sprSch10AA_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprSch10AA), 0, 0));
        }
    }

}
