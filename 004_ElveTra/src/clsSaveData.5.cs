/*
 * Saves the salary section of a return for one assessee and assessment year, covering ITR-1, ITR-4
 * and ITR-2 entry forms. It reads the values from the form singletons and writes them to SQL
 * Server or MySQL, picked by TPITRMod1.blnIsMySql. It always deletes first and then inserts, so
 * saving again replaces the rows for that assessee and year rather than adding to them. The SQL
 * text passes through the shared TPITRMod1.strsql field, and the shared connections are opened
 * only when they are not already open. The ITR-1 and ITR-4 paths write a single employer header.
 * The ITR-2 path writes one header per employer grid row and adds any unknown employer to
 * EmployerDetails.
 */
using System;
using System.Data;
using System.Data.SqlClient;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using Microsoft.CSharp;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;


namespace ElveTra
{
	public partial class clsSaveData
	{

		/// <summary>
		/// Chooses a path from ITRName: "1" reads frmITR1_25, "4" reads frmITR4_25 and "2" reads
		/// frmITR2_25. Any other value returns before any database call. lnAssNoNew and
		/// TPITRMod1.strAY together identify every row that is deleted or inserted. The comparisons
		/// use Operators.CompareString with binary compare, so only the exact strings "1", "4" and
		/// "2" match.
		/// </summary>
		private void SaveSalary2025(string ITRName, long lnAssNoNew)
		{
			// The nesting is inverted: ITR-1 takes the outer else, ITR-4 takes the inner else, and
			// only "2" falls through the ifs to the ITR-2 block after them.
			if (Operators.CompareString(ITRName, "1", false) != 0)
			{
				if (Operators.CompareString(ITRName, "4", false) != 0)
				{
					if (Operators.CompareString(ITRName, "2", false) != 0)
					{
						// Any ITR name other than "1", "4" or "2" ends here with nothing read or
						// written.
						return;
					}
				}
				else
				{
					// Conversion.Val reads the leading number of the text and gives 0 for blank or
					// non-numeric input. So an empty or zero salary income skips this whole block
					// and leaves any saved rows as they are. Control then reaches the return
					// below.
					if (Conversion.Val(frmITR4_25.Default.txtSalIncome.Text) != 0.0)
					{
						// The delete runs before the insert, so a repeat save holds one header row
						// rather than two. The assessee number and year are concatenated into the
						// SQL text.
						TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "'";
						Connect.RunSql(TPITRMod1.strsql);
						string EmpName = "";
						int EmpId = 0;
						// NonEmptyRowCount of zero gives -1 here, and the search loop then does
						// not run, so EmpName stays empty.
						int num = checked(frmITR4_25.Default.sprTDSOnSalary.Sheets[0].NonEmptyRowCount - 1);
						
						// Takes the first row whose column 0 is not blank as the employer name and
						// stops there. Later rows in the grid are not used.
						for (int index = 0; index <= num; index = checked(index + 1))
						{
							if (Operators.CompareString(frmITR4_25.Default.sprTDSOnSalary.Sheets[0].Cells[index, 0].Text, "", false) != 0)
							{
								EmpName = frmITR4_25.Default.sprTDSOnSalary.Sheets[0].Cells[index, 0].Text;
								break;
							}
						}
						// The lookup runs only when a name was found. Otherwise EmpId stays 0 and
						// the header is saved with employer id 0 and an empty name.
						if (Operators.CompareString(EmpName, "", false) != 0)
						{
							TPITRMod1.strsql = "select EmpId from EmployerDetails where EmpName='" + EscapeSqlText(EmpName) + "'";
							// The scalar result goes through text and Val and is then rounded into
							// an int. A result of "12" gives 12, and non-numeric text gives 0.
							// checked makes a value outside the int range throw instead of
							// wrapping.
							EmpId = checked((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())));
						}
						// The SQL Server branch and the MySQL branch write the same tables with
						// the same values. Only the command and connection types differ.
						if (!TPITRMod1.blnIsMySql)
						{
							TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";
							// The shared connection is opened on demand, and this path leaves it
							// open after the insert.
							if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
							{
								TPITRMod1.cnTPIT.Open();
							}
							SqlCommand selectCommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
							selectCommand.Parameters.AddWithValue("AssesseeNo", Conversions.ToString(lnAssNoNew));
							selectCommand.Parameters.AddWithValue("AY", TPITRMod1.strAY);
							selectCommand.Parameters.AddWithValue("EmployerId", Conversions.ToString(EmpId));
							selectCommand.Parameters.AddWithValue("EmployerName", EmpName);
							selectCommand.Parameters.AddWithValue("SalaryProvision", Conversion.Val(frmITR4_25.Default.txtSal.Text));
							selectCommand.Parameters.AddWithValue("ValuePerk", Conversion.Val(frmITR4_25.Default.txtSalPer.Text));
							selectCommand.Parameters.AddWithValue("ProfitLieo", Conversion.Val(frmITR4_25.Default.txtSalLieu.Text));
							// TotalSalary is the sum of the three salary boxes. For example,
							// 500000 + 20000 + 5000 gives 525000.
							selectCommand.Parameters.AddWithValue("TotalSalary", Conversion.Val(frmITR4_25.Default.txtSal.Text) + Conversion.Val(frmITR4_25.Default.txtSalPer.Text) + Conversion.Val(frmITR4_25.Default.txtSalLieu.Text));
							selectCommand.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(frmITR4_25.Default.txtSalAllow.Text));
							// SalaryIncome adds txtSal16iaDed back onto txtSalIncome. For example,
							// 450000 + 50000 is stored as 500000.
							selectCommand.Parameters.AddWithValue("SalaryIncome", Conversion.Val(frmITR4_25.Default.txtSalIncome.Text) + Conversion.Val(frmITR4_25.Default.txtSal16iaDed.Text));
							selectCommand.Parameters.AddWithValue("ProfTax", Conversion.Val(frmITR4_25.Default.txtSal16iiiDed.Text));
							selectCommand.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(frmITR4_25.Default.txtSal16iiDed.Text));
							selectCommand.Parameters.AddWithValue("SalFromForm16", "Yes");
							selectCommand.Parameters.AddWithValue("EmplomentType", frmITR4_25.Default.cboEmployerCategory.Text);
							// Only one header row is written here, so its serial number is fixed
							// at 1.
							selectCommand.Parameters.AddWithValue("SrNo", 1);
							selectCommand.ExecuteNonQuery();
							// Both detail tables are cleared after the header insert, so the rows
							// below replace any left from an earlier save.
							TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "' ";
							Connect.RunSql(TPITRMod1.strsql);
							TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "' ";
							Connect.RunSql(TPITRMod1.strsql);
							// Each salary component gets its own Sal_17desc row only when it is
							// non-zero, with EmployerId fixed at 1. The 17(1) row is labelled
							// 'Basic Salary'.
							if (Conversion.Val(frmITR4_25.Default.txtSal.Text) != 0.0)
							{
								TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversions.ToString(Conversion.Val(frmITR4_25.Default.txtSal.Text)) + "','17(1)')";
								Connect.RunSql(TPITRMod1.strsql);
							}
							if (Conversion.Val(frmITR4_25.Default.txtSalPer.Text) != 0.0)
							{
								// The 17(2) row, built from the perquisite box, has an empty
								// description.
								TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'','" + Conversions.ToString(Conversion.Val(frmITR4_25.Default.txtSalPer.Text)) + "','17(2)')";
								Connect.RunSql(TPITRMod1.strsql);
							}
							if (Conversion.Val(frmITR4_25.Default.txtSalLieu.Text) != 0.0)
							{
								// The 17(3) row, built from the profit-in-lieu box, also has an
								// empty description. A zero amount writes no row.
								TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'','" + Conversions.ToString(Conversion.Val(frmITR4_25.Default.txtSalLieu.Text)) + "','17(3)')";
								Connect.RunSql(TPITRMod1.strsql);
							}
							// One SalAllow10 row is written per non-empty row of the allowance
							// grid. An empty grid gives -1 and no rows.
							int num8 = checked(frmITR4_25.Default.sprSalAllowance.Sheets[0].NonEmptyRowCount - 1);
							
							// The counter is narrowed to short inside a checked context, so a
							// count past 32767 would throw OverflowException. Grids of normal size
							// are not affected.
							for (int i = 0; i <= num8; i = checked((short)unchecked(i + 1)))
							{
								// The description comes from the text of column 0, escaped through
								// EscapeSqlText. The amount is the Val of the value in column 2,
								// and EmployerId is the literal 1.
								TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'" + EscapeSqlText(frmITR4_25.Default.sprSalAllowance.Sheets[0].Cells[i, 0].Text) + "','" + Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR4_25.Default.sprSalAllowance.Sheets[0].Cells[i, 2].Value))) + "')";
								Connect.RunSql(TPITRMod1.strsql);
							}
						}
						else
						{
							// This is the MySQL form of the ITR-4 save. It runs the same header
							// insert and detail rewrites against cnTPITMysql.
							TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";
							if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
							{
								TPITRMod1.cnTPITMysql.Open();
							}
							// The parameters have the same names and values as the SQL Server
							// command above, so the two providers store the same header.
							MySqlCommand selectCommand2 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
							selectCommand2.Parameters.AddWithValue("AssesseeNo", Conversions.ToString(lnAssNoNew));
							selectCommand2.Parameters.AddWithValue("AY", TPITRMod1.strAY);
							selectCommand2.Parameters.AddWithValue("EmployerId", Conversions.ToString(EmpId));
							selectCommand2.Parameters.AddWithValue("EmployerName", EmpName);
							selectCommand2.Parameters.AddWithValue("SalaryProvision", Conversion.Val(frmITR4_25.Default.txtSal.Text));
							selectCommand2.Parameters.AddWithValue("ValuePerk", Conversion.Val(frmITR4_25.Default.txtSalPer.Text));
							selectCommand2.Parameters.AddWithValue("ProfitLieo", Conversion.Val(frmITR4_25.Default.txtSalLieu.Text));
							selectCommand2.Parameters.AddWithValue("TotalSalary", Conversion.Val(frmITR4_25.Default.txtSal.Text) + Conversion.Val(frmITR4_25.Default.txtSalPer.Text) + Conversion.Val(frmITR4_25.Default.txtSalLieu.Text));
							selectCommand2.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(frmITR4_25.Default.txtSalAllow.Text));
							selectCommand2.Parameters.AddWithValue("SalaryIncome", Conversion.Val(frmITR4_25.Default.txtSalIncome.Text) + Conversion.Val(frmITR4_25.Default.txtSal16iaDed.Text));
							selectCommand2.Parameters.AddWithValue("ProfTax", Conversion.Val(frmITR4_25.Default.txtSal16iiiDed.Text));
							selectCommand2.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(frmITR4_25.Default.txtSal16iiDed.Text));
							selectCommand2.Parameters.AddWithValue("SalFromForm16", "Yes");
							selectCommand2.Parameters.AddWithValue("EmplomentType", frmITR4_25.Default.cboEmployerCategory.Text);
							selectCommand2.Parameters.AddWithValue("SrNo", 1);
							selectCommand2.ExecuteNonQuery();
							// The detail tables are cleared only after the header insert, as in
							// the SQL Server branch.
							TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "' ";
							Connect.RunSql(TPITRMod1.strsql);
							TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "' ";
							Connect.RunSql(TPITRMod1.strsql);
							if (Conversion.Val(frmITR4_25.Default.txtSal.Text) != 0.0)
							{
								TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversions.ToString(Conversion.Val(frmITR4_25.Default.txtSal.Text)) + "','17(1)')";
								Connect.RunSql(TPITRMod1.strsql);
							}
							if (Conversion.Val(frmITR4_25.Default.txtSalPer.Text) != 0.0)
							{
								TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'','" + Conversions.ToString(Conversion.Val(frmITR4_25.Default.txtSalPer.Text)) + "','17(2)')";
								Connect.RunSql(TPITRMod1.strsql);
							}
							if (Conversion.Val(frmITR4_25.Default.txtSalLieu.Text) != 0.0)
							{
								TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'','" + Conversions.ToString(Conversion.Val(frmITR4_25.Default.txtSalLieu.Text)) + "','17(3)')";
								Connect.RunSql(TPITRMod1.strsql);
							}
							// The allowance rows are rebuilt from the same grid, columns and fixed
							// EmployerId of 1 as in the SQL Server branch.
							int num9 = checked(frmITR4_25.Default.sprSalAllowance.Sheets[0].NonEmptyRowCount - 1);
							
							for (int i = 0; i <= num9; i = checked((short)unchecked(i + 1)))
							{
								TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'" + EscapeSqlText(frmITR4_25.Default.sprSalAllowance.Sheets[0].Cells[i, 0].Text) + "','" + Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR4_25.Default.sprSalAllowance.Sheets[0].Cells[i, 2].Value))) + "')";
								Connect.RunSql(TPITRMod1.strsql);
							}
						}
					}
					// This return keeps the ITR-4 path from falling into the ITR-2 code below,
					// whether or not the salary block ran.
					return;
				}
			}
			else
			{
				// For ITR-1, a zero or non-numeric salary income returns before the delete, so
				// saved rows stay as they are.
				if (Conversion.Val(frmITR1_25.Default.txtSalIncome.Text) == 0.0)
				{
					return;
				}
				// The old header is removed first, so the insert below leaves a single row for
				// this assessee and year.
				TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "'";
				Connect.RunSql(TPITRMod1.strsql);
				string EmpName = "";
				int EmpId = 0;
				// The ITR-1 employer name comes from the first non-blank cell in column 0 of
				// sprTDS16AB. If every row is blank, EmpName stays empty.
				int num2 = checked(frmITR1_25.Default.sprTDS16AB.Sheets[0].NonEmptyRowCount - 1);
				for (int index = 0; index <= num2; index = checked(index + 1))
				{
					if (Operators.CompareString(frmITR1_25.Default.sprTDS16AB.Sheets[0].Cells[index, 0].Text, "", false) != 0)
					{
						EmpName = frmITR1_25.Default.sprTDS16AB.Sheets[0].Cells[index, 0].Text;
						break;
					}
				}
				// Without a name there is no lookup, and the header keeps EmpId 0.
				if (Operators.CompareString(EmpName, "", false) != 0)
				{
					TPITRMod1.strsql = "select EmpId from EmployerDetails where EmpName='" + EscapeSqlText(EmpName) + "'";
					EmpId = checked((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())));
				}
				// The branches for the two providers mirror each other, as in the ITR-4 path.
				if (!TPITRMod1.blnIsMySql)
				{
					TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";
					if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
					{
						TPITRMod1.cnTPIT.Open();
					}
					SqlCommand selectCommand3 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
					selectCommand3.Parameters.AddWithValue("AssesseeNo", Conversions.ToString(lnAssNoNew));
					selectCommand3.Parameters.AddWithValue("AY", TPITRMod1.strAY);
					selectCommand3.Parameters.AddWithValue("EmployerId", Conversions.ToString(EmpId));
					selectCommand3.Parameters.AddWithValue("EmployerName", EmpName);
					selectCommand3.Parameters.AddWithValue("SalaryProvision", Conversion.Val(frmITR1_25.Default.txtSal.Text));
					selectCommand3.Parameters.AddWithValue("ValuePerk", Conversion.Val(frmITR1_25.Default.txtSalPer.Text));
					selectCommand3.Parameters.AddWithValue("ProfitLieo", Conversion.Val(frmITR1_25.Default.txtSalLieu.Text));
					// This uses the same sum as ITR-4: basic + perquisites + profit in lieu, taken
					// from frmITR1_25.
					selectCommand3.Parameters.AddWithValue("TotalSalary", Conversion.Val(frmITR1_25.Default.txtSal.Text) + Conversion.Val(frmITR1_25.Default.txtSalPer.Text) + Conversion.Val(frmITR1_25.Default.txtSalLieu.Text));
					selectCommand3.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(frmITR1_25.Default.txtSalAllow.Text));
					// txtSal16iaDed is added back onto txtSalIncome before it is stored as
					// SalaryIncome.
					selectCommand3.Parameters.AddWithValue("SalaryIncome", Conversion.Val(frmITR1_25.Default.txtSalIncome.Text) + Conversion.Val(frmITR1_25.Default.txtSal16iaDed.Text));
					selectCommand3.Parameters.AddWithValue("ProfTax", Conversion.Val(frmITR1_25.Default.txtSal16iiiDed.Text));
					selectCommand3.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(frmITR1_25.Default.txtSal16iiDed.Text));
					selectCommand3.Parameters.AddWithValue("SalFromForm16", "Yes");
					selectCommand3.Parameters.AddWithValue("EmplomentType", frmITR1_25.Default.cboEmployerCategory.Text);
					// The single-employer form always writes serial number 1.
					selectCommand3.Parameters.AddWithValue("SrNo", 1);
					selectCommand3.ExecuteNonQuery();
					// The Sal_17desc and SalAllow10 rows are rewritten after the header, not
					// before it.
					TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "' ";
					Connect.RunSql(TPITRMod1.strsql);
					TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "' ";
					Connect.RunSql(TPITRMod1.strsql);
					// A breakup row is written only for a non-zero component. The EmployerId
					// column is the literal 1.
					if (Conversion.Val(frmITR1_25.Default.txtSal.Text) != 0.0)
					{
						TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversions.ToString(Conversion.Val(frmITR1_25.Default.txtSal.Text)) + "','17(1)')";
						Connect.RunSql(TPITRMod1.strsql);
					}
					if (Conversion.Val(frmITR1_25.Default.txtSalPer.Text) != 0.0)
					{
						TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'','" + Conversions.ToString(Conversion.Val(frmITR1_25.Default.txtSalPer.Text)) + "','17(2)')";
						Connect.RunSql(TPITRMod1.strsql);
					}
					if (Conversion.Val(frmITR1_25.Default.txtSalLieu.Text) != 0.0)
					{
						TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'','" + Conversions.ToString(Conversion.Val(frmITR1_25.Default.txtSalLieu.Text)) + "','17(3)')";
						Connect.RunSql(TPITRMod1.strsql);
					}
					// An empty allowance grid makes the bound -1, so no SalAllow10 rows are
					// written.
					int num10 = checked(frmITR1_25.Default.sprSalAllowance.Sheets[0].NonEmptyRowCount - 1);
					
					// The checked narrowing to short caps the rows this loop can reach at 32767.
					for (int i = 0; i <= num10; i = checked((short)unchecked(i + 1)))
					{
						TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'" + EscapeSqlText(frmITR1_25.Default.sprSalAllowance.Sheets[0].Cells[i, 0].Text) + "','" + Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR1_25.Default.sprSalAllowance.Sheets[0].Cells[i, 2].Value))) + "')";
						Connect.RunSql(TPITRMod1.strsql);
					}
				}
				else
				{
					// This is the MySQL form of the ITR-1 save, with the same statements and
					// values through cnTPITMysql.
					TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,SalaryIncome,ProfTax,SalFromForm16,EntertainmentAllow,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@SalaryIncome,@ProfTax,@SalFromForm16,@EntertainmentAllow,@EmplomentType,@SrNo)";
					if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
					{
						TPITRMod1.cnTPITMysql.Open();
					}
					MySqlCommand selectCommand4 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
					selectCommand4.Parameters.AddWithValue("AssesseeNo", Conversions.ToString(lnAssNoNew));
					selectCommand4.Parameters.AddWithValue("AY", TPITRMod1.strAY);
					selectCommand4.Parameters.AddWithValue("EmployerId", Conversions.ToString(EmpId));
					selectCommand4.Parameters.AddWithValue("EmployerName", EmpName);
					selectCommand4.Parameters.AddWithValue("SalaryProvision", Conversion.Val(frmITR1_25.Default.txtSal.Text));
					selectCommand4.Parameters.AddWithValue("ValuePerk", Conversion.Val(frmITR1_25.Default.txtSalPer.Text));
					selectCommand4.Parameters.AddWithValue("ProfitLieo", Conversion.Val(frmITR1_25.Default.txtSalLieu.Text));
					selectCommand4.Parameters.AddWithValue("TotalSalary", Conversion.Val(frmITR1_25.Default.txtSal.Text) + Conversion.Val(frmITR1_25.Default.txtSalPer.Text) + Conversion.Val(frmITR1_25.Default.txtSalLieu.Text));
					selectCommand4.Parameters.AddWithValue("AllowanceExempt", Conversion.Val(frmITR1_25.Default.txtSalAllow.Text));
					selectCommand4.Parameters.AddWithValue("SalaryIncome", Conversion.Val(frmITR1_25.Default.txtSalIncome.Text) + Conversion.Val(frmITR1_25.Default.txtSal16iaDed.Text));
					selectCommand4.Parameters.AddWithValue("ProfTax", Conversion.Val(frmITR1_25.Default.txtSal16iiiDed.Text));
					selectCommand4.Parameters.AddWithValue("EntertainmentAllow", Conversion.Val(frmITR1_25.Default.txtSal16iiDed.Text));
					selectCommand4.Parameters.AddWithValue("SalFromForm16", "Yes");
					selectCommand4.Parameters.AddWithValue("EmplomentType", frmITR1_25.Default.cboEmployerCategory.Text);
					selectCommand4.Parameters.AddWithValue("SrNo", 1);
					// The header is inserted before the breakup rows are cleared and rewritten,
					// the same order as the SQL Server branch.
					selectCommand4.ExecuteNonQuery();
					TPITRMod1.strsql = "Delete From Sal_17desc where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "' ";
					Connect.RunSql(TPITRMod1.strsql);
					TPITRMod1.strsql = "Delete From SalAllow10 where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "' ";
					Connect.RunSql(TPITRMod1.strsql);
					if (Conversion.Val(frmITR1_25.Default.txtSal.Text) != 0.0)
					{
						TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'Basic Salary','" + Conversions.ToString(Conversion.Val(frmITR1_25.Default.txtSal.Text)) + "','17(1)')";
						Connect.RunSql(TPITRMod1.strsql);
					}
					if (Conversion.Val(frmITR1_25.Default.txtSalPer.Text) != 0.0)
					{
						TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'','" + Conversions.ToString(Conversion.Val(frmITR1_25.Default.txtSalPer.Text)) + "','17(2)')";
						Connect.RunSql(TPITRMod1.strsql);
					}
					if (Conversion.Val(frmITR1_25.Default.txtSalLieu.Text) != 0.0)
					{
						TPITRMod1.strsql = "insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'','" + Conversions.ToString(Conversion.Val(frmITR1_25.Default.txtSalLieu.Text)) + "','17(3)')";
						Connect.RunSql(TPITRMod1.strsql);
					}
					// The allowance rows take the description from column 0 and the amount from
					// column 2, with EmployerId 1.
					int num11 = checked(frmITR1_25.Default.sprSalAllowance.Sheets[0].NonEmptyRowCount - 1);
					
					for (int i = 0; i <= num11; i = checked((short)unchecked(i + 1)))
					{
						TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "',1,'" + EscapeSqlText(frmITR1_25.Default.sprSalAllowance.Sheets[0].Cells[i, 0].Text) + "','" + Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR1_25.Default.sprSalAllowance.Sheets[0].Cells[i, 2].Value))) + "')";
						Connect.RunSql(TPITRMod1.strsql);
					}
				}
				// Returning here keeps ITR-1 out of the ITR-2 code below.
				return;
			}
			
			// This point is reached only when ITRName is "2". The delete runs even when the gross
			// salary turns out to be zero, so a zero total clears the headers and writes nothing
			// back.
			TPITRMod1.strsql = "Delete from SalaryForm16 where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "'";
			Connect.RunSql(TPITRMod1.strsql);
			// The entertainment amount is read once as text and reused for every employer row. For
			// example, a box holding "5000" stores "5000" on each header.
			string EmpEntertainmentAmount = Conversions.ToString(Conversion.Val(frmITR2_25.Default.txtSal16ii.Text));
			// A zero or non-numeric total gross salary stops the method here, leaving SalAllow10
			// as it is.
			if (Conversion.Val(frmITR2_25.Default.txtTotalGrossSalary.Text) != 0.0)
			{
				// EmpId is declared outside the loop, so after the loop it holds the id from the
				// last employer row. The allowance rewrite and the Sal_17Type2021 call below use
				// that value.
				int EmpId = 0;
				// One header is written per non-empty row of sprSalary. An empty grid gives -1 and
				// skips the loop.
				int num = checked(frmITR2_25.Default.sprSalary.Sheets[0].NonEmptyRowCount - 1);
				for (int i = 0; i <= num; i = checked((short)unchecked(i + 1)))
				{
					// Looks up the employer by the PAN text in column 1, escaped through
					// EscapeSqlText. A lookup that gives non-numeric text or 0 sends the row down
					// the insert path below.
					TPITRMod1.strsql = "select EmpId from EmployerDetails where PAN='" + EscapeSqlText(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 1].Text) + "'";
					EmpId = checked((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())));
					// An employer whose PAN is not found is added to EmployerDetails, and the new
					// key is used for the header.
					if (EmpId == 0)
					{
						if (!TPITRMod1.blnIsMySql)
						{
							TPITRMod1.strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)";
							// @@Identity is read through the same command object, and so through
							// the same connection and session, right after the insert. That is how
							// the new key is found. MySQL also accepts @@Identity as a session
							// variable.
							string sqlGetIdentity = "Select @@Identity";
							if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
							{
								TPITRMod1.cnTPIT.Open();
							}
							SqlCommand selectCommand = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
							// The employer name, PAN, address, city, state and PIN come from the
							// text of columns 0 to 5 of the same grid row.
							selectCommand.Parameters.AddWithValue("EmpName", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 0].Text);
							selectCommand.Parameters.AddWithValue("PAN", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 1].Text);
							selectCommand.Parameters.AddWithValue("EmpAddress", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 2].Text);
							selectCommand.Parameters.AddWithValue("EmpCity", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 3].Text);
							selectCommand.Parameters.AddWithValue("EmpState", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 4].Text);
							selectCommand.Parameters.AddWithValue("PIN", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 5].Text);
							selectCommand.ExecuteNonQuery();
							selectCommand.CommandText = sqlGetIdentity;
							// ExecuteScalar returns the identity as an object, and
							// Conversions.ToInteger turns it into the int used for EmployerId.
							EmpId = Conversions.ToInteger(selectCommand.ExecuteScalar());
						}
						else
						{
							// This is the MySQL form of the employer insert, reading the new key
							// the same way on cnTPITMysql.
							TPITRMod1.strsql = "Insert into EmployerDetails(EmpName,EmpAddress,EmpCity,EmpState,PIN,PAN) values(@EmpName,@EmpAddress,@EmpCity,@EmpState,@PIN,@PAN)";
							string sqlGetIdentity = "Select @@Identity";
							if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
							{
								TPITRMod1.cnTPITMysql.Open();
							}
							MySqlCommand selectCommand2 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
							selectCommand2.Parameters.AddWithValue("EmpName", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 0].Text);
							selectCommand2.Parameters.AddWithValue("PAN", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 1].Text);
							selectCommand2.Parameters.AddWithValue("EmpAddress", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 2].Text);
							selectCommand2.Parameters.AddWithValue("EmpCity", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 3].Text);
							selectCommand2.Parameters.AddWithValue("EmpState", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 4].Text);
							selectCommand2.Parameters.AddWithValue("PIN", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 5].Text);
							selectCommand2.ExecuteNonQuery();
							selectCommand2.CommandText = sqlGetIdentity;
							EmpId = Conversions.ToInteger(selectCommand2.ExecuteScalar());
						}
					}
					// Each employer row gets a header, written with whichever provider is
					// selected.
					if (!TPITRMod1.blnIsMySql)
					{
						TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)";
						if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
						{
							TPITRMod1.cnTPIT.Open();
						}
						SqlCommand selectCommand3 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
						selectCommand3.Parameters.AddWithValue("AssesseeNo", Conversions.ToString(lnAssNoNew));
						selectCommand3.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						selectCommand3.Parameters.AddWithValue("EmployerId", Conversions.ToString(EmpId));
						selectCommand3.Parameters.AddWithValue("EmployerName", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 0].Text);
						// The salary amounts are read from the Value of the cells, not their Text,
						// and then passed through Val. Blank cells therefore store 0.
						selectCommand3.Parameters.AddWithValue("SalaryProvision", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 2].Value)));
						selectCommand3.Parameters.AddWithValue("ValuePerk", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 4].Value)));
						selectCommand3.Parameters.AddWithValue("ProfitLieo", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 6].Value)));
						selectCommand3.Parameters.AddWithValue("TotalSalary", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 8].Value)));
						// AllowanceExempt, EntertainmentAllow and ProfTax come from totals on the
						// form, not from the grid row. Every employer's header gets the same
						// values for these three.
						selectCommand3.Parameters.AddWithValue("AllowanceExempt", frmITR2_25.Default.txtTotalOtherAllowance.Text);
						selectCommand3.Parameters.AddWithValue("EntertainmentAllow", EmpEntertainmentAmount);
						selectCommand3.Parameters.AddWithValue("SalaryIncome", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 12].Value)));
						selectCommand3.Parameters.AddWithValue("ProfTax", frmITR2_25.Default.txtSal16iii.Text);
						selectCommand3.Parameters.AddWithValue("EmplomentType", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 9].Text);
						selectCommand3.Parameters.AddWithValue("SalFromForm16", "Yes");
						// SrNo is the 1-based position of the row in the grid. The first employer
						// is 1 and the second is 2.
						selectCommand3.Parameters.AddWithValue("SrNo", checked(i + 1));
						selectCommand3.ExecuteNonQuery();
						// Closing here closes the shared cnTPIT. Later steps that use it reopen it
						// through their State checks.
						selectCommand3.Connection.Close();
						// The count is narrowed to short under checked, so a sheet of more than
						// 32768 non-empty rows throws OverflowException.
						int num3 = checked((short)(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].NonEmptyRowCount - 1));
						for (int i3 = 0; i3 <= num3; i3 = checked((short)unchecked(i3 + 1)))
						{
							// Column 0 of the allowance grid holds an employer serial number. A
							// row is written for this employer only when that number equals i + 1,
							// so a row tagged 2 goes with the second employer. EmployerId is
							// filled with that serial number, not with EmpId.
							if (Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i3, 0].Value)) == checked(i + 1))
							{
								TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "'," + Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i3, 0].Value))) + ",'" + EscapeSqlText(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i3, 1].Text) + "','" + Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i3, 2].Value))) + "')";
								Connect.RunSql(TPITRMod1.strsql);
							}
						}
					}
					else
					{
						// This is the MySQL form of the per-employer header and tagged allowance
						// rows, with the same values and order.
						TPITRMod1.strsql = "Insert into SalaryForm16 (AssesseeNo,AY,EmployerName,EmployerId,SalaryProvision,ValuePerk,ProfitLieo,TotalSalary,AllowanceExempt,EntertainmentAllow,SalaryIncome,ProfTax,SalFromForm16,EmplomentType,SrNo)Values(@AssesseeNo,@AY,@EmployerName,@EmployerId,@SalaryProvision,@ValuePerk,@ProfitLieo,@TotalSalary,@AllowanceExempt,@EntertainmentAllow,@SalaryIncome,@ProfTax,@SalFromForm16,@EmplomentType,@SrNo)";
						if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
						{
							TPITRMod1.cnTPITMysql.Open();
						}
						MySqlCommand selectCommand4 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
						selectCommand4.Parameters.AddWithValue("AssesseeNo", Conversions.ToString(lnAssNoNew));
						selectCommand4.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						selectCommand4.Parameters.AddWithValue("EmployerId", Conversions.ToString(EmpId));
						selectCommand4.Parameters.AddWithValue("EmployerName", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 0].Text);
						selectCommand4.Parameters.AddWithValue("SalaryProvision", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 2].Value)));
						selectCommand4.Parameters.AddWithValue("ValuePerk", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 4].Value)));
						selectCommand4.Parameters.AddWithValue("ProfitLieo", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 6].Value)));
						selectCommand4.Parameters.AddWithValue("TotalSalary", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 8].Value)));
						selectCommand4.Parameters.AddWithValue("AllowanceExempt", frmITR2_25.Default.txtTotalOtherAllowance.Text);
						selectCommand4.Parameters.AddWithValue("EntertainmentAllow", EmpEntertainmentAmount);
						selectCommand4.Parameters.AddWithValue("SalaryIncome", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 12].Value)));
						selectCommand4.Parameters.AddWithValue("ProfTax", frmITR2_25.Default.txtSal16iii.Text);
						selectCommand4.Parameters.AddWithValue("EmplomentType", frmITR2_25.Default.sprSalary.Sheets[0].Cells[i, 9].Text);
						selectCommand4.Parameters.AddWithValue("SalFromForm16", "Yes");
						selectCommand4.Parameters.AddWithValue("SrNo", checked(i + 1));
						selectCommand4.ExecuteNonQuery();
						// This closes cnTPITMysql, which is reopened through the State checks
						// before the later commands.
						selectCommand4.Connection.Close();
						int num5 = checked((short)(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].NonEmptyRowCount - 1));
						for (int i3 = 0; i3 <= num5; i3 = checked((short)unchecked(i3 + 1)))
						{
							// This is the same serial-number match as in the SQL Server branch.
							// Allowance rows whose tag matches no employer are not written in this
							// loop.
							if (Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i3, 0].Value)) == checked(i + 1))
							{
								TPITRMod1.strsql = "insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)values(" + Conversions.ToString(lnAssNoNew) + ",'" + TPITRMod1.strAY + "'," + Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i3, 0].Value))) + ",'" + EscapeSqlText(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i3, 1].Text) + "','" + Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i3, 2].Value))) + "')";
								Connect.RunSql(TPITRMod1.strsql);
							}
						}
					}
				}
				// This runs once, after every employer row has been saved.
				if (!TPITRMod1.blnIsMySql)
				{
					// Reopens cnTPIT, because the per-employer insert closed it.
					if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
					{
						TPITRMod1.cnTPIT.Open();
					}
					// Removes every SalAllow10 row for this assessee and year, including rows
					// written in the employer loop. After this step the table holds only the rows
					// inserted below.
					TPITRMod1.strsql = "Delete from SalAllow10 where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "'";
					Connect.RunSql(TPITRMod1.strsql);
					// One parameterized command is built once and run once per grid row.
					TPITRMod1.strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)";
					if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
					{
						TPITRMod1.cnTPIT.Open();
					}
					SqlCommand selectCommand6 = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
					short i5 = 0;
					// An empty allowance grid gives -1 here, and the loop writes nothing.
					short num6 = checked((short)(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].NonEmptyRowCount - 1));
					for (int i = i5; i <= num6; i = checked(i + 1))
					{
						selectCommand6.Parameters.AddWithValue("AssesseeNo", Conversions.ToString(lnAssNoNew));
						selectCommand6.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						// Every row gets the EmpId left by the last employer row in the loop
						// above.
						selectCommand6.Parameters.AddWithValue("EmployerId", Conversions.ToString(EmpId));
						// The description is the text of column 0 and the amount is the Val of the
						// value in column 1.
						selectCommand6.Parameters.AddWithValue("AllowDesc", frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i, 0].Text);
						selectCommand6.Parameters.AddWithValue("AllowAmount", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i, 1].Value)));
						selectCommand6.ExecuteNonQuery();
						// AddWithValue appends to the collection, so without Clear the next row
						// would add a second set of the same names to the command.
						selectCommand6.Parameters.Clear();
					}
					// Sal_17Type2021 is called after the allowance rows are written, with the
					// assessee number, the last EmpId and the ITR name.
					Sal_17Type2021(lnAssNoNew, EmpId, ITRName);
				}
				else
				{
					// This is the MySQL form: it deletes every SalAllow10 row for the assessee and
					// year, then rewrites them from the allowance grid.
					TPITRMod1.strsql = "Delete from SalAllow10 where AssesseeNo=" + Conversions.ToString(lnAssNoNew) + " and AY='" + TPITRMod1.strAY + "'";
					Connect.RunSql(TPITRMod1.strsql);
					TPITRMod1.strsql = "Insert into SalAllow10 (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount)";
					if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
					{
						TPITRMod1.cnTPITMysql.Open();
					}
					MySqlCommand selectCommand7 = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
					short i6 = 0;
					short num7 = checked((short)(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].NonEmptyRowCount - 1));
					// The counter is a short here, so it stays inside the range of the bound,
					// which is also narrowed to short.
					for (short i = i6; i <= num7; i = checked((short)unchecked(i + 1)))
					{
						selectCommand7.Parameters.AddWithValue("AssesseeNo", Conversions.ToString(lnAssNoNew));
						selectCommand7.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						selectCommand7.Parameters.AddWithValue("EmployerId", Conversions.ToString(EmpId));
						selectCommand7.Parameters.AddWithValue("AllowDesc", frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i, 0].Text);
						selectCommand7.Parameters.AddWithValue("AllowAmount", Conversion.Val(RuntimeHelpers.GetObjectValue(frmITR2_25.Default.sprOtherAllowanceDetails.Sheets[0].Cells[i, 1].Value)));
						selectCommand7.ExecuteNonQuery();
						// The parameters are cleared after each execution so that each row binds
						// only its own five values.
						selectCommand7.Parameters.Clear();
					}
					// As in the SQL Server branch, this call comes last and receives the EmpId
					// left by the final employer row.
					Sal_17Type2021(lnAssNoNew, EmpId, ITRName);
				}
			}
		}
	}
}
