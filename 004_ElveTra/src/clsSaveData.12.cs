/*
 * Rewrites one assessee's other-source income rows for the current assessment year, reading from
 * one of three return forms chosen by ITRName ("1", "4" or "2"); any other value does nothing.
 * Each branch first deletes the existing OthIncome rows for AssesseeNo, AY and MinorNo '0'. If the
 * form's total other-income box is non-zero, it then selects the same key to get an empty table,
 * adds rows built from the form's grids or text boxes, and saves it with Connect.UpdateDataSet.
 * TPITRMod1.strsql is the shared statement buffer: it is reassigned at each step, and
 * UpdateDataSet reads whatever it holds at that moment. Branch "2" also rewrites
 * OthIncomeCommonExpenses with direct inserts.
 */
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// ITRName picks which form is read; lnAssNoNew and TPITRMod1.strAY form the key for every
        /// row deleted and written. The method returns nothing, and any failure from Connect or the
        /// form cells is not caught here.
        /// </summary>
        private void SaveOS2026(string ITRName, long lnAssNoNew)
        {
            string switchVar = ITRName;
            if (switchVar == "1")
            {
                // The delete runs before the total is checked. So a form whose total reads as zero
                // still clears earlier rows and writes none, which makes saving a zero total a way
                // to empty this table for the key.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + TPITRMod1.strAY + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);
                // Conversion.Val reads only the leading number in the text. Empty text gives 0,
                // "12abc" gives 12, and "1,200" gives 1 because parsing stops at the comma.
                if (Conversion.Val(My.MyProject.Forms.frmITR1_26.txtOtherIncome.Text) != 0)
                {
                    // This select string must stay in strsql until the UpdateDataSet call below,
                    // because that call is given strsql and not a separate copy. Since the
                    // matching rows were just deleted, the table it returns should have the
                    // OthIncome columns but no rows.
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + TPITRMod1.strAY + "' and MinorNo='0'";
                    DataTable rs = Connect.GetTable(TPITRMod1.strsql);
                    DataRow newrow = null;
                    // lnAgri is the amount taken off a row's gross to give its taxable figure. It
                    // is set only for family pension and is reset to 0 for each row, so no
                    // deduction carries over to the next row.
                    double lnAgri = 0.0;
                    int i;
                    // The checked block makes any integer overflow in the loop counters below
                    // throw instead of wrapping.
                    checked
                    {
                        // The loop reads rows 0 to NonEmptyRowCount - 1 of the grid. When the grid
                        // has no non-empty rows the count is 0 and the loop body never runs.
                        for (i = 0; i <= My.MyProject.Forms.frmITR1_26.sprOS_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            newrow = rs.NewRow();
                            newrow["AssesseeNo"] = lnAssNoNew.ToString();
                            newrow["AY"] = TPITRMod1.strAY;
                            newrow["MinorNo"] = 0;
                            lnAgri = 0.0;
                            // Column 0 holds a short source code. The comparisons below use
                            // text-compare false, which makes them exact and case-sensitive, so
                            // "sav" does not match "SAV" and falls through to the else branch.
                            object sourceCode = My.MyProject.Forms.frmITR1_26.sprOS_Sheet1.Cells[i, 0].Value;
                            if (Operators.ConditionalCompareObjectEqual(sourceCode, "SAV", false))
                            {
                                newrow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                            }
                            else if (Operators.ConditionalCompareObjectEqual(sourceCode, "IFD", false))
                            {
                                newrow["strOthIncomeSource"] = "Bank FDR Interest";
                            }
                            else if (Operators.ConditionalCompareObjectEqual(sourceCode, "TAX", false))
                            {
                                newrow["strOthIncomeSource"] = "Interest on IT Refund";
                            }
                            else if (Operators.ConditionalCompareObjectEqual(sourceCode, "FAP", false))
                            {
                                // For family pension the taxable part is the gross minus the
                                // deduction box. For example, 120000 in column 2 with 15000 in
                                // txtDed57iia gives OthIncome 120000 and OthIncTaxable 105000.
                                newrow["strOthIncomeSource"] = "Family Pension";
                                lnAgri = Conversion.Val(My.MyProject.Forms.frmITR1_26.txtDed57iia.Text);
                            }
                            else
                            {
                                // Any code not listed above takes its description from the free
                                // text in column 1.
                                newrow["strOthIncomeSource"] = My.MyProject.Forms.frmITR1_26.sprOS_Sheet1.Cells[i, 1].Text;
                            }
                            newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR1_26.sprOS_Sheet1.Cells[i, 2].Value);
                            // Column 2 is parsed twice, once for the gross and once for the
                            // taxable value. For every source except family pension the two values
                            // are equal, because lnAgri is 0.
                            newrow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR1_26.sprOS_Sheet1.Cells[i, 2].Value) - lnAgri;
                            rs.Rows.Add(newrow);
                        }
                        // Exempt-income grid rows are appended to the same table. They carry
                        // OthIncOthInfo "EXEMPT" and set no OthIncTaxable value.
                        for (i = 0; i <= My.MyProject.Forms.frmITR1_26.sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            newrow = rs.NewRow();
                            newrow["AssesseeNo"] = lnAssNoNew.ToString();
                            newrow["AY"] = TPITRMod1.strAY;
                            newrow["MinorNo"] = 0;
                            if (Operators.ConditionalCompareObjectEqual(My.MyProject.Forms.frmITR1_26.sprExemptIncome_Sheet1.Cells[i, 0].Value, "AGRI", false))
                            {
                                newrow["strOthIncomeSource"] = "Agricultural Income";
                            }
                            else
                            {
                                // Interaction.IIf evaluates both the Cells[i, 1] and Cells[i, 0]
                                // text before it picks one. Code "OTH" stores the free text from
                                // column 1, and any other code stores the column 0 text itself.
                                newrow["strOthIncomeSource"] = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(My.MyProject.Forms.frmITR1_26.sprExemptIncome_Sheet1.Cells[i, 0].Value, "OTH", false), My.MyProject.Forms.frmITR1_26.sprExemptIncome_Sheet1.Cells[i, 1].Text, My.MyProject.Forms.frmITR1_26.sprExemptIncome_Sheet1.Cells[i, 0].Text));
                            }
                            newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR1_26.sprExemptIncome_Sheet1.Cells[i, 2].Value);
                            newrow["OthIncOthInfo"] = "EXEMPT";
                            rs.Rows.Add(newrow);
                        }
                    }
                    // The new rows are saved using the select string still held in strsql from the
                    // earlier assignment, so no statement may overwrite strsql between that select
                    // and this call.
                    Connect.UpdateDataSet(TPITRMod1.strsql, rs);
                }
            }
            else if (switchVar == "4")
            {
                // This branch repeats the "1" branch step for step, including the family-pension
                // deduction and the exempt grid, but reads frmITR4_26. The gate reads
                // txtOtherIncom instead of txtOtherIncome.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + TPITRMod1.strAY + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);
                if (Conversion.Val(My.MyProject.Forms.frmITR4_26.txtOtherIncom.Text) != 0)
                {
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + TPITRMod1.strAY + "' and MinorNo='0'";
                    DataTable rs = Connect.GetTable(TPITRMod1.strsql);
                    DataRow newrow = null;
                    double lnAgri = 0.0;
                    int i;
                    checked
                    {
                        for (i = 0; i <= My.MyProject.Forms.frmITR4_26.sprOS_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            newrow = rs.NewRow();
                            newrow["AssesseeNo"] = lnAssNoNew.ToString();
                            newrow["AY"] = TPITRMod1.strAY;
                            newrow["MinorNo"] = 0;
                            lnAgri = 0.0;
                            object sourceCode = My.MyProject.Forms.frmITR4_26.sprOS_Sheet1.Cells[i, 0].Value;
                            if (Operators.ConditionalCompareObjectEqual(sourceCode, "SAV", false))
                            {
                                newrow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                            }
                            else if (Operators.ConditionalCompareObjectEqual(sourceCode, "IFD", false))
                            {
                                newrow["strOthIncomeSource"] = "Bank FDR Interest";
                            }
                            else if (Operators.ConditionalCompareObjectEqual(sourceCode, "TAX", false))
                            {
                                newrow["strOthIncomeSource"] = "Interest on IT Refund";
                            }
                            else if (Operators.ConditionalCompareObjectEqual(sourceCode, "FAP", false))
                            {
                                newrow["strOthIncomeSource"] = "Family Pension";
                                lnAgri = Conversion.Val(My.MyProject.Forms.frmITR4_26.txtDed57iia.Text);
                            }
                            else
                            {
                                newrow["strOthIncomeSource"] = My.MyProject.Forms.frmITR4_26.sprOS_Sheet1.Cells[i, 1].Text;
                            }
                            newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR4_26.sprOS_Sheet1.Cells[i, 2].Value);
                            newrow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR4_26.sprOS_Sheet1.Cells[i, 2].Value) - lnAgri;
                            rs.Rows.Add(newrow);
                        }
                        for (i = 0; i <= My.MyProject.Forms.frmITR4_26.sprExemptIncome_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            newrow = rs.NewRow();
                            newrow["AssesseeNo"] = lnAssNoNew.ToString();
                            newrow["AY"] = TPITRMod1.strAY;
                            newrow["MinorNo"] = 0;
                            if (Operators.ConditionalCompareObjectEqual(My.MyProject.Forms.frmITR4_26.sprExemptIncome_Sheet1.Cells[i, 0].Value, "AGRI", false))
                            {
                                newrow["strOthIncomeSource"] = "Agricultural Income";
                            }
                            else
                            {
                                newrow["strOthIncomeSource"] = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(My.MyProject.Forms.frmITR4_26.sprExemptIncome_Sheet1.Cells[i, 0].Value, "OTH", false), My.MyProject.Forms.frmITR4_26.sprExemptIncome_Sheet1.Cells[i, 1].Text, My.MyProject.Forms.frmITR4_26.sprExemptIncome_Sheet1.Cells[i, 0].Text));
                            }
                            newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR4_26.sprExemptIncome_Sheet1.Cells[i, 2].Value);
                            newrow["OthIncOthInfo"] = "EXEMPT";
                            rs.Rows.Add(newrow);
                        }
                    }
                    // This save, like the one in the "1" branch, relies on strsql still holding
                    // the select assigned at the start of this branch.
                    Connect.UpdateDataSet(TPITRMod1.strsql, rs);
                }
            }
            else if (switchVar == "2")
            {
                // The "2" form has no source-code grid for the main items. Instead, each fixed
                // text box below becomes one row, and only when its own value is non-zero.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + TPITRMod1.strAY + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);
                if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtIncomeFrmOthSrc.Text) != 0)
                {
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + TPITRMod1.strAY + "' and MinorNo='0'";
                    DataTable rs = Connect.GetTable(TPITRMod1.strsql);
                    DataRow newrow = null;
                    // Every fixed box stores the same parsed amount in OthIncome and
                    // OthIncTaxable, so none of these rows has a deduction. MinorNo is written
                    // here as the string "0" rather than the number 0 used in the other branches.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtDividendOthThan22e.Text) != 0)
                    {
                        newrow = rs.NewRow();
                        newrow["AssesseeNo"] = lnAssNoNew.ToString();
                        newrow["AY"] = TPITRMod1.strAY;
                        newrow["MinorNo"] = "0";
                        newrow["strOthIncomeSource"] = "Other Dividend";
                        newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtDividendOthThan22e.Text);
                        newrow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtDividendOthThan22e.Text);
                        rs.Rows.Add(newrow);
                    }
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSbnksaving.Text) != 0)
                    {
                        newrow = rs.NewRow();
                        newrow["AssesseeNo"] = lnAssNoNew.ToString();
                        newrow["AY"] = TPITRMod1.strAY;
                        newrow["MinorNo"] = "0";
                        newrow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSbnksaving.Text);
                        newrow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSbnksaving.Text);
                        rs.Rows.Add(newrow);
                    }
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSTermDeposit.Text) != 0)
                    {
                        newrow = rs.NewRow();
                        newrow["AssesseeNo"] = lnAssNoNew.ToString();
                        newrow["AY"] = TPITRMod1.strAY;
                        newrow["MinorNo"] = "0";
                        newrow["strOthIncomeSource"] = "Bank FDR Interest";
                        newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSTermDeposit.Text);
                        newrow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSTermDeposit.Text);
                        rs.Rows.Add(newrow);
                    }
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSTaxRefund.Text) != 0)
                    {
                        newrow = rs.NewRow();
                        newrow["AssesseeNo"] = lnAssNoNew.ToString();
                        newrow["AY"] = TPITRMod1.strAY;
                        newrow["MinorNo"] = "0";
                        newrow["strOthIncomeSource"] = "Interest on IT Refund";
                        newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSTaxRefund.Text);
                        newrow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSTaxRefund.Text);
                        rs.Rows.Add(newrow);
                    }
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSotherinterest.Text) != 0)
                    {
                        newrow = rs.NewRow();
                        newrow["AssesseeNo"] = lnAssNoNew.ToString();
                        newrow["AY"] = TPITRMod1.strAY;
                        newrow["MinorNo"] = "0";
                        // This row gets the same source label as the tax-refund row above, so a
                        // save with both boxes filled writes two rows under "Interest on IT
                        // Refund".
                        newrow["strOthIncomeSource"] = "Interest on IT Refund";
                        newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSotherinterest.Text);
                        newrow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtOSotherinterest.Text);
                        rs.Rows.Add(newrow);
                    }
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtRentalIncome.Text) != 0)
                    {
                        newrow = rs.NewRow();
                        newrow["AssesseeNo"] = lnAssNoNew.ToString();
                        newrow["AY"] = TPITRMod1.strAY;
                        newrow["MinorNo"] = "0";
                        newrow["strOthIncomeSource"] = "Rent from Building with Plant, Machinery or Furniture";
                        newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtRentalIncome.Text);
                        newrow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtRentalIncome.Text);
                        rs.Rows.Add(newrow);
                    }
                    int i;
                    checked
                    {
                        // Unlike the "1" and "4" grids, a row here is written only when its amount
                        // in column 1 parses as non-zero. Column 0 holds a descriptive label
                        // rather than a short code.
                        for (i = 0; i <= My.MyProject.Forms.frmITR2_26.sprOSOther_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            if (Conversion.Val(My.MyProject.Forms.frmITR2_26.sprOSOther_Sheet1.Cells[i, 1].Value) != 0)
                            {
                                newrow = rs.NewRow();
                                newrow["AssesseeNo"] = lnAssNoNew.ToString();
                                newrow["AY"] = TPITRMod1.strAY;
                                newrow["MinorNo"] = "0";
                                string textSrc = My.MyProject.Forms.frmITR2_26.sprOSOther_Sheet1.Cells[i, 0].Text;
                                // CompareString with false needs an exact, case-sensitive match of
                                // the whole label. The two labels matched here are rewritten to
                                // their stored names, and any other label is stored as its own
                                // text.
                                if (Operators.CompareString(textSrc, "115BB (Winnings from lotteries, puzzles, races, games etc.)", false) == 0)
                                {
                                    newrow["strOthIncomeSource"] = "Winnings from Lotteries, Card Games, Gambling, etc.";
                                }
                                else if (Operators.CompareString(textSrc, "115BBDA -Dividend income from domestic company", false) == 0)
                                {
                                    newrow["strOthIncomeSource"] = "Dividend Income from Domestic Company u/s115BBDA";
                                }
                                else
                                {
                                    newrow["strOthIncomeSource"] = My.MyProject.Forms.frmITR2_26.sprOSOther_Sheet1.Cells[i, 0].Text;
                                }
                                newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.sprOSOther_Sheet1.Cells[i, 1].Value);
                                newrow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.sprOSOther_Sheet1.Cells[i, 1].Value);
                                rs.Rows.Add(newrow);
                            }
                        }
                    }
                    // The exempt text boxes write rows with OthIncTaxable 0 and OthIncOthInfo
                    // "Exempt". This is a different case from "EXEMPT" in branches "1" and "4", so
                    // any code that compares that value exactly will see the two spellings as
                    // different.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtInterestExmptIncome.Text) != 0)
                    {
                        newrow = rs.NewRow();
                        newrow["AssesseeNo"] = lnAssNoNew.ToString();
                        newrow["AY"] = TPITRMod1.strAY;
                        newrow["MinorNo"] = "0";
                        newrow["strOthIncomeSource"] = "Other Interest";
                        newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtInterestExmptIncome.Text);
                        newrow["OthIncOthInfo"] = "Exempt";
                        newrow["OthIncTaxable"] = 0;
                        rs.Rows.Add(newrow);
                    }
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtDividendsIncome.Text) != 0)
                    {
                        newrow = rs.NewRow();
                        newrow["AssesseeNo"] = lnAssNoNew.ToString();
                        newrow["AY"] = TPITRMod1.strAY;
                        newrow["MinorNo"] = "0";
                        newrow["strOthIncomeSource"] = "Dividend";
                        newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.txtDividendsIncome.Text);
                        newrow["OthIncOthInfo"] = "Exempt";
                        newrow["OthIncTaxable"] = 0;
                        rs.Rows.Add(newrow);
                    }
                    checked
                    {
                        // Each non-empty row in this grid is saved, even one whose amount is zero,
                        // under the fixed label "Other Income". The amount is read from column 0,
                        // because this grid has no description column.
                        for (i = 0; i <= My.MyProject.Forms.frmITR2_26.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1; i++)
                        {
                            newrow = rs.NewRow();
                            newrow["AssesseeNo"] = lnAssNoNew.ToString();
                            newrow["AY"] = TPITRMod1.strAY;
                            newrow["MinorNo"] = "0";
                            newrow["strOthIncomeSource"] = "Other Income";
                            newrow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_26.sprOtherExemptDetails_Sheet1.Cells[i, 0].Value);
                            newrow["OthIncOthInfo"] = "Exempt";
                            newrow["OthIncTaxable"] = 0;
                            rs.Rows.Add(newrow);
                        }
                    }
                    // strsql has not been reassigned since the select at the start of this branch,
                    // so it still gives UpdateDataSet the matching select for OthIncome.
                    Connect.UpdateDataSet(TPITRMod1.strsql, rs);
                    // The expense rows are keyed only by AssesseeNo and AY, with no MinorNo
                    // filter. This delete runs only inside the non-zero-total block, so when the
                    // total is zero the earlier expense rows stay in place.
                    TPITRMod1.strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" + lnAssNoNew + "'  and AY='" + TPITRMod1.strAY + "'";
                    Connect.RunSql(TPITRMod1.strsql);
                    TPITRMod1.strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" + lnAssNoNew + "'  and AY='" + TPITRMod1.strAY + "'";
                    // Each non-zero expense box becomes one inserted row with a fixed description.
                    // For example, txtExpensesSec57 = "2500" inserts 'Others' with Amount 2500.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtExpensesSec57.Text) != 0)
                    {
                        // The amount is placed into the SQL as Double.ToString() output, and the
                        // assessee number is placed without quotes. This differs from the quoted
                        // AssesseeNo used in the OthIncome statements.
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "','Others'," + Conversion.Val(My.MyProject.Forms.frmITR2_26.txtExpensesSec57.Text).ToString() + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_26.txtDepreciationSec57.Text) != 0)
                    {
                        // The depreciation box works the same way as the one above, storing its
                        // parsed value under the description 'Depreciation'. These inserts run
                        // after the OthIncome save, so if they fail, the income rows have already
                        // been written.
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "','Depreciation'," + Conversion.Val(My.MyProject.Forms.frmITR2_26.txtDepreciationSec57.Text).ToString() + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                }
            }
        }
    }
}
