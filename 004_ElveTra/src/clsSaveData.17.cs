/*
 * Saves one assessee's return data for the assessment year held in TPITRMod1.strAY. It reads
 * values straight off the open ITR form controls and writes rows into database tables. Each method
 * first deletes that assessee's existing rows for the year and then inserts fresh ones, so calling
 * it again replaces earlier data instead of adding to it. Income-head flags are saved through
 * Connect.RunSql as built SQL text. Deduction rows are saved through parameterised commands on
 * either the SQL Server connection or the MySQL connection, chosen by TPITRMod1.blnIsMySql. Both
 * methods branch on the ITR name and handle only "1" and "4".
 */
using System;
using System.Windows.Forms;
using System.Data;
using System.Data.SqlClient;
using Microsoft.Win32;
using System.Runtime.CompilerServices;
using System.Windows;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class clsSaveData
    {



        // ******** Add IncomeHead for A.Y. 2026-27************//
        private void SaveIncomeHead2026(string ITRName, long lnAssNo)
        {

            // Clears any IncomeHeads row for this assessee and year before the insert below, so
            // this method leaves only the one row it inserts. The assessee number is concatenated
            // as a quoted literal, and the year comes from the shared TPITRMod1.strAY.
            TPITRMod1.strsql = "Delete from IncomeHeads where AssesseeNo='" + lnAssNo + "' and AY='" + TPITRMod1.strAY + "'";
            // Runs the delete held in the shared TPITRMod1.strsql string. The insert below
            // overwrites that string, so the delete must be executed before strsql is reassigned.
            Connect.RunSql(TPITRMod1.strsql);

            // Each head is a 0/1 flag written as a number into the insert. Heads not set below
            // stay 0, so this method always stores HP and CG as 0.
            short Sal = 0;
            short HP = 0;
            short CG = 0;
            short BP = 0;
            short OS = 0;
            // Only ITR names "1" and "4" insert a row. Any other name, including null, matches no
            // case, so the assessee has no IncomeHeads row for the year after the delete above.
            switch (ITRName)
            {
                case "1":
                    {
                        // Conversion.Val reads the leading number of the text and gives 0 for
                        // blank or non-numeric text. So "" or "abc" leaves Sal at 0, while
                        // "250000" or even "-10" sets it to 1.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtSalIncome.Text) != 0.0)
                            Sal = 1;
                        // The other-sources flag uses the same nonzero test on the ITR-1
                        // other-income box.
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_26.txtOtherIncome.Text) != 0.0)
                            OS = 1;

                        // Builds the insert by concatenation. The short flags render as 0 or 1,
                        // lnAssNo is written as a bare number, and the year is written as quoted
                        // text. The column order is AssesseeNo, AY, Sal, HP, CG, BP, OS.
                        TPITRMod1.strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" + lnAssNo + ",'" + TPITRMod1.strAY + "'," + Sal + "," + HP + "," + CG + "," + BP + "," + OS + ")";
                        Connect.RunSql(TPITRMod1.strsql);
                    }

                    break;
                // ITR-4 reads the same two heads from the ITR-4 form, whose other-income box is
                // named txtOtherIncom.
                case "4":
                    {
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtSalIncome.Text) != 0.0)
                            Sal = 1;
                        if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_26.txtOtherIncom.Text) != 0.0)
                            OS = 1;
                        // Business income is flagged without any test for ITR-4, so every ITR-4
                        // save stores BP = 1 whatever the form holds.
                        BP = 1;
                        TPITRMod1.strsql = "insert into IncomeHeads(AssesseeNo,AY,Sal,HP,CG,BP,OS) values(" + lnAssNo + ",'" + TPITRMod1.strAY + "'," + Sal + "," + HP + "," + CG + "," + BP + "," + OS + ")";
                        // Uses the same statement shape as the ITR-1 insert, so only the flag
                        // values differ between the two cases.
                        Connect.RunSql(TPITRMod1.strsql);
                    }

                    break;
            }
        }

        /// <summary>
        /// Rebuilds an assessee's deduction rows for the year from the deduction grid on the ITR-1
        /// or ITR-4 form. Grid column 0 holds a code, column 1 the gross amount, column 2 the
        /// deductible amount and column 3 free text. Each row with a nonzero gross amount becomes
        /// one Deduction row. The exceptions are rows coded 80CCC, 80CCDEmployeeOrSE and 80C: each
        /// of these becomes an Investment80CCE row instead. Their amounts are summed into one
        /// combined Deduction row, which is written when the 80C row is reached.
        /// </summary>
        private void SaveDeductionVIA2025(string ITRName, long lnAssNo)
        {

            // Clears both tables for this assessee and year before any insert, so a repeated save
            // replaces the year's deductions instead of duplicating them.
            TPITRMod1.strsql = "Delete from Deduction where AssesseeNo='" + lnAssNo + "'  and AY='" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);

            // Investment80CCE holds the per-item lines of the 80C-family rows. It is cleared with
            // the same key so it stays in step with Deduction.
            TPITRMod1.strsql = "Delete from Investment80CCE where AssesseeNo='" + lnAssNo + "'  and AY='" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);

            // InvestmentDesc is reassigned for each row before each use, so no value carries over
            // from one row to the next.
            string InvestmentDesc;
            // DedGrossAmt is a running total across all 80C-family rows of the grid, not a per-row
            // value. It starts at 0 once per call and is never reset inside the loop.
            double DedGrossAmt = 0;
            // The flag picks either the SQL Server connection cnTPIT with SqlCommand or the MySQL
            // connection cnTPITMysql with MySqlCommand. Both branches insert the same columns from
            // the same grid cells in the same order.
            if (!TPITRMod1.blnIsMySql)
            {
                // ITRName ?? "" makes a null name match no case, so only the deletes above take
                // effect.
                switch (ITRName ?? "")
                {
                    case "1":
                        {
                            // NonEmptyRowCount - 1 is the last row index visited. With an empty
                            // grid it is -1 and the loop body never runs. Convert.ToInt16 throws
                            // OverflowException if the value falls outside the short range.
                            var loopTo = Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.NonEmptyRowCount - 1);
                                for (short j = 0; j <= loopTo; j++)
                                {
                                    // Skips rows whose column-1 amount reads as 0 through
                                    // Conversion.Val, including blank or non-numeric cells. Such a
                                    // row writes nothing, even if its other columns are filled.
                                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 1].Value) != 0.0)
                                    {
                                        // A null code cell is treated as "" and so falls to the
                                        // default branch.
                                        switch (ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text ?? "")
                                        {
                                            // These three codes share the combined total. Each
                                            // gets its own Investment80CCE row and adds its amount
                                            // to DedGrossAmt.
                                            case "80CCC":
                                            case "80CCDEmployeeOrSE":
                                            case "80C":
                                                {
                                                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                    // Opens the shared connection on demand and leaves
                                                    // it open after the call. The check is repeated
                                                    // before every command because any branch may be the
                                                    // first to run.
                                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPIT.Open();
                                                    var cmd = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                    // Sends the assessee number as a string parameter,
                                                    // in the same text form the delete above compares
                                                    // against.
                                                    cmd.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    // Labels the 80C row's investment line with the
                                                    // fixed text "Life Insurance Premia". The other two
                                                    // codes take their label from DeductionText of the
                                                    // code.
                                                    if (ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text == "80C")
                                                        InvestmentDesc = "Life Insurance Premia";
                                                    else
                                                        InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                    cmd.Parameters.AddWithValue("InvestmentDesc", InvestmentDesc);
                                                    cmd.Parameters.AddWithValue("InvestmentAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 1].Value));
                                                    cmd.ExecuteNonQuery();
                                                    // Adds this row's amount to the running total after
                                                    // its Investment80CCE row is written. Example: rows
                                                    // 80CCC 50000, 80CCDEmployeeOrSE 30000, then 80C
                                                    // 100000 bring DedGrossAmt to 50000, then 80000,
                                                    // then 180000.
                                                    DedGrossAmt += Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 1].Value);
                                                    // The combined Deduction row is written only on the
                                                    // 80C row, using the total reached so far. 80CCC or
                                                    // 80CCDEmployeeOrSE rows placed below 80C in the
                                                    // grid add to DedGrossAmt after that point and are
                                                    // not in the stored row. A grid with no 80C row
                                                    // writes no combined row at all.
                                                    if (ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text == "80C")
                                                    {
                                                        TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                        if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                            TPITRMod1.cnTPIT.Open();
                                                        var cmd1 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                        cmd1.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                        cmd1.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                        // The Deduction row is labelled with DeductionText
                                                        // of the code, not the fixed investment label used
                                                        // above.
                                                        InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                        cmd1.Parameters.AddWithValue("Deduction", InvestmentDesc);
                                                        // When the label contains a hyphen, strDeduction
                                                        // gets the piece after the first hyphen, up to any
                                                        // second hyphen (Split('-')[1]). For "A-B-C" that is
                                                        // "B", and for "A-B" it is also "B". Without a
                                                        // hyphen, the whole label is stored.
                                                        if (InvestmentDesc.Contains("-"))
                                                            cmd1.Parameters.AddWithValue("strDeduction", InvestmentDesc.Split('-')[1]);
                                                        else
                                                            cmd1.Parameters.AddWithValue("strDeduction", InvestmentDesc);
                                                        cmd1.Parameters.AddWithValue("DedGrossAmt", DedGrossAmt);
                                                        // Caps the combined amount at 150000. With the
                                                        // running total of 180000 from the example above,
                                                        // the deductible is 150000; a total of 120000 is
                                                        // stored unchanged. IIf returns object, so the
                                                        // parameter value is the int 150000 when capped and
                                                        // a double otherwise.
                                                        cmd1.Parameters.AddWithValue("DeductibleAmt", Interaction.IIf(DedGrossAmt > 150000.0, 150000, DedGrossAmt));
                                                        cmd1.ExecuteNonQuery();
                                                    }

                                                    break;
                                                }

                                            // Every other code becomes its own Deduction row. It
                                            // stores the gross amount from column 1, the
                                            // deductible amount as entered in column 2, and the
                                            // column 3 text as DedOtherInfo. No cap is applied
                                            // here.
                                            default:
                                                {
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPIT.Open();
                                                    var cmd2 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                    cmd2.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd2.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                    cmd2.Parameters.AddWithValue("Deduction", InvestmentDesc);
                                                    if (InvestmentDesc.Contains("-"))
                                                        cmd2.Parameters.AddWithValue("strDeduction", InvestmentDesc.Split('-')[1]);
                                                    else
                                                        cmd2.Parameters.AddWithValue("strDeduction", InvestmentDesc);
                                                    cmd2.Parameters.AddWithValue("DedGrossAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 1].Value));
                                                    // Reads the deductible amount as entered. A blank
                                                    // cell becomes 0 through Conversion.Val, even when
                                                    // the gross amount in column 1 is nonzero.
                                                    cmd2.Parameters.AddWithValue("DeductibleAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 2].Value));
                                                    cmd2.Parameters.AddWithValue("DedOtherInfo", ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 3].Text);
                                                    cmd2.ExecuteNonQuery();
                                                    break;
                                                }
                                        }
                                    }
                                }

                                break;
                        }

                    // ITR-4 repeats the ITR-1 handling against frmITR4_25's grid, with the same
                    // column layout, the same three 80C-family codes and the same running total.
                    case "4":
                        {
                            // The same bound rule applies: an empty grid gives -1 and no
                            // iterations.
                            var loopTo1 = Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.NonEmptyRowCount - 1);
                                for (short j = 0; j <= loopTo1; j++)
                                {
                                    // As for ITR-1, a row counts only when its column-1 amount is
                                    // nonzero after Conversion.Val.
                                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 1].Value) != 0.0)
                                    {
                                        switch (ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text ?? "")
                                        {
                                            case "80CCC":
                                            case "80CCDEmployeeOrSE":
                                            case "80C":
                                                {
                                                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPIT.Open();
                                                    var cmd3 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                    cmd3.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd3.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    // The ITR-4 80C row also gets the fixed "Life
                                                    // Insurance Premia" investment label.
                                                    if (ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text == "80C")
                                                        InvestmentDesc = "Life Insurance Premia";
                                                    else
                                                        InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                    cmd3.Parameters.AddWithValue("InvestmentDesc", InvestmentDesc);
                                                    cmd3.Parameters.AddWithValue("InvestmentAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 1].Value));
                                                    cmd3.ExecuteNonQuery();
                                                    // Feeds the same running total as the ITR-1 path.
                                                    // Only amounts from rows at or above the 80C row
                                                    // reach the combined Deduction row.
                                                    DedGrossAmt += Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 1].Value);
                                                    if (ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text == "80C")
                                                    {
                                                        TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                        if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                            TPITRMod1.cnTPIT.Open();
                                                        var cmd4 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                        cmd4.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                        cmd4.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                        InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                        cmd4.Parameters.AddWithValue("Deduction", InvestmentDesc);
                                                        // Hyphen handling matches ITR-1: the piece after the
                                                        // first hyphen, or the whole label if there is none.
                                                        if (InvestmentDesc.Contains("-"))
                                                            cmd4.Parameters.AddWithValue("strDeduction", InvestmentDesc.Split('-')[1]);
                                                        else
                                                            cmd4.Parameters.AddWithValue("strDeduction", InvestmentDesc);
                                                        cmd4.Parameters.AddWithValue("DedGrossAmt", DedGrossAmt);
                                                        // Applies the same 150000 cap. For example, a total
                                                        // of 90000 stays 90000 and a total of 210000 becomes
                                                        // 150000.
                                                        cmd4.Parameters.AddWithValue("DeductibleAmt", Interaction.IIf(DedGrossAmt > 150000.0, 150000, DedGrossAmt));
                                                        cmd4.ExecuteNonQuery();
                                                    }

                                                    break;
                                                }

                                            // Codes outside the 80C family get one Deduction row
                                            // each, with the deductible amount taken uncapped from
                                            // column 2.
                                            default:
                                                {
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPIT.Open();
                                                    var cmd5 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                                    cmd5.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd5.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                    cmd5.Parameters.AddWithValue("Deduction", InvestmentDesc);
                                                    if (InvestmentDesc.Contains("-"))
                                                        cmd5.Parameters.AddWithValue("strDeduction", InvestmentDesc.Split('-')[1]);
                                                    else
                                                        cmd5.Parameters.AddWithValue("strDeduction", InvestmentDesc);
                                                    cmd5.Parameters.AddWithValue("DedGrossAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 1].Value));
                                                    cmd5.Parameters.AddWithValue("DeductibleAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 2].Value));
                                                    cmd5.Parameters.AddWithValue("DedOtherInfo", ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 3].Text);
                                                    cmd5.ExecuteNonQuery();
                                                    break;
                                                }
                                        }
                                    }
                                }

                                break;
                        }
                }
            }

            else
            {
                // The MySQL branch handles rows the same way as the SQL Server branch above. It
                // uses MySqlCommand on cnTPITMysql, and only one of the two branches runs per
                // call.
                switch (ITRName ?? "")
                {
                    case "1":
                        {
                            // The empty-grid and short-range behaviour is the same as in the SQL
                            // Server ITR-1 loop.
                            var loopTo2 = Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.NonEmptyRowCount - 1);
                                for (short j = 0; j <= loopTo2; j++)
                                {
                                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 1].Value) != 0.0)
                                    {
                                        switch (ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text ?? "")
                                        {
                                            case "80CCC":
                                            case "80CCDEmployeeOrSE":
                                            case "80C":
                                                {
                                                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                    // Opens the MySQL connection only when it is not
                                                    // already open, and leaves it open for the following
                                                    // commands.
                                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPITMysql.Open();
                                                    var cmd6 = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                    cmd6.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd6.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    if (ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text == "80C")
                                                        InvestmentDesc = "Life Insurance Premia";
                                                    else
                                                        InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                    cmd6.Parameters.AddWithValue("InvestmentDesc", InvestmentDesc);
                                                    cmd6.Parameters.AddWithValue("InvestmentAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 1].Value));
                                                    cmd6.ExecuteNonQuery();
                                                    // Builds the running total for the MySQL path the
                                                    // same way. Because only one branch runs per call,
                                                    // the total covers just this grid's 80C-family rows.
                                                    DedGrossAmt += Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 1].Value);
                                                    if (ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text == "80C")
                                                    {
                                                        TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                        if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                            TPITRMod1.cnTPITMysql.Open();
                                                        var cmd7 = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                        cmd7.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                        cmd7.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                        InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                        cmd7.Parameters.AddWithValue("Deduction", InvestmentDesc);
                                                        if (InvestmentDesc.Contains("-"))
                                                            cmd7.Parameters.AddWithValue("strDeduction", InvestmentDesc.Split('-')[1]);
                                                        else
                                                            cmd7.Parameters.AddWithValue("strDeduction", InvestmentDesc);
                                                        cmd7.Parameters.AddWithValue("DedGrossAmt", DedGrossAmt);
                                                        // Same cap: a running total of 200000 is stored as
                                                        // 150000, while DedGrossAmt keeps the full 200000.
                                                        cmd7.Parameters.AddWithValue("DeductibleAmt", Interaction.IIf(DedGrossAmt > 150000.0, 150000, DedGrossAmt));
                                                        cmd7.ExecuteNonQuery();
                                                    }

                                                    break;
                                                }

                                            default:
                                                {
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPITMysql.Open();
                                                    // This cmd7 is a separate variable from the cmd7 in
                                                    // the 80C block, because each case block has its own
                                                    // scope.
                                                    var cmd7 = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                    cmd7.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd7.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                    cmd7.Parameters.AddWithValue("Deduction", InvestmentDesc);
                                                    if (InvestmentDesc.Contains("-"))
                                                        cmd7.Parameters.AddWithValue("strDeduction", InvestmentDesc.Split('-')[1]);
                                                    else
                                                        cmd7.Parameters.AddWithValue("strDeduction", InvestmentDesc);
                                                    cmd7.Parameters.AddWithValue("DedGrossAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 1].Value));
                                                    // The deductible amount again comes uncapped from
                                                    // column 2, with blank becoming 0.
                                                    cmd7.Parameters.AddWithValue("DeductibleAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 2].Value));
                                                    cmd7.Parameters.AddWithValue("DedOtherInfo", ElveTra.My.MyProject.Forms.frmITR1_25.sprDeduction_Sheet1.Cells[j, 3].Text);
                                                    cmd7.ExecuteNonQuery();
                                                    break;
                                                }
                                        }
                                    }
                                }

                                break;
                        }

                    // ITR-4 on MySQL mirrors the ITR-4 SQL Server loop, reading frmITR4_25's grid
                    // with the same columns.
                    case "4":
                        {
                            var loopTo3 = Convert.ToInt16(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.NonEmptyRowCount - 1);
                                for (short j = 0; j <= loopTo3; j++)
                                {
                                    if (Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 1].Value) != 0.0)
                                    {
                                        switch (ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text ?? "")
                                        {
                                            case "80CCC":
                                            case "80CCDEmployeeOrSE":
                                            case "80C":
                                                {
                                                    TPITRMod1.strsql = "Insert into Investment80CCE (AssesseeNo,AY,InvestmentDesc,InvestmentAmt) values(@AssesseeNo,@AY,@InvestmentDesc,@InvestmentAmt)";
                                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPITMysql.Open();
                                                    var cmd8 = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                    cmd8.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd8.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    if (ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text == "80C")
                                                        InvestmentDesc = "Life Insurance Premia";
                                                    else
                                                        InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                    cmd8.Parameters.AddWithValue("InvestmentDesc", InvestmentDesc);
                                                    cmd8.Parameters.AddWithValue("InvestmentAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 1].Value));
                                                    cmd8.ExecuteNonQuery();
                                                    // Adds to the total used by the combined row. For
                                                    // example, 80CCC 20000 followed by 80C 40000 gives a
                                                    // stored gross of 60000.
                                                    DedGrossAmt += Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 1].Value);
                                                    if (ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text == "80C")
                                                    {
                                                        TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt)";
                                                        if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                            TPITRMod1.cnTPITMysql.Open();
                                                        var cmd9 = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                        cmd9.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                        cmd9.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                        InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                        cmd9.Parameters.AddWithValue("Deduction", InvestmentDesc);
                                                        if (InvestmentDesc.Contains("-"))
                                                            cmd9.Parameters.AddWithValue("strDeduction", InvestmentDesc.Split('-')[1]);
                                                        else
                                                            cmd9.Parameters.AddWithValue("strDeduction", InvestmentDesc);
                                                        cmd9.Parameters.AddWithValue("DedGrossAmt", DedGrossAmt);
                                                        // Applies the 150000 cap to the running total. The
                                                        // gross column keeps the uncapped sum, so the stored
                                                        // gross and deductible amounts differ whenever the
                                                        // total exceeds 150000.
                                                        cmd9.Parameters.AddWithValue("DeductibleAmt", Interaction.IIf(DedGrossAmt > 150000.0, 150000, DedGrossAmt));
                                                        cmd9.ExecuteNonQuery();
                                                    }

                                                    break;
                                                }

                                            default:
                                                {
                                                    TPITRMod1.strsql = "Insert into Deduction (AssesseeNo,AY,Deduction,strDeduction,DedGrossAmt,DeductibleAmt,DedOtherInfo) values(@AssesseeNo,@AY,@Deduction,@strDeduction,@DedGrossAmt,@DeductibleAmt,@DedOtherInfo)";
                                                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                                                        TPITRMod1.cnTPITMysql.Open();
                                                    // This cmd9 is scoped to the default block, separate
                                                    // from the one in the 80C block above.
                                                    var cmd9 = new MySql.Data.MySqlClient.MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                                    cmd9.Parameters.AddWithValue("AssesseeNo", lnAssNo.ToString());
                                                    cmd9.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                                    InvestmentDesc = DeductionText(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 0].Text);
                                                    cmd9.Parameters.AddWithValue("Deduction", InvestmentDesc);
                                                    if (InvestmentDesc.Contains("-"))
                                                        cmd9.Parameters.AddWithValue("strDeduction", InvestmentDesc.Split('-')[1]);
                                                    else
                                                        cmd9.Parameters.AddWithValue("strDeduction", InvestmentDesc);
                                                    cmd9.Parameters.AddWithValue("DedGrossAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 1].Value));
                                                    // Column 2 is stored as the deductible amount
                                                    // without any limit, as in the other three default
                                                    // branches.
                                                    cmd9.Parameters.AddWithValue("DeductibleAmt", Conversion.Val(ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 2].Value));
                                                    cmd9.Parameters.AddWithValue("DedOtherInfo", ElveTra.My.MyProject.Forms.frmITR4_25.sprDeduction_Sheet1.Cells[j, 3].Text);
                                                    cmd9.ExecuteNonQuery();
                                                    break;
                                                }
                                        }
                                    }
                                }

                                break;
                        }
                }
            }
        }
    }
}
