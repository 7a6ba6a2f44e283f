/*
 * Saves the deductions entered on an income-tax return form into the Deduction and Investment80CCE
 * tables for one assessee and the current assessment year held in TPITRMod1.strAY. It first
 * deletes that assessee's existing rows in both tables, then walks the deduction grid of the form
 * picked by ITRName and inserts one or more rows per non-zero grid line. SQL Server (cnTPIT) or
 * MySQL (cnTPITMysql) is chosen by the global flag blnIsMySql, with identical logic in both
 * branches. Rows tagged 80CCC, 80CCDEmployeeOrSE or 80C feed a running total that is written,
 * capped at 150000, as one combined Deduction row when the 80C line is reached.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using ElveTra.My;
using static ElveTra.TPITRMod1;


namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// Replaces every saved deduction for lnAssNo in the current year with what is now in the
        /// grid. ITRName "1" reads frmITR1_26 and "4" reads frmITR4_26. Any other value still runs
        /// both deletes but inserts nothing, which clears the assessee's deductions for the year.
        /// The method returns nothing; an exception from any statement leaves earlier deletes and
        /// inserts committed, since no transaction wraps them.
        /// </summary>
        private void SaveDeductionVIA2026(string ITRName, long lnAssNo)
        {
            // The delete comes first so that saving twice replaces rows instead of duplicating
            // them. AssesseeNo is compared as quoted text, matching the string value later bound
            // to the AssesseeNo parameter on insert.
            TPITRMod1.strsql = "Delete from Deduction where AssesseeNo='" + lnAssNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Investment80CCE is cleared in the same way as Deduction, because the insert loop
            // below writes to both tables and the two must stay in step for the same assessee and
            // year.
            TPITRMod1.strsql = "Delete from Investment80CCE where AssesseeNo='" + lnAssNo.ToString() + "'  and AY='" + TPITRMod1.strAY.ToString() + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // Holds the description text for the current row. It is reused across iterations and
            // each branch assigns it before reading it, so no value carries over from a previous
            // row.
            string InvestmentDesc_1 = null;
            // Running sum of the amounts on the 80CCC, 80CCDEmployeeOrSE and 80C rows, in grid
            // order. It is only read when the 80C row is processed. Rows of these kinds placed
            // below the 80C row are added after that read and so never reach the Deduction table.
            double lnGrossTotDed = 0.0;

            // blnIsMySql selects the provider. The SQL Server branch uses cnTPIT with SqlCommand;
            // the else branch repeats the same steps with cnTPITMysql and MySqlCommand.
            if (!TPITRMod1.blnIsMySql)
            {
                switch (ITRName)
                {
                    // Form one: every cell read in this case comes from frmITR1_26's deduction
                    // sheet.
                    case "1":
                        // NonEmptyRowCount bounds the loop, so an empty sheet gives zero
                        // iterations and nothing is inserted. Rows are visited top to bottom,
                        // which fixes the order in which the running total grows.
                        for (int i = 0; i <= (ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.NonEmptyRowCount - 1); i++)
                        {
                            // Column 1 is the gross amount. Conversion.Val yields 0 for blank or
                            // non-numeric text, so such rows are skipped together with genuine
                            // zero amounts. A negative amount is not zero and is still saved.
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 1].Value)) != 0.0)
                            {
                                // Column 0 carries a section tag, not display text. The tag is
                                // compared exactly, so case or spacing differences send a row to
                                // the generic Deduction branch.
                                string tag = ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text;
                                // These three tags share one combined limit. Each is stored as an
                                // itemised investment, and only the 80C row also produces the
                                // combined Deduction row.
                                if (tag == "80CCC" || tag == "80CCDEmployeeOrSE" || tag == "80C")
                                {
                                    // Named parameters are used for the insert. strsql is a shared
                                    // module field that is overwritten before every statement, so
                                    // it holds only the most recent SQL text.
                                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                    // The shared connection is opened lazily and is not closed
                                    // here, so it stays open for later calls.
                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPIT.Open();
                                    }

                                    // A fresh command is built per insert, so parameters from an
                                    // earlier row never leak into this one.
                                    SqlCommand Cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    // The 80C line is stored in Investment80CCE under the fixed
                                    // description "Life Insurance Premia" rather than the text
                                    // DeductionText gives for it. That mapped text is used for the
                                    // Deduction row below.
                                    if (ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                    {
                                        InvestmentDesc_1 = "Life Insurance Premia";
                                    }
                                    else
                                    {
                                        InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                    }
                                    Cmd.Parameters.AddWithValue("InvestmentDesc", InvestmentDesc_1);
                                    // The amount is read again from column 1 through
                                    // Conversion.Val, so the inserted figure is the same number
                                    // that passed the non-zero test.
                                    Cmd.Parameters.AddWithValue("InvestmentAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 1].Value)));
                                    Cmd.ExecuteNonQuery();

                                    // The total is updated after the Investment80CCE insert and
                                    // before the 80C check, so the 80C row's own amount is
                                    // included in the figure written next.
                                    lnGrossTotDed += Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 1].Value));
                                    // Only the 80C tag writes the combined Deduction row. Example:
                                    // rows 80CCC 50000 then 80C 120000 give a total of 170000 at
                                    // this point. If 80C came first, the total would be 120000 and
                                    // the later 80CCC amount would not be included.
                                    if (ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                    {
                                        // This insert has no DedOtherInfo column, unlike the
                                        // generic deduction insert below.
                                        TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                        if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                        {
                                            TPITRMod1.cnTPIT.Open();
                                        }

                                        // Cmd is reassigned to a new command, so the
                                        // Investment80CCE parameters added above are not carried
                                        // into this statement.
                                        Cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                        Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                        Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                        // Here DeductionText maps the 80C tag to its stored label,
                                        // whereas the investment row above used the fixed text.
                                        InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                        Cmd.Parameters.AddWithValue("Deduction", InvestmentDesc_1);
                                        // strDeduction keeps the segment after the first hyphen.
                                        // For a label "X-Y" it stores "Y"; for "X-Y-Z" it stores
                                        // only "Y", because index 1 of Split is the second
                                        // segment. A label without a hyphen is stored whole.
                                        if (InvestmentDesc_1.Contains("-"))
                                        {
                                            Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1.Split('-')[1]);
                                        }
                                        else
                                        {
                                            Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1);
                                        }

                                        // The gross figure is the running total of the grouped
                                        // rows seen so far, not the 80C row's own amount.
                                        Cmd.Parameters.AddWithValue("DedGrossAmt", lnGrossTotDed);
                                        // Caps the deductible at 150000. With the example total of
                                        // 170000, DeductibleAmt becomes 150000; with 120000 it
                                        // stays 120000. IIf evaluates both arms before choosing,
                                        // which is harmless here because both are plain values.
                                        Cmd.Parameters.AddWithValue("DeductibleAmt", RuntimeHelpers.GetObjectValue(Interaction.IIf(lnGrossTotDed > 150000.0, (150000), lnGrossTotDed)));
                                        Cmd.ExecuteNonQuery();
                                    }
                                }
                                else
                                {
                                    // Every other tag becomes a single Deduction row that also
                                    // stores DedOtherInfo. It gets no entry in Investment80CCE and
                                    // does not add to the running total.
                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPIT.Open();
                                    }

                                    // This Cmd is a separate local scoped to the else block and
                                    // does not share the one declared in the grouped branch.
                                    SqlCommand Cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    // The tag is mapped through DeductionText, and the same hyphen
                                    // split used for the 80C row derives strDeduction.
                                    InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                    Cmd.Parameters.AddWithValue("Deduction", InvestmentDesc_1);
                                    if (InvestmentDesc_1.Contains("-"))
                                    {
                                        Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1.Split('-')[1]);
                                    }
                                    else
                                    {
                                        Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1);
                                    }

                                    // Gross comes from column 1 and the deductible from column 2,
                                    // so the deductible value is taken from the grid without any
                                    // cap applied in this method.
                                    Cmd.Parameters.AddWithValue("DedGrossAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 1].Value)));
                                    // A blank or non-numeric column 2 becomes 0 through
                                    // Conversion.Val, so the row is saved with a zero deductible
                                    // rather than being skipped.
                                    Cmd.Parameters.AddWithValue("DeductibleAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 2].Value)));
                                    // Column 3 is stored as its displayed text, with no
                                    // conversion.
                                    Cmd.Parameters.AddWithValue("DedOtherInfo", ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 3].Text);
                                    Cmd.ExecuteNonQuery();
                                }
                            }
                        }
                        // Ends form one. The running total is local to this call, so it never
                        // mixes amounts from two forms.
                        break;
                    // Form four: same rules as form one, reading frmITR4_26's deduction sheet
                    // instead.
                    case "4":
                        // Row bounds, the non-zero test on column 1 and the tag routing match the
                        // form one loop exactly.
                        for (int i = 0; i <= (ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.NonEmptyRowCount - 1); i++)
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 1].Value)) != 0.0)
                            {
                                string tag = ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text;
                                if (tag == "80CCC" || tag == "80CCDEmployeeOrSE" || tag == "80C")
                                {
                                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPIT.Open();
                                    }

                                    SqlCommand Cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    if (ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                    {
                                        InvestmentDesc_1 = "Life Insurance Premia";
                                    }
                                    else
                                    {
                                        InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                    }
                                    Cmd.Parameters.AddWithValue("InvestmentDesc", InvestmentDesc_1);
                                    Cmd.Parameters.AddWithValue("InvestmentAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 1].Value)));
                                    Cmd.ExecuteNonQuery();

                                    // The same grid-order rule applies: grouped rows below 80C on
                                    // this sheet are not part of the combined Deduction row's
                                    // total.
                                    lnGrossTotDed += Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 1].Value));
                                    if (ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                    {
                                        TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                        if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                        {
                                            TPITRMod1.cnTPIT.Open();
                                        }

                                        Cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                        Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                        Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                        InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                        Cmd.Parameters.AddWithValue("Deduction", InvestmentDesc_1);
                                        if (InvestmentDesc_1.Contains("-"))
                                        {
                                            Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1.Split('-')[1]);
                                        }
                                        else
                                        {
                                            Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1);
                                        }

                                        // The total and the 150000 cap are computed exactly as for
                                        // form one.
                                        Cmd.Parameters.AddWithValue("DedGrossAmt", lnGrossTotDed);
                                        Cmd.Parameters.AddWithValue("DeductibleAmt", RuntimeHelpers.GetObjectValue(Interaction.IIf(lnGrossTotDed > 150000.0, (150000), lnGrossTotDed)));
                                        Cmd.ExecuteNonQuery();
                                    }
                                }
                                else
                                {
                                    // Non-grouped tags from form four produce one Deduction row
                                    // each, with columns 1, 2 and 3 read as for form one.
                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPIT.Open();
                                    }

                                    SqlCommand Cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                    Cmd.Parameters.AddWithValue("Deduction", InvestmentDesc_1);
                                    if (InvestmentDesc_1.Contains("-"))
                                    {
                                        Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1.Split('-')[1]);
                                    }
                                    else
                                    {
                                        Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1);
                                    }

                                    Cmd.Parameters.AddWithValue("DedGrossAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 1].Value)));
                                    Cmd.Parameters.AddWithValue("DeductibleAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 2].Value)));
                                    Cmd.Parameters.AddWithValue("DedOtherInfo", ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 3].Text);
                                    Cmd.ExecuteNonQuery();
                                }
                            }
                        }
                        // No default case exists, so an unrecognised ITRName leaves only the
                        // deletes done.
                        break;
                }
            }
            else
            {
                // MySQL branch: each statement mirrors the SQL Server branch above, sent through
                // cnTPITMysql.
                switch (ITRName)
                {
                    // Form one under MySQL reads the same frmITR1_26 grid, so both providers store
                    // identical rows for identical input.
                    case "1":
                        for (int i = 0; i <= (ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.NonEmptyRowCount - 1); i++)
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 1].Value)) != 0.0)
                            {
                                string tag = ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text;
                                if (tag == "80CCC" || tag == "80CCDEmployeeOrSE" || tag == "80C")
                                {
                                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                    // The MySQL connection is opened lazily and left open, the
                                    // same way as cnTPIT.
                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPITMysql.Open();
                                    }

                                    // MySqlCommand receives the same @-prefixed SQL and parameter
                                    // names as the SqlCommand path.
                                    MySqlCommand Cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                    Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    if (ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                    {
                                        InvestmentDesc_1 = "Life Insurance Premia";
                                    }
                                    else
                                    {
                                        InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                    }
                                    Cmd.Parameters.AddWithValue("InvestmentDesc", InvestmentDesc_1);
                                    Cmd.Parameters.AddWithValue("InvestmentAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 1].Value)));
                                    Cmd.ExecuteNonQuery();

                                    // The running total accumulates exactly as in the SQL Server
                                    // path, including the dependence on row order.
                                    lnGrossTotDed += Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 1].Value));
                                    if (ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                    {
                                        TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                        if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                        {
                                            TPITRMod1.cnTPITMysql.Open();
                                        }

                                        Cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                        Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                        Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                        InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                        Cmd.Parameters.AddWithValue("Deduction", InvestmentDesc_1);
                                        if (InvestmentDesc_1.Contains("-"))
                                        {
                                            Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1.Split('-')[1]);
                                        }
                                        else
                                        {
                                            Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1);
                                        }

                                        Cmd.Parameters.AddWithValue("DedGrossAmt", lnGrossTotDed);
                                        // The cap is the same 150000 limit used in the SQL Server
                                        // branch.
                                        Cmd.Parameters.AddWithValue("DeductibleAmt", RuntimeHelpers.GetObjectValue(Interaction.IIf(lnGrossTotDed > 150000.0, (150000), lnGrossTotDed)));
                                        Cmd.ExecuteNonQuery();
                                    }
                                }
                                else
                                {
                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPITMysql.Open();
                                    }

                                    // The generic deduction insert under MySQL takes the same
                                    // columns and grid cells as in the SQL Server path.
                                    MySqlCommand Cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                    Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                    Cmd.Parameters.AddWithValue("Deduction", InvestmentDesc_1);
                                    if (InvestmentDesc_1.Contains("-"))
                                    {
                                        Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1.Split('-')[1]);
                                    }
                                    else
                                    {
                                        Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1);
                                    }

                                    Cmd.Parameters.AddWithValue("DedGrossAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 1].Value)));
                                    Cmd.Parameters.AddWithValue("DeductibleAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 2].Value)));
                                    Cmd.Parameters.AddWithValue("DedOtherInfo", ElveTra.My.MyProject.Forms.frmITR1_26.sprDeduction_Sheet1.Cells[i, 3].Text);
                                    Cmd.ExecuteNonQuery();
                                }
                            }
                        }
                        break;
                    // Form four under MySQL, reading frmITR4_26.
                    case "4":
                        for (int i = 0; i <= (ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.NonEmptyRowCount - 1); i++)
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 1].Value)) != 0.0)
                            {
                                string tag = ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text;
                                if (tag == "80CCC" || tag == "80CCDEmployeeOrSE" || tag == "80C")
                                {
                                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPITMysql.Open();
                                    }

                                    MySqlCommand Cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                    Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    if (ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                    {
                                        InvestmentDesc_1 = "Life Insurance Premia";
                                    }
                                    else
                                    {
                                        InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                    }
                                    Cmd.Parameters.AddWithValue("InvestmentDesc", InvestmentDesc_1);
                                    Cmd.Parameters.AddWithValue("InvestmentAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 1].Value)));
                                    Cmd.ExecuteNonQuery();

                                    // The total is added before the 80C test, so the 80C amount
                                    // itself counts toward the combined row.
                                    lnGrossTotDed += Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 1].Value));
                                    if (ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text == "80C")
                                    {
                                        TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                        if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                        {
                                            TPITRMod1.cnTPITMysql.Open();
                                        }

                                        Cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                        Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                        Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                        InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                        Cmd.Parameters.AddWithValue("Deduction", InvestmentDesc_1);
                                        if (InvestmentDesc_1.Contains("-"))
                                        {
                                            Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1.Split('-')[1]);
                                        }
                                        else
                                        {
                                            Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1);
                                        }

                                        Cmd.Parameters.AddWithValue("DedGrossAmt", lnGrossTotDed);
                                        // The 150000 cap is applied to the accumulated grouped
                                        // total.
                                        Cmd.Parameters.AddWithValue("DeductibleAmt", RuntimeHelpers.GetObjectValue(Interaction.IIf(lnGrossTotDed > 150000.0, (150000), lnGrossTotDed)));
                                        Cmd.ExecuteNonQuery();
                                    }
                                }
                                else
                                {
                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPITMysql.Open();
                                    }

                                    MySqlCommand Cmd = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                    Cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                    Cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    InvestmentDesc_1 = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 0].Text);
                                    Cmd.Parameters.AddWithValue("Deduction", InvestmentDesc_1);
                                    if (InvestmentDesc_1.Contains("-"))
                                    {
                                        Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1.Split('-')[1]);
                                    }
                                    else
                                    {
                                        Cmd.Parameters.AddWithValue("strDeduction", InvestmentDesc_1);
                                    }

                                    Cmd.Parameters.AddWithValue("DedGrossAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 1].Value)));
                                    // The deductible comes straight from grid column 2 with no
                                    // cap.
                                    Cmd.Parameters.AddWithValue("DeductibleAmt", Conversion.Val(RuntimeHelpers.GetObjectValue(ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 2].Value)));
                                    Cmd.Parameters.AddWithValue("DedOtherInfo", ElveTra.My.MyProject.Forms.frmITR4_26.sprDeduction_Sheet1.Cells[i, 3].Text);
                                    Cmd.ExecuteNonQuery();
                                }
                            }
                        }
                        // Leaving this case ends the method. The opened MySQL connection is not
                        // closed here.
                        break;
                }
            }
        }
    }
}
