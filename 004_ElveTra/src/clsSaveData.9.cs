/*
 * Replaces the salary breakdown rows stored in the Sal_17desc table for one assessee and
 * assessment year with the rows currently entered in three spreadsheet grids on an ITR form.
 * Sal_17Type2021 first picks the form from ITRName ("2" or "3"). It then picks SQL Server or MySQL
 * from the shared flag TPITRMod1.blnIsMySql. Next it deletes the existing rows for the assessee
 * and TPITRMod1.strAY, and inserts one row for each grid row, tagged "17(1)", "17(2)" or "17(3)"
 * by grid. It shares state through TPITRMod1: the connections, the year string, and strsql, which
 * it overwrites.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Linq;
using System.Data;
using System.Data.SqlClient;
using MySql.Data;
using FarPoint.Win.Spread;
using ElveTra.My;
using MySql.Data.MySqlClient;

namespace ElveTra
{
	public partial class clsSaveData
	{
		
		/// <summary>
		/// ITRName is compared with Visual Basic object-equality rules using binary (not text)
		/// comparison. Any value other than "2" or "3" falls through both branches, so nothing is
		/// deleted or written. lnAssNoNew and intEmpId are stored as their ToString() text. The
		/// method returns nothing and lets any database or conversion exception propagate to the
		/// caller.
		/// </summary>
		public void Sal_17Type2021(object lnAssNoNew, object intEmpId, object ITRName)
		{
			// These tags go into the SalType column, so rows from the three grids can share one
			// table and still be told apart when read back.
			string strDescPerquisites_17_1 = "17(1)";
			string strDescPerquisites_17_2 = "17(2)";
			string strDescPerquisites_17_3 = "17(3)";
			if (Operators.ConditionalCompareObjectEqual(ITRName, "2", false))
			{
				// SQL Server path for the ITR 2 form.
				if ((TPITRMod1.blnIsMySql==false))
				{
					// Deleting first makes a save replace the assessee's rows for the year instead
					// of appending duplicates. The delete and the inserts run as separate commands
					// with no transaction. If an insert throws, the deleted rows stay gone and
					// only the inserts already executed remain.
					TPITRMod1.strsql = "Delete from Sal_17desc where AssesseeNo=@AssesseeNo and AY=@AY";
					// Opens the shared connection only when it is not already open. It is not
					// closed here, so it stays open for later calls.
					if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
					{
                        TPITRMod1.cnTPIT.Open();
					}
					SqlCommand cmdDelete = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
					cmdDelete.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
					cmdDelete.Parameters.AddWithValue("AY", TPITRMod1.strAY);
					cmdDelete.ExecuteNonQuery();
					// One insert command serves every row of all three grids. Parameters are added
					// for each row and cleared after each execute, because otherwise the next
					// row's AddWithValue calls would add duplicate parameter names.
					TPITRMod1.strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)";
					SqlCommand cmdSal17desc = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
					// The bound is NonEmptyRowCount - 1, cast to short under checked arithmetic.
					// With 3 non-empty rows, i is 2 and rows 0, 1 and 2 are written. With 0 rows,
					// i is -1 and the loop body never runs. A count above 32768 throws an
					// OverflowException.
					for (short i = checked((short)(MyProject.Forms.frmITR2_24.sprsal171_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						// On this path every row gets the caller's intEmpId, whatever the grid's
						// column 0 holds.
						cmdSal17desc.Parameters.AddWithValue("EmployerId", intEmpId.ToString());
						// Column 1's displayed text becomes the description. Column 2 goes through
						// Conversion.Val, so only the leading number counts. For example,
						// "1500abc" gives 1500, and text with no leading digits gives 0.
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR2_24.sprsal171_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR2_24.sprsal171_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_1);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
					// Same insert for the second grid, tagged "17(2)".
					for (short i = checked((short)(MyProject.Forms.frmITR2_24.sprSal172_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						cmdSal17desc.Parameters.AddWithValue("EmployerId", intEmpId.ToString());
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR2_24.sprSal172_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR2_24.sprSal172_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_2);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
					// Same insert for the third grid, tagged "17(3)".
					for (short i = checked((short)(MyProject.Forms.frmITR2_24.sprSal173_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						cmdSal17desc.Parameters.AddWithValue("EmployerId", intEmpId.ToString());
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR2_24.sprSal173_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR2_24.sprSal173_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_3);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
				}
				else
				{
					// MySQL path for ITR 2. It runs the same delete on the shared MySQL
					// connection, which is opened only if needed.
					TPITRMod1.strsql = "Delete from Sal_17desc where AssesseeNo=@AssesseeNo and AY=@AY";
					if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
					{
						TPITRMod1.cnTPITMysql.Open();
					}
					var cmdDelete = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
					cmdDelete.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
					cmdDelete.Parameters.AddWithValue("AY", TPITRMod1.strAY);
					cmdDelete.ExecuteNonQuery();
					TPITRMod1.strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)";

					// As in the SQL Server path, this one command is reused for every row, with
					// its parameters cleared after each execute.
					var cmdSal17desc = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);

					for (short i = checked((short)(MyProject.Forms.frmITR2_24.sprsal171_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						// Unlike the other three paths, this one takes EmployerId from column 0 of
						// each grid row through Conversion.Val, not from intEmpId. A blank or
						// non-numeric column 0 therefore stores 0.
						cmdSal17desc.Parameters.AddWithValue("EmployerId", Conversion.Val(MyProject.Forms.frmITR2_24.sprsal171_Sheet1.Cells[row, 0].Value));
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR2_24.sprsal171_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR2_24.sprsal171_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_1);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
					for (short i = checked((short)(MyProject.Forms.frmITR2_24.sprSal172_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						// Second grid, with EmployerId again read from that row's column 0.
						cmdSal17desc.Parameters.AddWithValue("EmployerId", Conversion.Val(MyProject.Forms.frmITR2_24.sprSal172_Sheet1.Cells[row, 0].Value));
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR2_24.sprSal172_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR2_24.sprSal172_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_2);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
					for (short i = checked((short)(MyProject.Forms.frmITR2_24.sprSal173_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						// Third grid, with the same per-row EmployerId from column 0.
						cmdSal17desc.Parameters.AddWithValue("EmployerId", Conversion.Val(MyProject.Forms.frmITR2_24.sprSal173_Sheet1.Cells[row, 0].Value));
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR2_24.sprSal173_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR2_24.sprSal173_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_3);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
				}
			}
			else if (Operators.ConditionalCompareObjectEqual(ITRName, "3", false))
			{
				// ITR 3 follows the same delete-then-insert sequence but reads the three grids on
				// frmITR3_24. Both of its backends store intEmpId as EmployerId.
				if ((TPITRMod1.blnIsMySql==false))
				{
					// The delete depends only on assessee and year, so a save from either form
					// clears all rows for that assessee and year.
					TPITRMod1.strsql = "Delete from Sal_17desc where AssesseeNo=@AssesseeNo and AY=@AY";
					if (TPITRMod1.cnTPIT.State != ConnectionState.Open)
					{
						TPITRMod1.cnTPIT.Open();
					}
					SqlCommand cmdDelete = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
					cmdDelete.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
					cmdDelete.Parameters.AddWithValue("AY", TPITRMod1.strAY);
					cmdDelete.ExecuteNonQuery();
					TPITRMod1.strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)";
					SqlCommand cmdSal17desc = new SqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPIT);
					// Same short loop bound as the ITR 2 loops: NonEmptyRowCount - 1, with rows 0
					// through that index written.
					for (short i = checked((short)(MyProject.Forms.frmITR3_24.sprsal171_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						cmdSal17desc.Parameters.AddWithValue("EmployerId", intEmpId.ToString());
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR3_24.sprsal171_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR3_24.sprsal171_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_1);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
					// Second grid of the ITR 3 form, tagged "17(2)".
					for (short i = checked((short)(MyProject.Forms.frmITR3_24.sprSal172_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						cmdSal17desc.Parameters.AddWithValue("EmployerId", intEmpId.ToString());
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR3_24.sprSal172_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR3_24.sprSal172_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_2);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
					// Third grid of the ITR 3 form, tagged "17(3)".
					for (short i = checked((short)(MyProject.Forms.frmITR3_24.sprSal173_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						cmdSal17desc.Parameters.AddWithValue("EmployerId", intEmpId.ToString());
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR3_24.sprSal173_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR3_24.sprSal173_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_3);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
				}
				else
				{
					// MySQL path for ITR 3. It deletes through the shared MySQL connection after
					// opening it if needed.
					TPITRMod1.strsql = "Delete from Sal_17desc where AssesseeNo=@AssesseeNo and AY=@AY";
					if (TPITRMod1.cnTPITMysql.State != ConnectionState.Open)
					{
						TPITRMod1.cnTPITMysql.Open();
					}
					MySqlCommand cmdDelete = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
					cmdDelete.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
					cmdDelete.Parameters.AddWithValue("AY", TPITRMod1.strAY);
					cmdDelete.ExecuteNonQuery();
					TPITRMod1.strsql = "Insert into Sal_17desc (AssesseeNo,AY,EmployerId,AllowDesc,AllowAmount,SalType)Values(@AssesseeNo,@AY,@EmployerId,@AllowDesc,@AllowAmount,@SalType)";
					// One reused insert command, cleared after each row, as in the other paths.
					MySqlCommand cmdSal17desc = new MySqlCommand(TPITRMod1.strsql, TPITRMod1.cnTPITMysql);
					for (short i = checked((short)(MyProject.Forms.frmITR3_24.sprsal171_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						// This path keeps intEmpId as EmployerId, matching the SQL Server path for
						// this form.
						cmdSal17desc.Parameters.AddWithValue("EmployerId", intEmpId.ToString());
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR3_24.sprsal171_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR3_24.sprsal171_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_1);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
					// Second grid on MySQL, tagged "17(2)".
					for (short i = checked((short)(MyProject.Forms.frmITR3_24.sprSal172_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						cmdSal17desc.Parameters.AddWithValue("EmployerId", intEmpId.ToString());
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR3_24.sprSal172_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR3_24.sprSal172_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_2);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
					// Third grid on MySQL, tagged "17(3)". Its rows are written last, after all
					// "17(1)" and "17(2)" rows.
					for (short i = checked((short)(MyProject.Forms.frmITR3_24.sprSal173_Sheet1.NonEmptyRowCount - 1)), row = 0; row <= i; row = checked((short)unchecked(row + 1)))
					{
						cmdSal17desc.Parameters.AddWithValue("AssesseeNo", lnAssNoNew.ToString());
						cmdSal17desc.Parameters.AddWithValue("AY", TPITRMod1.strAY);
						cmdSal17desc.Parameters.AddWithValue("EmployerId", intEmpId.ToString());
						cmdSal17desc.Parameters.AddWithValue("AllowDesc", MyProject.Forms.frmITR3_24.sprSal173_Sheet1.Cells[row, 1].Text);
						cmdSal17desc.Parameters.AddWithValue("AllowAmount", Conversion.Val(MyProject.Forms.frmITR3_24.sprSal173_Sheet1.Cells[row, 2].Value));
						cmdSal17desc.Parameters.AddWithValue("SalType", strDescPerquisites_17_3);
						cmdSal17desc.ExecuteNonQuery();
						cmdSal17desc.Parameters.Clear();
					}
				}
			}
		}
	}

}
