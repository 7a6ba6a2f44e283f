/*
 * Loads one assessee's business and profession figures for the current assessment year from
 * several database tables and writes them into the form's spreadsheet sheets: business activity,
 * Schedule BP, other information, 10AA, ICDS and GST, plus four combo boxes. FillScheduleBP is the
 * only method. It reads five tables keyed by TPITRMod1.intAssesseeNo and TPITRMod1.strAY, lists
 * the businesses, and totals net profit by business kind. It then works out presumptive income and
 * add/less figures per business, and sorts section-tagged adjustment rows into fixed cells. Cells
 * are addressed by fixed row and column numbers, and many are added onto whatever the cell already
 * holds. The method also overwrites form fields such as dt1, blnBPSetOff, dblDivIncome and the
 * helper tables dtPL_44AE, dtBP_IncCredited and dtBP_Exempt, and it calls the sheets' change
 * handlers last.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Data.OleDb;
using System.Linq;
using System.Windows.Forms;
using ElveTra;
using System.Runtime.InteropServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {

        #region ========== METHODS ========== 

        /// <summary>
        /// Fills the sheets in one fixed sequence. It lists the business rows, sums net profit, and
        /// applies the presumptive-income rules per business. Next it maps add/less descriptions to
        /// Schedule BP cells and applies the partner salary figures. Then it distributes the
        /// section 37/36/40/40A/43B/10AA adjustment rows, loads ICDS, GST and the yes/no answers,
        /// and finally runs the change handlers. Later steps overwrite or add to cells written by
        /// earlier steps, so moving a block changes the results.
        /// </summary>
        private void FillScheduleBP()
        {
            DataTable dtBussiness;
            // Book-of-account rows, matched to a business through BussSrNo equal to the business's
            // SrNo, supply DeemedProfit, GovtAgentIncome and Account6per for the presumptive
            // totals.
            DataTable dtBookAcc;
            DataTable dtBussDtls;
            // Section-tagged adjustment rows (SectionName, Description, Amount). The same variable
            // is later reassigned to the ICDS, GST and yes/no query results, so every use of the
            // adjustment data has to come before the ICDS block.
            DataTable dtBussAdjDtls;
            // Shared short index used by nearly every loop. Each loop copies its int counter into
            // i, and i then indexes both the DataTable rows and the sheet cells.
            short i;

            // These accumulators live for the whole method and are never reset between businesses.
            // For example, dblAddItems and dblLessItems gather add/less amounts across every row
            // of dtBussDtls.
            double dblInterestToPartners = default, dblSalaryToPartners = default, dblAddItems = default, dblLessItems = default, dblSalaryAllowed = default, dblSalaryPaid = default;
            bool blnfound = default;
            // dblPresumptiveInc, dblBussAddLess and dblSalaryInt carry over from one business to
            // the next in the additions loop, because they are declared here rather than inside
            // it. dblFirm44AD collects the goods-carriage income total.
            double dblIncLiable11ABC = default, dblDisallowUs23 = default, dblFirm44AD = default, dblPresumptiveInc = default, dblBussAddLess = default, dblSalaryInt = default;

            #region "SCHEDULE BP"

            // Every query is assembled in the shared TPITRMod1.strsql field, which is overwritten
            // before each GetTable call. Each query filters on the same assessee number (unquoted)
            // and assessment-year text (quoted).
            TPITRMod1.strsql = "SELECT * FROM BusinessProfessionDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "' ";
            dtBussiness = new DataTable();
            // The empty DataTable created on the line above is immediately replaced by the table
            // GetTable returns. When that result has no rows, the loops that walk it do not run.
            dtBussiness = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BookAccountDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " And AY = '" + TPITRMod1.strAY + "'";
            dtBookAcc = new DataTable();
            dtBookAcc = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAddLess WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            dtBussDtls = new DataTable();
            // Holds the per-business Add/Less lines, which carry BussSrNo, AddLessType ("Add" or
            // "Less"), AddLessDesc and AddLessAmt. Both the additions loop and the description
            // switch further down read it.
            dtBussDtls = Connect.GetTable(TPITRMod1.strsql);
            TPITRMod1.strsql = "SELECT * FROM BussAdjDetails WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            dtBussAdjDtls = new DataTable();
            dtBussAdjDtls = Connect.GetTable(TPITRMod1.strsql);

            TPITRMod1.strsql = "SELECT * FROM BussFirmSalInt WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
            // Firm salary and interest rows. Row 0 alone supplies the multi-business flag and the
            // partner salary and interest totals. The additions loop scans every row, matching on
            // BussSrNo, for BookProfit and SalaryAllowable.
            DataTable dtFirmSalInt = Connect.GetTable(TPITRMod1.strsql);

            string strMultibuss = "";
            if (dtFirmSalInt.Rows.Count > 0)
            {
                strMultibuss = dtFirmSalInt.Rows[0]["MultiBuss"].ToString();
                dblSalaryToPartners = Conversions.ToDouble(dtFirmSalInt.Rows[0]["SalaryToPartners"].ToString());
                dblInterestToPartners = Conversions.ToDouble(dtFirmSalInt.Rows[0]["InterestToPartners"].ToString());
            }

            // Everything from the activity listing through the speculative and specified sums runs
            // only when at least one business row exists. The firm-salary block after it and all
            // later sections run either way.
            if (dtBussiness.Rows.Count > 0)
            {
                // The first pass writes one activity-sheet row per business. It also handles the
                // goods-carriage detail and the firm/LLP income figures for the matching rows.
                for (int j = 0, loopTo = dtBussiness.Rows.Count - 1; j <= loopTo; j++)
                {
                    // The sheet grows by one row whenever the index reaches its last row, so there
                    // is always one spare row after the data. For example, with RowCount 1, row 0
                    // raises it to 2 and row 1 raises it to 3.
                    i = (short)j;
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount += 1;
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = dtBussiness.Rows[i]["BusinessCode"].ToString();
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = dtBussiness.Rows[i]["BusinessName"].ToString();
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = dtBussiness.Rows[i]["BusinessNature"].ToString();
                    // Column 3 gets "44AD" or "44ADA" straight from AuditSection. For any other
                    // value, the Business column decides whether the row is the goods-carriage
                    // case; otherwise column 3 is left unwritten.
                    switch (dtBussiness.Rows[i]["AuditSection"].ToString() ?? "")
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
                                // Operators.CompareString with false compares binary
                                // (case-sensitive) text and returns 0 on equality. So only the
                                // exact text "44AE Details" triggers the goods-carriage query.
                                if (Operators.CompareString(dtBussiness.Rows[i]["Business"].ToString(), "44AE Details", false) == 0)
                                {
                                    sprBusinessActivity_Sheet1.Cells[i, 3].Text = "44AE";
                                    // The goods-carriage query is not filtered by business. The
                                    // table is cleared and rebuilt from every carriage row of this
                                    // assessee and year each time a business row reaches this
                                    // branch.
                                    TPITRMod1.strsql = "select * FROM BussGoodsCarriage where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                                    DataTable dtTrans;
                                    dtTrans = Connect.GetTable(TPITRMod1.strsql);
                                    // Clearing first means dtPL_44AE holds only the rows built in
                                    // this pass, one helper row per carriage record.
                                    dtPL_44AE.Clear();
                                    for (int l = 0, loopTo1 = (short)(dtTrans.Rows.Count - 1); l <= loopTo1; l++)
                                    {
                                        int l1 = l;
                                        DataRow dr44AE = dtPL_44AE.NewRow();
                                        dr44AE["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr44AE["AY"] = TPITRMod1.strAY;
                                        // The helper row's Description comes from the Tag of cell
                                        // 123,5 on the P&L sheet, so the sheet template has to
                                        // carry that tag.
                                        dr44AE["Description"] = sprPLAccount_Sheet1.Cells[123, 5].Tag;
                                        dr44AE["col1"] = Strings.UCase(dtTrans.Rows[(int)l1]["Desc44AE"].ToString());
                                        // OwnedType maps Owned to OWN, Leased to LEASE and Hired
                                        // to HIRED. Any other text leaves col2 unassigned on the
                                        // new row.
                                        if (Operators.CompareString(dtTrans.Rows[(int)l1]["OwnedType"].ToString(), "Owned", false) == 0)
                                        {
                                            dr44AE["col2"] = "OWN";
                                        }
                                        else if (Operators.CompareString(dtTrans.Rows[(int)l1]["OwnedType"].ToString(), "Leased", false) == 0)
                                        {
                                            dr44AE["col2"] = "LEASE";
                                        }
                                        else if (Operators.CompareString(dtTrans.Rows[(int)l1]["OwnedType"].ToString(), "Hired", false) == 0)
                                        {
                                            dr44AE["col2"] = "HIRED";
                                        }
                                        // Conversion.Val reads the leading numeric part of the
                                        // text and gives 0 for empty or non-numeric text. A null
                                        // column becomes "" through ToString and therefore 0.
                                        dr44AE["col3"] = Conversion.Val(dtTrans.Rows[(int)l1]["NoofTon"].ToString());
                                        dr44AE["col4"] = Conversion.Val(dtTrans.Rows[(int)l1]["Months"].ToString());
                                        // The larger of the shown and computed income goes into
                                        // col5 and into the running total; a tie takes the shown
                                        // figure. For example, shown 50,000 and computed 60,000
                                        // give col5 60,000.
                                        if (Conversion.Val(dtTrans.Rows[(int)l1]["Income44AEShown"].ToString()) >= Conversion.Val(dtTrans.Rows[(int)l1]["Income44AE"].ToString()))
                                        {
                                            dr44AE["col5"] = Conversion.Val(dtTrans.Rows[(int)l1]["Income44AEShown"].ToString());
                                            dblFirm44AD += Conversion.Val(dtTrans.Rows[(int)l1]["Income44AEShown"].ToString());
                                        }
                                        else
                                        {
                                            dr44AE["col5"] = Conversion.Val(dtTrans.Rows[(int)l1]["Income44AE"].ToString());
                                            dblFirm44AD += Conversion.Val(Conversion.Val(dtTrans.Rows[(int)l1]["Income44AE"].ToString()));
                                        }
                                        dtPL_44AE.Rows.Add(dr44AE);
                                    }
                                    // The carriage total is also stored in P&L cell 123,6. The
                                    // 44AE branch of the additions loop reads it back from there
                                    // into Schedule BP cell 93 when that cell is still zero.
                                    sprPLAccount_Sheet1.Cells[123, 6].Value = dblFirm44AD;
                                }
                                break;
                            }
                    }
                    // A null SetOffFlag gives false. Otherwise the flag's text goes through Val,
                    // and any non-zero number gives true. The field is overwritten on each row, so
                    // the last business row decides its final value.
                    blnBPSetOff = Conversions.ToBoolean(Interaction.IIf(Information.IsDBNull(dtBussiness.Rows[i]["SetOffFlag"]), false, Conversion.Val(dtBussiness.Rows[i]["SetOffFlag"].ToString())));


                    //''For Income from Firm/AOP/LLP/BOI
                    if (Operators.CompareString(dtBussiness.Rows[i]["BusOrProfNature"].ToString(), "Income from Firm", false) == 0 | Operators.CompareString(dtBussiness.Rows[i]["BusOrProfNature"].ToString(), "Income from LLP", false) == 0)
                    {
                        // The non-MySQL branch converts each column to bigint inside the sum. The
                        // MySQL branch sums the columns directly. Both return SalaryAllowable,
                        // InterestAllowable and TotalSalaryInterest.
                        if (!TPITRMod1.blnIsMySql)
                        {
                            TPITRMod1.strsql = "SELECT  sum(convert(bigint,SalaryAllowable)) as SalaryAllowable,sum(convert(bigint,InterestAllowable)) as InterestAllowable, sum(convert(bigint,TotalSalaryInterest)) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                        }
                        else
                        {
                            TPITRMod1.strsql = "SELECT  sum(SalaryAllowable) as SalaryAllowable,sum(InterestAllowable) as InterestAllowable, sum(TotalSalaryInterest) AS TotalSalaryInterest FROM BussIncomeFromFirm WHERE AssesseeNo = " + TPITRMod1.intAssesseeNo.ToString() + " AND AY = '" + TPITRMod1.strAY + "'";
                        }

                        // dt1 is a form-level field, not a local, so this query result replaces
                        // whatever dt1 held before this method ran.
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        // An aggregate query without GROUP BY returns one row even when nothing
                        // matches, with null sums that Val turns into 0. Cell 72,5 written here is
                        // later replaced by the add-items total whenever dtBussDtls has rows.
                        if (dt1.Rows.Count > 0)
                        {
                            sprSchBP_Sheet1.Cells[72, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["SalaryAllowable"].ToString()));
                            sprSchBP_Sheet1.Cells[75, 5].Text = Conversions.ToString(Conversion.Val(dt1.Rows[0]["InterestAllowable"].ToString()));
                        }
                    }

                }

                #region "NET PROFIT LOSS OF BUSINESS Handling - Depend upon Speculative or Non Speculative"
                // Two passes total NetProfitLoss for "Speculation Business" and "Specified
                // Business" rows. Val stops at the first non-numeric character, so text like
                // "12,000" counts as 12.
                for (int j = 0, loopTo3 = (short)(dtBussiness.Rows.Count - 1); j <= loopTo3; j++)
                {
                    i = (short)j;
                    if (Operators.CompareString(dtBussiness.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
                    {
                        dblIncLiable11ABC += Conversion.Val(dtBussiness.Rows[i]["NetProfitLoss"].ToString());
                    }
                }
                for (int j = 0, loopTo4 = (short)(dtBussiness.Rows.Count - 1); j <= loopTo4; j++)
                {
                    i = (short)j;
                    if (Operators.CompareString(dtBussiness.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) == 0)
                    {
                        dblDisallowUs23 += Conversion.Val(dtBussiness.Rows[i]["NetProfitLoss"].ToString());
                    }
                }

                // The user is only asked when either total is non-zero. For example, with a normal
                // business at 100,000 and a speculation business at -20,000, Yes adds 80,000 to
                // cell 1,5 and puts -20,000 in cells 2,5 and 113,5. No adds 100,000 to cell 1,5
                // and puts -20,000 only in 113,5.
                if (dblIncLiable11ABC != 0 | dblDisallowUs23 != 0)
                {
                    if (Interaction.MsgBox("Whether Net Profit Loss from Speculative/Specified Business included in Profit & Loss Account", MsgBoxStyle.YesNo) == MsgBoxResult.Yes)
                    {
                        for (int j2 = 0, loopTo5 = (short)(dtBussiness.Rows.Count - 1); j2 <= loopTo5; j2++)
                        {
                            i = (short)j2;
                            // Every business, speculative and specified included, is added onto
                            // whatever cell 1,5 already holds rather than replacing it.
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBussiness.Rows[i]["NetProfitLoss"].ToString()));
                        }
                        sprSchBP_Sheet1.Cells[2, 5].Text = Conversions.ToString(dblIncLiable11ABC);
                        sprSchBP_Sheet1.Cells[3, 5].Text = Conversions.ToString(dblDisallowUs23);
                        // In the Yes case, rows 113 and 118 copy the text just written to rows 2
                        // and 3.
                        sprSchBP_Sheet1.Cells[113, 5].Text = sprSchBP_Sheet1.Cells[2, 5].Text;
                        sprSchBP_Sheet1.Cells[118, 5].Text = sprSchBP_Sheet1.Cells[3, 5].Text;
                    }
                    else
                    {
                        // In the No case, only rows outside the two special kinds are summed. The
                        // special totals go to rows 113 and 118 only, and rows 2 and 3 are left as
                        // they were.
                        var loopTo6 = dtBussiness.Select("BusOrProfNature Not In('Speculation Business','Specified Business')", "");
                        for (i = 0; i < loopTo6.Length; i = (short)(i + 1))
                        {
                            DataRow dr = loopTo6[i];
                            sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dr["NetProfitLoss"].ToString()));
                        }
                        sprSchBP_Sheet1.Cells[113, 5].Text = Conversions.ToString(dblIncLiable11ABC);
                        sprSchBP_Sheet1.Cells[118, 5].Text = Conversions.ToString(dblDisallowUs23);
                    }
                }
                else
                {
                    // With no speculative or specified amounts, every business's NetProfitLoss is
                    // added onto cell 1,5.
                    for (int j3 = 0, loopTo7 = (short)(dtBussiness.Rows.Count - 1); j3 <= loopTo7; j3++)
                    {
                        i = (short)j3;
                        sprSchBP_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value) + Conversion.Val(dtBussiness.Rows[i]["NetProfitLoss"].ToString()));
                    }
                }

                // The net profit is read once, after all the summing. The presumptive comparisons
                // below use this snapshot, so later writes to cell 1,5 do not affect them.
                double dblNetProfitLoss = Conversions.ToDouble(Conversion.Val(sprSchBP_Sheet1.Cells[1, 5].Value));



                #endregion

                #region "ADDITIONS"
                // The second pass handles only businesses that are neither speculative nor
                // specified. It builds presumptive income from the book rows, applies the partner
                // and add/less rules, and writes rows 91 to 93.
                for (int j = 0, loopTo8 = (short)(dtBussiness.Rows.Count - 1); j <= loopTo8; j++)
                {
                    i = (short)j;
                    // The single ampersand evaluates both comparisons; a row is kept only when
                    // both differ.
                    if (Operators.CompareString(dtBussiness.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) != 0 & Operators.CompareString(dtBussiness.Rows[i]["BusOrProfNature"].ToString(), "Specified Business", false) != 0)
                    {
                        string strBussinessType = dtBussiness.Rows[i]["Business"].ToString();
                        // The Business column picks the presumptive basis. Values other than the
                        // three "Details" labels leave blnfound false, so that business skips the
                        // adjustment block below.
                        switch (strBussinessType ?? "")
                        {
                            case "44AD Details":
                                {
                                    string strBussProfNature = dtBussiness.Rows[i]["BusOrProfNature"].ToString().Trim();
                                    switch (strBussProfNature ?? "")
                                    {
                                        case "Civil Construction (Contractor)":
                                            {
                                                // Book rows are matched by comparing BussSrNo and
                                                // SrNo as text, so "1" and "01" do not match.
                                                // Matched DeemedProfit values are added to a total
                                                // that already holds the amounts from earlier
                                                // businesses.
                                                for (int k = 0, loopTo9 = (short)(dtBookAcc.Rows.Count - 1); k <= loopTo9; k++)
                                                {
                                                    if (Operators.CompareString(dtBookAcc.Rows[k]["BussSrNo"].ToString(), dtBussiness.Rows[i]["SrNo"].ToString(), false) == 0)
                                                        dblPresumptiveInc += Conversion.Val(dtBookAcc.Rows[k]["DeemedProfit"].ToString());
                                                }

                                                break;
                                            }

                                        case "Agents of Govt. Bonds & Securities":
                                            {
                                                // Government bond agents use GovtAgentIncome instead
                                                // of DeemedProfit from the matched book rows.
                                                for (int k = 0, loopTo10 = (short)(dtBookAcc.Rows.Count - 1); k <= loopTo10; k++)
                                                {
                                                    if (Operators.CompareString(dtBookAcc.Rows[k]["BussSrNo"].ToString(), dtBussiness.Rows[i]["SrNo"].ToString(), false) == 0)
                                                        dblPresumptiveInc += Conversion.Val(dtBookAcc.Rows[k]["GovtAgentIncome"].ToString());
                                                }

                                                break;
                                            }

                                        default:
                                            {
                                                // Any other nature under the first basis adds both
                                                // DeemedProfit and Account6per from each matched
                                                // book row.
                                                for (int k = 0, loopTo11 = (short)(dtBookAcc.Rows.Count - 1); k <= loopTo11; k++)
                                                {
                                                    if (Operators.CompareString(dtBookAcc.Rows[k]["BussSrNo"].ToString(), dtBussiness.Rows[i]["SrNo"].ToString(), false) == 0)
                                                        dblPresumptiveInc += Conversion.Val(dtBookAcc.Rows[k]["DeemedProfit"].ToString()) + Conversion.Val(dtBookAcc.Rows[k]["Account6per"].ToString());
                                                }

                                                break;
                                            }
                                    }

                                    blnfound = true;
                                    break;
                                }

                            case "44ADA Details":
                                {
                                    // The second basis sums DeemedProfit from the matched book
                                    // rows, the same way as the civil-construction case.
                                    for (int k = 0, loopTo12 = (short)(dtBookAcc.Rows.Count - 1); k <= loopTo12; k++)
                                    {
                                        if (Operators.CompareString(dtBookAcc.Rows[k]["BussSrNo"].ToString(), dtBussiness.Rows[i]["SrNo"].ToString(), false) == 0)
                                            dblPresumptiveInc += Conversion.Val(dtBookAcc.Rows[k]["DeemedProfit"].ToString());
                                    }

                                    blnfound = true;
                                    break;
                                }

                            case "44AE Details":
                                {
                                    // The carriage basis replaces the running presumptive total
                                    // with the carriage income gathered in the first pass instead
                                    // of adding to it.
                                    dblPresumptiveInc = dblFirm44AD;
                                    blnfound = true;
                                    break;
                                }
                        }

                        if (blnfound)
                        {
                            // dblProfit is this business's own NetProfitLoss. Only the first-basis
                            // write to row 91 uses it, as one side of a maximum.
                            double dblProfit = Conversion.Val(dtBussiness.Rows[i]["NetProfitLoss"].ToString());
                            // Add rows for this business raise dblBussAddLess and Less rows lower
                            // it. The variable is never reset, so each business adds to the
                            // earlier ones' net. For example, Add 10,000 and Less 4,000 leave
                            // +6,000 carried forward.
                            for (int k = 0, loopTo13 = dtBussDtls.Rows.Count - 1; k <= loopTo13; k++)
                            {
                                if (Operators.CompareString(dtBussDtls.Rows[k]["AddLessType"].ToString(), "Add", false) == 0 & Operators.CompareString(dtBussDtls.Rows[k]["BussSrNo"].ToString(), dtBussiness.Rows[i]["SrNo"].ToString(), false) == 0)
                                    dblBussAddLess += Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString());
                            }
                            for (int k = 0, loopTo14 = dtBussDtls.Rows.Count - 1; k <= loopTo14; k++)
                            {
                                if (Operators.CompareString(dtBussDtls.Rows[k]["AddLessType"].ToString(), "Less", false) == 0 & Operators.CompareString(dtBussDtls.Rows[k]["BussSrNo"].ToString(), dtBussiness.Rows[i]["SrNo"].ToString(), false) == 0)
                                    dblBussAddLess -= Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString());
                            }
                            // dblBookProfit starts at zero for each business. dblSalaryInt,
                            // declared at method level, keeps growing across businesses.
                            double dblBookProfit = 0d;
                            for (int k = 0, loopTo15 = (short)(dtFirmSalInt.Rows.Count - 1); k <= loopTo15; k++)
                            {
                                if (Operators.CompareString(dtFirmSalInt.Rows[k]["BussSrNo"].ToString(), dtBussiness.Rows[i]["SrNo"].ToString(), false) == 0)
                                    dblBookProfit += Conversion.Val(dtFirmSalInt.Rows[k]["BookProfit"].ToString());
                            }
                            for (int k = 0, loopTo16 = (short)(dtFirmSalInt.Rows.Count - 1); k <= loopTo16; k++)
                            {
                                if (Operators.CompareString(dtFirmSalInt.Rows[k]["BussSrNo"].ToString(), dtBussiness.Rows[i]["SrNo"].ToString(), false) == 0)
                                    dblSalaryInt += Conversion.Val(dtFirmSalInt.Rows[k]["SalaryAllowable"].ToString());
                            }
                            // Presumptive income is changed only when the firm-salary rows show
                            // some book profit or allowable salary; when both are zero it passes
                            // through as computed.
                            if (!(dblBookProfit == 0d & dblSalaryInt == 0d))
                            {
                                // strMultibuss must be the exact text "True", as a boolean
                                // column's ToString gives. A multi-business firm with positive
                                // presumptive income keeps that figure.
                                if (Operators.CompareString(strMultibuss, "True", false) == 0 & dblPresumptiveInc > 0d)
                                {
                                    dblPresumptiveInc = dblPresumptiveInc;
                                }
                                else if (Operators.CompareString(strMultibuss, "True", false) == 0)
                                {
                                    // A multi-business firm without positive presumptive income
                                    // takes the larger of net profit plus net adjustments and the
                                    // presumptive figure. For example, 300,000 plus 6,000 against
                                    // 250,000 gives 306,000.
                                    if (dblNetProfitLoss + dblBussAddLess >= dblPresumptiveInc)
                                    {
                                        dblPresumptiveInc = dblNetProfitLoss + dblBussAddLess;
                                    }
                                    else
                                    {
                                        dblPresumptiveInc = dblPresumptiveInc;
                                    }
                                }
                                else
                                {
                                    // A single-business firm adds back the partner salary and
                                    // interest from the first firm-salary row. For example, net
                                    // 300,000 plus salary 120,000 plus interest 30,000 makes
                                    // 450,000, which replaces a presumptive figure of 400,000.
                                    if (dblNetProfitLoss + dblSalaryToPartners + dblInterestToPartners > dblPresumptiveInc)
                                    {
                                        dblPresumptiveInc = dblNetProfitLoss + dblSalaryToPartners + dblInterestToPartners;
                                    }
                                }
                            }
                            // Rows 91, 92 and 93 are written only while they are still zero. The
                            // first business of each basis that yields a non-zero value fixes the
                            // cell, and later businesses leave it alone.
                            string strBussProfNat = dtBussiness.Rows[i]["Business"].ToString();
                            switch (strBussProfNat ?? "")
                            {
                                case "44AD Details":
                                    {
                                        if (Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) == 0d)
                                        {
                                            // Because the cell is zero here, the addition just
                                            // yields the larger of the business's own profit and
                                            // presumptive income. For example, profit 500,000 and
                                            // presumptive 450,000 give 500,000.
                                            sprSchBP_Sheet1.Cells[91, 5].Text = Conversions.ToString(Operators.AddObject(Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value), Interaction.IIf(dblProfit > dblPresumptiveInc, dblProfit, dblPresumptiveInc)));
                                        }
                                        break;
                                    }

                                case "44ADA Details":
                                    {
                                        if (Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) == 0d)
                                        {
                                            // The second basis ignores the computed presumptive
                                            // income and copies P&L cell 122,6 instead.
                                            sprSchBP_Sheet1.Cells[92, 5].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value));
                                        }
                                        break;
                                    }

                                case "44AE Details":
                                    {
                                        if (Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) == 0d)
                                        {
                                            // The carriage basis copies P&L cell 123,6, which the
                                            // first pass filled with the carriage total.
                                            sprSchBP_Sheet1.Cells[93, 5].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[123, 6].Value));
                                        }
                                        break;
                                    }
                            }
                        }
                        // The flag is cleared for every row, matched or not, so one business's
                        // match never carries into the next.
                        blnfound = false;
                    }
                }

                // Negative results in rows 91 to 93 become zero. For example, -5,000 is shown as 0
                // and a blank cell reads as 0.
                sprSchBP_Sheet1.Cells[91, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value)));
                sprSchBP_Sheet1.Cells[92, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value)));
                sprSchBP_Sheet1.Cells[93, 5].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value) < 0d, 0, Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value)));
                // Rows 10 to 12 repeat the already clamped values of rows 91 to 93, so they too
                // are never negative.
                sprSchBP_Sheet1.Cells[10, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[91, 5].Value));
                sprSchBP_Sheet1.Cells[11, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[92, 5].Value));
                sprSchBP_Sheet1.Cells[12, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[93, 5].Value));

                // Each add/less line is routed by its trimmed description. The switch compares
                // case-sensitively, which is why some descriptions appear twice, once in each
                // capitalization.
                if (dtBussDtls.Rows.Count > 0)
                {
                    for (int k = 0, loopTo17 = dtBussDtls.Rows.Count - 1; k <= loopTo17; k++)
                    {
                        string strAddLessDesc = dtBussDtls.Rows[k]["AddLessDesc"].ToString().Trim();
                        switch (strAddLessDesc ?? "")
                        {
                            case "Depreciation debited to P & L A/c":
                                {
                                    // Compute sums every row carrying this description, across all
                                    // businesses. A description repeated on several rows rewrites
                                    // the cell with the same total each time.
                                    sprSchBP_Sheet1.Cells[45, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation debited to P & L A/c'").ToString()));
                                    break;
                                }

                            case "Depreciation allowable as per Income Tax act":
                                {
                                    sprSchBP_Sheet1.Cells[47, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable as per Income Tax act'").ToString()));
                                    break;
                                }

                            case "Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)":
                                {
                                    sprSchBP_Sheet1.Cells[48, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc = 'Depreciation allowable under section 32(1)(i)(Make your own computation refer Appendix-IA of IT Rules)'").ToString()));
                                    break;
                                }

                            case "Income credited to P&L A/c consider under other heads of income":
                                {
                                    // Each filtered sum returns DBNull when no adjustment row
                                    // matches. ToString then gives "" and Val gives 0, so missing
                                    // entries show as zero.
                                    sprSchBP_Sheet1.Cells[4, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[5, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Capital Gain'").ToString()));
                                    double dblDiv = Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Dividend Income'").ToString());
                                    // The helper table is cleared before its two rows (dividend
                                    // and other) are added, so it never holds more than one pair.
                                    // Each row's Description is taken from the Tag of cell 6,4.
                                    dtBP_IncCredited.Clear();
                                    DataRow dr = dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                                    dr["col1"] = "Dividend Income";
                                    dr["col2"] = dblDiv;
                                    dtBP_IncCredited.Rows.Add(dr);
                                    // dblDivIncome and dblOtherDivIncome are form fields. They
                                    // keep these two totals after the method returns.
                                    dblDivIncome = dblDiv;
                                    double dblOthDiv = Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='Other Sources - Other than Dividend Income'").ToString());
                                    dr = dtBP_IncCredited.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = sprSchBP_Sheet1.Cells[6, 4].Tag;
                                    dr["col1"] = "Other than Dividend Income";
                                    dr["col2"] = dblOthDiv;
                                    dtBP_IncCredited.Rows.Add(dr);
                                    dblOtherDivIncome = dblOthDiv;
                                    // Row 6 shows the two figures combined. For example, dividend
                                    // 10,000 and other income 5,000 give 15,000.
                                    sprSchBP_Sheet1.Cells[6, 5].Value = dblDiv + dblOthDiv;
                                    sprSchBP_Sheet1.Cells[7, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[8, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[9, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }

                            case "Expenses debited to P&L A/c considered under other heads of income":
                                {
                                    // The section name must match the stored text exactly,
                                    // spelling included. Rows 35 to 37 split these expenses by
                                    // head.
                                    sprSchBP_Sheet1.Cells[35, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='House Property'").ToString()));
                                    sprSchBP_Sheet1.Cells[36, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Capital Gain'").ToString()));
                                    sprSchBP_Sheet1.Cells[37, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'Expence Other Heads Income' AND Description ='Other Sources'").ToString()));
                                    // Rows 38 to 40 use the same OtherHeadsIncome section filters
                                    // as rows 7 to 9, so both sets show identical totals.
                                    sprSchBP_Sheet1.Cells[38, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBF'").ToString()));
                                    sprSchBP_Sheet1.Cells[39, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBG'").ToString()));
                                    sprSchBP_Sheet1.Cells[40, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'OtherHeadsIncome' AND Description ='u/s 115BBH'").ToString()));
                                    break;
                                }

                            case "Exempt Income included  in P & L A/c":
                                {
                                    // Shares from firms and from AOP/BOI go to rows 30 and 31.
                                    // Every other exempt description is itemised below.
                                    sprSchBP_Sheet1.Cells[30, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from firm(s)'").ToString()));
                                    sprSchBP_Sheet1.Cells[31, 5].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Compute("sum(Amount)", "SectionName = 'PL Exempt' AND Description ='Shares of income from AOP/BOI'").ToString()));
                                    // Each remaining exempt row becomes one helper row and is
                                    // added onto cell 32,5. The helper table is cleared first, but
                                    // the cell is not.
                                    var dr = dtBussAdjDtls.Select("SectionName = 'PL Exempt' AND Description Not in('Shares of income from firm(s)','Shares of income from AOP/BOI')", "");
                                    dtBP_Exempt.Clear();
                                    foreach (var drExempt in dr)
                                    {
                                        DataRow dr1 = dtBP_Exempt.NewRow();
                                        dr1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dr1["AY"] = TPITRMod1.strAY;
                                        dr1["Description"] = sprSchBP_Sheet1.Cells[32, 3].Tag;
                                        dr1["col1"] = drExempt["Description"].ToString();
                                        dr1["col2"] = Conversion.Val(drExempt["Amount"].ToString());
                                        dtBP_Exempt.Rows.Add(dr1);
                                        sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(sprSchBP_Sheet1.Cells[32, 5].Value) + Conversion.Val(drExempt["Amount"].ToString());
                                    }
                                    break;
                                }

                            case "Expenses debited to P & L A/c related to exempt income":
                                {
                                    sprSchBP_Sheet1.Cells[41, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income'").ToString()));
                                    break;
                                }

                            case "Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A":
                                {
                                    // The 14A figure is also mirrored into other-information cell
                                    // 111,4.
                                    sprSchBP_Sheet1.Cells[42, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Expenses debited to P & L A/c related to exempt income and disallowed u/s 14A'").ToString()));
                                    sprOI_Sheet1.Cells[111, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[42, 5].Value));
                                    break;
                                }

                            case "Income of the prior period credited to the profit and loss account":
                                {
                                    // Add counts toward additions and any other type toward
                                    // deductions. The running difference written to cell 110,4
                                    // includes the default-branch amounts gathered so far. For
                                    // example, earlier adds of 20,000 and this add of 5,000 make
                                    // 25,000.
                                    if (Operators.ConditionalCompareObjectEqual(dtBussDtls.Rows[k]["AddLessType"], "Add", false))
                                    {
                                        dblAddItems += Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString());
                                    }
                                    else
                                    {
                                        dblLessItems += Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString());
                                    }
                                    double result = dblAddItems - dblLessItems;
                                    sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(result);
                                    break;
                                }

                            case "Expenditure of the prior period debited to the profit and loss account":
                                {
                                    // For prior-period expenditure the mapping is reversed: Less
                                    // is a deduction and any other type an addition. The same
                                    // running difference is written again.
                                    if (Operators.ConditionalCompareObjectEqual(dtBussDtls.Rows[k]["AddLessType"], "Less", false))
                                    {
                                        dblLessItems += Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString());
                                    }
                                    else
                                    {
                                        dblAddItems += Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString());
                                    }
                                    double result = dblAddItems - dblLessItems;
                                    sprOI_Sheet1.Cells[110, 4].Text = Conversions.ToString(result);
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 36":
                                {
                                    // Rows 51 to 56 each show the total for one disallowance
                                    // description. Row 52 is later overwritten by the partner
                                    // salary excess.
                                    sprSchBP_Sheet1.Cells[51, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 36'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 37":
                                {
                                    sprSchBP_Sheet1.Cells[52, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 37'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40":
                                {
                                    sprSchBP_Sheet1.Cells[53, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c to the extent disallowable u/s 40A":
                                {
                                    sprSchBP_Sheet1.Cells[54, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c to the extent disallowable u/s 40A'").ToString()));
                                    break;
                                }

                            case "Amount debited to P & L A/c disallowable u/s 43B":
                                {
                                    sprSchBP_Sheet1.Cells[55, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Amount debited to P & L A/c disallowable u/s 43B'").ToString()));
                                    break;
                                }

                            case "Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006":
                                {
                                    sprSchBP_Sheet1.Cells[56, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Interest disallowable u/s 23 of the Micro, Small & Medium Ent. Development Act, 2006'").ToString()));
                                    break;
                                }

                            case "Deemed income u/s 41":
                                {
                                    sprSchBP_Sheet1.Cells[57, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income u/s 41'").ToString()));
                                    // The deemed-income total is mirrored into other-information
                                    // cell 109,4.
                                    sprOI_Sheet1.Cells[109, 4].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[57, 5].Value));
                                    break;
                                }

                            case "Deemed income u/s 33AB/33ABA/33AC/35ABB/72A/80HHD/80-IA":
                                {
                                    // Section-33 rows are copied as raw Amount text without Val.
                                    // When several rows share a description, the last one wins.
                                    // Three of the labels also go to a second cell in rows 105 to
                                    // 107.
                                    var dr33 = dtBussAdjDtls.Select("SectionName = '33'", "");
                                    foreach (var drSec33 in dr33)
                                    {
                                        string strDesc = drSec33["Description"].ToString();
                                        switch (strDesc ?? "")
                                        {
                                            case "Deemed Income u/s 32AC":
                                                {
                                                    sprSchBP_Sheet1.Cells[58, 5].Text = drSec33["Amount"].ToString();
                                                    sprSchBP_Sheet1.Cells[107, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed Income u/s 32AD":
                                                {
                                                    sprSchBP_Sheet1.Cells[59, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed income u/s 33AB":
                                                {
                                                    sprSchBP_Sheet1.Cells[60, 5].Text = drSec33["Amount"].ToString();
                                                    sprSchBP_Sheet1.Cells[105, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed income u/s 33ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[61, 5].Text = drSec33["Amount"].ToString();
                                                    sprSchBP_Sheet1.Cells[106, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed income u/s 35ABA":
                                                {
                                                    sprSchBP_Sheet1.Cells[62, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed income u/s 35ABB":
                                                {
                                                    sprSchBP_Sheet1.Cells[63, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed income u/s 35AC":
                                                {
                                                    sprSchBP_Sheet1.Cells[64, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed Income u/s 40A(3A)":
                                                {
                                                    sprSchBP_Sheet1.Cells[65, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed income u/s 33AC":
                                                {
                                                    sprSchBP_Sheet1.Cells[66, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed income u/s 72A":
                                                {
                                                    sprSchBP_Sheet1.Cells[67, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed income u/s 80HHD":
                                                {
                                                    sprSchBP_Sheet1.Cells[68, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }

                                            case "Deemed income u/s 80-IA":
                                                {
                                                    sprSchBP_Sheet1.Cells[69, 5].Text = drSec33["Amount"].ToString();
                                                    break;
                                                }
                                        }
                                    }
                                    break;
                                }

                            case "Deemed income under section 43CA":
                                {
                                    sprSchBP_Sheet1.Cells[71, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Deemed income under section 43CA'").ToString()));
                                    break;
                                }

                            case "Deduction allowable u/s 32(1)(iii)":
                                {
                                    sprSchBP_Sheet1.Cells[81, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction allowable u/s 32(1)(iii)'").ToString()));
                                    break;
                                }

                            case "Deduction u/s 35 in excess of amount debited to P & L A/c":
                                {
                                    // The object returned by Compute is converted directly,
                                    // without Val. This case runs only when a row with this
                                    // description exists, so the sum covers at least that row.
                                    sprSchBP_Sheet1.Cells[83, 5].Text = Conversions.ToString(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Deduction u/s 35 in excess of amount debited to P & L A/c'"));
                                    break;
                                }

                            case "Amt disallowable u/s 40 in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[84, 5].Text = Conversions.ToString(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 40 in any preceding PY but allowable during PY'"));
                                    // Row 84 is also mirrored, as a number, into other-information
                                    // cell 64,4.
                                    sprOI_Sheet1.Cells[64, 4].Value = Conversion.Val(sprSchBP_Sheet1.Cells[84, 5].Value);
                                    break;
                                }

                            case "Amt disallowable u/s 43B in any preceding PY but allowable during PY":
                                {
                                    sprSchBP_Sheet1.Cells[85, 5].Text = Conversions.ToString(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc='Amt disallowable u/s 43B in any preceding PY but allowable during PY'"));
                                    break;
                                }

                            case "Deduction in accordance with section 28 to 44DA (Speculative Business)":
                                {
                                    // Row 115 is set to this single row's amount rather than a
                                    // sum. The later speculative pass adds its per-business
                                    // deductions on top of it.
                                    sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Deduction In accordance With section 28 To 44DA (Speculative Business)":
                                {
                                    sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Deduction in accordance with section 28 to 44DA (Specified Business)":
                                {
                                    sprSchBP_Sheet1.Cells[120, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Decrease in Profit or Increase in Loss on account of ICDS adjustments":
                                {
                                    // ICDS decreases are added onto row 87 and accumulate across
                                    // every matching row.
                                    sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Decrease In Profit Or Increase In Loss On account Of ICDS adjustments":
                                {
                                    sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Decrease in Profit or Increase in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    // Only a positive 145A amount counts. It sets
                                    // other-information cell 7,4 to "Yes", records the amount in
                                    // 9,4 and adds it to row 87; zero or negative amounts change
                                    // nothing.
                                    if (Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()) > 0d)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[9, 4].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[87, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[87, 5].Value) + Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    }

                                    break;
                                }

                            case "Increase in Profit or Decrease in Loss on account of ICDS adjustments":
                                {
                                    // ICDS increases accumulate in row 79, just as decreases do in
                                    // row 87.
                                    sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Increase In Profit Or Decrease In Loss On account Of ICDS adjustments":
                                {
                                    sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    break;
                                }

                            case "Increase in Profit or Decrease in Loss because of deviation, method of valuation u/s 145A":
                                {
                                    // A positive 145A increase sets cell 7,4 to "Yes", records the
                                    // amount in 8,4 and adds it to row 79.
                                    if (Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()) > 0d)
                                    {
                                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                                        sprOI_Sheet1.Cells[8, 4].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                        sprSchBP_Sheet1.Cells[79, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[79, 5].Value) + Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    }

                                    break;
                                }

                            case "Deduction in accordance with section 35AD":
                                {
                                    sprSchBP_Sheet1.Cells[122, 5].Text = Conversions.ToString(Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString()));
                                    break;
                                }

                            default:
                                {
                                    // Descriptions without a case of their own land here. Add and
                                    // Less amounts go into the running totals, and rows with any
                                    // other type are ignored.
                                    if (Operators.ConditionalCompareObjectEqual(dtBussDtls.Rows[k]["AddLessType"], "Add", false))
                                    {
                                        dblAddItems += Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString());
                                    }
                                    else if (Operators.ConditionalCompareObjectEqual(dtBussDtls.Rows[k]["AddLessType"], "Less", false))
                                    {
                                        dblLessItems += Conversion.Val(dtBussDtls.Rows[k]["AddLessAmt"].ToString());
                                    }

                                    break;
                                }
                        }
                    }
                    // Rows 72 and 86 receive the final add and less totals. Row 72 replaces the
                    // salary-allowable figure written for firm/LLP income earlier.
                    sprSchBP_Sheet1.Cells[72, 5].Text = Conversions.ToString(dblAddItems);
                    sprSchBP_Sheet1.Cells[86, 5].Text = Conversions.ToString(dblLessItems);
                }

                // For speculative and specified businesses, each business's "any other addition"
                // and "deduction" amounts are added onto rows 114/115 and 119/120.
                if (dblIncLiable11ABC != 0 | dblDisallowUs23 != 0)
                {
                    for (i = 0; i <= (short)(dtBussiness.Rows.Count - 1); i = (short)(i + 1))
                    {
                        if (Operators.CompareString(dtBussiness.Rows[i]["BusOrProfNature"].ToString(), "Speculation Business", false) == 0)
                        {
                            // BussSrNo is compared unquoted, as a number, in the DataTable filter.
                            // A business with no matching rows adds DBNull, which turns into ""
                            // and then 0.
                            sprSchBP_Sheet1.Cells[114, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[114, 5].Value) + Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBussiness.Rows[i]["SrNo"].ToString() + "").ToString()));
                            sprSchBP_Sheet1.Cells[115, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[115, 5].Value) + Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBussiness.Rows[i]["SrNo"].ToString() + "").ToString()));
                        }
                        else if (Operators.ConditionalCompareObjectEqual(dtBussiness.Rows[i]["BusOrProfNature"], "Specified Business", false))
                        {
                            sprSchBP_Sheet1.Cells[119, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[119, 5].Value) + Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc = 'Any other item or items of addition u/s 28 to 44DA' AND BussSrNo = " + dtBussiness.Rows[i]["SrNo"].ToString() + "").ToString()));
                            sprSchBP_Sheet1.Cells[120, 5].Text = Conversions.ToString(Conversion.Val(sprSchBP_Sheet1.Cells[120, 5].Value) + Conversion.Val(dtBussDtls.Compute("sum(AddLessAmt)", "AddLessDesc = 'Deduction in accordance with section 28 to 44DA' AND BussSrNo = " + dtBussiness.Rows[i]["SrNo"].ToString() + "").ToString()));
                        }
                    }
                }
                #endregion
            }

            // Only the first firm-salary row is used. Cell 61,4 first gets the stored disallowable
            // interest text.
            if (dtFirmSalInt.Rows.Count > 0)
            {
                dblSalaryAllowed += Conversion.Val(dtFirmSalInt.Rows[0]["SalaryAllowable"].ToString());
                dblSalaryPaid += Conversion.Val(dtFirmSalInt.Rows[0]["SalaryToPartners"].ToString());
                sprOI_Sheet1.Cells[61, 4].Value = dtFirmSalInt.Rows[0]["InterestDisallowable"].ToString();
            }
            // This runs even with no business rows and overwrites row 52. For example, salary paid
            // 200,000, allowed 150,000 and disallowable interest 10,000 give row 52 = 50,000 and
            // cell 61,4 = 60,000.
            sprSchBP_Sheet1.Cells[52, 5].Value = dblSalaryPaid - dblSalaryAllowed;
            sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + dblSalaryPaid - dblSalaryAllowed;
            // The Schedule BP handler is called directly with null arguments before the
            // other-income sections fill their cells. It is called again at the end of the method.
            sprSchBP_Change(null, null);
            #endregion

            #region "OTHER INCOME"

            #region "DISALLOWANCE U/S 37(1)"

            // Each section-37 row is added onto one other-information row, 43 to 51, by exact
            // description. Descriptions not listed are left out entirely.
            var loopTo19 = dtBussAdjDtls.Select("SectionName = '37'", "");
            for (int j = 0; j < loopTo19.Length; j++)
            {
                DataRow dr37 = loopTo19[j];
                string strDesc37 = dr37["Description"].ToString();
                // Case labels must equal the stored Description text exactly, including case and
                // spelling. So a label here cannot change unless the stored data changes with it.
                switch (strDesc37 ?? "")
                {
                    case "Expenditure of capital nature":
                        {
                            sprOI_Sheet1.Cells[43, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[43, 4].Value) + Conversion.Val(dr37["Amount"].ToString());
                            break;
                        }

                    case "Expenditure of personal nature":
                        {
                            sprOI_Sheet1.Cells[44, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[44, 4].Value) + Conversion.Val(dr37["Amount"].ToString());
                            break;
                        }

                    case "Expenditure laid out or expended wholly and exclusively NOT for the purpose of business or profession":
                        {
                            sprOI_Sheet1.Cells[45, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[45, 4].Value) + Conversion.Val(dr37["Amount"].ToString());
                            break;
                        }

                    case "Expenditure on advertisement in any souvenir etc. published by political party":
                        {
                            sprOI_Sheet1.Cells[46, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[46, 4].Value) + Conversion.Val(dr37["Amount"].ToString());
                            break;
                        }

                    case "Expenditure by way of penalty or fine":
                        {
                            sprOI_Sheet1.Cells[47, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[47, 4].Value) + Conversion.Val(dr37["Amount"].ToString());
                            break;
                        }

                    case "Any other penalty or fine":
                        {
                            sprOI_Sheet1.Cells[48, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[48, 4].Value) + Conversion.Val(dr37["Amount"].ToString());
                            break;
                        }

                    case "Expenditure incurred for any purpose which is an offence or which is provibited by law":
                        {
                            sprOI_Sheet1.Cells[49, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[49, 4].Value) + Conversion.Val(dr37["Amount"].ToString());
                            break;
                        }

                    case "Amount of any liability of a contingent nature":
                        {
                            sprOI_Sheet1.Cells[50, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[50, 4].Value) + Conversion.Val(dr37["Amount"].ToString());
                            break;
                        }

                    case "Any other amount not allowable u/s 37":
                        {
                            sprOI_Sheet1.Cells[51, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[51, 4].Value) + Conversion.Val(dr37["Amount"].ToString());
                            break;
                        }
                }
            }

            #endregion

            #region "DISALLOWANCE U/S 36(1)"

            // Section-36 rows add onto rows 18 to 35. Unlike the other sections, any unlisted
            // description falls back to row 36.
            var loopTo20 = dtBussAdjDtls.Select("SectionName = '36'", "");
            for (int j = 0; j < loopTo20.Length; j++)
            {
                DataRow dr36 = loopTo20[j];
                string strDesc36 = dr36["Description"].ToString();
                switch (strDesc36 ?? "")
                {
                    case "Premium paid for insurance against risk of damage or destruction of stocks or store":
                        {
                            sprOI_Sheet1.Cells[18, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[18, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Premium paid for insurance on the health of employees":
                        {
                            sprOI_Sheet1.Cells[19, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[19, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Any sum paid to an employee as bonus or commission where such sum otherwise payable as profits or dividend":
                        {
                            sprOI_Sheet1.Cells[20, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[20, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Any amount of interest paid in respect of borrowed capital":
                        {
                            sprOI_Sheet1.Cells[21, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[21, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Amount of discount on zero coupon bond":
                        {
                            sprOI_Sheet1.Cells[22, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[22, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to a reconginsed providend fund":
                        {
                            sprOI_Sheet1.Cells[23, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[23, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to an approved superannuation fund":
                        {
                            sprOI_Sheet1.Cells[24, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[24, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Amount of contribution to a pension scheme referred to in section 80CCD":
                        {
                            sprOI_Sheet1.Cells[25, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[25, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to an approved graduity":
                        {
                            sprOI_Sheet1.Cells[26, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[26, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Amount of contributions to any other fund":
                        {
                            sprOI_Sheet1.Cells[27, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[27, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Any sum received from employee as a contribution to any PF or superannuation fund or any fund setup under ESI act":
                        {
                            sprOI_Sheet1.Cells[28, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[28, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Amount of bad & doubtful debts":
                        {
                            sprOI_Sheet1.Cells[29, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[29, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Provision for bad & doubtful debts":
                        {
                            sprOI_Sheet1.Cells[30, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[30, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Amount transfer to any special reserve":
                        {
                            sprOI_Sheet1.Cells[31, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[31, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Expenditure for the purpose of promoting family planning amongst employees":
                        {
                            sprOI_Sheet1.Cells[32, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[32, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Amount of securities transaction paid in respect of transaction in securities if such income is not included in business income":
                        {
                            sprOI_Sheet1.Cells[33, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[33, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Marked to market loss or other expected loss as computed in accordance with the ICDS notified u/s 145(2)[36(1)(xviii)]":
                        {
                            sprOI_Sheet1.Cells[34, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[34, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    case "Expenditure for purchase of sugarcane in excess of the government approved price":
                        {
                            sprOI_Sheet1.Cells[35, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[35, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }

                    default:
                        {
                            sprOI_Sheet1.Cells[36, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[36, 4].Value) + Conversion.Val(dr36["Amount"].ToString());
                            break;
                        }
                }
            }
            #endregion

            #region "DISALLOWANCE U/S 40"
            // Section-40 rows add onto rows 54 to 62. The partner-payment row adds onto cell 61,4,
            // which already holds the salary figure from above.
            var dr40 = dtBussAdjDtls.Select("SectionName = '40'", "");
            foreach (var dr40s in dr40)
            {
                string strDesc40 = dr40s["Description"].ToString();
                switch (strDesc40 ?? "")
                {
                    case "Amount disallowable under section 40 (a)(i), on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[54, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[54, 4].Value) + Conversion.Val(dr40s["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40(a)(ia) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[55, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[55, 4].Value) + Conversion.Val(dr40s["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40 (a)(ib), on account of non-compliance with the provisions of Chapter VIII of the Finance Act, 2016":
                        {
                            sprOI_Sheet1.Cells[56, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[56, 4].Value) + Conversion.Val(dr40s["Amount"].ToString());
                            break;
                        }

                    case "Amount disallowable under section 40(a)(iii) on account of non-compliance with the provisions of Chapter XVII-B":
                        {
                            sprOI_Sheet1.Cells[57, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[57, 4].Value) + Conversion.Val(dr40s["Amount"].ToString());
                            break;
                        }

                    case "Amount of tax or rate levied on the basis of profits":
                        {
                            sprOI_Sheet1.Cells[58, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[58, 4].Value) + Conversion.Val(dr40s["Amount"].ToString());
                            break;
                        }

                    case "Amount paid as wealth tax":
                        {
                            sprOI_Sheet1.Cells[59, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[59, 4].Value) + Conversion.Val(dr40s["Amount"].ToString());
                            break;
                        }

                    case "Amount paid by way of royalty, license fee, service fee etc. as per section 40(a)(iib)":
                        {
                            sprOI_Sheet1.Cells[60, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[60, 4].Value) + Conversion.Val(dr40s["Amount"].ToString());
                            break;
                        }

                    case "Amount of interest, salary, bonus, commission or remuneration paid to any partner or member":
                        {
                            sprOI_Sheet1.Cells[61, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[61, 4].Value) + Conversion.Val(dr40s["Amount"].ToString());
                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[62, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[62, 4].Value) + Conversion.Val(dr40s["Amount"].ToString());
                            break;
                        }
                }
            }
            #endregion

            #region "DISALLOWANCE U/S 40A"
            // Section-40A rows add onto rows 66 to 71 by exact description; unlisted descriptions
            // are dropped.
            var dr40A = dtBussAdjDtls.Select("SectionName = '40A'", "");
            foreach (var dr40As in dr40A)
            {
                string strDesc40A = dr40As["Description"].ToString();
                switch (strDesc40A ?? "")
                {
                    case "Amount paid to persons specified in section 40A(2)(b)":
                        {
                            sprOI_Sheet1.Cells[66, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[66, 4].Value) + Conversion.Val(dr40As["Amount"].ToString());
                            break;
                        }

                    case "Amount in excess of twenty thousand rupees paid otherwise than by account payee cheque or draft":
                        {
                            sprOI_Sheet1.Cells[67, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[67, 4].Value) + Conversion.Val(dr40As["Amount"].ToString());
                            break;
                        }

                    case "Provision for payment of gradiuty":
                        {
                            sprOI_Sheet1.Cells[68, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[68, 4].Value) + Conversion.Val(dr40As["Amount"].ToString());
                            break;
                        }

                    case "Any sum paid as an employer for setting up or as contribution to any fund, trust, company, AOP, or BOI or society or any other institution":
                        {
                            sprOI_Sheet1.Cells[69, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[69, 4].Value) + Conversion.Val(dr40As["Amount"].ToString());
                            break;
                        }

                    case "Marked to market loss or other expected loss except as allowable u/s 36(1)(xviii) [40A(13)]":
                        {
                            sprOI_Sheet1.Cells[70, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[70, 4].Value) + Conversion.Val(dr40As["Amount"].ToString());
                            break;
                        }

                    case "Any other disallowance":
                        {
                            sprOI_Sheet1.Cells[71, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[71, 4].Value) + Conversion.Val(dr40As["Amount"].ToString());
                            break;
                        }
                }
            }
            #endregion

            #region "DISALLOWANCE U/S 43B"
            // 43B disallowable rows add onto rows 85 to 93. The allowable list further down covers
            // the same items in rows 74 to 82.
            var dr43B = dtBussAdjDtls.Select("SectionName = '43B disallowable'", "");
            foreach (var dr43Bs in dr43B)
            {
                string strDesc43B = dr43Bs["Description"].ToString();
                switch (strDesc43B ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            sprOI_Sheet1.Cells[85, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[85, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    // The label must equal the stored Description exactly. The matching label in
                    // the allowable list below differs in one word, so each list matches only rows
                    // saved with its own wording.
                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or graduity fund or any other fund for the welfare of employees":
                        {
                            sprOI_Sheet1.Cells[86, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[86, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            sprOI_Sheet1.Cells[87, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[87, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            sprOI_Sheet1.Cells[88, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[88, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            sprOI_Sheet1.Cells[89, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[89, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            sprOI_Sheet1.Cells[90, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[90, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            sprOI_Sheet1.Cells[91, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[91, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            sprOI_Sheet1.Cells[92, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[92, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            sprOI_Sheet1.Cells[93, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[93, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }
                }
            }
            #endregion

            #region "SCHEDULE 10AA"
            // 10AA rows are written from row 0. The sheet grows only when the index reaches
            // RowCount, so unlike the other sheets it keeps no spare row.
            short intRow10AA = 0;
            var dr10AA = dtBussAdjDtls.Select("SectionName = '10AA'", "");
            foreach (var dr10AAs in dr10AA)
            {
                if (intRow10AA >= sprSch10AA_Sheet1.RowCount)
                    sprSch10AA_Sheet1.RowCount += 1;
                // Only the text before the first '|' is shown. For example, "Unit A|123" appears
                // as "Unit A".
                if (dr10AAs["Description"].ToString().Contains("|"))
                {
                    sprSch10AA_Sheet1.Cells[intRow10AA, 0].Text = dr10AAs["Description"].ToString().Split('|')[0];
                }
                else
                {
                    sprSch10AA_Sheet1.Cells[intRow10AA, 0].Text = dr10AAs["Description"].ToString();
                }
                sprSch10AA_Sheet1.Cells[intRow10AA, 1].Text = Conversions.ToString(Conversion.Val(dr10AAs["Amount"].ToString()));
                intRow10AA = (short)(intRow10AA + 1);
            }
            // The 10AA handler runs with null arguments once the rows are in place. It runs again
            // with real event arguments at the end.
            sprSch10AA_Change(null, null);
            #endregion

            #region "DEDUCTION U/S 43B"
            // 43B allowable rows add onto rows 74 to 82. Unlisted descriptions are dropped.
            var dr43BApp = dtBussAdjDtls.Select("SectionName = '43B Allowable'", "");
            foreach (var dr43Bs in dr43BApp)
            {
                string strDesc43B = dr43Bs["Description"].ToString();
                switch (strDesc43B ?? "")
                {
                    case "Any sum in the nature of tax, duty, cess or fee under any law":
                        {
                            sprOI_Sheet1.Cells[74, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[74, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable by way of contribution to any provident fund or superannuation fund or gratuity fund or any other fund for the welfare of employees":
                        {
                            sprOI_Sheet1.Cells[75, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[75, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to an employee as bonus or commission for services rendered":
                        {
                            sprOI_Sheet1.Cells[76, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[76, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any public financial institution or a state financial corporation or a state Industrial investment corporation":
                        {
                            sprOI_Sheet1.Cells[77, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[77, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from such class of non-banking financial companies as may be notified by the Central Government in accordance with the terms and conditions of the agreement governing such loan or borrowing":
                        {
                            sprOI_Sheet1.Cells[78, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[78, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable as interest on any loan or borrowing from any scheduled bank or a cooperative bank other than a primary agricultural credit society or a primary co-operative agricultural and rural development bank":
                        {
                            sprOI_Sheet1.Cells[79, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[79, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable towards leave encashment":
                        {
                            sprOI_Sheet1.Cells[80, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[80, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to the Indian Railways for the use of railway assets":
                        {
                            sprOI_Sheet1.Cells[81, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[81, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }

                    case "Any sum payable to a micro or small enterprise beyond the time limit specified in section 15 of the Micro Small and Medium Enterprises Development Act 2006":
                        {
                            sprOI_Sheet1.Cells[82, 4].Value = Conversion.Val(sprOI_Sheet1.Cells[82, 4].Value) + Conversion.Val(dr43Bs["Amount"].ToString());
                            break;
                        }
                }
            }
            #endregion
            #endregion

            #region "ICDS"
            // From here on the adjustment variable holds the ICDS rows, so every use of the
            // earlier adjustment data must stay above this point.
            TPITRMod1.strsql = "select * from ScheduleICDS where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtBussAdjDtls.Clear();
            dtBussAdjDtls = Connect.GetTable(TPITRMod1.strsql);
            for (int j = 0, loopTo21 = (short)(dtBussAdjDtls.Rows.Count - 1); j <= loopTo21; j++)
            {
                i = (short)j;
                // Same spare-row rule as the activity sheet. Each ICDS row shows its description,
                // increase, decrease and net effect.
                if (i >= sprSchICDS_Sheet1.RowCount - 1)
                    sprSchICDS_Sheet1.RowCount += 1;
                sprSchICDS_Sheet1.Cells[i, 0].Text = dtBussAdjDtls.Rows[i]["ICDSDesc"].ToString();
                sprSchICDS_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Rows[i]["ICDSAmtInc"].ToString()));
                sprSchICDS_Sheet1.Cells[i, 2].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Rows[i]["ICDSAmtDec"].ToString()));
                sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Rows[i]["ICDSNetEffect"].ToString()));
            }

            #endregion

            #region "GST"
            // The GST query result replaces the ICDS table in the same variable. Each row lists a
            // GSTIN and its amount.
            TPITRMod1.strsql = "select * from GSTDetails where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtBussAdjDtls = new DataTable();
            dtBussAdjDtls.Clear();
            dtBussAdjDtls = Connect.GetTable(TPITRMod1.strsql);
            for (int j = 0, loopTo22 = (short)(dtBussAdjDtls.Rows.Count - 1); j <= loopTo22; j++)
            {
                i = (short)j;
                if (i >= sprGST_Sheet1.RowCount - 1)
                    sprGST_Sheet1.RowCount += 1;
                sprGST_Sheet1.Cells[i, 0].Text = dtBussAdjDtls.Rows[i]["GSTINNo"].ToString();
                sprGST_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(dtBussAdjDtls.Rows[i]["GSTAmt"].ToString()));
            }
            #endregion

            #region "For Bus Yes/No frames"
            // Only the first yes/no row is read. Its four answers are set as the combo boxes'
            // text, and with no row the boxes keep their current text.
            TPITRMod1.strsql = "Select * from BussYesNoDtls where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dtBussAdjDtls = new DataTable();
            dtBussAdjDtls = Connect.GetTable(TPITRMod1.strsql);
            if (dtBussAdjDtls.Rows.Count > 0)
            {
                cboIncDclrdUs.Text = dtBussAdjDtls.Rows[0]["DeemedSecApp"].ToString();
                cboTotalSalesExcOneCr.Text = dtBussAdjDtls.Rows[0]["Exceed1Crore"].ToString();
                cboAgrOFAllAmtsRcvd.Text = dtBussAdjDtls.Rows[0]["AgregateReceive"].ToString();
                cboAgrOFAllPayMade.Text = dtBussAdjDtls.Rows[0]["AgregateExp"].ToString();
            }
            dtBussAdjDtls.Dispose();
            #endregion

            // The handlers run after every sheet has been written, so they see all the loaded
            // values. The Schedule BP handler comes after the other-information one.
            sprSchICDS_Change(null, null);
            sprSchICDS_Change(null, null);
            sprOI_Change(null, null);
            sprSchBP_Change(null, null);
            // The 10AA handler gets a new sender object and a ChangeEventArgs built on a
            // SpreadView of sprSch10AA, pointing at row 0, column 0.
            sprSch10AA_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSch10AA), 0, 0));
        }

        #endregion
    }
}
