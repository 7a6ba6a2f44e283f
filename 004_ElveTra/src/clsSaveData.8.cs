/*
 * Saves the salary part of an income tax return into the database for one assessee and assessment
 * year. It reads the values straight from the open form that matches the return type. Every branch
 * first deletes the rows already stored for that assessee and year, then writes them again. Two
 * kinds of SQL are used: header rows for SalaryForm16 and EmployerDetails go through parameterized
 * commands, while detail rows are built as text with EscapeSqlText and run through Connect.RunSql.
 * TPITRMod1.blnIsMySql picks SqlClient or MySql commands, and TPITRMod1.strsql holds each
 * statement in turn, so it is overwritten before every call.
 */
using System;
using System.Linq;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.SqlClient;
using MySql.Data.MySqlClient;
using System.Data;
using System.Windows.Forms;


namespace ElveTra
{
    public partial class clsSaveData
    {
        /// <summary>
        /// Turns free text into something that can sit inside a single-quoted SQL literal that is
        /// built by concatenation. The result holds no surrounding quotes, so callers must wrap it
        /// in quotes themselves. For example, O'Neil becomes O''Neil. On MySQL, C:\x also becomes
        /// C:\\x.
        /// </summary>
        private static string EscapeSqlText(string value)
        {
            // A null value, such as a grid cell with no text, comes back as an empty string. The
            // caller's quotes then give an empty literal, and the concatenation does not fail.
            if (value == null)
            {
                return "";
            }

            // Doubling each single quote is how both SQL Server and MySQL read a quote inside a
            // quoted literal, so a name like D'Souza cannot end the literal early.
            string escaped = value.Replace("'", "''");
            // MySQL treats a backslash inside a string literal as an escape character by default,
            // so each one is doubled to keep it literal. SQL Server gives the backslash no special
            // meaning, so the doubling is only done on the MySQL path.
            if (TPITRMod1.blnIsMySql)
            {
                escaped = escaped.Replace("\\", "\\\\");
            }

            // Quotes are doubled before backslashes, so the backslash step never touches the quote
            // pairs. Neither step adds a backslash in front of a quote.
            return escaped;
        }

        /// <summary>
        /// Writes the salary data for return type ITRName ("1", "2", "3" or "4") under assessee
        /// number lnAssNoNew and the year in TPITRMod1.strAY. The method returns nothing and does
        /// not catch exceptions. A failing statement stops the save part-way, and the deletes that
        /// already ran stay in effect. Any other ITRName value matches no case and changes nothing.
        /// </summary>
        private void SaveSalary2024(string ITRName, long lnAssNoNew)
        {
            // EmployerId is shared by cases "1", "2" and "3". In case "2" it still holds the last
            // salary row's id after the row loop ends, and that value is used again below.
            int EmployerId = 0;
            int intRow;
            int intCount;
            // EmployerIdN is used only by case "4" and is set by the name lookup there.
            int EmployerIdN = 0;

            // Each case reads a different form: frmITR1_24, frmITR4_24, frmITR2_24 or frmITR3_24.
            // Cases "1" and "4" keep a single employer. Cases "2" and "3" loop over one salary
            // grid row per employer.
            switch (ITRName)
            {
                case "1":

                    // Conversion.Val reads the leading number in the text and gives 0 for blank or
                    // non-numeric text. With zero salary income nothing in this case runs, so rows
                    // already saved in SalaryForm16, Sal_17desc and SalAllow10 are left as they
                    // were.
                    if (Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalIncome.Text) != 0)
                    {
                        // The old SalaryForm16 rows for this assessee and year are removed first,
                        // so the single insert below does not add a second row next to the earlier
                        // save.
                        TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "'";
                        Connect.RunSql(TPITRMod1.strsql);
                        string Empname = "";
                        // Scans the TDS-on-salary grid from the top and keeps the first non-blank
                        // text in column 0 as the employer name. The break stops at the first
                        // match, so later rows are ignored. If every row is blank, Empname stays
                        // "".
                        for (intRow = 0; intRow <= My.MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.NonEmptyRowCount - 1; intRow++)
                        {
                            if (Operators.CompareString(My.MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.Cells[intRow, 0].Text, "", false) != 0)
                            {
                                Empname = My.MyProject.Forms.frmITR1_24.sprTDS16AB_Sheet1.Cells[intRow, 0].Text;
                                break;
                            }
                        }

                        // The lookup runs only when a name was found. Otherwise EmployerId stays 0
                        // and the row is saved with employer id 0.
                        if (Operators.CompareString(Empname, "", false) != 0)
                        {
                            // Matches EmployerDetails by exact name. The name is escaped because
                            // it is concatenated into the query text.
                            TPITRMod1.strsql = "select EmpId from EmployerDetails where EmpName='" + EscapeSqlText(Empname) + "'";
                            // The scalar result is turned into text, parsed by Val, rounded and
                            // cast to int. Text that holds no number gives 0, the same value as
                            // "not found".
                            EmployerId = Convert.ToInt32(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                        }

                        // SQL Server path. The else branch does the same work through MySqlCommand
                        // on cnTPITMysql.
                        if (!TPITRMod1.blnIsMySql)
                        {
                            // Fifteen named parameters fill one SalaryForm16 row. Because the
                            // values are bound, form text needs no escaping here.
                            TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary," + "AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)" + "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary," + "@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";

                            // The shared connection may have been closed by earlier code, so it is
                            // opened only when it is not already open. Calling Open on an open
                            // connection would throw.
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            var CMD = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);

                            // AssesseeNo and EmployerId are bound as strings, while the amount
                            // fields are bound as the doubles returned by Val.
                            CMD.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                            CMD.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            CMD.Parameters.AddWithValue("EmployerId", EmployerId.ToString());
                            CMD.Parameters.AddWithValue("EmployerName", Empname);
                            CMD.Parameters.AddWithValue("SalaryProvision", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal.Text));
                            CMD.Parameters.AddWithValue("ValuePerk", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalPer.Text));
                            CMD.Parameters.AddWithValue("ProfitLieo", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalLieu.Text));
                            // TotalSalary is the sum of the three salary components. For example,
                            // txtSal "50000", txtSalPer "2000" and a blank txtSalLieu give 50000 +
                            // 2000 + 0 = 52000.
                            CMD.Parameters.AddWithValue("TotalSalary", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal.Text) + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalPer.Text) + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalLieu.Text));
                            CMD.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalAllow.Text));
                            // SalaryIncome adds the txtSal16iaDed amount back onto txtSalIncome.
                            // For example, 40000 and 50000 are saved as 90000.
                            CMD.Parameters.AddWithValue("SalaryIncome", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalIncome.Text) + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal16iaDed.Text));
                            CMD.Parameters.AddWithValue("ProfTax", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal16iiiDed.Text));
                            CMD.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal16iiDed.Text));
                            // SalFromForm16 is always "Yes" in every branch of this method.
                            CMD.Parameters.AddWithValue("SalFromForm16", "Yes");
                            CMD.Parameters.AddWithValue("EmplomentType", My.MyProject.Forms.frmITR1_24.cboEmployerCategory.Text);
                            // Only one employer is kept for this return type, so its serial number
                            // is fixed at 1.
                            CMD.Parameters.AddWithValue("SrNo", 1);

                            CMD.ExecuteNonQuery();
                            // The two detail tables are cleared for the assessee and year only
                            // after the header insert succeeds. A failed insert therefore leaves
                            // the old details in place.
                            TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);
                            TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);

                            // Each of the three components gets its own Sal_17desc row, tagged
                            // 17(1), 17(2) or 17(3), and only when its amount is non-zero.
                            // EmployerId is the literal 1, the same as the SrNo given to the
                            // header row. The amount goes into the query text as a quoted number.
                            if (Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal.Text) + "','17(1)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            // The 17(2) row has an empty description; only the amount and the type
                            // tag set it apart.
                            if (Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalPer.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalPer.Text) + "','17(2)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            // The 17(3) row is written the same way, from txtSalLieu.
                            if (Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalLieu.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalLieu.Text) + "','17(3)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            // One SalAllow10 row is written for each non-empty row of the
                            // allowance grid. The description comes from column 0 and is escaped,
                            // and the amount is Val of column 2. The rows are linked to employer
                            // serial 1.
                            for (var i = 0; i <= My.MyProject.Forms.frmITR1_24.sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++)
                            {
                                TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'"
                                    + EscapeSqlText(My.MyProject.Forms.frmITR1_24.sprSalAllowance_Sheet1.Cells[i, 0].Text) + "','" + Conversion.Val(My.MyProject.Forms.frmITR1_24.sprSalAllowance_Sheet1.Cells[i, 2].Value) + "')";
                                Connect.RunSql(TPITRMod1.strsql);

                            }
                        }
                        else // it is mysql
                        {
                            // MySQL version of the same header insert. MySqlCommand binds the same
                            // parameter names, so the statement text is unchanged.
                            TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary," + "AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)" + "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary," + "@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";

                            // cnTPITMysql is checked and opened separately, because the MySQL path
                            // never uses cnTPIT.
                            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPITMysql.Open();
                            }

                            // The command is built on the MySQL connection. The parameter values
                            // below match the SQL Server branch one for one.
                            var CMDMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);

                            CMDMysql.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                            CMDMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            CMDMysql.Parameters.AddWithValue("EmployerId", EmployerId.ToString());
                            CMDMysql.Parameters.AddWithValue("EmployerName", Empname);
                            CMDMysql.Parameters.AddWithValue("SalaryProvision", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal.Text));
                            CMDMysql.Parameters.AddWithValue("ValuePerk", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalPer.Text));
                            CMDMysql.Parameters.AddWithValue("ProfitLieo", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalLieu.Text));
                            // Same total as the SQL Server branch: salary plus perquisites plus
                            // profits in lieu.
                            CMDMysql.Parameters.AddWithValue("TotalSalary", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal.Text) + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalPer.Text) + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalLieu.Text));
                            CMDMysql.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalAllow.Text));
                            CMDMysql.Parameters.AddWithValue("SalaryIncome", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalIncome.Text) + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal16iaDed.Text));
                            CMDMysql.Parameters.AddWithValue("ProfTax", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal16iiiDed.Text));
                            CMDMysql.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal16iiDed.Text));
                            CMDMysql.Parameters.AddWithValue("SalFromForm16", "Yes");
                            CMDMysql.Parameters.AddWithValue("EmplomentType", My.MyProject.Forms.frmITR1_24.cboEmployerCategory.Text);
                            CMDMysql.Parameters.AddWithValue("SrNo", 1);

                            // Once the header is written, the detail tables are cleared and
                            // refilled exactly as in the SQL Server branch.
                            CMDMysql.ExecuteNonQuery();
                            TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);
                            TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);

                            // Component rows 17(1) to 17(3) are written only for non-zero amounts,
                            // with the employer serial fixed at 1.
                            if (Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSal.Text) + "','17(1)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            if (Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalPer.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalPer.Text) + "','17(2)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            if (Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalLieu.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(My.MyProject.Forms.frmITR1_24.txtSalLieu.Text) + "','17(3)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            // On MySQL, EscapeSqlText also doubles backslashes in the allowance
                            // description before it goes into the query text.
                            for (var i = 0; i <= My.MyProject.Forms.frmITR1_24.sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++)
                            {
                                TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'"
                                    + EscapeSqlText(My.MyProject.Forms.frmITR1_24.sprSalAllowance_Sheet1.Cells[i, 0].Text) + "','" + Conversion.Val(My.MyProject.Forms.frmITR1_24.sprSalAllowance_Sheet1.Cells[i, 2].Value) + "')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }
                        }
                    }

                    break;
                // Return type "4" follows the same steps as "1", but reads frmITR4_24 and keeps
                // the employer id in EmployerIdN.
                case "4":
                    // Zero salary income skips the whole case, so earlier rows stay as they were.
                    if (Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalIncome.Text) != 0)
                    {
                        // Old SalaryForm16 rows for this assessee and year are cleared before the
                        // single new row is written.
                        TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "'";
                        Connect.RunSql(TPITRMod1.strsql);
                        string Empname = "";
                        // The employer name comes from the sprTDSOnSalary grid on this form: the
                        // first row whose column 0 is not blank.
                        for (intRow = 0; intRow <= My.MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1; intRow++)
                        {
                            if (Operators.CompareString(My.MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.Cells[intRow, 0].Text, "", false) != 0)
                            {
                                Empname = My.MyProject.Forms.frmITR4_24.sprTDSOnSalary_Sheet1.Cells[intRow, 0].Text;
                                break;
                            }
                        }

                        if (Operators.CompareString(Empname, "", false) != 0)
                        {
                            // Exact-name lookup. If no name was found above, EmployerIdN keeps its
                            // starting value of 0.
                            TPITRMod1.strsql = "select EmpId from EmployerDetails where EmpName='" + EscapeSqlText(Empname) + "'";
                            EmployerIdN = Convert.ToInt32(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                        }

                        if (!TPITRMod1.blnIsMySql)
                        {
                            // SQL Server header insert, with the same columns and parameters as
                            // case "1".
                            TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary," + "AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)" + "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary," + "@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";

                            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }

                            var CMD = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);

                            CMD.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                            CMD.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            // Binds EmployerIdN, the value found by this case's own lookup.
                            CMD.Parameters.AddWithValue("EmployerId", EmployerIdN.ToString());
                            CMD.Parameters.AddWithValue("EmployerName", Empname);
                            CMD.Parameters.AddWithValue("SalaryProvision", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal.Text));
                            CMD.Parameters.AddWithValue("ValuePerk", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalPer.Text));
                            CMD.Parameters.AddWithValue("ProfitLieo", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalLieu.Text));
                            // Example: txtSal 30000, txtSalPer 0 and txtSalLieu 5000 give a
                            // TotalSalary of 35000.
                            CMD.Parameters.AddWithValue("TotalSalary", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal.Text) + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalPer.Text) + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalLieu.Text));
                            CMD.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalAllow.Text));
                            // SalaryIncome is txtSalIncome plus txtSal16iaDed, the same rule as
                            // case "1".
                            CMD.Parameters.AddWithValue("SalaryIncome", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalIncome.Text) + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal16iaDed.Text));
                            CMD.Parameters.AddWithValue("ProfTax", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal16iiiDed.Text));
                            CMD.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal16iiDed.Text));
                            CMD.Parameters.AddWithValue("SalFromForm16", "Yes");
                            CMD.Parameters.AddWithValue("EmplomentType", My.MyProject.Forms.frmITR4_24.cboEmployerCategory.Text);
                            CMD.Parameters.AddWithValue("SrNo", 1);

                            // After the header insert, Sal_17desc and SalAllow10 are cleared for
                            // the assessee and year, then refilled.
                            CMD.ExecuteNonQuery();
                            TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);
                            TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);

                            // Only non-zero components get a Sal_17desc row. The employer is fixed
                            // at serial 1.
                            if (Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal.Text) + "','17(1)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            if (Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalPer.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalPer.Text) + "','17(2)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            if (Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalLieu.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalLieu.Text) + "','17(3)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            // Allowance grid rows: description from column 0, amount from Val of
                            // column 2.
                            for (var i = 0; i <= My.MyProject.Forms.frmITR4_24.sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++)
                            {
                                TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'"
                                    + EscapeSqlText(My.MyProject.Forms.frmITR4_24.sprSalAllowance_Sheet1.Cells[i, 0].Text) + "','" + Conversion.Val(My.MyProject.Forms.frmITR4_24.sprSalAllowance_Sheet1.Cells[i, 2].Value) + "')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }
                        }
                        else // it is Mysql
                        {
                            // MySQL path for return type "4", the same as its SQL Server branch
                            // except for the command and connection types.
                            TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary," + "AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)" + "Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary," + "@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";

                            if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPITMysql.Open();
                            }

                            var CMDMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);

                            CMDMysql.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                            CMDMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                            // Binds EmployerIdN, as in the SQL Server branch of this case.
                            CMDMysql.Parameters.AddWithValue("EmployerId", EmployerIdN.ToString());
                            CMDMysql.Parameters.AddWithValue("EmployerName", Empname);
                            CMDMysql.Parameters.AddWithValue("SalaryProvision", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal.Text));
                            CMDMysql.Parameters.AddWithValue("ValuePerk", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalPer.Text));
                            CMDMysql.Parameters.AddWithValue("ProfitLieo", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalLieu.Text));
                            CMDMysql.Parameters.AddWithValue("TotalSalary", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal.Text) + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalPer.Text) + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalLieu.Text));
                            CMDMysql.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalAllow.Text));
                            CMDMysql.Parameters.AddWithValue("SalaryIncome", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalIncome.Text) + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal16iaDed.Text));
                            CMDMysql.Parameters.AddWithValue("ProfTax", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal16iiiDed.Text));
                            CMDMysql.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal16iiDed.Text));
                            CMDMysql.Parameters.AddWithValue("SalFromForm16", "Yes");
                            CMDMysql.Parameters.AddWithValue("EmplomentType", My.MyProject.Forms.frmITR4_24.cboEmployerCategory.Text);
                            CMDMysql.Parameters.AddWithValue("SrNo", 1);

                            // The header is written before the detail tables are cleared and
                            // rebuilt.
                            CMDMysql.ExecuteNonQuery();
                            TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);
                            TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "' ";
                            Connect.RunSql(TPITRMod1.strsql);

                            // The same three conditional component rows, 17(1) to 17(3).
                            if (Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSal.Text) + "','17(1)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            if (Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalPer.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalPer.Text) + "','17(2)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            if (Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalLieu.Text) != 0)
                            {
                                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(My.MyProject.Forms.frmITR4_24.txtSalLieu.Text) + "','17(3)')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }

                            // On MySQL, the allowance description has its backslashes doubled as
                            // well as its quotes.
                            for (var i = 0; i <= My.MyProject.Forms.frmITR4_24.sprSalAllowance_Sheet1.NonEmptyRowCount - 1; i++)
                            {
                                TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "',1,'"
                                    + EscapeSqlText(My.MyProject.Forms.frmITR4_24.sprSalAllowance_Sheet1.Cells[i, 0].Text) + "','" + Conversion.Val(My.MyProject.Forms.frmITR4_24.sprSalAllowance_Sheet1.Cells[i, 2].Value) + "')";
                                Connect.RunSql(TPITRMod1.strsql);
                            }
                        }
                    }

                    break;
                // Return type "2" keeps several employers. Each non-empty row of sprSalary gives
                // one SalaryForm16 row, and its SrNo is the row index plus 1.
                case "2":
                    // Unlike cases "1" and "4", this delete runs before the income check. A zero
                    // gross salary therefore leaves no SalaryForm16 rows for the assessee and
                    // year.
                    TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "'";
                    Connect.RunSql(TPITRMod1.strsql);
                    // Reads the form-wide txtSal16ii amount once and stores it as text after Val.
                    // For example, blank becomes "0" and "1500" stays "1500". The same value is
                    // bound to every employer row.
                    string Total16ii = Convert.ToString(Conversion.Val(My.MyProject.Forms.frmITR2_24.txtSal16ii.Text));
                    // All row inserts, the SalAllow10 rewrite and the Sal_17Type2021 call happen
                    // only when the gross salary total is non-zero.
                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.txtTotalGrossSalary.Text) != 0)
                    {
                        double AllowOth = 0;
                        // The salary grid is read by fixed columns. Column 0 is the name and 1 is
                        // the PAN, columns 2 to 5 fill the EmployerDetails address fields, and
                        // columns 2, 4, 6, 8, 9 and 12 fill the SalaryForm16 row.
                        for (intRow = 0; intRow <= My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.NonEmptyRowCount - 1; intRow++)
                        {
                            // Employers are matched by PAN, not by name as in cases "1" and "4".
                            // The PAN is escaped because it is concatenated into the query.
                            TPITRMod1.strsql = "select EmpId from EmployerDetails where PAN='" + EscapeSqlText(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 1].Text) + "'";
                            EmployerId = Convert.ToInt32(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));

                            // A result of 0 means no employer with this PAN exists yet, so a new
                            // EmployerDetails row is created from this grid row.
                            if (EmployerId == 0) // Insert Emp Details
                            {
                                if (!TPITRMod1.blnIsMySql)
                                {
                                    TPITRMod1.strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)";
                                    // SELECT @@IDENTITY returns the last identity value created on
                                    // the same connection. It therefore has to run right after the
                                    // insert, on the same command and connection.
                                    string NewEmpIdsql = "Select @@Identity";

                                    if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPIT.Open();
                                    }

                                    // Binds the name, PAN and address cells of the current salary
                                    // row, in columns 0 to 5.
                                    var a = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    a.Parameters.AddWithValue("EmpName", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 0].Text);
                                    a.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 1].Text);
                                    a.Parameters.AddWithValue("EmpAddress", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 2].Text);
                                    a.Parameters.AddWithValue("EmpCity", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 3].Text);
                                    a.Parameters.AddWithValue("EmpState", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 4].Text);
                                    a.Parameters.AddWithValue("PIN", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 5].Text);
                                    a.ExecuteNonQuery();
                                    // The command is reused with new text, and its parameters are
                                    // still attached. The identity value that comes back becomes
                                    // EmployerId for the SalaryForm16 row below.
                                    a.CommandText = NewEmpIdsql;
                                    EmployerId = Convert.ToInt32(a.ExecuteScalar());
                                }
                                else
                                {
                                    // MySQL branch. In MySQL, @@identity is a synonym for
                                    // LAST_INSERT_ID(), so the same follow-up query returns the
                                    // new EmpId.
                                    TPITRMod1.strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)";
                                    string NewEmpIdsql = "Select @@Identity";

                                    // The MySQL connection must stay open between the insert and
                                    // the identity query, so that both run in the same session.
                                    if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPITMysql.Open();
                                    }

                                    var d = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                    d.Parameters.AddWithValue("EmpName", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 0].Text);
                                    d.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 1].Text);
                                    d.Parameters.AddWithValue("EmpAddress", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 2].Text);
                                    d.Parameters.AddWithValue("EmpCity", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 3].Text);
                                    d.Parameters.AddWithValue("EmpState", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 4].Text);
                                    d.Parameters.AddWithValue("PIN", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 5].Text);
                                    // Runs the insert, then swaps the command text to fetch the
                                    // generated key on the same session.
                                    d.ExecuteNonQuery();
                                    d.CommandText = NewEmpIdsql;
                                    EmployerId = Convert.ToInt32(d.ExecuteScalar());
                                }

                            }

                            // Writes this employer's SalaryForm16 row, using the id that was found
                            // by PAN or just created.
                            if (!TPITRMod1.blnIsMySql)
                            {
                                TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow," + "SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)";

                                // This check reopens cnTPIT on each pass after the row before it
                                // closed the connection.
                                if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                                {
                                    TPITRMod1.cnTPIT.Open();
                                }
                                var b = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                b.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                                b.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                b.Parameters.AddWithValue("EmployerId", EmployerId.ToString());
                                // The employer name comes from column 0 of the current row, not
                                // from the TDS grid used in cases "1" and "4".
                                b.Parameters.AddWithValue("EmployerName", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 0].Text);
                                // Column 2 holds salary, column 4 perquisites, column 6 profits in
                                // lieu and column 8 the row's total. Each is parsed with Val, so
                                // an empty cell gives 0.
                                b.Parameters.AddWithValue("SalaryProvision", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 2].Value));
                                b.Parameters.AddWithValue("ValuePerk", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 4].Value));
                                b.Parameters.AddWithValue("ProfitLieo", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 6].Value));
                                b.Parameters.AddWithValue("TotalSalary", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 8].Value));
                                AllowOth = 0;
                                for (intCount = 0; intCount <= My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; intCount++)
                                {
                                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) == intRow + 1)
                                    {
                                        AllowOth = AllowOth + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value);
                                    }
                                }

                                // AllowanceExempt and ProfTax are bound as the raw text of
                                // form-wide totals. Every employer row receives the same values,
                                // not per-row amounts.
                                b.Parameters.AddWithValue("AllowanceExempt", My.MyProject.Forms.frmITR2_24.txtTotalOtherAllowance.Text);
                                b.Parameters.AddWithValue("EntertainmentAllow", Total16ii);
                                // SalaryIncome is Val of column 12 of this salary row.
                                // EmplomentType is the text of column 9.
                                b.Parameters.AddWithValue("SalaryIncome", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 12].Value));
                                b.Parameters.AddWithValue("ProfTax", My.MyProject.Forms.frmITR2_24.txtSal16iii.Text);
                                b.Parameters.AddWithValue("EmplomentType", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 9].Text);
                                b.Parameters.AddWithValue("SalFromForm16", "Yes");
                                // The serial number is the 1-based grid row, so the first employer
                                // is 1 and the third is 3. Allowance rows point back to an
                                // employer through this number.
                                b.Parameters.AddWithValue("SrNo", intRow + 1);
                                b.ExecuteNonQuery();
                                // Closes the shared SQL Server connection after each employer's
                                // insert. The State checks further down reopen it when it is
                                // needed again.
                                b.Connection.Close();
                                // Column 0 of the allowance grid holds the employer serial number.
                                // Only allowance rows whose serial matches this employer, intRow +
                                // 1, are written here.
                                for (intCount = 0; intCount <= My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; intCount++)
                                {
                                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) == intRow + 1)
                                    {
                                        // EmployerId in SalAllow10 is set to the serial number
                                        // from column 0, not to the EmpId. The description comes
                                        // from column 1 and is escaped, and the amount is Val of
                                        // column 2.
                                        TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "'," + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) + ",'"
                                            + EscapeSqlText(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 1].Text) + "','" + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value) + "')";
                                        Connect.RunSql(TPITRMod1.strsql);
                                        AllowOth = AllowOth + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value);
                                    }
                                }
                            }
                            else // Its Mysql
                            {
                                // MySQL branch of the per-employer SalaryForm16 insert, with the
                                // same column mapping as the SQL Server branch.
                                TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow," + "SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)";

                                // Reopens cnTPITMysql when the row before it closed the
                                // connection.
                                if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                                {
                                    TPITRMod1.cnTPITMysql.Open();
                                }
                                var bMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                bMysql.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                                bMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                bMysql.Parameters.AddWithValue("EmployerId", EmployerId.ToString());
                                bMysql.Parameters.AddWithValue("EmployerName", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 0].Text);
                                // Columns 2, 4, 6 and 8 map to salary, perquisites, profits in
                                // lieu and total, as on the SQL Server path.
                                bMysql.Parameters.AddWithValue("SalaryProvision", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 2].Value));
                                bMysql.Parameters.AddWithValue("ValuePerk", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 4].Value));
                                bMysql.Parameters.AddWithValue("ProfitLieo", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 6].Value));
                                bMysql.Parameters.AddWithValue("TotalSalary", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 8].Value));
                                AllowOth = 0;
                                for (intCount = 0; intCount <= My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; intCount++)
                                {
                                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) == intRow + 1)
                                    {
                                        AllowOth = AllowOth + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value);
                                    }
                                }

                                // Form-wide totals are bound as text and repeated for every
                                // employer row.
                                bMysql.Parameters.AddWithValue("AllowanceExempt", My.MyProject.Forms.frmITR2_24.txtTotalOtherAllowance.Text);
                                bMysql.Parameters.AddWithValue("EntertainmentAllow", Total16ii);
                                bMysql.Parameters.AddWithValue("SalaryIncome", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 12].Value));
                                bMysql.Parameters.AddWithValue("ProfTax", My.MyProject.Forms.frmITR2_24.txtSal16iii.Text);
                                bMysql.Parameters.AddWithValue("EmplomentType", My.MyProject.Forms.frmITR2_24.sprSalary_Sheet1.Cells[intRow, 9].Text);
                                bMysql.Parameters.AddWithValue("SalFromForm16", "Yes");
                                // SrNo is intRow + 1, the same serial number that the allowance
                                // rows below match on.
                                bMysql.Parameters.AddWithValue("SrNo", intRow + 1);
                                bMysql.ExecuteNonQuery();
                                // Closes the MySQL connection after each employer. Later code
                                // opens it again through the State checks.
                                bMysql.Connection.Close();
                                // Writes this employer's allowance rows. Each matches on column 0
                                // equal to the serial number and is linked by that number.
                                for (intCount = 0; intCount <= My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; intCount++)
                                {
                                    if (Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) == intRow + 1)
                                    {
                                        TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "'," + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) + ",'"
                                            + EscapeSqlText(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 1].Text) + "','" + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value) + "')";
                                        Connect.RunSql(TPITRMod1.strsql);
                                        AllowOth = AllowOth + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value);
                                    }
                                }
                            }
                        }
                        // Runs once, after every salary row has been handled. EmployerId now holds
                        // the id of the last grid row processed.
                        if (!TPITRMod1.blnIsMySql) // it is sqlServer
                        {
                            // The row loop closed cnTPIT, so it is opened again before the delete.
                            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }
                            // This delete clears every SalAllow10 row for the assessee and year.
                            // That includes the rows the per-employer loop wrote just above, so
                            // the table ends up holding only the rows inserted next.
                            TPITRMod1.strsql = "Delete from SalAllow10 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "'";
                            Connect.RunSql(TPITRMod1.strsql);
                            TPITRMod1.strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)";

                            // The State is checked again because the RunSql call above may have
                            // left the connection closed.
                            if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }
                            // A single command is created once and run for each allowance row.
                            var c = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            // intRow is reused as the counter here. The salary loop is over, so
                            // its old value is no longer needed.
                            for (intRow = 0; intRow <= My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; intRow++)
                            {
                                c.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                                c.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                // Every allowance row written here gets the same EmployerId, the
                                // one left over from the last salary row.
                                c.Parameters.AddWithValue("EmployerId", EmployerId.ToString());
                                // In this rewrite, AllowDesc is the text of column 0 and
                                // AllowAmount is Val of column 1. These are different columns from
                                // the per-employer inserts above.
                                c.Parameters.AddWithValue("AllowDesc", My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intRow, 0].Text);
                                c.Parameters.AddWithValue("AllowAmount", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intRow, 1].Value));
                                c.ExecuteNonQuery();
                                // Clearing the parameters lets the next row bind a fresh set of
                                // five. Otherwise the AddWithValue calls would add to the previous
                                // row's collection.
                                c.Parameters.Clear();
                            }

                            // Sal_17Type2021 is passed the assessee number, the last EmployerId
                            // and the return type. It runs only when the gross salary total is
                            // non-zero.
                            Sal_17Type2021(lnAssNoNew, EmployerId, ITRName);
                        }
                        else // it is mysql
                        {
                            // MySQL path: the same clear-and-rewrite of SalAllow10 as the SQL
                            // Server branch.
                            TPITRMod1.strsql = "Delete from SalAllow10 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "'";
                            Connect.RunSql(TPITRMod1.strsql);
                            TPITRMod1.strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)";

                            // The MySQL connection was closed by the row loop, so it is opened
                            // here before the command runs.
                            if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                            {
                                TPITRMod1.cnTPITMysql.Open();
                            }

                            // One reusable MySqlCommand, with its parameters cleared after each
                            // execution.
                            var cMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            for (var i = 0; i <= My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; i++)
                            {
                                cMysql.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                                cMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                cMysql.Parameters.AddWithValue("EmployerId", EmployerId.ToString());
                                // Column 0 gives the description and Val of column 1 gives the
                                // amount, with the same EmployerId on every row.
                                cMysql.Parameters.AddWithValue("AllowDesc", My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[i, 0].Text);
                                cMysql.Parameters.AddWithValue("AllowAmount", Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[i, 1].Value));
                                cMysql.ExecuteNonQuery();
                                cMysql.Parameters.Clear();
                            }

                            // Same follow-up call as the SQL Server branch, with the last
                            // processed EmployerId.
                            Sal_17Type2021(lnAssNoNew, EmployerId, ITRName);
                        }
                    }

                    break;
                // Return type "3" mirrors case "2", but reads frmITR3_24. It does not close the
                // connection after each header insert and does not rewrite SalAllow10 at the end.
                case "3":
                    {
                        // Old SalaryForm16 rows are deleted before the income check, so zero
                        // salary income leaves none.
                        TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + lnAssNoNew + " and AY='" + TPITRMod1.strAY + "'";
                        Connect.RunSql(TPITRMod1.strsql);
                        // Zero or blank txtSalaryIncome skips the grid loop and the Sal_17Type2021
                        // call.
                        if (Conversion.Val(My.MyProject.Forms.frmITR3_24.txtSalaryIncome.Text) != 0)
                        {
                            double AllowOth = 0;
                            for (intRow = 0; intRow <= My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.NonEmptyRowCount - 1; intRow++)
                            {
                                // Each salary row's employer is found by the PAN in column 1. The
                                // PAN is escaped for the concatenated query.
                                TPITRMod1.strsql = "select EmpId from EmployerDetails where PAN='" + EscapeSqlText(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 1].Text) + "'";
                                EmployerId = Convert.ToInt32(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                                // When the PAN has no match, a new EmployerDetails row is inserted
                                // from columns 0 to 5 of this grid row.
                                if (EmployerId == 0)// Insert Empl details
                                {
                                    if (!TPITRMod1.blnIsMySql)
                                    {
                                        TPITRMod1.strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)";
                                        // The new key is read back with SELECT @@IDENTITY on the
                                        // same connection, straight after the insert.
                                        string NewEmpIdsql = "Select @@Identity";

                                        if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                                        {
                                            TPITRMod1.cnTPIT.Open();
                                        }

                                        // The insert command binds name, PAN, address, city, state
                                        // and PIN from the current row.
                                        var c = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                        c.Parameters.AddWithValue("EmpName", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 0].Text);
                                        c.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 1].Text);
                                        c.Parameters.AddWithValue("EmpAddress", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 2].Text);
                                        c.Parameters.AddWithValue("EmpCity", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 3].Text);
                                        c.Parameters.AddWithValue("EmpState", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 4].Text);
                                        c.Parameters.AddWithValue("PIN", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 5].Text);
                                        c.ExecuteNonQuery();
                                        // The command is reused for the identity query, and its
                                        // result becomes EmployerId for this row's SalaryForm16
                                        // insert.
                                        c.CommandText = NewEmpIdsql;
                                        EmployerId = Convert.ToInt32(c.ExecuteScalar());
                                    }
                                    else
                                    {
                                        // MySQL variant, where @@identity gives the auto-increment
                                        // value from the insert just made on this session.
                                        TPITRMod1.strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)";
                                        string NewEmpIdsql = "Select @@Identity";

                                        if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                                        {
                                            TPITRMod1.cnTPITMysql.Open();
                                        }

                                        // The MySqlCommand binds the same six employer fields from
                                        // columns 0 to 5.
                                        var cMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                        cMysql.Parameters.AddWithValue("EmpName", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 0].Text);
                                        cMysql.Parameters.AddWithValue("PAN", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 1].Text);
                                        cMysql.Parameters.AddWithValue("EmpAddress", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 2].Text);
                                        cMysql.Parameters.AddWithValue("EmpCity", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 3].Text);
                                        cMysql.Parameters.AddWithValue("EmpState", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 4].Text);
                                        cMysql.Parameters.AddWithValue("PIN", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 5].Text);
                                        cMysql.ExecuteNonQuery();
                                        // Swaps in the identity query on the same command and
                                        // session, then stores the returned id.
                                        cMysql.CommandText = NewEmpIdsql;
                                        EmployerId = Convert.ToInt32(cMysql.ExecuteScalar());
                                    }
                                }

                                // Writes one SalaryForm16 row per salary grid row, with the same
                                // column mapping as case "2".
                                if (!TPITRMod1.blnIsMySql)
                                {
                                    TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,"
                                                                            + "SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)";

                                    // Nothing in this case closes cnTPIT, so after the first row
                                    // this check usually finds it already open.
                                    if (TPITRMod1.cnTPIT.State != System.Data.ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPIT.Open();
                                    }
                                    var c = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                                    c.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                                    c.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    c.Parameters.AddWithValue("EmployerId", EmployerId.ToString());
                                    c.Parameters.AddWithValue("EmployerName", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 0].Text);
                                    // Columns 2, 4, 6 and 8 give salary, perquisites, profits in
                                    // lieu and total, each through Val.
                                    c.Parameters.AddWithValue("SalaryProvision", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 2].Value));
                                    c.Parameters.AddWithValue("ValuePerk", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 4].Value));
                                    c.Parameters.AddWithValue("ProfitLieo", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 6].Value));
                                    c.Parameters.AddWithValue("TotalSalary", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 8].Value));
                                    AllowOth = 0;
                                    for (intCount = 0; intCount <= My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; intCount++)
                                    {
                                        if (Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) == intRow + 1)
                                        {
                                            AllowOth = AllowOth + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value);
                                        }
                                    }

                                    // AllowanceExempt, EntertainmentAllow and ProfTax are
                                    // form-wide text values, bound to every employer's row.
                                    // EntertainmentAllow here is the raw txtSal16ii text, not a
                                    // Val-normalised copy as in case "2".
                                    c.Parameters.AddWithValue("AllowanceExempt", My.MyProject.Forms.frmITR3_24.txtTotalOtherAllowance.Text);
                                    c.Parameters.AddWithValue("EntertainmentAllow", My.MyProject.Forms.frmITR3_24.txtSal16ii.Text);
                                    // SalaryIncome is Val of column 12 of the current salary row.
                                    c.Parameters.AddWithValue("SalaryIncome", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 12].Value));
                                    c.Parameters.AddWithValue("ProfTax", My.MyProject.Forms.frmITR3_24.txtSal16iii.Text);
                                    c.Parameters.AddWithValue("SalFromForm16", "Yes");
                                    c.Parameters.AddWithValue("EmplomentType", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 9].Text);
                                    // The serial is intRow + 1 and links this row to allowance
                                    // rows whose column 0 holds the same number.
                                    c.Parameters.AddWithValue("SrNo", intRow + 1);
                                    c.ExecuteNonQuery();
                                    // Writes the allowance rows that belong to this employer
                                    // serial into SalAllow10. No delete of SalAllow10 runs in this
                                    // case before these inserts.
                                    for (intCount = 0; intCount <= My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; intCount++)
                                    {
                                        if (Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) == intRow + 1)
                                        {
                                            // The EmployerId column gets the serial from column 0.
                                            // The description from column 1 is escaped, and the
                                            // amount is Val of column 2.
                                            TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "'," + Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) + ",'"
                                            + EscapeSqlText(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 1].Text) + "','" + Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value) + "')";
                                            Connect.RunSql(TPITRMod1.strsql);
                                            AllowOth = AllowOth + Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value);
                                        }
                                    }
                                }
                                else // it is mysql
                                {
                                    // MySQL header insert for the current salary row, with the
                                    // same mapping and parameters.
                                    TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,"
                                                                            + "SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)";

                                    // Opens cnTPITMysql only if it is not already open. Nothing in
                                    // this case closes it.
                                    if (TPITRMod1.cnTPITMysql.State != System.Data.ConnectionState.Open)
                                    {
                                        TPITRMod1.cnTPITMysql.Open();
                                    }

                                    var cMysql = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                                    cMysql.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                                    cMysql.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                                    cMysql.Parameters.AddWithValue("EmployerId", EmployerId.ToString());
                                    cMysql.Parameters.AddWithValue("EmployerName", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 0].Text);
                                    // Same numeric columns, 2, 4, 6 and 8, parsed through Val.
                                    cMysql.Parameters.AddWithValue("SalaryProvision", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 2].Value));
                                    cMysql.Parameters.AddWithValue("ValuePerk", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 4].Value));
                                    cMysql.Parameters.AddWithValue("ProfitLieo", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 6].Value));
                                    cMysql.Parameters.AddWithValue("TotalSalary", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 8].Value));
                                    AllowOth = 0;
                                    for (intCount = 0; intCount <= My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; intCount++)
                                    {
                                        if (Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) == intRow + 1)
                                        {
                                            AllowOth = AllowOth + Conversion.Val(My.MyProject.Forms.frmITR2_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value);
                                        }
                                    }

                                    // Form-wide totals, bound as text and repeated for every
                                    // employer.
                                    cMysql.Parameters.AddWithValue("AllowanceExempt", My.MyProject.Forms.frmITR3_24.txtTotalOtherAllowance.Text);
                                    cMysql.Parameters.AddWithValue("EntertainmentAllow", My.MyProject.Forms.frmITR3_24.txtSal16ii.Text);
                                    cMysql.Parameters.AddWithValue("SalaryIncome", Conversion.Val(My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 12].Value));
                                    cMysql.Parameters.AddWithValue("ProfTax", My.MyProject.Forms.frmITR3_24.txtSal16iii.Text);
                                    cMysql.Parameters.AddWithValue("SalFromForm16", "Yes");
                                    cMysql.Parameters.AddWithValue("EmplomentType", My.MyProject.Forms.frmITR3_24.sprSalary_Sheet1.Cells[intRow, 9].Text);
                                    // The 1-based serial of the salary row, which the allowance
                                    // rows below match on.
                                    cMysql.Parameters.AddWithValue("SrNo", intRow + 1);
                                    cMysql.ExecuteNonQuery();
                                    // Allowance rows whose column 0 equals this employer's serial
                                    // are written with that serial as EmployerId.
                                    for (intCount = 0; intCount <= My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1; intCount++)
                                    {
                                        if (Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) == intRow + 1)
                                        {
                                            // On MySQL, the escaped description also has its
                                            // backslashes doubled.
                                            TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)" + "values(" + lnAssNoNew + ",'" + TPITRMod1.strAY + "'," + Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 0].Value) + ",'"
                                            + EscapeSqlText(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 1].Text) + "','" + Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value) + "')";
                                            Connect.RunSql(TPITRMod1.strsql);
                                            AllowOth = AllowOth + Conversion.Val(My.MyProject.Forms.frmITR3_24.sprOtherAllowanceDetails_Sheet1.Cells[intCount, 2].Value);
                                        }
                                    }
                                }
                            }

                            // Called once after all salary rows, with EmployerId from the last row
                            // processed, and only when salary income is non-zero.
                            Sal_17Type2021(lnAssNoNew, EmployerId, ITRName);
                        }
                    }

                    // Unlike cases "1" and "4", return types "2" and "3" end with the
                    // Sal_17Type2021 call instead of writing Sal_17desc rows here.
                    break;
            }
        }
    }
}
