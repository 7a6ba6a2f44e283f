/*
 * Writes one assessee's salary details for one assessment year from one of three return-entry
 * forms into the salary tables, picking the form by the ITR name "1", "2" or "4". Each branch
 * first deletes the rows already stored under the assessee number and TPITRMod1.strAY and then
 * inserts fresh ones, so a save replaces stored data rather than adding to it.
 * TPITRMod1.blnIsMySql selects MySqlCommand on cnTPITMysql or SqlCommand on cnTPIT for the
 * parameterised inserts. Deletes and detail inserts are built as SQL text in the shared
 * TPITRMod1.strsql and run through Connect.RunSql. The "2" branch loops over an employer grid,
 * adds missing employers to EmployerDetails, and ends by calling Sal_17Type2021.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using ElveTra.My;

namespace ElveTra;

public partial class clsSaveData
{
    /// <summary>
    /// Saves salary data for the return named by ITRName under assessee number lnAssNoNew. Any
    /// ITRName other than "1", "2" or "4" returns without touching the database. Every value is
    /// read from the form's controls at call time, so those controls must already hold the data to
    /// be saved.
    /// </summary>
    private void SaveSalary2026(string ITRName, long lnAssNoNew)
    {
        // itr1EmployerId and itr4EmployerId stay 0 unless an employer name is found in the TDS
        // grid and looked up. employerId holds the current row's id in the "2" branch and keeps
        // the last row's value once that loop ends.
        int itr1EmployerId = default(int);
        int itr4EmployerId = default(int);
        int employerId = default(int);
        string iTRName = ITRName;
        // With false, Operators.CompareString does a binary, case-sensitive compare and treats a
        // null string as equal to an empty one, so this branch runs only for exactly "1".
        if (Operators.CompareString(iTRName, "1", false) == 0)
        {
            // Conversion.Val reads the leading number from the text and gives 0 for blank or
            // non-numeric text. An empty or zero salary-income box therefore skips the whole ITR1
            // save and leaves any rows stored earlier in place. For example, Val("12,500") is 12,
            // because parsing stops at the comma.
            if (Conversion.Val(MyProject.Forms.frmITR1_26.txtSalIncome.Text) != 0.0)
            {
                // The SalaryForm16 rows already stored for this assessee and year are removed
                // first, so the single insert below replaces them. The number goes into the SQL as
                // plain digits and strAY goes inside quotes.
                TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                Connect.RunSql(TPITRMod1.strsql);
                string employerName = "";
                // Finds the first non-blank employer name in column 0 of the TDS grid. With no
                // rows, NonEmptyRowCount - 1 is -1, the loop doesn't run and employerName stays
                // empty. checked makes the subtraction throw on overflow instead of wrapping.
                int lastTdsRow = checked(MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.NonEmptyRowCount - 1);
                int tdsRow = 0;
                while (tdsRow <= lastTdsRow)
                {
                    // Blank cells are skipped and the break keeps only the first match. For
                    // example, rows "", "", "ABC" give employerName "ABC", taken from row 2.
                    if (Operators.CompareString(MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.Cells[tdsRow, 0].Text, "", false) != 0)
                    {
                        employerName = MyProject.Forms.frmITR1_26.sprTDS16AB_Sheet1.Cells[tdsRow, 0].Text;
                        break;
                    }
                    tdsRow = checked(tdsRow + 1);
                }
                // The lookup runs only for a non-empty name. Single quotes are doubled so that a
                // name such as A'B Ltd stays inside the SQL string literal.
                if (Operators.CompareString(employerName, "", false) != 0)
                {
                    TPITRMod1.strsql = "select EmpId from EmployerDetails where EmpName='" + Strings.Replace(employerName, "'", "''") + "'";
                    // The text of the returned value goes through Val, is rounded and is cast to
                    // int with overflow checking, so 7 becomes 7. A result whose text isn't
                    // numeric gives id 0.
                    itr1EmployerId = checked((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                }
                // Both database branches write the same columns with the same values. Only the
                // command and connection types differ, so a change in one branch has to be
                // repeated in the other.
                if (TPITRMod1.blnIsMySql)
                {
                    // Values are bound to the @ placeholders by name, so the order of the
                    // AddWithValue calls below doesn't have to follow the column list.
                    TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";
                    // The shared connection may have been closed elsewhere, so it is opened only
                    // when it isn't already open. Opening a connection that is already open
                    // throws.
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    MySqlCommand mySqlCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    // AssesseeNo and EmployerId are passed as text. The amounts go in as the
                    // doubles that Val returns.
                    mySqlCommand.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                    mySqlCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                    mySqlCommand.Parameters.AddWithValue("EmployerId", itr1EmployerId.ToString());
                    mySqlCommand.Parameters.AddWithValue("EmployerName", employerName);
                    mySqlCommand.Parameters.AddWithValue("SalaryProvision", Conversion.Val(MyProject.Forms.frmITR1_26.txtSal.Text));
                    mySqlCommand.Parameters.AddWithValue("ValuePerk", Conversion.Val(MyProject.Forms.frmITR1_26.txtSalPer.Text));
                    mySqlCommand.Parameters.AddWithValue("ProfitLieo", Conversion.Val(MyProject.Forms.frmITR1_26.txtSalLieu.Text));
                    // TotalSalary is summed from the three salary boxes rather than read from a
                    // total field. For example, 500000 + 20000 + a blank box (0) gives 520000.
                    mySqlCommand.Parameters.AddWithValue("TotalSalary", Conversion.Val(MyProject.Forms.frmITR1_26.txtSal.Text) + Conversion.Val(MyProject.Forms.frmITR1_26.txtSalPer.Text) + Conversion.Val(MyProject.Forms.frmITR1_26.txtSalLieu.Text));
                    mySqlCommand.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(MyProject.Forms.frmITR1_26.txtSalAllow.Text));
                    // SalaryIncome adds txtSal16iaDed back onto txtSalIncome. For example, 450000
                    // + 50000 gives 500000.
                    mySqlCommand.Parameters.AddWithValue("SalaryIncome", Conversion.Val(MyProject.Forms.frmITR1_26.txtSalIncome.Text) + Conversion.Val(MyProject.Forms.frmITR1_26.txtSal16iaDed.Text));
                    mySqlCommand.Parameters.AddWithValue("ProfTax", Conversion.Val(MyProject.Forms.frmITR1_26.txtSal16iiiDed.Text));
                    mySqlCommand.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(MyProject.Forms.frmITR1_26.txtSal16iiDed.Text));
                    // This path writes exactly one SalaryForm16 row per save, marked "Yes" and
                    // numbered SrNo 1.
                    mySqlCommand.Parameters.AddWithValue("SalFromForm16", "Yes");
                    mySqlCommand.Parameters.AddWithValue("EmplomentType", MyProject.Forms.frmITR1_26.cboEmployerCategory.Text);
                    mySqlCommand.Parameters.AddWithValue("SrNo", 1);
                    mySqlCommand.ExecuteNonQuery();
                    // Both breakdown tables are emptied for this assessee and year before the
                    // component rows are written. A component that is now zero therefore leaves no
                    // old row behind.
                    TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "' ";
                    Connect.RunSql(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "' ";
                    Connect.RunSql(TPITRMod1.strsql);
                    // Each of the three salary components gets a Sal_17desc row only when its
                    // value is non-zero. The rows are tagged SalType "17(1)", "17(2)" and "17(3)",
                    // and only the first carries a description.
                    if (Conversion.Val(MyProject.Forms.frmITR1_26.txtSal.Text) != 0.0)
                    {
                        // The EmployerId column is written as the literal 1 here, not as the id
                        // looked up above. The amount is the double from Val, turned into text and
                        // quoted.
                        TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversion.Val(MyProject.Forms.frmITR1_26.txtSal.Text) + "','17(1)')";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                    if (Conversion.Val(MyProject.Forms.frmITR1_26.txtSalPer.Text) != 0.0)
                    {
                        TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(MyProject.Forms.frmITR1_26.txtSalPer.Text) + "','17(2)')";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                    if (Conversion.Val(MyProject.Forms.frmITR1_26.txtSalLieu.Text) != 0.0)
                    {
                        TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(MyProject.Forms.frmITR1_26.txtSalLieu.Text) + "','17(3)')";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                    // Every non-empty row of the allowance grid becomes a SalAllow10 row, using
                    // column 0 as the description and column 2's value as the amount. The bound is
                    // narrowed to short with checked, so a grid with more than 32768 non-empty
                    // rows throws an OverflowException. An empty grid gives -1 and no inserts.
                    short lastAllowanceRow = checked((short)(MyProject.Forms.frmITR1_26.sprSalAllowance_Sheet1.NonEmptyRowCount - 1));
                    short allowanceRow = 0;
                    while (allowanceRow <= lastAllowanceRow)
                    {
                        // The cell's Value is an object. RuntimeHelpers.GetObjectValue copies a
                        // boxed value type before Val reads it. Quotes in the description are
                        // doubled to keep the SQL literal intact.
                        TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'" + Strings.Replace(MyProject.Forms.frmITR1_26.sprSalAllowance_Sheet1.Cells[allowanceRow, 0].Text, "'", "''") + "','" + Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR1_26.sprSalAllowance_Sheet1.Cells[allowanceRow, 2].Value)) + "')";
                        Connect.RunSql(TPITRMod1.strsql);
                        // The counter is widened to int for the addition and narrowed back to
                        // short with checked, matching the short bound.
                        allowanceRow = checked((short)unchecked(allowanceRow + 1));
                    }
                }
                else
                {
                    // SQL Server counterpart of the MySQL insert above. It sends the same fifteen
                    // values through a SqlCommand on cnTPIT.
                    TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";
                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPIT.Open();
                    }
                    SqlCommand sqlCommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                    sqlCommand.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                    sqlCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                    sqlCommand.Parameters.AddWithValue("EmployerId", itr1EmployerId.ToString());
                    sqlCommand.Parameters.AddWithValue("EmployerName", employerName);
                    sqlCommand.Parameters.AddWithValue("SalaryProvision", Conversion.Val(MyProject.Forms.frmITR1_26.txtSal.Text));
                    sqlCommand.Parameters.AddWithValue("ValuePerk", Conversion.Val(MyProject.Forms.frmITR1_26.txtSalPer.Text));
                    sqlCommand.Parameters.AddWithValue("ProfitLieo", Conversion.Val(MyProject.Forms.frmITR1_26.txtSalLieu.Text));
                    sqlCommand.Parameters.AddWithValue("TotalSalary", Conversion.Val(MyProject.Forms.frmITR1_26.txtSal.Text) + Conversion.Val(MyProject.Forms.frmITR1_26.txtSalPer.Text) + Conversion.Val(MyProject.Forms.frmITR1_26.txtSalLieu.Text));
                    sqlCommand.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(MyProject.Forms.frmITR1_26.txtSalAllow.Text));
                    sqlCommand.Parameters.AddWithValue("SalaryIncome", Conversion.Val(MyProject.Forms.frmITR1_26.txtSalIncome.Text) + Conversion.Val(MyProject.Forms.frmITR1_26.txtSal16iaDed.Text));
                    sqlCommand.Parameters.AddWithValue("ProfTax", Conversion.Val(MyProject.Forms.frmITR1_26.txtSal16iiiDed.Text));
                    sqlCommand.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(MyProject.Forms.frmITR1_26.txtSal16iiDed.Text));
                    sqlCommand.Parameters.AddWithValue("SalFromForm16", "Yes");
                    sqlCommand.Parameters.AddWithValue("EmplomentType", MyProject.Forms.frmITR1_26.cboEmployerCategory.Text);
                    sqlCommand.Parameters.AddWithValue("SrNo", 1);
                    sqlCommand.ExecuteNonQuery();
                    // As in the MySQL branch, both breakdown tables are emptied for this assessee
                    // and year before the non-zero components are written again with EmployerId 1.
                    TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "' ";
                    Connect.RunSql(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "' ";
                    Connect.RunSql(TPITRMod1.strsql);
                    if (Conversion.Val(MyProject.Forms.frmITR1_26.txtSal.Text) != 0.0)
                    {
                        TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversion.Val(MyProject.Forms.frmITR1_26.txtSal.Text) + "','17(1)')";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                    if (Conversion.Val(MyProject.Forms.frmITR1_26.txtSalPer.Text) != 0.0)
                    {
                        TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(MyProject.Forms.frmITR1_26.txtSalPer.Text) + "','17(2)')";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                    if (Conversion.Val(MyProject.Forms.frmITR1_26.txtSalLieu.Text) != 0.0)
                    {
                        TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(MyProject.Forms.frmITR1_26.txtSalLieu.Text) + "','17(3)')";
                        Connect.RunSql(TPITRMod1.strsql);
                    }
                    // Same allowance-grid copy as in the MySQL branch: column 0's text and column
                    // 2's value for each non-empty row.
                    short lastAllowanceRow = checked((short)(MyProject.Forms.frmITR1_26.sprSalAllowance_Sheet1.NonEmptyRowCount - 1));
                    short allowanceRow = 0;
                    while (allowanceRow <= lastAllowanceRow)
                    {
                        TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'" + Strings.Replace(MyProject.Forms.frmITR1_26.sprSalAllowance_Sheet1.Cells[allowanceRow, 0].Text, "'", "''") + "','" + Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR1_26.sprSalAllowance_Sheet1.Cells[allowanceRow, 2].Value)) + "')";
                        Connect.RunSql(TPITRMod1.strsql);
                        allowanceRow = checked((short)unchecked(allowanceRow + 1));
                    }
                }
            }
            // The ITR1 branch ends here whether or not anything was written.
            return;
        }
        // For ITR2, the SalaryForm16 rows are deleted before the gross-salary check. A zero or
        // blank total therefore clears the stored employers and writes none, whereas the ITR1 and
        // ITR4 branches delete only when salary income is non-zero.
        if (Operators.CompareString(iTRName, "2", false) == 0)
        {
            TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            // The entertainment allowance is read once from the form and reused for every employer
            // row. Val followed by Conversions.ToString turns a blank box into "0" and "5000" into
            // "5000".
            string entertainmentAllow = Conversions.ToString(Conversion.Val(MyProject.Forms.frmITR2_26.txtSal16ii.Text));
            if (Conversion.Val(MyProject.Forms.frmITR2_26.txtTotalGrossSalary.Text) != 0.0)
            {
                double allowanceTotal = 0.0;
                // Each non-empty row of the salary grid is treated as one employer, with the name
                // in column 0 and the PAN in column 1. With no rows, the bound is -1 and nothing
                // is inserted.
                short lastSalaryRow = checked((short)(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.NonEmptyRowCount - 1));
                short salaryRow = 0;
                while (salaryRow <= lastSalaryRow)
                {
                    // The employer is looked up by PAN, with quotes doubled. A result whose text
                    // isn't numeric leaves employerId 0, which leads to the employer being created
                    // below.
                    TPITRMod1.strsql = "select EmpId from EmployerDetails where PAN='" + Strings.Replace(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 1].Text, "'", "''") + "'";
                    employerId = checked((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
                    // A missing employer is inserted into EmployerDetails from the row's cells.
                    // Its new id is read back before the salary row is written, so that row can
                    // refer to it.
                    if (employerId == 0)
                    {
                        if (TPITRMod1.blnIsMySql)
                        {
                            TPITRMod1.strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)";
                            // @@Identity returns the last identity value generated on the current
                            // connection. It therefore runs on the same command and connection
                            // right after the insert; another connection would not see that value.
                            string identitySql = "Select @@Identity";
                            if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPITMysql.Open();
                            }
                            MySqlCommand mySqlCommand = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                            mySqlCommand.Parameters.AddWithValue("EmpName", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 0].Text);
                            mySqlCommand.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 1].Text);
                            mySqlCommand.Parameters.AddWithValue("EmpAddress", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 2].Text);
                            mySqlCommand.Parameters.AddWithValue("EmpCity", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 3].Text);
                            mySqlCommand.Parameters.AddWithValue("EmpState", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 4].Text);
                            mySqlCommand.Parameters.AddWithValue("PIN", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 5].Text);
                            mySqlCommand.ExecuteNonQuery();
                            // Changing CommandText keeps the same open connection. The insert's
                            // parameters stay attached, but the identity query text doesn't refer
                            // to them.
                            mySqlCommand.CommandText = identitySql;
                            // Conversions.ToInteger turns the returned scalar into the int id that
                            // the SalaryForm16 row below is given.
                            employerId = Conversions.ToInteger(mySqlCommand.ExecuteScalar());
                        }
                        else
                        {
                            TPITRMod1.strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)";
                            string identitySql = "Select @@Identity";
                            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                            {
                                TPITRMod1.cnTPIT.Open();
                            }
                            SqlCommand sqlCommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                            sqlCommand.Parameters.AddWithValue("EmpName", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 0].Text);
                            sqlCommand.Parameters.AddWithValue("PAN", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 1].Text);
                            sqlCommand.Parameters.AddWithValue("EmpAddress", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 2].Text);
                            sqlCommand.Parameters.AddWithValue("EmpCity", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 3].Text);
                            sqlCommand.Parameters.AddWithValue("EmpState", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 4].Text);
                            sqlCommand.Parameters.AddWithValue("PIN", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 5].Text);
                            sqlCommand.ExecuteNonQuery();
                            sqlCommand.CommandText = identitySql;
                            employerId = Conversions.ToInteger(sqlCommand.ExecuteScalar());
                        }
                    }
                    // One SalaryForm16 row is written for each employer row, on whichever database
                    // the flag selects.
                    if (TPITRMod1.blnIsMySql)
                    {
                        TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)";
                        if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                        {
                            TPITRMod1.cnTPITMysql.Open();
                        }
                        MySqlCommand mySqlCommand2 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                        mySqlCommand2.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                        mySqlCommand2.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                        // EmployerId is either the id found by PAN or the one just generated.
                        mySqlCommand2.Parameters.AddWithValue("EmployerId", employerId.ToString());
                        mySqlCommand2.Parameters.AddWithValue("EmployerName", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 0].Text);
                        // The salary amounts come from cells 2, 4, 6 and 8 of the employer's row,
                        // and the taxable salary from cell 12, each read through Val.
                        mySqlCommand2.Parameters.AddWithValue("SalaryProvision", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 2].Value)));
                        mySqlCommand2.Parameters.AddWithValue("ValuePerk", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 4].Value)));
                        mySqlCommand2.Parameters.AddWithValue("ProfitLieo", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 6].Value)));
                        mySqlCommand2.Parameters.AddWithValue("TotalSalary", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 8].Value)));
                        // allowanceTotal restarts at 0 for each employer. It sums column 2 of the
                        // allowance-detail rows whose column 0 equals this employer's 1-based
                        // position: grid row 0 matches detail rows holding 1, and row 1 matches
                        // rows holding 2.
                        allowanceTotal = 0.0;
                        short lastAllowanceRow = checked((short)(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1));
                        short allowanceRow = 0;
                        while (allowanceRow <= lastAllowanceRow)
                        {
                            // Val of the cell is compared with salaryRow + 1 as a double, so a
                            // detail cell holding the text "2" or the number 2 both match grid row
                            // 1.
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[allowanceRow, 0].Value)) == checked((double)(salaryRow + 1)))
                            {
                                allowanceTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[allowanceRow, 2].Value));
                            }
                            allowanceRow = checked((short)unchecked(allowanceRow + 1));
                        }
                        // AllowanceExempt and ProfTax are form-wide totals passed as raw text, so
                        // every employer row receives the same two values.
                        mySqlCommand2.Parameters.AddWithValue("AllowanceExempt", MyProject.Forms.frmITR2_26.txtTotalOtherAllowance.Text);
                        mySqlCommand2.Parameters.AddWithValue("EntertainmentAllow", entertainmentAllow);
                        mySqlCommand2.Parameters.AddWithValue("SalaryIncome", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 12].Value)));
                        mySqlCommand2.Parameters.AddWithValue("ProfTax", MyProject.Forms.frmITR2_26.txtSal16iii.Text);
                        mySqlCommand2.Parameters.AddWithValue("EmplomentType", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 9].Text);
                        mySqlCommand2.Parameters.AddWithValue("SalFromForm16", "Yes");
                        // SrNo records the 1-based grid position, so the third employer row is
                        // stored with SrNo 3. The detail rows use the same number in their column
                        // 0.
                        mySqlCommand2.Parameters.AddWithValue("SrNo", checked(salaryRow + 1));
                        mySqlCommand2.ExecuteNonQuery();
                        // The shared connection is closed after each employer row. The state
                        // checks before every open are what let the next row, and the steps after
                        // the loop, open it again.
                        mySqlCommand2.Connection!.Close();
                        // A second pass over the allowance details inserts a SalAllow10 row for
                        // each detail whose column 0 equals this employer's position. It stores
                        // that number as EmployerId, column 1 as the description and column 2 as
                        // the amount.
                        short lastDetailRow = checked((short)(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1));
                        short detailRow = 0;
                        while (detailRow <= lastDetailRow)
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 0].Value)) == checked((double)(salaryRow + 1)))
                            {
                                // The EmployerId written here is the double from Val, which prints
                                // without decimals for whole numbers, so position 1 appears as 1.
                                TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "'," + Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 0].Value)) + ",'" + Strings.Replace(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 1].Text, "'", "''") + "','" + Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 2].Value)) + "')";
                                Connect.RunSql(TPITRMod1.strsql);
                                allowanceTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 2].Value));
                            }
                            detailRow = checked((short)unchecked(detailRow + 1));
                        }
                    }
                    else
                    {
                        // SQL Server twin of the per-employer insert above. The two branches must
                        // stay in step column for column.
                        TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)";
                        if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                        {
                            TPITRMod1.cnTPIT.Open();
                        }
                        SqlCommand sqlCommand4 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                        sqlCommand4.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                        sqlCommand4.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                        sqlCommand4.Parameters.AddWithValue("EmployerId", employerId.ToString());
                        sqlCommand4.Parameters.AddWithValue("EmployerName", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 0].Text);
                        sqlCommand4.Parameters.AddWithValue("SalaryProvision", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 2].Value)));
                        sqlCommand4.Parameters.AddWithValue("ValuePerk", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 4].Value)));
                        sqlCommand4.Parameters.AddWithValue("ProfitLieo", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 6].Value)));
                        sqlCommand4.Parameters.AddWithValue("TotalSalary", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 8].Value)));
                        allowanceTotal = 0.0;
                        short lastAllowanceRow = checked((short)(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1));
                        short allowanceRow = 0;
                        while (allowanceRow <= lastAllowanceRow)
                        {
                            // Same matching rule as in the MySQL branch: a detail row counts for
                            // this employer when Val of its column 0 equals salaryRow + 1.
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[allowanceRow, 0].Value)) == checked((double)(salaryRow + 1)))
                            {
                                allowanceTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[allowanceRow, 2].Value));
                            }
                            allowanceRow = checked((short)unchecked(allowanceRow + 1));
                        }
                        sqlCommand4.Parameters.AddWithValue("AllowanceExempt", MyProject.Forms.frmITR2_26.txtTotalOtherAllowance.Text);
                        sqlCommand4.Parameters.AddWithValue("EntertainmentAllow", entertainmentAllow);
                        sqlCommand4.Parameters.AddWithValue("SalaryIncome", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 12].Value)));
                        sqlCommand4.Parameters.AddWithValue("ProfTax", MyProject.Forms.frmITR2_26.txtSal16iii.Text);
                        sqlCommand4.Parameters.AddWithValue("EmplomentType", MyProject.Forms.frmITR2_26.sprSalary_Sheet1.Cells[salaryRow, 9].Text);
                        sqlCommand4.Parameters.AddWithValue("SalFromForm16", "Yes");
                        sqlCommand4.Parameters.AddWithValue("SrNo", checked(salaryRow + 1));
                        sqlCommand4.ExecuteNonQuery();
                        // Closing cnTPIT here means the state check on the next iteration, or
                        // after the loop, opens it again.
                        sqlCommand4.Connection.Close();
                        short lastDetailRow = checked((short)(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1));
                        short detailRow = 0;
                        while (detailRow <= lastDetailRow)
                        {
                            if (Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 0].Value)) == checked((double)(salaryRow + 1)))
                            {
                                // Each matching detail row is inserted with its position number as
                                // EmployerId, its column 1 text with quotes doubled, and its
                                // column 2 amount.
                                TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "'," + Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 0].Value)) + ",'" + Strings.Replace(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 1].Text, "'", "''") + "','" + Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 2].Value)) + "')";
                                Connect.RunSql(TPITRMod1.strsql);
                                allowanceTotal += Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[detailRow, 2].Value));
                            }
                            detailRow = checked((short)unchecked(detailRow + 1));
                        }
                    }
                    salaryRow = checked((short)unchecked(salaryRow + 1));
                }
                // After all employers are done, SalAllow10 for this assessee and year is deleted
                // and rebuilt from every row of the allowance-details grid using the parameterised
                // insert.
                if (TPITRMod1.blnIsMySql)
                {
                    TPITRMod1.strsql = "Delete from SalAllow10 where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                    Connect.RunSql(TPITRMod1.strsql);
                    TPITRMod1.strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)";
                    if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPITMysql.Open();
                    }
                    // One command is reused for every detail row. Parameters.Clear after each
                    // execute is needed because adding the same names again would otherwise leave
                    // duplicate parameters on the command.
                    MySqlCommand mySqlCommand4 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                    short lastAllowanceRow = checked((short)(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1));
                    short allowanceRow = 0;
                    while (allowanceRow <= lastAllowanceRow)
                    {
                        mySqlCommand4.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                        mySqlCommand4.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                        // employerId here is whatever the employer loop left, which is the id of
                        // the last employer row.
                        mySqlCommand4.Parameters.AddWithValue("EmployerId", employerId.ToString());
                        // The description is the text of column 0 and the amount is the Val of
                        // column 1's value, for every non-empty detail row whatever its employer
                        // number.
                        mySqlCommand4.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[allowanceRow, 0].Text);
                        mySqlCommand4.Parameters.AddWithValue("AllowAmount", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[allowanceRow, 1].Value)));
                        mySqlCommand4.ExecuteNonQuery();
                        mySqlCommand4.Parameters.Clear();
                        allowanceRow = checked((short)unchecked(allowanceRow + 1));
                    }
                    // Sal_17Type2021 receives the assessee number, the last employer id and the
                    // ITR name.
                    Sal_17Type2021(lnAssNoNew, employerId, ITRName);
                }
                else
                {
                    // cnTPIT may have been closed at the end of the employer loop, so it is
                    // reopened here when needed.
                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPIT.Open();
                    }
                    new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                    TPITRMod1.strsql = "Delete from SalAllow10 where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "'";
                    Connect.RunSql(TPITRMod1.strsql);
                    // Same rebuild on SQL Server: the delete runs through Connect.RunSql, and one
                    // SqlCommand is reused for every row, with its parameters cleared after each
                    // execute.
                    TPITRMod1.strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)";
                    if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
                    {
                        TPITRMod1.cnTPIT.Open();
                    }
                    SqlCommand sqlCommand2 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
                    short lastAllowanceRow = checked((short)(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1));
                    short allowanceRow;
                    for (allowanceRow = 0; allowanceRow <= lastAllowanceRow; allowanceRow = checked((short)unchecked(allowanceRow + 1)))
                    {
                        sqlCommand2.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                        sqlCommand2.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                        sqlCommand2.Parameters.AddWithValue("EmployerId", employerId.ToString());
                        sqlCommand2.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[allowanceRow, 0].Text);
                        sqlCommand2.Parameters.AddWithValue("AllowAmount", Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR2_26.sprOtherAllowanceDetails_Sheet1.Cells[allowanceRow, 1].Value)));
                        sqlCommand2.ExecuteNonQuery();
                        sqlCommand2.Parameters.Clear();
                    }
                    Sal_17Type2021(lnAssNoNew, employerId, ITRName);
                }
            }
            // The ITR2 branch ends here whether or not the gross salary was non-zero.
            return;
        }
        // After "1" and "2", only "4" goes on. Any other name returns without writing anything.
        if (Operators.CompareString(iTRName, "4", false) != 0)
        {
            return;
        }
        // The ITR4 save follows the ITR1 pattern using frmITR4_26 and its TDS-on-salary grid. A
        // zero or blank salary income skips it and keeps the stored rows.
        if (Conversion.Val(MyProject.Forms.frmITR4_26.txtSalIncome.Text) != 0.0)
        {
            TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            Connect.RunSql(TPITRMod1.strsql);
            string employerName = "";
            // Takes the first non-blank employer name from column 0 of the TDS grid. An empty grid
            // gives a bound of -1 and leaves the name empty.
            int lastTdsRow = checked(MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.NonEmptyRowCount - 1);
            int tdsRow = 0;
            while (tdsRow <= lastTdsRow)
            {
                if (Operators.CompareString(MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.Cells[tdsRow, 0].Text, "", false) != 0)
                {
                    employerName = MyProject.Forms.frmITR4_26.sprTDSOnSalary_Sheet1.Cells[tdsRow, 0].Text;
                    break;
                }
                tdsRow = checked(tdsRow + 1);
            }
            if (Operators.CompareString(employerName, "", false) != 0)
            {
                // The id is looked up by employer name with quotes doubled. Val of the result's
                // text, rounded and cast with overflow checking, becomes itr4EmployerId;
                // non-numeric text gives 0.
                TPITRMod1.strsql = "select EmpId from EmployerDetails where EmpName='" + Strings.Replace(employerName, "'", "''") + "'";
                itr4EmployerId = checked((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql).ToString())));
            }
            // The MySQL path returns at its own end. The SQL Server path follows after this block
            // without an else.
            if (TPITRMod1.blnIsMySql)
            {
                TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";
                if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
                {
                    TPITRMod1.cnTPITMysql.Open();
                }
                MySqlCommand mySqlCommand5 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
                mySqlCommand5.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
                mySqlCommand5.Parameters.AddWithValue("AY", TPITRMod1.strAY);
                mySqlCommand5.Parameters.AddWithValue("EmployerId", itr4EmployerId.ToString());
                mySqlCommand5.Parameters.AddWithValue("EmployerName", employerName);
                mySqlCommand5.Parameters.AddWithValue("SalaryProvision", Conversion.Val(MyProject.Forms.frmITR4_26.txtSal.Text));
                mySqlCommand5.Parameters.AddWithValue("ValuePerk", Conversion.Val(MyProject.Forms.frmITR4_26.txtSalPer.Text));
                mySqlCommand5.Parameters.AddWithValue("ProfitLieo", Conversion.Val(MyProject.Forms.frmITR4_26.txtSalLieu.Text));
                // TotalSalary is the sum of the three salary boxes. For example, 300000 + 0 +
                // 10000 gives 310000.
                mySqlCommand5.Parameters.AddWithValue("TotalSalary", Conversion.Val(MyProject.Forms.frmITR4_26.txtSal.Text) + Conversion.Val(MyProject.Forms.frmITR4_26.txtSalPer.Text) + Conversion.Val(MyProject.Forms.frmITR4_26.txtSalLieu.Text));
                mySqlCommand5.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(MyProject.Forms.frmITR4_26.txtSalAllow.Text));
                // SalaryIncome adds txtSal16iaDed back onto txtSalIncome. For example, 250000 +
                // 50000 gives 300000.
                mySqlCommand5.Parameters.AddWithValue("SalaryIncome", Conversion.Val(MyProject.Forms.frmITR4_26.txtSalIncome.Text) + Conversion.Val(MyProject.Forms.frmITR4_26.txtSal16iaDed.Text));
                mySqlCommand5.Parameters.AddWithValue("ProfTax", Conversion.Val(MyProject.Forms.frmITR4_26.txtSal16iiiDed.Text));
                mySqlCommand5.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(MyProject.Forms.frmITR4_26.txtSal16iiDed.Text));
                mySqlCommand5.Parameters.AddWithValue("SalFromForm16", "Yes");
                mySqlCommand5.Parameters.AddWithValue("EmplomentType", MyProject.Forms.frmITR4_26.cboEmployerCategory.Text);
                mySqlCommand5.Parameters.AddWithValue("SrNo", 1);
                mySqlCommand5.ExecuteNonQuery();
                // The breakdown tables are emptied for this assessee and year before the non-zero
                // components and allowances are written again.
                TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "' ";
                Connect.RunSql(TPITRMod1.strsql);
                TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "' ";
                Connect.RunSql(TPITRMod1.strsql);
                if (Conversion.Val(MyProject.Forms.frmITR4_26.txtSal.Text) != 0.0)
                {
                    // Each non-zero component row is written with EmployerId 1 and its SalType
                    // tag. Only the first row has a description.
                    TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversion.Val(MyProject.Forms.frmITR4_26.txtSal.Text) + "','17(1)')";
                    Connect.RunSql(TPITRMod1.strsql);
                }
                if (Conversion.Val(MyProject.Forms.frmITR4_26.txtSalPer.Text) != 0.0)
                {
                    TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(MyProject.Forms.frmITR4_26.txtSalPer.Text) + "','17(2)')";
                    Connect.RunSql(TPITRMod1.strsql);
                }
                if (Conversion.Val(MyProject.Forms.frmITR4_26.txtSalLieu.Text) != 0.0)
                {
                    TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(MyProject.Forms.frmITR4_26.txtSalLieu.Text) + "','17(3)')";
                    Connect.RunSql(TPITRMod1.strsql);
                }
                // Copies every non-empty allowance-grid row: column 0's text as the description
                // and column 2's value as the amount. A checked short cast throws for grids with
                // more than 32768 rows.
                short lastAllowanceRow = checked((short)(MyProject.Forms.frmITR4_26.sprSalAllowance_Sheet1.NonEmptyRowCount - 1));
                short allowanceRow = 0;
                while (allowanceRow <= lastAllowanceRow)
                {
                    TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'" + Strings.Replace(MyProject.Forms.frmITR4_26.sprSalAllowance_Sheet1.Cells[allowanceRow, 0].Text, "'", "''") + "','" + Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR4_26.sprSalAllowance_Sheet1.Cells[allowanceRow, 2].Value)) + "')";
                    Connect.RunSql(TPITRMod1.strsql);
                    allowanceRow = checked((short)unchecked(allowanceRow + 1));
                }
                // Returning here stops the SQL Server statements below from running after a MySQL
                // save.
                return;
            }
            // Reached only when blnIsMySql is false. The same fifteen values are sent through a
            // SqlCommand on cnTPIT.
            TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";
            if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
            {
                TPITRMod1.cnTPIT.Open();
            }
            SqlCommand sqlCommand3 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
            sqlCommand3.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
            sqlCommand3.Parameters.AddWithValue("AY", TPITRMod1.strAY);
            sqlCommand3.Parameters.AddWithValue("EmployerId", itr4EmployerId.ToString());
            sqlCommand3.Parameters.AddWithValue("EmployerName", employerName);
            sqlCommand3.Parameters.AddWithValue("SalaryProvision", Conversion.Val(MyProject.Forms.frmITR4_26.txtSal.Text));
            sqlCommand3.Parameters.AddWithValue("ValuePerk", Conversion.Val(MyProject.Forms.frmITR4_26.txtSalPer.Text));
            sqlCommand3.Parameters.AddWithValue("ProfitLieo", Conversion.Val(MyProject.Forms.frmITR4_26.txtSalLieu.Text));
            sqlCommand3.Parameters.AddWithValue("TotalSalary", Conversion.Val(MyProject.Forms.frmITR4_26.txtSal.Text) + Conversion.Val(MyProject.Forms.frmITR4_26.txtSalPer.Text) + Conversion.Val(MyProject.Forms.frmITR4_26.txtSalLieu.Text));
            sqlCommand3.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(MyProject.Forms.frmITR4_26.txtSalAllow.Text));
            // Same SalaryIncome sum as the MySQL path, so both databases store identical totals.
            sqlCommand3.Parameters.AddWithValue("SalaryIncome", Conversion.Val(MyProject.Forms.frmITR4_26.txtSalIncome.Text) + Conversion.Val(MyProject.Forms.frmITR4_26.txtSal16iaDed.Text));
            sqlCommand3.Parameters.AddWithValue("ProfTax", Conversion.Val(MyProject.Forms.frmITR4_26.txtSal16iiiDed.Text));
            sqlCommand3.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(MyProject.Forms.frmITR4_26.txtSal16iiDed.Text));
            sqlCommand3.Parameters.AddWithValue("SalFromForm16", "Yes");
            sqlCommand3.Parameters.AddWithValue("EmplomentType", MyProject.Forms.frmITR4_26.cboEmployerCategory.Text);
            sqlCommand3.Parameters.AddWithValue("SrNo", 1);
            sqlCommand3.ExecuteNonQuery();
            // As in the MySQL path, both breakdown tables are cleared for this assessee and year
            // before re-inserting.
            TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "' ";
            Connect.RunSql(TPITRMod1.strsql);
            TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + lnAssNoNew.ToString() + " and AY='" + TPITRMod1.strAY + "' ";
            Connect.RunSql(TPITRMod1.strsql);
            if (Conversion.Val(MyProject.Forms.frmITR4_26.txtSal.Text) != 0.0)
            {
                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversion.Val(MyProject.Forms.frmITR4_26.txtSal.Text) + "','17(1)')";
                Connect.RunSql(TPITRMod1.strsql);
            }
            if (Conversion.Val(MyProject.Forms.frmITR4_26.txtSalPer.Text) != 0.0)
            {
                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(MyProject.Forms.frmITR4_26.txtSalPer.Text) + "','17(2)')";
                Connect.RunSql(TPITRMod1.strsql);
            }
            if (Conversion.Val(MyProject.Forms.frmITR4_26.txtSalLieu.Text) != 0.0)
            {
                TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'','" + Conversion.Val(MyProject.Forms.frmITR4_26.txtSalLieu.Text) + "','17(3)')";
                Connect.RunSql(TPITRMod1.strsql);
            }
            // The same allowance copy written as a for loop: one SalAllow10 row per non-empty grid
            // row, with EmployerId 1.
            short lastRow = checked((short)(MyProject.Forms.frmITR4_26.sprSalAllowance_Sheet1.NonEmptyRowCount - 1));
            short row;
            for (row = 0; row <= lastRow; row = checked((short)unchecked(row + 1)))
            {
                TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + lnAssNoNew.ToString() + ",'" + TPITRMod1.strAY + "',1,'" + Strings.Replace(MyProject.Forms.frmITR4_26.sprSalAllowance_Sheet1.Cells[row, 0].Text, "'", "''") + "','" + Conversion.Val(RuntimeHelpers.GetObjectValue(MyProject.Forms.frmITR4_26.sprSalAllowance_Sheet1.Cells[row, 2].Value)) + "')";
                Connect.RunSql(TPITRMod1.strsql);
            }
        }
    }
}
