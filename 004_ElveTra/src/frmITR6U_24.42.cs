/*
 * Loads the saved business-and-profession data for one assessee and assessment year, taken from
 * TPITRMod1.intAssesseeNo and strAY, into the form's grids and controls. It fills the business
 * activity grid, the BP schedule, the OI sheet, Schedule 10AA, Schedule ICDS and several combo and
 * text boxes. FillScheduleBP first reads BusinessProfessionDetails, BussAddLess and BussAdjDetails
 * and builds the profit totals. It then maps each adjustment description onto fixed cells by exact
 * string match. Amounts pass through Conversion.Val, so blank or null values count as 0. It ends
 * by calling the ICDS, BP and 10AA change handlers.
 */
using System;
using System.Data;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24
    {
        /// <summary>
        /// Runs in phases that must stay in this order: the business rows and profit totals, the
        /// BussAddLess description switch, the BussYesNoDtls combos, the BussAdjDetails section
        /// lists for the OI sheet, then Schedule 10AA and Schedule ICDS. ds41 is pointed at other
        /// tables partway through. New code that reads BussAdjDetails therefore has to sit either
        /// before the BussYesNoDtls query or after the reload that follows it. The method can show
        /// a modal Yes/No prompt, so it blocks until the user answers.
        /// </summary>
        private void FillScheduleBP()
        {
            // speculation and splBus hold the summed NetProfitLoss of rows whose BusOrProfNature
            // is exactly 'Speculation Business' or 'Specified Business'. Both are tested again
            // near the end to decide whether the per-SrNo speculative and specified adjustments
            // are added. blnNatOfBus marks the current business row as a 44AE row and is cleared
            // after each row.
            double speculation = 0, splBus = 0; bool blnNatOfBus = false;
            // deemedIncome is the running total of the section-33 deemed income rows shown in the
            // BP schedule. It is declared at method scope, outside the switch case that fills it.
            double deemedIncome = 0;
            // Every query is keyed on the same assessee number and assessment year, so all tables
            // loaded here describe one return. The SQL text is kept in the shared TPITRMod1.strsql
            // field, which each later query overwrites.
            TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails " + "WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' "
                + "";
            // tblBussProf has one row per business or profession. Its row order decides which grid
            // row each business lands in, and which row's flags end up in the combo boxes below.
            DataTable tblBussProf = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            // ds31 holds the add/less adjustment rows (AddLessType, AddLessDesc, AddLessAmt,
            // BussSrNo). BussSrNo ties each adjustment to a business row through that row's SrNo.
            DataTable ds31 = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            // ds41 first holds BussAdjDetails rows grouped by SectionName and Description. The
            // variable is later pointed at BussYesNoDtls and then ScheduleICDS, so the description
            // switch below must read it before those reassignments.
            DataTable ds41 = Connect.GetTable(TPITRMod1.strsql);
            // i is shared by the business loop, the 44AE loop, the add/less loop and the 10AA and
            // ICDS fills. Each of them resets it before use.
            int i = 0;
            // With no business rows this block is skipped. The BP schedule cells, the speculation
            // totals and the add/less mapping are then left as they were, while the later
            // BussYesNoDtls and BussAdjDetails sections still run.
            if (tblBussProf.Rows.Count > 0)
            {
                for (i = 0; i <= tblBussProf.Rows.Count - 1; i++)
                {
                    // The grid grows one row at a time so a blank row always follows the last
                    // filled one. With RowCount 3, rows 0 and 1 are written without growth; at i =
                    // 2 the test 2 >= 2 holds and RowCount becomes 4 before row 2 is written.
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                    {
                        sprBusinessActivity_Sheet1.RowCount += 1;
                    }
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = tblBussProf.Rows[i]["BusinessCode"].ToString();
                    // Codes of three characters or fewer get a single leading zero. '123' becomes
                    // '0123', but '12' becomes '012' and an empty code becomes '0', since only one
                    // zero is added.
                    if (Strings.Len(sprBusinessActivity_Sheet1.Cells[i, 0].Text) <= 3)
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 0].Text = "0" + sprBusinessActivity_Sheet1.Cells[i, 0].Text;
                    }
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = tblBussProf.Rows[i]["BusinessNature"].ToString();

                    // SetOffFlag is read as a number: DBNull gives false, '1' gives true and '0'
                    // gives false, because a nonzero double converts to true. The field is
                    // overwritten for every business row, so only the last row's flag remains
                    // after the loop.
                    blnBPSetOff = Conversions.ToBoolean(Interaction.IIf(Information.IsDBNull(tblBussProf.Rows[i]["SetOffFlag"]), false, Conversion.Val(tblBussProf.Rows[i]["SetOffFlag"].ToString())));

                    // A stored 'False' is shown as 'NA'; any other text, including an empty value,
                    // is copied as is. Like the set-off flag, this combo is rewritten per row, so
                    // the last business row decides its final text.
                    cboSectionCurrAY.Text = ((tblBussProf.Rows[i]["Opting115BA"].ToString() ?? "") == ("False")) ? "NA" : tblBussProf.Rows[i]["Opting115BA"].ToString();

                    // The turnover combo is filled only when no section is chosen for the current
                    // year. In that case a stored TotalTurnOver of 'True' shows 'No', and every
                    // other value, blank included, shows 'Yes'. With a section chosen, the combo
                    // is cleared.
                    if ((cboSectionCurrAY.Text ?? "") == ("") | (cboSectionCurrAY.Text ?? "") == ("NA"))
                    {
                        cboTurnOver.Text = ((tblBussProf.Rows[i]["TotalTurnOver"].ToString() ?? "") == ("True")) ? "No" : "Yes";
                    }
                    else
                    {
                        cboTurnOver.Text = "";
                    }


                    // Firm and LLP rows pull the partner salary and interest totals. The query is
                    // not restricted to the current row, so every firm or LLP row writes the same
                    // assessee-wide sums into the same two cells.
                    if (tblBussProf.Rows[i]["BusOrProfNature"].ToString() == "Income from Firm" | tblBussProf.Rows[i]["BusOrProfNature"].ToString() == "Income from LLP")
                    {
                        // Two SQL dialects are kept. The non-MySQL form casts each column with
                        // convert(bigint, ...) before summing, while the MySQL form sums the
                        // columns directly. Both alias the results to the same names, so the
                        // reading code below serves either one.
                        if (!TPITRMod1.blnIsMySql)
                        {
                            TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm " + "WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                        }
                        else
                        {
                            TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm " + "WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
                        }
                        // dt1 is a form-level table, so its contents remain after this method
                        // returns.
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        // An aggregate query without grouping returns one row even when nothing
                        // matches, with null sums. Val turns the empty text of those nulls into 0,
                        // so the cells then show 0.
                        if (dt1.Rows.Count > 0)
                        {
                            // Allowable salary lands in [71,5] and allowable interest in [74,5] of
                            // the BP schedule.
                            sprSchBP_Sheet1.Cells[71, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                            sprSchBP_Sheet1.Cells[74, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                        }
                    }
                }

                // Two separate passes total NetProfitLoss by nature. The match is exact and
                // case-sensitive, so any other spelling is treated as ordinary business income in
                // the steps below.
                for (int ad = 0; ad <= tblBussProf.Rows.Count - 1; ad++)
                {
                    if ((tblBussProf.Rows[ad]["BusOrProfNature"].ToString() ?? "") == ("Speculation Business"))
                    {
                        speculation += Conversion.Val(tblBussProf.Rows[ad]["NetProfitLoss"].ToString());
                    }
                }

                for (int ad = 0; ad <= tblBussProf.Rows.Count - 1; ad++)
                {
                    if ((tblBussProf.Rows[ad]["BusOrProfNature"].ToString() ?? "") == ("Specified Business"))
                    {
                        splBus += Conversion.Val(tblBussProf.Rows[ad]["NetProfitLoss"].ToString());
                    }
                }
                // The user is asked only when at least one of the two totals is nonzero. Example:
                // speculative rows of 100 and -100 with no specified rows sum to 0. The question
                // is then skipped, and both rows go into the profit cell through the else branch.
                if (!(speculation == 0d) || !(splBus == 0d))
                {
                    // Yes means the P&L net profit already contains the speculative and specified
                    // results, so every business row is added into [1,5]; No leaves those rows out
                    // of [1,5]. Either way, the two totals are written to [2,5] and [3,5] and
                    // copied to [110,5] and [115,5].
                    if (Interaction.MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
                    {
                        for (int ad = 0; ad <= tblBussProf.Rows.Count - 1; ad++)
                        {
                            // [1,5] is added onto rather than reset, so it must be empty or zero
                            // on entry for the total to come out right. Example: rows of 1000
                            // (ordinary), 200 (speculation) and -50 (specified) give 1150 here on
                            // Yes, and 1000 on No.
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(tblBussProf.Rows[ad]["NetProfitLoss"].ToString()));
                        }
                        sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(speculation);
                        sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(splBus);
                        sprSchBP_Sheet1.Cells[110, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
                        sprSchBP_Sheet1.Cells[115, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
                    }
                    else
                    {
                        // DataTable.Select with a NOT IN filter keeps only the ordinary business
                        // rows. The empty sort string leaves them in table order, which does not
                        // change the sum.
                        DataRow[] rows = tblBussProf.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");

                        foreach (DataRow row in rows)
                        {
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(row["NetProfitLoss"].ToString()));
                        }
                        sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(speculation);
                        sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(splBus);
                        sprSchBP_Sheet1.Cells[110, 5].Text = Conversions.ToString(speculation);
                        sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(splBus);
                    }
                }
                else
                {
                    // With no speculative or specified profit every row is treated as ordinary, so
                    // all NetProfitLoss values are summed into [1,5] without prompting.
                    for (int ad = 0; ad <= tblBussProf.Rows.Count - 1; ad++)
                    {
                        sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(tblBussProf.Rows[ad]["NetProfitLoss"].ToString()));
                    }
                }
                // businessProfitAddLess collects net profit plus that business's add/less amounts,
                // for 44AE rows only. It ends in [10,5], floored at zero.
                double businessProfitAddLess = 0;

                for (i = 0; i <= tblBussProf.Rows.Count - 1; i++)
                {
                    // Speculative and specified rows are skipped here. Their adjustments are
                    // handled after the add/less switch, in the per-SrNo block near the end.
                    if ((tblBussProf.Rows[i]["BusOrProfNature"].ToString() ?? "") != ("Speculation Business") & (tblBussProf.Rows[i]["BusOrProfNature"].ToString() ?? "") != ("Specified Business"))
                    {
                        double income44AE = 0d;

                        // Only the first four characters of Business are compared, so any value
                        // starting with '44AE' qualifies. Strings.Left returns the whole text when
                        // it is shorter than four characters.
                        string strBusiness = Strings.Left(tblBussProf.Rows[i]["Business"].ToString(), 4);
                        if ((strBusiness ?? "") == ("44AE"))
                        {
                            if (!TPITRMod1.blnIsMySql)
                            {
                                // The 44AE income is summed from BussGoodsCarriage for this
                                // business only, matched through BussSrNo = SrNo, using the same
                                // two SQL dialects as the firm query.
                                TPITRMod1.strsql = "SELECT sum(convert(bigint,Income44AE)) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + tblBussProf.Rows[i]["SrNo"];
                            }
                            else
                            {
                                TPITRMod1.strsql = "SELECT sum(Income44AE) AS Income44AE FROM BussGoodsCarriage WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "' AND BussSrNo = " + tblBussProf.Rows[i]["SrNo"] + "";
                            }
                            // Val turns the single returned value into a double. blnNatOfBus is
                            // set only here, so the block below runs for 44AE rows alone.
                            income44AE = Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql));
                            blnNatOfBus = true;
                        }

                        // Non-44AE rows fall through with blnNatOfBus false and add nothing to
                        // businessProfitAddLess or [90,5].
                        if (blnNatOfBus)
                        {
                            double businessProfitAddLess44AE = 0;
                            double businessProfit = Conversion.Val(tblBussProf.Rows[i]["NetProfitLoss"].ToString());
                            // The Add pass sums the AddLessAmt of entries whose BussSrNo equals
                            // this row's SrNo, with both compared as text.
                            for (short ae = 0; ae <= ds31.Rows.Count - 1; ae = (short)unchecked(ae + 1))
                            {
                                if ((ds31.Rows[ae]["AddLessType"].ToString() ?? "") == ("Add") & (ds31.Rows[ae]["BussSrNo"].ToString() ?? "") == (tblBussProf.Rows[i]["SrNo"].ToString() ?? ""))
                                {
                                    businessProfitAddLess44AE += Conversion.Val(ds31.Rows[ae]["AddLessAmt"].ToString());
                                }
                            }

                            // The Less pass adds its amounts into the same total as the Add pass,
                            // each with the sign it is stored with.
                            for (short ae = 0; ae <= ds31.Rows.Count - 1; ae = (short)unchecked(ae + 1))
                            {
                                if ((ds31.Rows[ae]["AddLessType"].ToString() ?? "") == ("Less") & (ds31.Rows[ae]["BussSrNo"].ToString() ?? "") == (tblBussProf.Rows[i]["SrNo"].ToString() ?? ""))
                                {
                                    businessProfitAddLess44AE += Conversion.Val(ds31.Rows[ae]["AddLessAmt"].ToString());
                                }
                            }

                            // For each 44AE business, [90,5] takes the larger of the computed
                            // profit and income44AE, while businessProfitAddLess always takes the
                            // computed profit. Example: profit 50000 plus adjustments 5000 against
                            // income44AE 60000 gives 55000 < 60000. So [90,5] gains 60000 and
                            // businessProfitAddLess gains 55000.
                            if (businessProfit + businessProfitAddLess44AE >= income44AE)
                            {
                                businessProfitAddLess += businessProfit + businessProfitAddLess44AE;
                                sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + (businessProfit + businessProfitAddLess44AE));
                            }
                            else
                            {
                                sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) + income44AE);
                                businessProfitAddLess += businessProfit + businessProfitAddLess44AE;
                            }
                        }

                        // Clearing the flag per row keeps a 44AE result from carrying into the
                        // next business row.
                        blnNatOfBus = false;

                    }
                }
                // [90,5] is floored at zero after all rows: a total of -3000 is written as 0, and
                // a total of 4500 stays 4500.
                sprSchBP_Sheet1.Cells[90, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[90, 5].Value)));
                // [10,5] gets the same zero floor, applied to the combined 44AE computed profit.
                sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Interaction.IIf(businessProfitAddLess < 0d, 0, businessProfitAddLess));

                // Each BussAddLess row is routed by its trimmed AddLessDesc. Cases that use
                // Compute recalculate the full sum for that description across all businesses and
                // overwrite the cell, so repeated descriptions give the same result. Cases that
                // read ds31.Rows[i] accumulate one row at a time.
                if (ds31.Rows.Count > 0)
                {
                    string strAddLessdesc;
                    // totIncAdd and totIncLess collect the Add and Less amounts of rows not mapped
                    // to a specific cell, plus the prior-period items. They end in [70,5] and
                    // [85,5].
                    double totIncAdd = 0;
                    double totIncLess = 0;

                    for (i = 0; i <= ds31.Rows.Count - 1; i++)
                    {

                        // Trim removes surrounding spaces before the match, but the comparison
                        // stays exact and case-sensitive. That is why some descriptions are listed
                        // under two capitalisations.
                        strAddLessdesc = ds31.Rows[i]["AddLessDesc"].ToString().Trim();
                        switch (strAddLessdesc ?? "")
                        {
                            case "Depreciation debited to P & L A/c":
                                {
                                    // Compute returns DBNull when no row matches; its empty text
                                    // goes through Val and becomes 0.
                                    sprSchBP_Sheet1.Cells[43, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
                                    break;
                                }

                            case "Depreciation allowable as per Income Tax act":
                                {
                                    sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
                                    break;
                                }

                            case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
                                {
                                    sprSchBP_Sheet1.Cells[46, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
                                    break;
                                }

                            // This description triggers a lookup in BussAdjDetails under
                            // SectionName 'OtherHeadsIncome' instead of using ds31's own amount.
                            // House property, capital gain and the three 115BB items go straight
                            // to cells. The two other-sources parts are stored in dtBP_IncCredited
                            // and shown as one total.
                            case "Income credited to P&L A/c consider under other heads of income":
                                {
                                    sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
                                    double dividendIncome = Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
                                    // dtBP_IncCredited is cleared first so it holds exactly the
                                    // two breakdown rows, each tagged with the Tag of cell [6,4].
                                    // [6,5] shows their sum: for example, 1200 dividend and 800
                                    // other give 2000.
                                    dtBP_IncCredited.Clear();
                                    DataRow dr = dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                                    dr["col1"] = "Dividend Income";
                                    dr["col2"] = dividendIncome;
                                    dtBP_IncCredited.Rows.Add(dr);
                                    double otherThanDividendIncome = Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
                                    dr = dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                                    dr["col1"] = "Other than Dividend Income";
                                    dr["col2"] = otherThanDividendIncome;
                                    dtBP_IncCredited.Rows.Add(dr);
                                    sprSchBP_Sheet1.Cells[6, 5].Value = dividendIncome + otherThanDividendIncome;
                                    sprSchBP_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }

                            // Follows the same pattern as the income case, but reads SectionName
                            // 'Expence Other Heads Income' (spelled as stored) and fills rows 33
                            // to 38.
                            case "Expenses debited to P&L A/c considered under other heads of income":
                                {
                                    sprSchBP_Sheet1.Cells[33, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[34, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
                                    sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
                                    sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }

                            // The two share-of-income items have their own cells. Every other 'PL
                            // Exempt' description is listed in dtBP_Exempt, which is cleared and
                            // rebuilt, and its amounts are added onto [30,5].
                            case "Exempt Income included  in P & L A/c":
                                {
                                    sprSchBP_Sheet1.Cells[28, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
                                    sprSchBP_Sheet1.Cells[29, 5].Text = Conversions.ToString(Conversion.Val(ds41.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
                                    DataRow[] rowsM3 = ds41.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
                                    dtBP_Exempt.Clear();
                                    foreach (DataRow rowM3 in rowsM3)
                                    {
                                        DataRow dr = dtBP_Exempt.NewRow();
                                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr["AY"] = TPITRMod1.strAY;
                                        dr["Description"] = sprSchBP_Sheet1.Cells[30, 3].Tag;
                                        dr["col1"] = rowM3["Description"].ToString();
                                        dr["col2"] = Conversion.Val(rowM3["Amount"].ToString());
                                        dtBP_Exempt.Rows.Add(dr);
                                        // [30,5] is added onto, so rows of 500 and 250 raise it by
                                        // 750 from whatever it held.
                                        sprSchBP_Sheet1.Cells[30, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[30, 5].Value) + Conversion.Val(rowM3["Amount"].ToString());
                                    }

                                    break;
                                }

                            case "Expenses debited to P & L A/c related to exempt income":
                                {
                                    sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 36":
                                {
                                    sprSchBP_Sheet1.Cells[49, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 37":
                                {
                                    sprSchBP_Sheet1.Cells[50, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40":
                                {
                                    sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
                                {
                                    sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c disallowable u/s 43B":
                                {
                                    sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
                                    break;
                                }

                            case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
                                {
                                    sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
                                    break;
                                }

                            case "Deemed income u/s 41":
                                {
                                    sprSchBP_Sheet1.Cells[55, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
                                    // The section-41 deemed income is mirrored into the OI sheet
                                    // at [108,4], from the value just written.
                                    sprOI_Sheet1.Cells[108, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[55, 5].Value);
                                    break;
                                }

                            // Deemed income rows come from BussAdjDetails under SectionName '33'.
                            // Each listed description has its own cell in rows 56 to 67, the raw
                            // Amount text is copied there, and deemedIncome sums the amounts for
                            // [68,5]. Descriptions not listed are ignored and add nothing.
                            case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
                                {
                                    DataRow[] rows33 = ds41.Select("SectionName = '33'", "");
                                    foreach (DataRow row33 in rows33)
                                    {
                                        string desc33 = row33["Description"].ToString();
                                        switch (desc33 ?? "")
                                        {
                                            case "Deemed Income u/s 32AC":
                                                {
                                                    // The cell gets the stored text unchanged, while the
                                                    // total goes through Val. A blank Amount therefore
                                                    // shows blank but adds 0.
                                                    sprSchBP_Sheet1.Cells[56, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed Income u/s 32AD":
                                                {
                                                    sprSchBP_Sheet1.Cells[57, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 33AB":
                                                {
                                                    sprSchBP_Sheet1.Cells[58, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    // The 33AB, 33ABA and 33AC amounts are also copied
                                                    // to the OI sheet at [105,4], [106,4] and [107,4].
                                                    sprOI_Sheet1.Cells[105, 4].Value = Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 33ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[59, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    sprOI_Sheet1.Cells[106, 4].Value = Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 35ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[60, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 35ABB":
                                                {
                                                    sprSchBP_Sheet1.Cells[61, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed Income u/s 35AC":
                                                {
                                                    sprSchBP_Sheet1.Cells[62, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed Income u/s 40A(3A)":
                                                {
                                                    sprSchBP_Sheet1.Cells[63, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 33AC":
                                                {
                                                    sprSchBP_Sheet1.Cells[64, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    sprOI_Sheet1.Cells[107, 4].Value = Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 72A":
                                                {
                                                    sprSchBP_Sheet1.Cells[65, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 80HHD":
                                                {
                                                    sprSchBP_Sheet1.Cells[66, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                            case "Deemed income u/s 80-IA":
                                                {
                                                    sprSchBP_Sheet1.Cells[67, 5].Text = row33["Amount"].ToString();
                                                    deemedIncome += Conversion.Val(row33["Amount"].ToString());
                                                    break;
                                                }
                                        }

                                    }
                                    sprSchBP_Sheet1.Cells[68, 5].Text = Conversions.ToString(deemedIncome);
                                    break;
                                }

                            case "Deemed income under section 43CA":
                                {
                                    sprSchBP_Sheet1.Cells[69, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString()));
                                    break;
                                }

                            case "Deduction allowable u/s 32(1)(iii)":
                                {
                                    sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString()));
                                    break;
                                }

                            case "Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]":
                                {
                                    sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Investment allowance for acquisition and installation of new plant and machinery.[sec32AC]'"));
                                    break;
                                }

                            case "Deduction u/s 35 in excess of amount debited to P & L A/c":
                                {
                                    sprSchBP_Sheet1.Cells[82, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'").ToString()));
                                    break;
                                }

                            case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[83, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'").ToString()));
                                    // The section-40 carry-forward amount is mirrored into the OI
                                    // sheet at [64,4].
                                    sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[83, 5].Value);
                                    break;
                                }

                            case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[84, 5].Text = Conversions.ToString(Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'").ToString()));
                                    break;
                                }

                            case "Additions in accordance with section 28 to 44DA (Speculative Business)":
                                {
                                    // Speculative and specified additions and deductions
                                    // accumulate from the current row's own amount, so several
                                    // rows add up: 300 and 200 raise [111,5] by 500. The per-SrNo
                                    // amounts added after this switch go into the same cells.
                                    sprSchBP_Sheet1.Cells[111, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) + Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());
                                    break;
                                }

                            // Two case labels cover two capitalisations of the same description
                            // because the string switch is case-sensitive.
                            case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
                            case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
                                {
                                    sprSchBP_Sheet1.Cells[112, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value) + Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());
                                    break;
                                }

                            case "Additions in accordance with section 28 to 44DA (Specified Business)":
                                {
                                    sprSchBP_Sheet1.Cells[116, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) + Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());

                                    break;
                                }

                            case "Deduction in accordance with section 28 to 44DA (Specified Business)":
                                {
                                    sprSchBP_Sheet1.Cells[117, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value) + Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());

                                    break;
                                }

                            case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
                            case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
                                {
                                    // ICDS decreases accumulate in [86,5] whatever their sign,
                                    // unlike the 145A case below.
                                    sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value) + Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    // A 145A decrease counts only when positive. It then sets OI
                                    // [7,4] to 'Yes', writes the amount to OI [9,4] and adds it
                                    // into [86,5]. Zero or negative amounts are skipped entirely.
                                    if (Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString()) > 0)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[86, 5].Value) + Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString()));
                                    }
                                    break;
                                }

                            case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
                            case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
                                {
                                    sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value) + Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    // The increase counterpart writes to OI [8,4] and adds into
                                    // [77,5], under the same positive-only rule.
                                    if (Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString()) > 0)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[77, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[77, 5].Value) + Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString()));
                                    }
                                    break;
                                }

                            case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
                                {
                                    // The 14A disallowance accumulates in [40,5], and OI [110,4]
                                    // is refreshed with the running total each time.
                                    sprSchBP_Sheet1.Cells[40, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value) + Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString()));
                                    sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[40, 5].Value));
                                    break;
                                }

                            case "Income of the prior period credited to the profit and loss account":
                                {
                                    // Prior-period income follows the row's AddLessType: Add goes
                                    // to totIncAdd and anything else to totIncLess. These totals
                                    // are shared with the default branch, so OI [109,4] shows the
                                    // difference of everything accumulated so far, not of
                                    // prior-period items alone. For example, an earlier default
                                    // Add of 1000 and this Add of 200 give 1200.
                                    if (ds31.Rows[i]["AddLessType"].ToString() == "Add")
                                    {
                                        totIncAdd += Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());
                                    }
                                    else
                                    {
                                        totIncLess += Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());
                                    }

                                    double priorPeriodIncome = totIncAdd - totIncLess;
                                    sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(priorPeriodIncome);
                                    break;
                                }

                            case "Expenditure of the prior period debited to the profit and loss account":
                                {
                                    // Prior-period expenditure reverses the test: Less goes to
                                    // totIncLess and any other type to totIncAdd. OI [109,4] is
                                    // then rewritten the same way.
                                    if (ds31.Rows[i]["AddLessType"].ToString() == "Less")
                                    {
                                        totIncLess += Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());
                                    }
                                    else
                                    {
                                        totIncAdd += Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());
                                    }

                                    double priorPeriodIncome = totIncAdd - totIncLess;
                                    sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(priorPeriodIncome);
                                    break;
                                }

                            // Unmatched descriptions reach the general totals only when
                            // AddLessType is exactly 'Add' or 'Less'; any other type is dropped.
                            default:
                                {
                                    if (ds31.Rows[i]["AddLessType"].ToString() == "Add")
                                    {
                                        totIncAdd += Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());
                                    }
                                    else if (ds31.Rows[i]["AddLessType"].ToString() == "Less")
                                    {
                                        totIncLess += Conversion.Val(ds31.Rows[i]["AddLessAmt"].ToString());
                                    }

                                    break;
                                }

                        }
                    }
                    // These cells are written after the loop, so they hold the final totals. With
                    // no ds31 rows the block is skipped and the cells keep their previous content.
                    sprSchBP_Sheet1.Cells[70, 5].Text = Conversions.ToString(totIncAdd);
                    sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(totIncLess);
                }
                // Uses the same test as the earlier prompt. For each speculative or specified
                // business, its own 'Any other item...' additions and 'Deduction in accordance
                // with section 28 to 44DA' amounts are summed by BussSrNo. They are added onto the
                // cells the switch already filled.
                if (!(speculation == 0d) || !(splBus == 0d))
                {
                    for (int ad = 0; ad <= tblBussProf.Rows.Count - 1; ad++)
                    {
                        if (tblBussProf.Rows[ad]["BusOrProfNature"].ToString() == "Speculation Business")
                        {
                            sprSchBP_Sheet1.Cells[111, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[111, 5].Value) + Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + tblBussProf.Rows[ad]["SrNo"] + "").ToString()));
                            sprSchBP_Sheet1.Cells[112, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[112, 5].Value) + Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + tblBussProf.Rows[ad]["SrNo"] + "").ToString()));
                        }
                        else if (tblBussProf.Rows[ad]["BusOrProfNature"].ToString() == "Specified Business")
                        {
                            // Specified businesses also add their section 35AD deduction into
                            // [119,5].
                            sprSchBP_Sheet1.Cells[116, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) + Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + tblBussProf.Rows[ad]["SrNo"] + "").ToString()));
                            sprSchBP_Sheet1.Cells[117, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[117, 5].Value) + Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + tblBussProf.Rows[ad]["SrNo"] + "").ToString()));
                            sprSchBP_Sheet1.Cells[119, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value) + Conversion.Val(ds31.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 35AD' AND BussSrNo = " + tblBussProf.Rows[ad]["SrNo"] + "").ToString()));
                        }
                    }
                }

                // The BP change handler is called directly with null arguments once the business
                // data is in place. It is called again at the very end, after the other schedules
                // are filled.
                sprSchBP_Change(null, null);
            }

            // Only the first returned row of the Yes/No details is used; any further rows are
            // ignored.
            TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            ds41 = Connect.GetTable(TPITRMod1.strsql);

            if (ds41.Rows.Count > 0)
            {
                cboIncDclrdUs.Text = ds41.Rows[0]["DeemedSecApp"].ToString();
                cboTotalSalesExcOneCr.Text = ds41.Rows[0]["Exceed1Crore"].ToString();
                cboAgrOFAllAmtsRcvd.Text = ds41.Rows[0]["AgregateReceive"].ToString();
                cboAgrOFAllPayMade.Text = ds41.Rows[0]["AgregateExp"].ToString();
                // The current-year section text is saved before cbo115BA is set. In the branch
                // that calls cbo115BA_SelectedIndexChanged, the saved text is put back afterwards.
                var getSectionCurrAYVal = cboSectionCurrAY.Text;
                cbo115BA.Text = ds41.Rows[0]["PreAYYN"].ToString();
                cboSection115BAnoAY.Text = ds41.Rows[0]["PreAY"].ToString();
                // A previous-year answer containing '115' sends Ackno and AckDate to the 115BA
                // receipt fields. Otherwise they go to the current-year fields, unless turnover is
                // 'No', in which case both current-year combos are cleared instead.
                if (cbo115BA.Text.Contains("115"))
                {
                    txtReceiptNo115BA.Text = ds41.Rows[0]["Ackno"].ToString();
                    msk115BAFormFiledDate.Text = ds41.Rows[0]["AckDate"].ToString();
                }
                else
                {
                    if (cboTurnOver.Text == "No")
                    {
                        cboSection115CurrAY.Text = "";
                        cboSectionCurrAY.Text = "";
                    }
                    else
                    {
                        // The handler is run by hand with null arguments. Then the saved section
                        // text is restored, the current-year combo is set to 'Yes' and the
                        // current-year receipt fields are filled.
                        cbo115BA_SelectedIndexChanged(null, null);
                        cboSectionCurrAY.Text = getSectionCurrAYVal;
                        getSectionCurrAYVal = "";
                        cboSection115CurrAY.Text = "Yes";
                        txtSection115CurrAYRecNo.Text = ds41.Rows[0]["Ackno"].ToString();
                        mskSection115CurrAYDate.Text = ds41.Rows[0]["AckDate"].ToString();
                    }
                }
            }

            // ds41 was pointed at BussYesNoDtls, so BussAdjDetails is read again before the
            // section lists below.
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo + " AND AY = '" + TPITRMod1.strAY + "'";
            ds41 = new DataTable();
            ds41 = Connect.GetTable(TPITRMod1.strsql);
            // Section 37 items overwrite their OI cells, so with two rows of the same description
            // only the later amount stays. Unmatched descriptions are ignored.
            DataRow[] rows37 = ds41.Select("SectionName = '37'", "");
            foreach (DataRow row37 in rows37)
            {
                string section37 = row37["Description"].ToString();
                switch (section37 ?? "")
                {
                    case "Expenditure of capital nature":
                        {
                            sprOI_Sheet1.Cells[42, 4].Value = Conversion.Val(row37["Amount"].ToString());
                            break;
                        }
                    case "Expenditure of personal nature":
                        {
                            sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(row37["Amount"].ToString());
                            break;
                        }
                    case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
                        {
                            sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(row37["Amount"].ToString());
                            break;
                        }
                    case "Expenditure on advertisement in any souvenir etc. published by political party":
                        {
                            sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(row37["Amount"].ToString());
                            break;
                        }
                    case "Expenditure by way of penalty or fine":
                        {
                            sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(row37["Amount"].ToString());
                            break;
                        }
                    case "Any other penalty or fine":
                        {
                            sprOI_Sheet1.Cells[47, 4].Value = Conversion.Val(row37["Amount"].ToString());
                            break;
                        }
                    case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
                        {
                            sprOI_Sheet1.Cells[48, 4].Value = Conversion.Val(row37["Amount"].ToString());
                            break;
                        }
                    case "Expenditure incurred on corporate social responsibility (CSR)":
                        {
                            sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(row37["Amount"].ToString());

                            break;
                        }

                    case "Amount of any liability of a contingent nature":
                        {
                            sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(row37["Amount"].ToString());
                            break;
                        }

                    case "Any other amount not allowable u/s 37":
                        {
                            sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(row37["Amount"].ToString());
                            break;
                        }
                }

            }

            // Section 36 items are added onto their cells, and the default branch collects every
            // unmatched description into [35,4], so every section-36 amount lands somewhere.
            // Example: two 'Amount of bad & doubtful debts' rows of 400 and 100 add 500 to [29,4].
            DataRow[] rows36 = ds41.Select("SectionName = '36'", "");
            foreach (DataRow row36 in rows36)
            {
                string section36 = row36["Description"].ToString();
                switch (section36 ?? "")
                {
                    case "Premium paid for insurance against risk of damage or destruction of stocks or store":
                        {
                            sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[18, 4].Value) + Conversion.Val(row36["Amount"].ToString());
                            break;
                        }

                    case "Premium paid for insurance on the health of employees":
                        {
                            sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[19, 4].Value) + Conversion.Val(row36["Amount"].ToString());
                            break;
                        }

                    case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
                        {
                            sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[20, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Any amount of interest paid in respect of borrowed capital":
                        {
                            sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[21, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Amount of discount on zero coupon bond":
                        {
                            sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[22, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Amount of contributions to a reconginsed providend fund":
                        {
                            sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[23, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Amount of contributions to an approved superannuation fund":
                        {
                            sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[24, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Amount of contribution to a pension scheme referred to in section 80CCD":
                        {
                            sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[25, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Amount of contributions to an approved graduity":
                        {
                            sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[26, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Amount of contributions to any other fund":
                        {
                            sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[27, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
                        {
                            sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Amount of bad & doubtful debts":
                        {
                            sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[29, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Provision for bad & doubtful debts":
                        {
                            sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[30, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Amount transfer to any special reserve":
                        {
                            sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[31, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Expenditure for the purpose of promoting family planning amongst employees":
                        {
                            sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[32, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
                        {
                            sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[33, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
                        {
                            sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[34, 4].Value) + Conversion.Val(row36["Amount"].ToString());

                            break;
                        }

                    default:
                        {
                            sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[35, 4].Value) + Conversion.Val(row36["Amount"].ToString());
                            break;
                        }
                }
            }

            // Section 40 items overwrite their cells, except the partner payments at [61,4], which
            // accumulate. Descriptions not listed are ignored.
            DataRow[] rows40 = ds41.Select("SectionName = '40'", "");
            foreach (DataRow row40 in rows40)
            {
                string section40 = row40["Description"].ToString();
                switch (section40 ?? "")
                {
                    case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(row40["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(row40["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
                        {
                            sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(row40["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(row40["Amount"].ToString());
                            break;
                        }

                    case "Amount of tax or rate levied on the basis of profits":
                        {
                            sprOI_Sheet1.Cells[58, 4].Value = Conversion.Val(row40["Amount"].ToString());
                            break;
                        }

                    case "Amount paid as wealth tax":
                        {
                            sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(row40["Amount"].ToString());
                            break;
                        }

                    case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
                        {
                            sprOI_Sheet1.Cells[60, 4].Value = Conversion.Val(row40["Amount"].ToString());
                            break;
                        }

                    case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
                        {
                            sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(row40["Amount"].ToString());

                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(row40["Amount"].ToString());
                            break;
                        }
                }
            }

            // All section 40A items accumulate. Because rows are selected by SectionName, this
            // 'Any other disallowance' stays apart from the section-40 one with the same text.
            DataRow[] rows40A = ds41.Select("SectionName = '40A'", "");
            foreach (DataRow row40A in rows40A)
            {
                string section40A = row40A["Description"].ToString();
                switch (section40A ?? "")
                {
                    case "Amount paid to persons specified in section 40A(2)(b)":
                        {
                            sprOI_Sheet1.Cells[66, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[66, 4].Value) + Conversion.Val(row40A["Amount"].ToString());
                            break;
                        }

                    case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
                        {
                            sprOI_Sheet1.Cells[67, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[67, 4].Value) + Conversion.Val(row40A["Amount"].ToString());
                            break;
                        }

                    case "Provision for payment of gradiuty":
                        {
                            sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(row40A["Amount"].ToString());
                            break;
                        }

                    case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
                        {
                            sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(row40A["Amount"].ToString());

                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(row40A["Amount"].ToString());

                            break;
                        }
                }
            }

            // '43B Allowable' rows fill OI rows 73 to 81, and '43B disallowable' rows below fill
            // rows 84 to 92, both by adding. Descriptions must match exactly, and unmatched ones
            // are ignored.
            DataRow[] rows43B_Amount = ds41.Select("SectionName = '43B Allowable'", "");
            foreach (DataRow row43B_Amount in rows43B_Amount)
            {
                string section43B_Amount = row43B_Amount["Description"].ToString();
                switch (section43B_Amount ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            sprOI_Sheet1.Cells[73, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[73, 4].Value) + Conversion.Val(row43B_Amount["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                        {
                            sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(row43B_Amount["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(row43B_Amount["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(row43B_Amount["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            sprOI_Sheet1.Cells[77, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[77, 4].Value) + Conversion.Val(row43B_Amount["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            sprOI_Sheet1.Cells[78, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[78, 4].Value) + Conversion.Val(row43B_Amount["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(row43B_Amount["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(row43B_Amount["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(row43B_Amount["Amount"].ToString());
                            break;
                        }
                }
            }

            DataRow[] rows43B = ds41.Select("SectionName = '43B disallowable'", "");
            foreach (DataRow row43B in rows43B)
            {
                string section43B = row43B["Description"].ToString();
                switch (section43B ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            sprOI_Sheet1.Cells[84, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[84, 4].Value) + Conversion.Val(row43B["Amount"].ToString());
                            break;
                        }

                    // This description spells 'graduity', unlike the allowable list. Stored text
                    // must use that exact spelling to reach [85,4].
                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
                        {
                            sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(row43B["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(row43B["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(row43B["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            sprOI_Sheet1.Cells[88, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[88, 4].Value) + Conversion.Val(row43B["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            sprOI_Sheet1.Cells[89, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[89, 4].Value) + Conversion.Val(row43B["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            sprOI_Sheet1.Cells[90, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[90, 4].Value) + Conversion.Val(row43B["Amount"].ToString());

                            break;
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            sprOI_Sheet1.Cells[91, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[91, 4].Value) + Conversion.Val(row43B["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            sprOI_Sheet1.Cells[92, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[92, 4].Value) + Conversion.Val(row43B["Amount"].ToString());
                            break;
                        }
                }
            }

            // *****Sch 10AA*****
            DataRow[] rows10AA = ds41.Select("SectionName = '10AA'", "");
            // i is reset because it still holds the add/less loop's end value.
            i = 0;
            foreach (DataRow row10AA in rows10AA)
            {
                // Unlike the other grids, 10AA grows only when i reaches RowCount, so no spare row
                // is added. With RowCount 2 and three rows, the third write first raises RowCount
                // to 3.
                if (i >= sprSch10AA_Sheet1.RowCount)
                {
                    sprSch10AA_Sheet1.RowCount += 1;
                }
                sprSch10AA_Sheet1.Cells[i, 0].Text = row10AA["Description"].ToString();
                sprSch10AA_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(row10AA["Amount"].ToString()));
                i += 1;
            }

            // Schedule ICDS
            TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            // Clearing empties the BussAdjDetails rows before ds41 is pointed at the ICDS result.
            ds41.Clear();
            ds41 = Connect.GetTable(TPITRMod1.strsql);

            for (i = 0; i <= ds41.Rows.Count - 1; i++)
            {
                // Uses the same spare-row rule as the business activity grid.
                if (i >= sprSchICDS_Sheet1.RowCount - 1)
                {
                    sprSchICDS_Sheet1.RowCount += 1;
                }

                sprSchICDS_Sheet1.Cells[i, 0].Text = ds41.Rows[i]["ICDSDesc"].ToString();
                // Increase, decrease and net effect each pass through Val, so blank amounts show
                // as 0.
                sprSchICDS_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ds41.Rows[i]["ICDSAmtInc"].ToString()));
                sprSchICDS_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(ds41.Rows[i]["ICDSAmtDec"].ToString()));
                sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(ds41.Rows[i]["ICDSNetEffect"].ToString()));
            }

            // The working tables are emptied once their data is on the sheets.
            ds41.Clear();
            ds31.Clear();
            ds41.Clear();

            // The change handlers run in this order: ICDS, then BP, then 10AA. The 10AA call gets
            // a real ChangeEventArgs for row 0, column 0 on a new SpreadView over sprSch10AA,
            // while the other two get nulls.
            sprSchICDS_Change(null, null);
            sprSchBP_Change(null, null);
            sprSch10AA_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
        }
    }
}
