/*
 * FillScheduleBP reads the business data for the AssesseeNo and AY held in TPITRMod1 and writes it
 * into the form's spread sheets and helper tables. Every query is built in the shared
 * TPITRMod1.strsql and fetched through Connect.GetTable before the next query overwrites that
 * text. Business rows first fill the activity grid and the 44AE table. Their net profits and
 * deemed incomes then set the Schedule BP profit cells, add/less descriptions are routed to fixed
 * cells, and adjustment sections fill sprOI and sprSch10AA. ICDS, GST and yes/no answers follow,
 * and the sheets' change handlers run last.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {

	// ========= START : SCHEDULE BP ==========//

        private void FillScheduleBP()
        {

            // IncomeinTheFirmShownasBP, BusIncomeShown and SalINT44B43B are set to zero only here,
            // so inside the business-row loop they keep growing across rows instead of restarting
            // for each one; BookProfit, by contrast, is reset for every row.
            double IncomeinTheFirmShownasBP = 0.0;
            double BusIncomeShown = 0.0;
            double Income44AE = 0.0;
            double SalaryToPartners = 0.0;
            double InterestToPartners = 0.0;
            double SalINT44B43B = 0.0;
            bool Business44ADShown = false;
            double MultiBus = 0.0;
            double Spec_amount = 0.0;
            // SalaryAllowable and InterestAllowable are filled only from the first BussFirmSalInt
            // row near the end. Because they start at zero, the += there works as a plain
            // assignment.
            double SalaryAllowable = 0.0;
            double InterestAllowable = 0.0;
            // TotalAdd and TotalLess are shared by the general Add/Less rows and by both
            // prior-period cases of the add/less pass. The prior-period net written to sprOI
            // therefore includes every Add or Less amount handled before it.
            double TotalAdd = 0.0;
            double TotalLess = 0.0;
            // Each query inserts AssesseeNo as a bare number and AY inside quotes. The result is
            // fetched at once, because the next assignment reuses TPITRMod1.strsql.
            TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' ";
            // dtBookAccDtls holds the BusinessProfessionDetails rows, one per business. Their SrNo
            // is the key that BussSrNo in the other tables refers back to.
            DataTable dtBookAccDtls = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
            // BookAccountDetails rows are matched to a business by BussSrNo and supply
            // DeemedProfit, GovtAgentIncome and Account6per for the deemed-income figures.
            DataTable dtBookAccDtls10AD = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            // Each BussAddLess row carries an AddLessDesc, an AddLessType of Add or Less and an
            // AddLessAmt, and is tied to a business through BussSrNo.
            DataTable dtBusAddLess = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            // dtBusAdjDtls holds BussAdjDetails rows here and is filtered below by SectionName and
            // Description. Later the same variable is reused for ScheduleICDS, GSTDetails and
            // BussYesNoDtls.
            DataTable dtBusAdjDtls = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            // Only the first BussFirmSalInt row supplies the multi-business flag and the partner
            // figures read here; the per-business loops further down scan every row by BussSrNo.
            DataTable dtBusFirmSalInt = Connect.GetTable(TPITRMod1.strsql);
            // i is a single short index shared by every row loop below, and each loop restarts it
            // at zero.
            short i;
            string strMultiBus = "";
            if (dtBusFirmSalInt.Rows.Count > 0)
            {
                // strMultiBus is kept as text and later compared with the exact, case-sensitive
                // string "True".
                strMultiBus = dtBusFirmSalInt.Rows[0]["MultiBuss"].ToString();
                SalaryToPartners = Conversions.ToDouble(dtBusFirmSalInt.Rows[0]["SalaryToPartners"].ToString());
                InterestToPartners = Conversions.ToDouble(dtBusFirmSalInt.Rows[0]["InterestToPartners"].ToString());
            }
            FarPoint.Win.Spread.SheetView vsheet;
            string strText;
            double ProfitAsPerBS;
            double BusNetProfit;
            double BookProfit;
            double PriorPeriodNet;
            double DivIncome;
            double OtherDivIncome;
            DataRow dr1;

            // Everything up to the per-business speculation additions needs at least one business
            // row. With none, only the firm, adjustment, ICDS, GST and yes/no parts further down
            // run.
            if (dtBookAccDtls.Rows.Count > 0)
            {
                for (i = 0; i <= dtBookAccDtls.Rows.Count - 1; i++)
                {
                    // The grid grows when i reaches its last row, so one empty row always remains
                    // below the filled ones. With RowCount 3, rows 0 and 1 are written directly,
                    // and at i = 2 RowCount rises to 4 before row 2 is written.
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                    {
                        vsheet = sprBusinessActivity_Sheet1;
                        vsheet.RowCount += 1;
                    }

                    // Columns 0 to 2 copy code, name and nature as stored. Column 3 is decided by
                    // AuditSection, with the Business field as the fallback.
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = dtBookAccDtls.Rows[i]["BusinessCode"].ToString();
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = dtBookAccDtls.Rows[i]["BusinessName"].ToString();
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = dtBookAccDtls.Rows[i]["BusinessNature"].ToString();

                    strText = dtBookAccDtls.Rows[i]["AuditSection"].ToString();

                    // 44AD and 44ADA are copied as given. Any other AuditSection falls back to the
                    // Business field, and only an exact "44AE Details" writes a code; other rows
                    // leave column 3 as it was.
                    switch (strText)
                    {
                        case "44AD":
                            {
                                sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AD";
                                break;
                            }

                        case "44ADA":
                            {
                                sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44ADA";
                                break;
                            }

                        default:
                            {
                                if (Operators.CompareString(dtBookAccDtls.Rows[i]["Business"].ToString(), "44AE Details", false) == 0)
                                {
                                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AE";
                                    // The goods-carriage query covers the whole assessee and is
                                    // not filtered by this business row. Because dtPL_44AE is
                                    // cleared first, it ends up holding the list built for the
                                    // last 44AE row seen.
                                    TPITRMod1.strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                                    DataTable dtGoodsCarriage = Connect.GetTable(TPITRMod1.strsql);
                                    dtPL_44AE.Clear();
                                    for (int j = 0; j <= dtGoodsCarriage.Rows.Count - 1; j++)
                                    {

                                        DataRow newRow = dtPL_44AE.NewRow();
                                        newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        newRow["AY"] = TPITRMod1.strAY;
                                        // Each detail row's Description is the Tag of P&L cell
                                        // [123, 5]. That links these rows to the P&L line whose
                                        // value is set to Income44AE below.
                                        newRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[123, 5].Tag);

                                        newRow["col1"] = Strings.UCase(dtGoodsCarriage.Rows[j]["Desc44AE"].ToString());

                                        // OwnedType maps Owned, Leased and Hired to OWN, LEASE and
                                        // HIRED. Any other value, compared case-sensitively,
                                        // leaves col2 unassigned.
                                        if (Operators.CompareString(dtGoodsCarriage.Rows[j]["OwnedType"].ToString(), "Owned", false) == 0)
                                        {
                                            newRow["col2"] = "OWN";
                                        }
                                        else if (Operators.CompareString(dtGoodsCarriage.Rows[j]["OwnedType"].ToString(), "Leased", false) == 0)
                                        {
                                            newRow["col2"] = "LEASE";
                                        }
                                        else if (Operators.CompareString(dtGoodsCarriage.Rows[j]["OwnedType"].ToString(), "Hired", false) == 0)
                                        {
                                            newRow["col2"] = "HIRED";
                                        }

                                        // Tonnage and months go through Val, so an empty or
                                        // non-numeric field is stored as 0.
                                        newRow["col3"] = Conversion.Val(dtGoodsCarriage.Rows[j]["NoofTon"].ToString());
                                        newRow["col4"] = Conversion.Val(dtGoodsCarriage.Rows[j]["Months"].ToString());

                                        // col5 takes the larger of the shown and the computed 44AE
                                        // income, and the same value is added to Income44AE. For a
                                        // shown 50000 against a computed 45000 the row gets 50000.
                                        // When the two are equal, the shown branch is taken with
                                        // the same result.
                                        if (Conversion.Val(dtGoodsCarriage.Rows[j]["Income44AEShown"].ToString()) >= Conversion.Val(dtGoodsCarriage.Rows[j]["Income44AE"].ToString()))
                                        {
                                            newRow["col5"] = Conversion.Val(dtGoodsCarriage.Rows[j]["Income44AEShown"].ToString());
                                            Income44AE = Income44AE + Conversion.Val(dtGoodsCarriage.Rows[j]["Income44AEShown"].ToString());
                                        }
                                        else
                                        {
                                            newRow["col5"] = Conversion.Val(dtGoodsCarriage.Rows[j]["Income44AE"].ToString());
                                            Income44AE = Income44AE + Conversion.Val(dtGoodsCarriage.Rows[j]["Income44AE"].ToString());
                                        }

                                        dtPL_44AE.Rows.Add(newRow);
                                    }
                                    // Income44AE is not reset in the outer loop, so this cell
                                    // receives the running total of every goods-carriage amount
                                    // added so far.
                                    sprPLAccount_Sheet1.Cells[123, 6].Value = Income44AE;
                                }
                                break;
                            }
                    }

                    // A null SetOffFlag gives false. Otherwise its text goes through Val, and any
                    // non-zero number becomes true. The field is rewritten on every iteration, so
                    // after the loop it reflects only the last business row.
                    blnBPSetOff = Conversions.ToBoolean(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(dtBookAccDtls.Rows[i]["SetOffFlag"])), false, Conversion.Val(dtBookAccDtls.Rows[i]["SetOffFlag"].ToString())));
                    // The single | evaluates both comparisons. A row of either nature runs the
                    // same totals query.
                    if (Operators.CompareString(dtBookAccDtls.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 
                        | Operators.CompareString(dtBookAccDtls.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
                    {
                        // The two statements differ only in the bigint conversion used on the
                        // non-MySql server. Both sum every BussIncomeFromFirm row for the
                        // assessee, not just this business, so each further firm or LLP row
                        // rewrites the same totals.
                        if (!TPITRMod1.blnIsMySql)
                        {
                            TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable," + "sum(convert(bigint,InterestAllowable)) as InterestAllowable, " + "sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest " + "FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                        }

                        else
                        {
                            TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable," + "sum(InterestAllowable) as InterestAllowable, " + "sum(TotalSalaryInterest) AS TotalSalaryInterest " + "FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                        }

                        // dt1 is a form field, not a local, so the fetched totals stay on the form
                        // after this method returns.
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        // An aggregate query without GROUP BY returns one row even when nothing
                        // matches, with null sums, and Val of their empty text gives 0. Cell [72,
                        // 5] written here is later replaced by TotalAdd whenever BussAddLess has
                        // rows.
                        if (dt1.Rows.Count > 0)
                        {
                            sprSchBP_Sheet1.Cells[72, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                            sprSchBP_Sheet1.Cells[75, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                        }
                    }
                }

                // MultiBus totals the NetProfitLoss of Speculation Business rows, and the next
                // loop totals Specified Business rows into Spec_amount. Both matches are exact and
                // case-sensitive.
                for (i = 0; i <= dtBookAccDtls.Rows.Count - 1; i++)
                {
                    if (Operators.CompareString(dtBookAccDtls.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
                    {
                        MultiBus = MultiBus + Conversion.Val(dtBookAccDtls.Rows[i]["NetProfitLoss"].ToString());
                    }
                }

                for (i = 0; i <= dtBookAccDtls.Rows.Count - 1; i++)
                {
                    if (Operators.CompareString(dtBookAccDtls.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
                    {
                        Spec_amount = Spec_amount + Conversion.Val(dtBookAccDtls.Rows[i]["NetProfitLoss"].ToString());
                    }
                }

                // The user is asked only when either total is non-zero, and the answer decides
                // what [1, 5] sums. Take rows of 100000 ordinary, -20000 speculation and 30000
                // specified. Yes gives 110000, with [2, 5] = -20000 and [3, 5] = 30000. No gives
                // 100000.
                if ((MultiBus != 0.0) | (Spec_amount != 0.0))
                {
                    if (Interaction.MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo, null) == MsgBoxResult.Yes)
                    {
                        for (i = 0; i <= dtBookAccDtls.Rows.Count - 1; i++)
                        {
                            // Each addition reads the cell back and adds to it, so [1, 5] must
                            // start empty or zero. Any value already in it stays in the total.
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBookAccDtls.Rows[i]["NetProfitLoss"].ToString()));
                        }
                        sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(MultiBus);
                        sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(Spec_amount);
                        // The speculation and specified totals go into [113, 5] and [118, 5] on
                        // either answer, but [2, 5] and [3, 5] are filled only on Yes.
                        sprSchBP_Sheet1.Cells[113, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
                        sprSchBP_Sheet1.Cells[118, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
                    }
                    else
                    {
                        // The DataTable filter Not In drops both special natures, so only ordinary
                        // businesses reach the profit cell.
                        foreach (DataRow drNormal in dtBookAccDtls.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", ""))
                        {
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(drNormal["NetProfitLoss"].ToString()));
                        }
                        sprSchBP_Sheet1.Cells[113, 5].Text = Conversions.ToString(MultiBus);
                        sprSchBP_Sheet1.Cells[118, 5].Text = Conversions.ToString(Spec_amount);
                    }
                }

                else
                {
                    // With no speculation or specified profit, every row's NetProfitLoss is added
                    // into [1, 5] without asking.
                    for (i = 0; i <= dtBookAccDtls.Rows.Count - 1; i++)
                    {
                        sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBookAccDtls.Rows[i]["NetProfitLoss"].ToString()));
                    }
                }

                // 'Profit as per B/S
                ProfitAsPerBS = Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value);
                // ProfitAsPerBS, read just above from [1, 5], is the combined total for all
                // businesses and is reused unchanged for every row. Speculation and specified rows
                // are skipped in this pass.
                for (i = 0; i <= dtBookAccDtls.Rows.Count - 1; i++)
                {
                    if ((Operators.CompareString(dtBookAccDtls.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) != 0 & Operators.CompareString(dtBookAccDtls.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) != 0))
                    {
                        strText = dtBookAccDtls.Rows[i]["Business"].ToString();
                        // A 44AD row takes its deemed amount from BookAccountDetails rows whose
                        // BussSrNo equals its SrNo. Civil construction uses DeemedProfit,
                        // government agents use GovtAgentIncome, and any other nature uses
                        // DeemedProfit plus Account6per. The keys are compared as text.
                        switch (strText)
                        {
                            case "44AD Details":
                                {
                                    // The nature is trimmed before matching here, unlike the other
                                    // nature comparisons in this method.
                                    switch (dtBookAccDtls.Rows[i]["BusOrProfNature"].ToString().Trim())
                                    {
                                        case "Civil Construction (Contractor)":
                                            {
                                                for (int j = 0; j <= dtBookAccDtls10AD.Rows.Count - 1; j++)
                                                {
                                                    // 'Get Deemed profit
                                                    if (Operators.CompareString(dtBookAccDtls10AD.Rows[j]["BussSrNo"].ToString(), dtBookAccDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                                    {
                                                        BusIncomeShown = BusIncomeShown + Conversion.Val(dtBookAccDtls10AD.Rows[j]["DeemedProfit"].ToString());
                                                    }
                                                }
                                                break;
                                            }

                                        case "Agents of Govt. Bonds & Securities":
                                            {
                                                for (int j = 0; j <= dtBookAccDtls10AD.Rows.Count - 1; j++)
                                                {
                                                    // 'Get Govt Agency Income
                                                    if (Operators.CompareString(dtBookAccDtls10AD.Rows[j]["BussSrNo"].ToString(), dtBookAccDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                                    {
                                                        BusIncomeShown = BusIncomeShown + Conversion.Val(dtBookAccDtls10AD.Rows[j]["GovtAgentIncome"].ToString());
                                                    }
                                                }
                                                break;
                                            }

                                        default:
                                            {
                                                for (int j = 0; j <= dtBookAccDtls10AD.Rows.Count - 1; j++)
                                                {
                                                    if (Operators.CompareString(dtBookAccDtls10AD.Rows[j]["BussSrNo"].ToString(), dtBookAccDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                                    {
                                                        // For a matched row with DeemedProfit 80000 and
                                                        // Account6per 20000, BusIncomeShown grows by 100000
                                                        // on top of whatever earlier rows left in it.
                                                        BusIncomeShown = BusIncomeShown + Conversion.Val(dtBookAccDtls10AD.Rows[j]["DeemedProfit"].ToString()) + Conversion.Val(dtBookAccDtls10AD.Rows[j]["Account6per"].ToString());
                                                    }
                                                }
                                                break;
                                            }
                                    }

                                    // Business44ADShown marks that this row produced a deemed
                                    // figure. It is cleared at the end of each row, so the next
                                    // row starts false.
                                    Business44ADShown = true;
                                    break;
                                }

                            case "44ADA Details":
                                {
                                    for (int j = 0; j <= dtBookAccDtls10AD.Rows.Count - 1; j++)
                                    {
                                        if (Operators.CompareString(dtBookAccDtls10AD.Rows[j]["BussSrNo"].ToString(), dtBookAccDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                        {
                                            // 44ADA rows sum only DeemedProfit of their matching
                                            // BookAccountDetails rows.
                                            BusIncomeShown = BusIncomeShown + Conversion.Val(dtBookAccDtls10AD.Rows[j]["DeemedProfit"].ToString());
                                        }
                                    }

                                    Business44ADShown = true;
                                    break;
                                }

                            case "44AE Details":
                                {
                                    // A 44AE row replaces the running BusIncomeShown with
                                    // Income44AE from the goods-carriage pass instead of adding to
                                    // it.
                                    BusIncomeShown = Income44AE;
                                    Business44ADShown = true;
                                    break;
                                }
                        }

                        // Rows whose Business is none of the three detail kinds skip the
                        // comparison and the cell writes below.
                        if (Business44ADShown == true)
                        {
                            // 'Business Profit
                            BusNetProfit = Conversion.Val(dtBookAccDtls.Rows[i]["NetProfitLoss"].ToString());

                            // The Add and Less passes over BussAddLess for this SrNo adjust
                            // IncomeinTheFirmShownasBP. For Add rows of 10000 and 4000 and a Less
                            // row of 3000 the change is +11000. The variable is never reset, so a
                            // later business also carries earlier businesses' adjustments.
                            for (int j = 0; j <= dtBusAddLess.Rows.Count - 1; j++)
                            {
                                // 'Check for Add
                                if (Operators.CompareString(dtBusAddLess.Rows[j]["AddLessType"].ToString(), "Add", false) == 0 & Operators.CompareString(dtBusAddLess.Rows[j]["BussSrNo"].ToString(), dtBookAccDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                {
                                    IncomeinTheFirmShownasBP = IncomeinTheFirmShownasBP + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                            }
                            for (int j = 0; j <= dtBusAddLess.Rows.Count - 1; j++)
                            {
                                // 'Check for less
                                if (Operators.CompareString(dtBusAddLess.Rows[j]["AddLessType"].ToString(), "Less", false) == 0 & Operators.CompareString(dtBusAddLess.Rows[j]["BussSrNo"].ToString(), dtBookAccDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                {
                                    IncomeinTheFirmShownasBP = IncomeinTheFirmShownasBP - Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                            }

                            // BookProfit restarts at zero for each business and sums the
                            // BookProfit of its BussFirmSalInt rows. SalINT44B43B sums their
                            // SalaryAllowable and keeps growing across businesses.
                            BookProfit = 0.0;
                            for (int j = 0; j <= dtBusFirmSalInt.Rows.Count - 1; j++)
                            {
                                if (Operators.CompareString(dtBusFirmSalInt.Rows[j]["BussSrNo"].ToString(), dtBookAccDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                {
                                    BookProfit = BookProfit + Conversion.Val(dtBusFirmSalInt.Rows[j]["BookProfit"].ToString());
                                }
                            }

                            for (int j = 0; j <= dtBusFirmSalInt.Rows.Count - 1; j++)
                            {
                                if (Operators.CompareString(dtBusFirmSalInt.Rows[j]["BussSrNo"].ToString(), dtBookAccDtls.Rows[i]["SrNo"].ToString(), false) == 0)
                                {
                                    // 'Salary
                                    SalINT44B43B = SalINT44B43B + Conversion.Val(dtBusFirmSalInt.Rows[j]["SalaryAllowable"].ToString());
                                }
                            }

                            // 'If Multi bus then either Deemed or (profit as per bs + , - adjustment), whichever is more
                            // 'If not multibus then Deemed or profit as per BS + salary & interest to partners, whichever is more
                            if (!(BookProfit == 0.0 & SalINT44B43B == 0.0))
                            {
                                if ((Operators.CompareString(strMultiBus, "True", false) == 0))
                                {
                                    if (!(BusIncomeShown > 0.0) && (ProfitAsPerBS + IncomeinTheFirmShownasBP) >= BusIncomeShown)
                                    {
                                        BusIncomeShown = ProfitAsPerBS + IncomeinTheFirmShownasBP;
                                    }
                                }
                                else if ((ProfitAsPerBS + SalaryToPartners + InterestToPartners) > BusIncomeShown)
                                {
                                    BusIncomeShown = ProfitAsPerBS + SalaryToPartners + InterestToPartners;
                                }
                            }

                            strText = dtBookAccDtls.Rows[i]["Business"].ToString();
                            // Each schedule cell is written only while it still reads zero. The
                            // first business of a kind that yields a non-zero amount fills it, and
                            // later businesses of that kind are ignored.
                            switch (strText)
                            {
                                case "44AD Details":
                                    {
                                        // For 44AD the cell takes the larger of the row's book net
                                        // profit and the deemed figure. With BusNetProfit 300000
                                        // and BusIncomeShown 550000 it gets 550000; adding the
                                        // cell's own value adds nothing, since the cell was zero.
                                        if (Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) == 0.0)
                                        {
                                            sprSchBP_Sheet1.Cells[91, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) + (BusNetProfit > BusIncomeShown ? BusNetProfit : BusIncomeShown));
                                        }
                                        break;
                                    }

                                case "44ADA Details":
                                    {
                                        if (Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) == 0.0)
                                        {
                                            // 44ADA and 44AE do not use the comparison above. They
                                            // copy P&L cells [122, 6] and [123, 6], the latter
                                            // holding the Income44AE set in the first loop.
                                            sprSchBP_Sheet1.Cells[92, 5].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value));
                                        }
                                        break;
                                    }

                                case "44AE Details":
                                    {
                                        if (Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) == 0.0)
                                        {
                                            sprSchBP_Sheet1.Cells[93, 5].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[123, 6].Value));
                                        }
                                        break;
                                    }
                            }
                        }

                        Business44ADShown = false;
                    }
                }

                // Negative results are floored at zero, e.g. -12000 becomes 0. IIf evaluates both
                // branches before choosing one.
                sprSchBP_Sheet1.Cells[91, 5].Text = Conversions.ToString(Interaction.IIf((Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) < 0.0), 0, Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value)));
                sprSchBP_Sheet1.Cells[92, 5].Text = Conversions.ToString(Interaction.IIf((Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) < 0.0), 0, Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value)));
                sprSchBP_Sheet1.Cells[93, 5].Text = Conversions.ToString(Interaction.IIf((Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) < 0.0), 0, Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value)));

                // The floored 44AD, 44ADA and 44AE amounts are repeated in [10, 5] to [12, 5].
                sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value));
                sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value));
                sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value));

                // Each BussAddLess row is routed by its trimmed description. Most cases recompute,
                // through DataTable.Compute, a sum over every row with that exact description, so
                // a repeated description just rewrites the same total. Compute matches the stored
                // untrimmed text and returns null when nothing matches; Val of that empty text
                // gives 0.
                if (dtBusAddLess.Rows.Count > 0)
                {
                    for (int j = 0; j <= dtBusAddLess.Rows.Count - 1; j++)
                    {
                        string strLess = dtBusAddLess.Rows[j]["AddLessDesc"].ToString().Trim();

                        switch (strLess)
                        {
                            // Depreciation debited, depreciation allowable under the Act and
                            // depreciation allowable u/s 32(1)(i) fill [45, 5], [47, 5] and [48,
                            // 5].
                            case "Depreciation debited to P & L A/c":
                                sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
                                break;

                            case "Depreciation allowable as per Income Tax act":
                                sprSchBP_Sheet1.Cells[47, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
                                break;

                            case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
                                sprSchBP_Sheet1.Cells[48, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
                                break;

                            case "Income credited to P&L A/c consider under other heads of income":
                                // This case reads section OtherHeadsIncome rows of BussAdjDetails
                                // rather than BussAddLess. House property goes to [4, 5] and
                                // capital gain to [5, 5]. The two other-sources parts go to
                                // dtBP_IncCredited and [6, 5], and the 115BBF/G/H sums to [7, 5]
                                // to [9, 5].
                                sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
                                sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
                                DivIncome = Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
                                // dtBP_IncCredited is cleared and rebuilt with exactly two rows,
                                // dividend and other than dividend, both tagged with the Tag of
                                // cell [6, 4]. dblDivIncome and dblOtherDivIncome keep the same
                                // amounts on the form, and [6, 5] gets their sum, e.g. 12000 +
                                // 3000 = 15000.
                                dtBP_IncCredited.Clear();
                                dr1 = dtBP_IncCredited.NewRow();
                                dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr1["AY"] = TPITRMod1.strAY;
                                dr1["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
                                dr1["col1"] = "Dividend Income";
                                dr1["col2"] = DivIncome;
                                dtBP_IncCredited.Rows.Add(dr1);
                                dblDivIncome = DivIncome;
                                OtherDivIncome = Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
                                dr1 = dtBP_IncCredited.NewRow();
                                dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr1["AY"] = TPITRMod1.strAY;
                                dr1["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[6, 4].Tag);
                                dr1["col1"] = "Other than Dividend Income";
                                dr1["col2"] = OtherDivIncome;
                                dtBP_IncCredited.Rows.Add(dr1);
                                dblOtherDivIncome = OtherDivIncome;
                                sprSchBP_Sheet1.Cells[6, 5].Value = DivIncome + OtherDivIncome;
                                sprSchBP_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                break;

                            case "Expenses debited to P&L A/c considered under other heads of income":
                                // Expense sums come from the section stored as 'Expence Other
                                // Heads Income'. [38, 5] to [40, 5] take the same OtherHeadsIncome
                                // 115BBF/G/H sums that the income case writes to [7, 5] to [9, 5].
                                sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
                                sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
                                sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
                                sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                sprSchBP_Sheet1.Cells[40, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                break;

                            case "Exempt Income included  in P & L A/c":
                                // Exempt shares of firm income and of AOP/BOI income go to [30, 5]
                                // and [31, 5]. Every other PL Exempt row is handled individually
                                // below.
                                sprSchBP_Sheet1.Cells[30, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
                                sprSchBP_Sheet1.Cells[31, 5].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
                                // Each remaining exempt row is listed in dtBP_Exempt, tagged with
                                // cell [32, 3], and added onto [32, 5]. The table is cleared
                                // first, but the cell is only added to, so it relies on starting
                                // at zero.
                                DataRow[] drExempt = dtBusAdjDtls.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
                                dtBP_Exempt.Clear();
                                foreach (DataRow drExemptRow in drExempt)
                                {
                                    DataRow dr10ADExempt = dtBP_Exempt.NewRow();
                                    dr10ADExempt["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr10ADExempt["AY"] = TPITRMod1.strAY;
                                    dr10ADExempt["Description"] = RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[32, 3].Tag);
                                    dr10ADExempt["col1"] = drExemptRow["Description"].ToString();
                                    dr10ADExempt["col2"] = Conversion.Val(drExemptRow["Amount"].ToString());
                                    dtBP_Exempt.Rows.Add(dr10ADExempt);
                                    sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(drExemptRow["Amount"].ToString());
                                }
                                break;

                            case "Expenses debited to P & L A/c related to exempt income":
                                sprSchBP_Sheet1.Cells[41, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
                                break;

                            case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
                                sprSchBP_Sheet1.Cells[42, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
                                // The 14A amount is also copied to sprOI [111, 4] through Val of
                                // the cell just written.
                                sprOI_Sheet1.Cells[111, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value));
                                break;

                            case "Income of the prior period credited to the profit and loss account":
                                // Prior-period income counts as Add only when its type is exactly
                                // Add; any other type goes to TotalLess. The net written to sprOI
                                // [110, 4] is the running TotalAdd minus TotalLess, so it includes
                                // general rows handled earlier: an earlier Add of 5000 and this
                                // Add of 2000 give 7000.
                                if (Operators.ConditionalCompareObjectEqual(dtBusAddLess.Rows[j]["AddLessType"], "Add", false))
                                {
                                    TotalAdd = TotalAdd + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                                else
                                {
                                    TotalLess = TotalLess + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                                PriorPeriodNet = TotalAdd - TotalLess;
                                sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(PriorPeriodNet);
                                break;

                            case "Expenditure of the prior period debited to the profit and loss account":
                                // Prior-period expenditure works the other way round: an exact
                                // Less type adds to TotalLess and any other type to TotalAdd. The
                                // same running net is rewritten to sprOI [110, 4].
                                if (Operators.ConditionalCompareObjectEqual(dtBusAddLess.Rows[j]["AddLessType"], "Less", false))
                                {
                                    TotalLess = TotalLess + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                                else
                                {
                                    TotalAdd = TotalAdd + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                                PriorPeriodNet = TotalAdd - TotalLess;
                                sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(PriorPeriodNet);
                                break;

                            case "Amount debited to P & L A/c to the extent disallowable u/s 36":
                                // The disallowances u/s 36, 37, 40, 40A, 43B and the MSME interest
                                // fill [51, 5] to [56, 5]. [52, 5] is set again later from the
                                // partner figures, whatever this case writes.
                                sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
                                break;

                            case "Amount debited to P & L A/c to the extent disallowable u/s 37":
                                sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
                                break;

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40":
                                sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
                                break;

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
                                sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
                                break;

                            case "Amount debited to P & L A/c disallowable u/s 43B":
                                sprSchBP_Sheet1.Cells[55, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
                                break;

                            case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
                                sprSchBP_Sheet1.Cells[56, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
                                break;

                            case "Deemed income u/s 41":
                                sprSchBP_Sheet1.Cells[57, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
                                // Deemed income u/s 41 is also copied to sprOI [109, 4].
                                sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value));
                                break;

                            case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
                                // This case ignores its own add/less amount and walks the
                                // BussAdjDetails section '33' rows instead, putting each Amount
                                // text into its cell as stored. If a description appears twice,
                                // the last row's amount stays. 32AC, 33AB and 33ABA are also
                                // mirrored to [107, 5], [105, 5] and [106, 5].
                                foreach (DataRow dr2 in dtBusAdjDtls.Select("SectionName = '33'", ""))
                                {
                                    switch (dr2["Description"].ToString())
                                    {
                                        case "Deemed Income u/s 32AC":
                                            sprSchBP_Sheet1.Cells[58, 5].Text = dr2["Amount"].ToString();
                                            sprSchBP_Sheet1.Cells[107, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed Income u/s 32AD":
                                            sprSchBP_Sheet1.Cells[59, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed income u/s 33AB":
                                            sprSchBP_Sheet1.Cells[60, 5].Text = dr2["Amount"].ToString();
                                            sprSchBP_Sheet1.Cells[105, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed income u/s 33ABA":
                                            sprSchBP_Sheet1.Cells[61, 5].Text = dr2["Amount"].ToString();
                                            sprSchBP_Sheet1.Cells[106, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed income u/s 35ABA":
                                            sprSchBP_Sheet1.Cells[62, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed income u/s 35ABB":
                                            sprSchBP_Sheet1.Cells[63, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed income u/s 35AC":
                                            sprSchBP_Sheet1.Cells[64, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed Income u/s 40A(3A)":
                                            sprSchBP_Sheet1.Cells[65, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed income u/s 33AC":
                                            sprSchBP_Sheet1.Cells[66, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed income u/s 72A":
                                            sprSchBP_Sheet1.Cells[67, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed income u/s 80HHD":
                                            sprSchBP_Sheet1.Cells[68, 5].Text = dr2["Amount"].ToString();
                                            break;

                                        case "Deemed income u/s 80-IA":
                                            sprSchBP_Sheet1.Cells[69, 5].Text = dr2["Amount"].ToString();
                                            break;
                                    }
                                }
                                break;

                            case "Deemed income under section 43CA":
                                // Deemed income u/s 43CA and the 32(1)(iii) deduction fill [71, 5]
                                // and [81, 5] from their description sums.
                                sprSchBP_Sheet1.Cells[71, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString()));
                                break;

                            case "Deduction allowable u/s 32(1)(iii)":
                                sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString()));
                                break;

                            case "Deduction u/s 35 in excess of amount debited to P & L A/c":
                                // These three sums are formatted straight from Compute without
                                // Val, so the cell gets the text of Compute's result as returned.
                                sprSchBP_Sheet1.Cells[83, 5].Text = Conversions.ToString(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'"));
                                break;

                            case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
                                sprSchBP_Sheet1.Cells[84, 5].Text = Conversions.ToString(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'"));
                                // The section 40 carry-over amount is also placed in sprOI [64,
                                // 4], through Val of the cell.
                                sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[84, 5].Value);
                                break;

                            case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
                                sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'"));
                                break;

                            case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
                            case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
                                // Both spellings land in the same cell, which is set to this row's
                                // amount. With several such rows the last one stays, and the
                                // per-business additions further down then add onto [115, 5].
                                sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()));
                                break;

                            case "Deduction in accordance with section 28 to 44DA (Specified Business)":
                                // [120, 5] likewise takes only this row's amount before the
                                // per-business additions add onto it.
                                sprSchBP_Sheet1.Cells[120, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()));
                                break;

                            case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
                            case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
                                // ICDS decreases from any number of rows, together with positive
                                // 145A decreases, are added onto [87, 5], which therefore holds
                                // their combined total.
                                sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()));
                                break;

                            case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
                                // Only a positive 145A amount counts. It sets sprOI [7, 4] to Yes,
                                // records the amount in [9, 4] and adds it onto [87, 5]; a zero or
                                // negative amount changes nothing.
                                if (Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()) > 0.0)
                                {
                                    sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                    sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()));
                                    sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()));
                                }
                                break;

                            case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
                            case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
                                // ICDS increases accumulate in [79, 5], which positive 145A
                                // increases also add to.
                                sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()));
                                break;

                            case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
                                // A positive 145A increase sets sprOI [7, 4] to Yes, records the
                                // amount in [8, 4] and adds it onto [79, 5].
                                if (Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()) > 0.0)
                                {
                                    sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                    sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()));
                                    sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()));
                                }
                                break;

                            case "Deduction in accordance with section 35AD":
                                // The 35AD deduction sets [122, 5] to this row's amount, so the
                                // last such row stays.
                                sprSchBP_Sheet1.Cells[122, 5].Text = Conversions.ToString(Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString()));
                                break;

                            default:
                                // Unmatched descriptions go into the general totals by exact type:
                                // Add to TotalAdd, Less to TotalLess. Any other type is dropped.
                                if (Operators.ConditionalCompareObjectEqual(dtBusAddLess.Rows[j]["AddLessType"], "Add", false))
                                {
                                    TotalAdd = TotalAdd + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                                else if (Operators.ConditionalCompareObjectEqual(dtBusAddLess.Rows[j]["AddLessType"], "Less", false))
                                {
                                    TotalLess = TotalLess + Conversion.Val(dtBusAddLess.Rows[j]["AddLessAmt"].ToString());
                                }
                                break;
                        }
                    }

                    // The general totals are written once after the pass. TotalAdd replaces the
                    // firm salary figure put in [72, 5] earlier, and both totals include the
                    // prior-period amounts.
                    sprSchBP_Sheet1.Cells[72, 5].Text = Conversions.ToString(TotalAdd);
                    sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(TotalLess);
                }

                // For each speculation business, the 'Any other item or items of addition u/s 28
                // to 44DA' and 'Deduction in accordance with section 28 to 44DA' sums for its SrNo
                // are added onto [114, 5] and [115, 5]. Specified businesses feed [119, 5] and
                // [120, 5]. SrNo is inserted unquoted into the filter.
                if ((MultiBus != 0.0) | (Spec_amount != 0.0))
                {
                    for (i = 0; i <= dtBookAccDtls.Rows.Count - 1; i++)
                    {
                        if (Operators.CompareString(dtBookAccDtls.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
                        {
                            sprSchBP_Sheet1.Cells[114, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[114, 5].Value) + Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBookAccDtls.Rows[i]["SrNo"].ToString()).ToString()));
                            sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value) + Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBookAccDtls.Rows[i]["SrNo"].ToString()).ToString()));
                        }
                        else if (Operators.ConditionalCompareObjectEqual(dtBookAccDtls.Rows[i]["BusOrProfNature"], "Specified Business", false))
                        {
                            sprSchBP_Sheet1.Cells[119, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value) + Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBookAccDtls.Rows[i]["SrNo"].ToString()).ToString()));
                            sprSchBP_Sheet1.Cells[120, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value) + Conversion.Val(dtBusAddLess.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBookAccDtls.Rows[i]["SrNo"].ToString()).ToString()));
                        }
                    }
                }
            }

            // Only the first BussFirmSalInt row is read here. SalaryAllowable comes from its
            // SalaryAllowable column, InterestAllowable from its SalaryToPartners column, and
            // sprOI [61, 4] starts from its InterestDisallowable text.
            if ((dtBusFirmSalInt.Rows.Count) > 0)
            {
                SalaryAllowable = SalaryAllowable + Conversion.Val(dtBusFirmSalInt.Rows[0]["SalaryAllowable"].ToString());
                InterestAllowable = InterestAllowable + Conversion.Val(dtBusFirmSalInt.Rows[0]["SalaryToPartners"].ToString());
                sprOI_Sheet1.Cells[61, 4].Value = dtBusFirmSalInt.Rows[0]["InterestDisallowable"].ToString();
            }

            // [52, 5] is set unconditionally, replacing any u/s 37 amount from the add/less pass.
            // With no firm row both locals are 0 and the cell becomes 0. For SalaryToPartners
            // 120000 and SalaryAllowable 90000 it becomes 30000.
            sprSchBP_Sheet1.Cells[52, 5].Value = InterestAllowable - SalaryAllowable;

            // The same difference is added onto the InterestDisallowable value already in sprOI
            // [61, 4], so text of 5000 plus 30000 gives 35000. Section 40 partner amounts further
            // down add onto this cell again.
            sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + InterestAllowable - SalaryAllowable;

            // The change handler is called directly with null sender and arguments, so it has to
            // accept both as null. It runs before the adjustment sections below are added into
            // sprOI.
            sprSchBP_Change(null, null);

            // Section 37 rows add their amounts onto sprOI rows 43 to 51, column 4, by exact
            // description. Descriptions not listed are skipped.
            foreach (DataRow dr2 in dtBusAdjDtls.Select("SectionName = '37'", ""))
            {
                // 'SectionName = '37'"
                switch (dr2["Description"].ToString())
                {
                    case "Expenditure of capital nature":
                        sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Expenditure of personal nature":
                        sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
                        sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Expenditure on advertisement in any souvenir etc. published by political party":
                        sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[46, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Expenditure by way of penalty or fine":
                        sprOI_Sheet1.Cells[47, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[47, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any other penalty or fine":
                        sprOI_Sheet1.Cells[48, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[48, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
                        sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[49, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of any liability of a contingent nature":
                        sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[50, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any other amount not allowable u/s 37":
                        sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[51, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;
                }
            }

            // Section 36 rows fill sprOI rows 18 to 35. Any description not listed falls into row
            // 36, the only catch-all among these sections.
            foreach (DataRow dr2 in dtBusAdjDtls.Select("SectionName = '36'", ""))
            {
                // 'SectionName = '36'"
                switch (dr2["Description"].ToString())
                {
                    case "Premium paid for insurance against risk of damage or destruction of stocks or store":
                        sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[18, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Premium paid for insurance on the health of employees":
                        sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[19, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
                        sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[20, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any amount of interest paid in respect of borrowed capital":
                        sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[21, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of discount on zero coupon bond":
                        sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[22, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of contributions to a reconginsed providend fund":
                        sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[23, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of contributions to an approved superannuation fund":
                        sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[24, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of contribution to a pension scheme referred to in section 80CCD":
                        sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[25, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of contributions to an approved graduity":
                        sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[26, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of contributions to any other fund":
                        sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[27, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
                        sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of bad & doubtful debts":
                        sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[29, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Provision for bad & doubtful debts":
                        sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[30, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount transfer to any special reserve":
                        sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[31, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Expenditure for the purpose of promoting family planning amongst employees":
                        sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[32, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
                        sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[33, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
                        sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[34, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Expenditure for purchase of sugarcane in excess of the government approved price":
                        sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[35, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    default:
                        sprOI_Sheet1.Cells[36, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[36, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;
                }
            }

            // Section 40 rows fill sprOI rows 54 to 62. The partner-payment description adds onto
            // row 61, which already holds the firm figures set above.
            foreach (DataRow dr2 in dtBusAdjDtls.Select("SectionName = '40'", ""))
            {
                // 'SectionName = '40'"
                switch (dr2["Description"].ToString())
                {
                    case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
                        sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
                        sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
                        sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[56, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
                        sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[57, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of tax or rate levied on the basis of profits":
                        sprOI_Sheet1.Cells[58, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[58, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount paid as wealth tax":
                        sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[59, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
                        sprOI_Sheet1.Cells[60, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[60, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
                        sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any other disallowance":
                        sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;
                }
            }

            // Section 40A is matched through an if/else chain into rows 66 to 71. Descriptions
            // that match none of the branches are ignored.
            foreach (DataRow dr2 in dtBusAdjDtls.Select("SectionName = '40A'", ""))
            {
                // 'SectionName = '40A'"
                string strDesc = dr2["Description"].ToString();
                if (Operators.CompareString(strDesc, "Amount paid to persons specified in section 40A(2)(b)", false) == 0)
                {
                    sprOI_Sheet1.Cells[66, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[66, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                }
                else if (Operators.CompareString(strDesc, "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft", false) == 0)
                {
                    sprOI_Sheet1.Cells[67, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[67, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                }
                else if (Operators.CompareString(strDesc, "Provision for payment of gradiuty", false) == 0)
                {
                    sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                }
                else if (Operators.CompareString(strDesc, "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution", false) == 0)
                {
                    sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                }
                else if (Operators.CompareString(strDesc, "Marked to market loss or other expected loss except as allowable u/s 36(1)(xviii) [40A(13)]", false) == 0)
                {
                    sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                }
                else if (Operators.CompareString(strDesc, "Any other disallowance", false) == 0)
                {
                    sprOI_Sheet1.Cells[71, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                }
            }

            // Amounts disallowable u/s 43B fill sprOI rows 85 to 93, and the allowable ones
            // further down fill rows 74 to 82. Descriptions must match exactly, spelling included,
            // so each list picks up only the wording it names.
            foreach (DataRow dr2 in dtBusAdjDtls.Select("SectionName = '43B disallowable'", ""))
            {
                switch (dr2["Description"].ToString())
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
                        sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        sprOI_Sheet1.Cells[88, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[88, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        sprOI_Sheet1.Cells[89, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[89, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        sprOI_Sheet1.Cells[90, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[90, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable towards leave encashment":
                        sprOI_Sheet1.Cells[91, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[91, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        sprOI_Sheet1.Cells[92, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[92, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        sprOI_Sheet1.Cells[93, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[93, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;
                }
            }

            // Section 10AA rows are written from row 0 of sprSch10AA. The sheet grows only when
            // the index reaches RowCount, so, unlike the other grids, no spare row is kept.
            int RowNo10AA = 0;
            foreach (DataRow dr2 in dtBusAdjDtls.Select("SectionName = '10AA'", ""))
            {
                if (RowNo10AA >= sprSch10AA_Sheet1.RowCount)
                {
                    vsheet = sprSch10AA_Sheet1;
                    vsheet.RowCount += 1;
                }
                // Only the text before the first | is shown. Split on text without | returns the
                // whole text, so both branches agree for such values.
                if (dr2["Description"].ToString().Contains("|"))
                {
                    sprSch10AA_Sheet1.Cells[RowNo10AA, 0].Text = dr2["Description"].ToString().Split('|')[0];
                }
                else
                {
                    sprSch10AA_Sheet1.Cells[RowNo10AA, 0].Text = dr2["Description"].ToString();
                }
                // The amount goes through Val, so "2500.50" shows as 2500.5 and empty text as 0.
                sprSch10AA_Sheet1.Cells[RowNo10AA, 1].Text = Conversions.ToString(Conversion.Val(dr2["Amount"].ToString()));
                RowNo10AA++;
            }
            // The 10AA handler runs with null arguments right after filling, and again with a new
            // sender at the end of the method.
            sprSch10AA_Change(null, null);

            foreach (DataRow dr2 in dtBusAdjDtls.Select("SectionName = '43B Allowable'", ""))
            {
                switch (dr2["Description"].ToString())
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                        sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        sprOI_Sheet1.Cells[77, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[77, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        sprOI_Sheet1.Cells[78, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[78, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable towards leave encashment":
                        sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        sprOI_Sheet1.Cells[82, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) + Conversion.Val(dr2["Amount"].ToString());
                        break;
                }
            }

            // The previous table is cleared before dtBusAdjDtls is pointed at ScheduleICDS rows;
            // from here on the BussAdjDetails rows are no longer reached through it.
            TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtBusAdjDtls.Clear();
            dtBusAdjDtls = Connect.GetTable(TPITRMod1.strsql);

            for (i = 0; i <= dtBusAdjDtls.Rows.Count - 1; i++)
            {
                // The ICDS grid keeps one spare row, as the activity grid does. It shows the
                // description and the increase, decrease and net amounts, each through Val, so
                // empty text shows as 0.
                if (i >= sprSchICDS_Sheet1.RowCount - 1)
                {
                    vsheet = sprSchICDS_Sheet1;
                    vsheet.RowCount += 1;
                }
                sprSchICDS_Sheet1.Cells[i, 0].Text = dtBusAdjDtls.Rows[i]["ICDSDesc"].ToString();
                sprSchICDS_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Rows[i]["ICDSAmtInc"].ToString()));
                sprSchICDS_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Rows[i]["ICDSAmtDec"].ToString()));
                sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Rows[i]["ICDSNetEffect"].ToString()));
            }

            TPITRMod1.strsql = "select * from GSTDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtBusAdjDtls = new DataTable();
            dtBusAdjDtls.Clear();
            dtBusAdjDtls = Connect.GetTable(TPITRMod1.strsql);
            // The GST grid lists each GSTINNo with its amount through Val and grows by the same
            // spare-row rule.
            for (i = 0; i <= dtBusAdjDtls.Rows.Count - 1; i++)
            {
                if (i >= sprGST_Sheet1.RowCount - 1)
                {
                    vsheet = sprGST_Sheet1;
                    vsheet.RowCount += 1;
                }
                sprGST_Sheet1.Cells[i, 0].Text = dtBusAdjDtls.Rows[i]["GSTINNo"].ToString();
                sprGST_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtBusAdjDtls.Rows[i]["GSTAmt"].ToString()));
            }

            TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtBusAdjDtls = new DataTable();
            dtBusAdjDtls = Connect.GetTable(TPITRMod1.strsql);
            // Only the first BussYesNoDtls row sets the four combo boxes. With no row, they keep
            // their current text.
            if (dtBusAdjDtls.Rows.Count > 0)
            {
                this.cboIncDclrdUs.Text = dtBusAdjDtls.Rows[0]["DeemedSecApp"].ToString();
                this.cboTotalSalesExcOneCr.Text = dtBusAdjDtls.Rows[0]["Exceed1Crore"].ToString();
                this.cboAgrOFAllAmtsRcvd.Text = dtBusAdjDtls.Rows[0]["AgregateReceive"].ToString();
                this.cboAgrOFAllPayMade.Text = dtBusAdjDtls.Rows[0]["AgregateExp"].ToString();
            }

            dtBusAdjDtls.Dispose();

            // The change handlers run after every sheet and combo box above has been written. The
            // ICDS handler is called twice in a row.
            sprSchICDS_Change(null, null);
            sprSchICDS_Change(null, null);
            sprOI_Change(null, null);
            sprSchBP_Change(null, null);
            // Unlike the earlier calls, the 10AA handler here gets a new object as sender and a
            // ChangeEventArgs for cell 0, 0 of a new view built on sprSch10AA.
            sprSch10AA_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
        }
    }
}
