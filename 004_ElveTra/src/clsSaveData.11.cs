/*
 * Saves the "other income" figures entered on one return form into the OthIncome table for one
 * assessee and assessment year, and for some forms also the related expenses into
 * OthIncomeCommonExpenses. SaveOS2024 chooses a branch from the form code in ITRName. Each branch
 * reads text boxes and grid sheets directly from that form's default instance and builds DataRows
 * in a table filled by a select. Every branch first deletes the stored rows for the assessee, the
 * year and MinorNo '0', then rebuilds them only when the form's other-income total is nonzero. The
 * SQL text goes through the shared TPITRMod1.strsql, which each step overwrites before passing it
 * to Connect.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// Replaces, rather than merges, the OthIncome rows of assessee lnAssNoNew for the year in
        /// TPITRMod1.strAY with what the chosen form currently shows. The codes "1" to "6" each
        /// have a branch. Any other code matches none of them, and the method returns without
        /// touching the database.
        /// </summary>
        private void SaveOS2024(string ITRName, long lnAssNoNew)
        {
            // ITRName1 is used only for the branch tests. CompareString with false does a binary,
            // case-sensitive match, so "1" matches but " 1" or "1 " matches no branch.
            string ITRName1 = ITRName;
            // Doubles each single quote so the year can sit inside a quoted SQL literal: a'b
            // becomes a''b. The DataRows below store the raw TPITRMod1.strAY, because those values
            // are never pasted into SQL text.
            string strAYSql = TPITRMod1.strAY.Replace("'", "''");

            // Form 1 and form 4 read coded grids. Forms 2, 3, 5 and 6 read one text box per income
            // source plus description grids.
            if (Operators.CompareString(ITRName1, "1", false) == 0)
            {
                // The delete runs before the total is checked. A zero or blank total therefore
                // clears the stored rows and writes nothing back. The MinorNo '0' filter leaves
                // rows with any other MinorNo untouched.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);

                // Conversion.Val reads only the leading number in the text. An empty box or
                // non-numeric text gives 0, which skips the whole rebuild.
                if (Conversion.Val(My.MyProject.Forms.frmITR1_24.txtOtherIncome.Text) != 0)
                {
                    // The select runs right after the delete with the same filter. The returned
                    // table carries the OthIncome columns and serves as the template for NewRow
                    // and as the target of the final save.
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                    DataTable odt = Connect.GetTable(TPITRMod1.strsql);

                    // orow is reused for every new row in this branch. Each NewRow call gives a
                    // fresh row, so earlier rows already added to odt are not changed.
                    DataRow orow;

                    // lnexempt is the amount taken off the taxable figure of the current grid row.
                    // It is reset to 0 at the start of every row, so only a "FAP" row gets a
                    // deduction.
                    double lnexempt = 0;

                    // Walks grid rows 0 to NonEmptyRowCount - 1. With an empty grid the bound is
                    // -1 and the body never runs. One OthIncome row is added per grid row, even
                    // when its amount is 0.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR1_24.sprOS_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        orow = odt.NewRow();
                        // AssesseeNo is stored as the text of the long, so 1024 becomes "1024".
                        // MinorNo 0 matches the filter used by the delete, which lets the next
                        // save replace these rows.
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = 0;
                        lnexempt = 0;

                        // Column 0 holds a code. The four known codes map to fixed source labels,
                        // and any other code takes its label from the text in column 1. Matching
                        // is case-sensitive, so "sav" falls through to that last case.
                        object objValue = My.MyProject.Forms.frmITR1_24.sprOS_Sheet1.Cells[i, 0].Value;
                        if (Operators.ConditionalCompareObjectEqual(objValue, "SAV", false))
                        {
                            orow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        }
                        else if (Operators.ConditionalCompareObjectEqual(objValue, "IFD", false))
                        {
                            orow["strOthIncomeSource"] = "Bank FDR Interest";
                        }
                        else if (Operators.ConditionalCompareObjectEqual(objValue, "TAX", false))
                        {
                            orow["strOthIncomeSource"] = "Interest on IT Refund";
                        }
                        else if (Operators.ConditionalCompareObjectEqual(objValue, "FAP", false))
                        {
                            orow["strOthIncomeSource"] = "Family Pension";
                            // The deduction comes from the separate txtDed57iia box, not from the
                            // grid. Every "FAP" row subtracts the whole box value.
                            lnexempt = Conversion.Val(My.MyProject.Forms.frmITR1_24.txtDed57iia.Text);
                        }
                        else
                        {
                            // Rows with an unknown code store the user's own description, so the
                            // label set in OthIncome is open-ended.
                            orow["strOthIncomeSource"] = My.MyProject.Forms.frmITR1_24.sprOS_Sheet1.Cells[i, 1].Text;
                        }

                        // Column 2 holds the amount. OthIncTaxable is the amount minus lnexempt,
                        // with no lower bound: 30000 with 15000 in the box stores 15000, and 10000
                        // with 15000 stores -5000. For rows other than "FAP", lnexempt is 0, so
                        // both columns equal the amount.
                        orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_24.sprOS_Sheet1.Cells[i, 2].Value));
                        orow["OthIncTaxable"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_24.sprOS_Sheet1.Cells[i, 2].Value)) - lnexempt;
                        // Adding to odt only stages the row in memory. Nothing reaches the
                        // database until UpdateDataSet runs after both loops.
                        odt.Rows.Add(orow);

                    }

                    // The exempt-income grid is appended to the same table after the other-income
                    // rows, so one save call writes both sets.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR1_24.sprExemptIncome_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = 0;
                        // "AGRI" gets a fixed label. For "OTH" the label comes from the text in
                        // column 1, and any other code stores the text shown in column 0.
                        if (Operators.ConditionalCompareObjectEqual(My.MyProject.Forms.frmITR1_24.sprExemptIncome_Sheet1.Cells[i, 0].Value, "AGRI", false))
                        {
                            orow["strOthIncomeSource"] = "Agricultural Income";
                        }
                        else
                        {
                            // Interaction.IIf evaluates both value arguments before choosing, so
                            // both cells are read whichever way the test goes.
                            orow["strOthIncomeSource"] = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(My.MyProject.Forms.frmITR1_24.sprExemptIncome_Sheet1.Cells[i, 0].Value, "OTH", false), My.MyProject.Forms.frmITR1_24.sprExemptIncome_Sheet1.Cells[i, 1].Text, My.MyProject.Forms.frmITR1_24.sprExemptIncome_Sheet1.Cells[i, 0].Text));
                        }

                        // These rows set OthIncome and mark OthIncOthInfo as upper-case "EXEMPT",
                        // but leave OthIncTaxable unassigned, unlike the rows above. The branches
                        // for forms 2, 3, 5 and 6 write "Exempt" in mixed case with a taxable 0,
                        // so the stored text differs in case between forms.
                        orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR1_24.sprExemptIncome_Sheet1.Cells[i, 2].Value));
                        orow["OthIncOthInfo"] = "EXEMPT";
                        odt.Rows.Add(orow);
                    }
                    // strsql still holds the select from above, so the same query text that filled
                    // odt is passed along with it. This call has to come before strsql is
                    // reassigned.
                    Connect.UpdateDataSet(TPITRMod1.strsql, odt);
                }
            }
            else if (Operators.CompareString(ITRName1, "4", false) == 0)
            {
                // The form 4 branch repeats the form 1 logic against frmITR4_24, whose total box
                // is txtOtherIncom. Here too the delete runs before the total is checked.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);

                // A zero or non-numeric total writes nothing back. The assessee is then left with
                // no OthIncome rows for this year and MinorNo.
                if (Conversion.Val(My.MyProject.Forms.frmITR4_24.txtOtherIncom.Text) != 0)
                {
                    // This select is issued after the delete with an identical filter, and the
                    // table it returns is the template for the rows built below.
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                    DataTable odt = Connect.GetTable(TPITRMod1.strsql);

                    DataRow orow;

                    double lnexempt = 0;

                    // The grid layout matches the form 1 branch: code in column 0, free-text label
                    // in column 1, amount in column 2. One row is added per non-empty grid row.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR4_24.sprOS_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = 0;
                        lnexempt = 0;

                        // The same four codes map to the same labels as in the form 1 branch, so
                        // both forms store matching source names.
                        object objValue = My.MyProject.Forms.frmITR4_24.sprOS_Sheet1.Cells[i, 0].Value;
                        if (Operators.ConditionalCompareObjectEqual(objValue, "SAV", false))
                        {
                            orow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        }
                        else if (Operators.ConditionalCompareObjectEqual(objValue, "IFD", false))
                        {
                            orow["strOthIncomeSource"] = "Bank FDR Interest";
                        }
                        else if (Operators.ConditionalCompareObjectEqual(objValue, "TAX", false))
                        {
                            orow["strOthIncomeSource"] = "Interest on IT Refund";
                        }
                        else if (Operators.ConditionalCompareObjectEqual(objValue, "FAP", false))
                        {
                            orow["strOthIncomeSource"] = "Family Pension";
                            // Only the family-pension row is reduced, by this form's own
                            // txtDed57iia value. For example, 20000 with 15000 in the box stores
                            // 20000 as OthIncome and 5000 as OthIncTaxable.
                            lnexempt = Conversion.Val(My.MyProject.Forms.frmITR4_24.txtDed57iia.Text);
                        }
                        else
                        {
                            orow["strOthIncomeSource"] = My.MyProject.Forms.frmITR4_24.sprOS_Sheet1.Cells[i, 1].Text;
                        }

                        // The amount is read from column 2 twice, once for each column. A
                        // non-numeric cell gives 0 in both.
                        orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_24.sprOS_Sheet1.Cells[i, 2].Value));
                        orow["OthIncTaxable"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_24.sprOS_Sheet1.Cells[i, 2].Value)) - lnexempt;
                        odt.Rows.Add(orow);
                    }

                    // Exempt rows follow in the same table, with OthIncOthInfo "EXEMPT" and no
                    // OthIncTaxable value set.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR4_24.sprExemptIncome_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = 0;
                        // An "AGRI" code gets the fixed agricultural label. Other codes are
                        // resolved below from column 1 or column 0.
                        if (Operators.ConditionalCompareObjectEqual(My.MyProject.Forms.frmITR4_24.sprExemptIncome_Sheet1.Cells[i, 0].Value, "AGRI", false))
                        {
                            orow["strOthIncomeSource"] = "Agricultural Income";
                        }
                        else
                        {
                            orow["strOthIncomeSource"] = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.ConditionalCompareObjectEqual(My.MyProject.Forms.frmITR4_24.sprExemptIncome_Sheet1.Cells[i, 0].Value, "OTH", false), My.MyProject.Forms.frmITR4_24.sprExemptIncome_Sheet1.Cells[i, 1].Text, My.MyProject.Forms.frmITR4_24.sprExemptIncome_Sheet1.Cells[i, 0].Text));
                        }

                        // Column 2 holds the exempt amount. Zero amounts are not skipped, so every
                        // non-empty grid row becomes a stored row.
                        orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR4_24.sprExemptIncome_Sheet1.Cells[i, 2].Value));
                        orow["OthIncOthInfo"] = "EXEMPT";
                        odt.Rows.Add(orow);
                    }
                    // Sends all rows added by both loops in one call, while strsql still holds the
                    // select.
                    Connect.UpdateDataSet(TPITRMod1.strsql, odt);
                }
            }
            else if (Operators.CompareString(ITRName1, "2", false) == 0)
            {
                // The form 2 branch builds rows from separate text boxes, each with one fixed
                // label, instead of a coded grid.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);

                // txtIncomeFrmOthSrc gates the whole rebuild, including the expense table below.
                // The separate boxes are neither summed nor checked against this total.
                if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtIncomeFrmOthSrc.Text) != 0)
                {
                    // Issued after the delete, this select supplies the column layout for the rows
                    // added from the boxes and grids below.
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                    DataTable odt = Connect.GetTable(TPITRMod1.strsql);

                    DataRow orow;

                    // Each box adds a row only when its value is nonzero. For these taxable
                    // sources OthIncTaxable equals OthIncome. MinorNo is set as the string "0"
                    // here, while the form 1 and form 4 branches assign the number 0.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtDividendOthThan22e.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Dividend";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtDividendOthThan22e.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtDividendOthThan22e.Text);
                        odt.Rows.Add(orow);
                    }


                    // For example, 4200 in txtOSbnksaving gives one "Bank Saving A/c Interest" row
                    // with 4200 in both amount columns. A blank box adds nothing.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSbnksaving.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSbnksaving.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSbnksaving.Text);
                        odt.Rows.Add(orow);
                    }


                    // Term-deposit interest is stored under the same "Bank FDR Interest" label
                    // that the form 1 grid uses for its "IFD" code.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSTermDeposit.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Bank FDR Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSTermDeposit.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSTermDeposit.Text);
                        odt.Rows.Add(orow);
                    }


                    // Refund interest follows the same pattern. A nonzero box adds one fully
                    // taxable row.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSTaxRefund.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Interest on IT Refund";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSTaxRefund.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSTaxRefund.Text);
                        odt.Rows.Add(orow);
                    }


                    // Other interest is labelled "Interest Income", which is different from the
                    // exempt "Other Interest" row added further down.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSotherinterest.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Interest Income";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSotherinterest.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtOSotherinterest.Text);
                        odt.Rows.Add(orow);
                    }


                    // The rental box becomes one more fully taxable row under its own fixed label.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtRentalIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Rent from Building with Plant, Machinery or Furniture";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtRentalIncome.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtRentalIncome.Text);
                        odt.Rows.Add(orow);
                    }



                    // In this grid column 0 holds the description and column 1 the amount. Rows
                    // whose amount reads as 0 are skipped, unlike in the form 1 and form 4 grids.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR2_24.sprOSOther_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_24.sprOSOther_Sheet1.Cells[i, 1].Value)) != 0)
                        {
                            orow = odt.NewRow();
                            orow["AssesseeNo"] = lnAssNoNew.ToString();
                            orow["AY"] = TPITRMod1.strAY;
                            orow["MinorNo"] = "0";
                            {
                                // Two exact description strings are renamed to shorter labels. Any
                                // other text is stored as typed, including a version of those two
                                // with different spacing or case.
                                string ITRName2 = My.MyProject.Forms.frmITR2_24.sprOSOther_Sheet1.Cells[i, 0].Text;
                                if (Operators.CompareString(ITRName2, "115BB (Winnings from lotteries, puzzles, races, games etc.)", false) == 0)
                                {
                                    orow["strOthIncomeSource"] = "Winnings from Lotteries, Card Games, Gambling, etc.";
                                }
                                else if (Operators.CompareString(ITRName2, "115BBDA -Dividend income from domestic company", false) == 0)
                                {
                                    orow["strOthIncomeSource"] = "Dividend Income from Domestic Company u/s115BBDA";
                                }
                                else
                                {
                                    orow["strOthIncomeSource"] = My.MyProject.Forms.frmITR2_24.sprOSOther_Sheet1.Cells[i, 0].Text;
                                }
                            }

                            // The grid amount goes into both OthIncome and OthIncTaxable, with no
                            // deduction.
                            orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_24.sprOSOther_Sheet1.Cells[i, 1].Value));
                            orow["OthIncTaxable"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_24.sprOSOther_Sheet1.Cells[i, 1].Value));
                            odt.Rows.Add(orow);
                        }
                    }



                    // From here on the rows are exempt: OthIncOthInfo is "Exempt" and
                    // OthIncTaxable is 0, so they count toward OthIncome but not toward the
                    // taxable figure.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtInterestExmptIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtInterestExmptIncome.Text);
                        orow["OthIncOthInfo"] = "Exempt";
                        orow["OthIncTaxable"] = 0;
                        odt.Rows.Add(orow);
                    }


                    // In this branch txtDividendsIncome is stored as an exempt "Dividend" row. The
                    // form 5 and form 6 branches store their txtDividendsIncome as taxable "Other
                    // Dividend".
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtDividendsIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Dividend";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR2_24.txtDividendsIncome.Text);
                        orow["OthIncOthInfo"] = "Exempt";
                        orow["OthIncTaxable"] = 0;
                        odt.Rows.Add(orow);
                    }

                    // Every non-empty row of this grid becomes a row labelled "Other Income", with
                    // the amount read from column 0. Zero amounts are not skipped.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR2_24.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Income";
                        orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR2_24.sprOtherExemptDetails_Sheet1.Cells[i, 0].Value));
                        orow["OthIncOthInfo"] = "Exempt";
                        orow["OthIncTaxable"] = 0;
                        odt.Rows.Add(orow);
                    }
                    // Saves the OthIncome rows while strsql still holds their select, since the
                    // expense statements below overwrite strsql.
                    Connect.UpdateDataSet(TPITRMod1.strsql, odt);

                    // Expense rows are replaced the same way as income rows. This delete sits
                    // inside the nonzero-total block, though, so with a zero total the earlier
                    // expense rows for this assessee and year stay in place. This table is not
                    // filtered by MinorNo.
                    TPITRMod1.strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "'";
                    Connect.RunSql(TPITRMod1.strsql);

                    TPITRMod1.strsql = "select * from OthIncomeCommonExpenses where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "'";
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtExpensesSec57.Text) != 0)
                    {
                        // The insert is built as text: lnAssNoNew goes in unquoted as a number,
                        // the year as a quoted literal with its quotes doubled, and the amount as
                        // the Val result. For example, 1500 entered ends the statement with
                        // 'Others',1500).
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + strAYSql + "','Others'," + Conversion.Val(My.MyProject.Forms.frmITR2_24.txtExpensesSec57.Text) + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }

                    // A nonzero depreciation box adds a second row described as 'Depreciation', so
                    // at most two expense rows are written per save.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtDepreciationSec57.Text) != 0)
                    {
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + strAYSql + "','Depreciation'," + Conversion.Val(My.MyProject.Forms.frmITR2_24.txtDepreciationSec57.Text) + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                }

            }
            else if (Operators.CompareString(ITRName1, "3", false) == 0)
            {
                // The form 3 branch follows the form 2 pattern against frmITR3_24, with the same
                // delete-then-gate order.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);

                // A zero total skips the rebuild and also skips the expense delete inside the
                // block.
                if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtIncomeFrmOthSrc.Text) != 0)
                {
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                    DataTable odt = Connect.GetTable(TPITRMod1.strsql);

                    DataRow orow;

                    // Each nonzero box here becomes a row whose OthIncome and OthIncTaxable both
                    // hold the box value.
                    if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtDividendOthThan22e.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Dividend";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtDividendOthThan22e.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtDividendOthThan22e.Text);
                        odt.Rows.Add(orow);
                    }


                    // Savings interest uses the same label as in the other branches, so every form
                    // stores it under one source name.
                    if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSbnksaving.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSbnksaving.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSbnksaving.Text);
                        odt.Rows.Add(orow);
                    }


                    // Term-deposit, refund and other interest boxes each add one taxable row when
                    // nonzero.
                    if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSTermDeposit.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Bank FDR Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSTermDeposit.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSTermDeposit.Text);
                        odt.Rows.Add(orow);
                    }


                    if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSTaxRefund.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Interest on IT Refund";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSTaxRefund.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSTaxRefund.Text);
                        odt.Rows.Add(orow);
                    }


                    if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSotherinterest.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Interest Income";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSotherinterest.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtOSotherinterest.Text);
                        odt.Rows.Add(orow);
                    }


                    // Rental income is stored as a taxable row under the same fixed label used by
                    // the form 2 branch.
                    if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtRentalIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Rent from Building with Plant, Machinery or Furniture";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtRentalIncome.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtRentalIncome.Text);
                        odt.Rows.Add(orow);
                    }


                    // Same description-and-amount layout and zero-amount skip as the form 2 grid.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR3_24.sprOSOther_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR3_24.sprOSOther_Sheet1.Cells[i, 1].Value)) != 0)
                        {
                            orow = odt.NewRow();
                            orow["AssesseeNo"] = lnAssNoNew.ToString();
                            orow["AY"] = TPITRMod1.strAY;
                            orow["MinorNo"] = "0";
                            {
                                // Only the two exact description strings are relabelled. Other
                                // text is kept as entered.
                                string ITRName3 = My.MyProject.Forms.frmITR3_24.sprOSOther_Sheet1.Cells[i, 0].Text;
                                if (Operators.CompareString(ITRName3, "115BB (Winnings from lotteries, puzzles, races, games etc.)", false) == 0)
                                {
                                    orow["strOthIncomeSource"] = "Winnings from Lotteries, Card Games, Gambling, etc.";
                                }
                                else if (Operators.CompareString(ITRName3, "115BBDA -Dividend income from domestic company", false) == 0)
                                {
                                    orow["strOthIncomeSource"] = "Dividend Income from Domestic Company u/s115BBDA";
                                }
                                else
                                {
                                    orow["strOthIncomeSource"] = My.MyProject.Forms.frmITR3_24.sprOSOther_Sheet1.Cells[i, 0].Text;
                                }
                            }

                            // Both amount columns take the column 1 value, so these rows are fully
                            // taxable.
                            orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR3_24.sprOSOther_Sheet1.Cells[i, 1].Value));
                            orow["OthIncTaxable"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR3_24.sprOSOther_Sheet1.Cells[i, 1].Value));
                            odt.Rows.Add(orow);
                        }
                    }



                    // Exempt interest is stored with a taxable value of 0. This branch has no
                    // separate exempt dividend box.
                    if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtInterestExmptIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR3_24.txtInterestExmptIncome.Text);
                        orow["OthIncOthInfo"] = "Exempt";
                        orow["OthIncTaxable"] = 0;
                        odt.Rows.Add(orow);
                    }

                    // In this form's exempt grid the label comes from column 2 and the amount from
                    // column 1. The label is therefore user text, not the fixed "Other Income"
                    // used by the form 2, 5 and 6 branches.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR3_24.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = My.MyProject.Forms.frmITR3_24.sprOtherExemptDetails_Sheet1.Cells[i, 2].Text;
                        orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR3_24.sprOtherExemptDetails_Sheet1.Cells[i, 1].Value));
                        orow["OthIncOthInfo"] = "Exempt";
                        orow["OthIncTaxable"] = 0;
                        odt.Rows.Add(orow);
                    }

                    // Must run before strsql is reassigned below, because it is passed the select
                    // text that filled odt.
                    Connect.UpdateDataSet(TPITRMod1.strsql, odt);

                    // As in the form 2 branch, expense rows are cleared only when the other-income
                    // total is nonzero.
                    TPITRMod1.strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "'";
                    Connect.RunSql(TPITRMod1.strsql);

                    // The 'Others' and 'Depreciation' rows are inserted independently, each only
                    // when its box is nonzero. Each insert runs as its own statement through
                    // RunSql.
                    if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtExpensesSec57.Text) != 0)
                    {
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + strAYSql + "','Others'," + Conversion.Val(My.MyProject.Forms.frmITR3_24.txtExpensesSec57.Text) + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }

                    if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtDepreciationSec57.Text) != 0)
                    {
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + strAYSql + "','Depreciation'," + Conversion.Val(My.MyProject.Forms.frmITR3_24.txtDepreciationSec57.Text) + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                }

            }
            else if (Operators.CompareString(ITRName1, "6", false) == 0)
            {
                // The form 6 branch uses frmITR6_24 with the same delete, gate and rebuild
                // sequence.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);

                // A zero total leaves OthIncome empty for this assessee and year, and leaves any
                // stored expense rows untouched.
                if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtIncomeFrmOthSrc.Text) != 0)
                {
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                    DataTable odt = Connect.GetTable(TPITRMod1.strsql);

                    DataRow orow;

                    // Here txtDividendsIncome is taxable and labelled "Other Dividend". This
                    // branch has no exempt dividend box.
                    if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtDividendsIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Dividend";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtDividendsIncome.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtDividendsIncome.Text);
                        odt.Rows.Add(orow);
                    }


                    // Savings, term-deposit, refund and other-interest boxes follow, each adding
                    // one fully taxable row when nonzero.
                    if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSbnksaving.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSbnksaving.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSbnksaving.Text);
                        odt.Rows.Add(orow);
                    }


                    if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSTermDeposit.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Bank FDR Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSTermDeposit.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSTermDeposit.Text);
                        odt.Rows.Add(orow);
                    }


                    if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSTaxRefund.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Interest on IT Refund";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSTaxRefund.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSTaxRefund.Text);
                        odt.Rows.Add(orow);
                    }


                    if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSotherinterest.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Interest Income";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSotherinterest.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtOSotherinterest.Text);
                        odt.Rows.Add(orow);
                    }


                    // The rental box uses the same fixed label as the other branches.
                    if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtRentalIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Rent from Building with Plant, Machinery or Furniture";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtRentalIncome.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtRentalIncome.Text);
                        odt.Rows.Add(orow);
                    }

                    // Rows with a zero amount are skipped. The description in column 0 is
                    // relabelled only for the two exact strings.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR6_24.sprOSOther_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR6_24.sprOSOther_Sheet1.Cells[i, 1].Value)) != 0)
                        {
                            orow = odt.NewRow();
                            orow["AssesseeNo"] = lnAssNoNew.ToString();
                            orow["AY"] = TPITRMod1.strAY;
                            orow["MinorNo"] = "0";
                            {
                                string ITRName4 = My.MyProject.Forms.frmITR6_24.sprOSOther_Sheet1.Cells[i, 0].Text;
                                if (Operators.CompareString(ITRName4, "115BB (Winnings from lotteries, puzzles, races, games etc.)", false) == 0)
                                {
                                    orow["strOthIncomeSource"] = "Winnings from Lotteries, Card Games, Gambling, etc.";
                                }
                                else if (Operators.CompareString(ITRName4, "115BBDA -Dividend income from domestic company", false) == 0)
                                {
                                    orow["strOthIncomeSource"] = "Dividend Income from Domestic Company u/s115BBDA";
                                }
                                else
                                {
                                    orow["strOthIncomeSource"] = My.MyProject.Forms.frmITR6_24.sprOSOther_Sheet1.Cells[i, 0].Text;
                                }
                            }

                            // Column 1 supplies both amount columns, with no deduction applied.
                            orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR6_24.sprOSOther_Sheet1.Cells[i, 1].Value));
                            orow["OthIncTaxable"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR6_24.sprOSOther_Sheet1.Cells[i, 1].Value));
                            odt.Rows.Add(orow);
                        }
                    }

                    // Exempt interest row: OthIncTaxable 0 and OthIncOthInfo "Exempt".
                    if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtInterestExmptIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR6_24.txtInterestExmptIncome.Text);
                        orow["OthIncOthInfo"] = "Exempt";
                        orow["OthIncTaxable"] = 0;
                        odt.Rows.Add(orow);
                    }


                    // Each non-empty row becomes "Other Income" with the amount from column 1.
                    // Rows with 0 are not skipped.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR6_24.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Income";
                        orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR6_24.sprOtherExemptDetails_Sheet1.Cells[i, 1].Value));
                        orow["OthIncOthInfo"] = "Exempt";
                        orow["OthIncTaxable"] = 0;
                        odt.Rows.Add(orow);
                    }
                    // Saved while strsql still holds the select that filled odt.
                    Connect.UpdateDataSet(TPITRMod1.strsql, odt);

                    // Expenses are cleared and rewritten only inside the nonzero-total block.
                    TPITRMod1.strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "'";
                    Connect.RunSql(TPITRMod1.strsql);

                    // Adds an 'Others' row only when the box is nonzero, with the amount pasted
                    // into the SQL as the Val result.
                    if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtExpensesSec57.Text) != 0)
                    {
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + strAYSql + "','Others'," + Conversion.Val(My.MyProject.Forms.frmITR6_24.txtExpensesSec57.Text) + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }

                    if (Conversion.Val(My.MyProject.Forms.frmITR6_24.txtDepreciationSec57.Text) != 0)
                    {
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + strAYSql + "','Depreciation'," + Conversion.Val(My.MyProject.Forms.frmITR6_24.txtDepreciationSec57.Text) + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                }
            }
            else if(Operators.CompareString(ITRName1, "5", false) == 0)
            {
                // The form 5 branch matches the form 6 one, reading frmITR5_24.
                TPITRMod1.strsql = "Delete from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                Connect.RunSql(TPITRMod1.strsql);

                // As in the other branches, a zero total means no OthIncome rows are written and
                // the expense table is left alone.
                if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtIncomeFrmOthSrc.Text) != 0)
                {
                    TPITRMod1.strsql = "Select * from OthIncome where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "' and MinorNo='0'";
                    DataTable odt = Connect.GetTable(TPITRMod1.strsql);

                    DataRow orow;

                    // As in the form 6 branch, txtDividendsIncome becomes a taxable "Other
                    // Dividend" row.
                    if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtDividendsIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Dividend";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtDividendsIncome.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtDividendsIncome.Text);
                        odt.Rows.Add(orow);
                    }


                    // The interest and rental boxes below each add one taxable row when nonzero,
                    // with the same labels as the other branches.
                    if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSbnksaving.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Bank Saving A/c Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSbnksaving.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSbnksaving.Text);
                        odt.Rows.Add(orow);
                    }


                    if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSTermDeposit.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Bank FDR Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSTermDeposit.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSTermDeposit.Text);
                        odt.Rows.Add(orow);
                    }


                    if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSTaxRefund.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Interest on IT Refund";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSTaxRefund.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSTaxRefund.Text);
                        odt.Rows.Add(orow);
                    }


                    if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSotherinterest.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Interest Income";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSotherinterest.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtOSotherinterest.Text);
                        odt.Rows.Add(orow);
                    }


                    if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtRentalIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Rent from Building with Plant, Machinery or Furniture";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtRentalIncome.Text);
                        orow["OthIncTaxable"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtRentalIncome.Text);
                        odt.Rows.Add(orow);
                    }



                    // Description in column 0, amount in column 1. Rows whose amount is 0 are
                    // skipped.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR5_24.sprOSOther_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        if (Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR5_24.sprOSOther_Sheet1.Cells[i, 1].Value)) != 0)
                        {
                            orow = odt.NewRow();
                            orow["AssesseeNo"] = lnAssNoNew.ToString();
                            orow["AY"] = TPITRMod1.strAY;
                            orow["MinorNo"] = "0";
                            {
                                // The two exact description strings are relabelled, and anything
                                // else is stored as typed.
                                string ITRName5 = My.MyProject.Forms.frmITR5_24.sprOSOther_Sheet1.Cells[i, 0].Text;
                                if (Operators.CompareString(ITRName5, "115BB (Winnings from lotteries, puzzles, races, games etc.)", false) == 0)
                                {
                                    orow["strOthIncomeSource"] = "Winnings from Lotteries, Card Games, Gambling, etc.";
                                }
                                else if (Operators.CompareString(ITRName5, "115BBDA -Dividend income from domestic company", false) == 0)
                                {
                                    orow["strOthIncomeSource"] = "Dividend Income from Domestic Company u/s115BBDA";
                                }
                                else
                                {
                                    orow["strOthIncomeSource"] = My.MyProject.Forms.frmITR5_24.sprOSOther_Sheet1.Cells[i, 0].Text;
                                }
                            }

                            orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR5_24.sprOSOther_Sheet1.Cells[i, 1].Value));
                            orow["OthIncTaxable"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR5_24.sprOSOther_Sheet1.Cells[i, 1].Value));
                            odt.Rows.Add(orow);
                        }
                    }



                    // Exempt interest is stored with a taxable value of 0.
                    if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtInterestExmptIncome.Text) != 0)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Interest";
                        orow["OthIncome"] = Conversion.Val(My.MyProject.Forms.frmITR5_24.txtInterestExmptIncome.Text);
                        orow["OthIncOthInfo"] = "Exempt";
                        orow["OthIncTaxable"] = 0;
                        odt.Rows.Add(orow);
                    }

                    // Fixed "Other Income" label, amount from column 1, one row per non-empty grid
                    // row.
                    for (short i = 0; i <= (short)checked(My.MyProject.Forms.frmITR5_24.sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        orow = odt.NewRow();
                        orow["AssesseeNo"] = lnAssNoNew.ToString();
                        orow["AY"] = TPITRMod1.strAY;
                        orow["MinorNo"] = "0";
                        orow["strOthIncomeSource"] = "Other Income";
                        orow["OthIncome"] = Conversion.Val(RuntimeHelpers.GetObjectValue(My.MyProject.Forms.frmITR5_24.sprOtherExemptDetails_Sheet1.Cells[i, 1].Value));
                        orow["OthIncOthInfo"] = "Exempt";
                        orow["OthIncTaxable"] = 0;
                        odt.Rows.Add(orow);
                    }
                    // Saved while strsql still holds the select that filled odt.
                    Connect.UpdateDataSet(TPITRMod1.strsql, odt);

                    // Expense rows for this assessee and year are cleared and rebuilt only inside
                    // the nonzero-total block.
                    TPITRMod1.strsql = "Delete from OthIncomeCommonExpenses where AssesseeNo='" + lnAssNoNew + "'  and AY='" + strAYSql + "'";
                    Connect.RunSql(TPITRMod1.strsql);

                    // An 'Others' expense row is inserted only for a nonzero box value.
                    if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtExpensesSec57.Text) != 0)
                    {
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + strAYSql + "','Others'," + Conversion.Val(My.MyProject.Forms.frmITR5_24.txtExpensesSec57.Text) + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }

                    // A 'Depreciation' expense row is inserted only for a nonzero box value,
                    // independently of the 'Others' row.
                    if (Conversion.Val(My.MyProject.Forms.frmITR5_24.txtDepreciationSec57.Text) != 0)
                    {
                        TPITRMod1.strsql = "Insert into OthIncomeCommonExpenses(AssesseeNo,AY,ExpenseDescription,Amount) values(" + lnAssNoNew + ",'" + strAYSql + "','Depreciation'," + Conversion.Val(My.MyProject.Forms.frmITR5_24.txtDepreciationSec57.Text) + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }

                    Connect.UpdateDataSet(TPITRMod1.strsql, odt);
                }

            }
        }


    }
}
