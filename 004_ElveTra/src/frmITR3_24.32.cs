/*
 * Part of the frmITR3_24 form: handlers that recompute capital-gains grid rows cell by cell, add a
 * row or column when the user advances past the edge of certain grids, resize grids as they gain
 * and lose focus, and enforce limits and enable rules on deduction input boxes. Mouse-down
 * handlers record the clicked grid in the shared TPITRMod1.activeSpread field, so other code
 * reading that field works on the last grid clicked. SavePL_BS_DetailsinFin replaces the
 * FinAmountDetails rows for one assessee and financial year with rows built from several in-memory
 * tables, using GetHeaderText to turn section codes into header labels. Text is read through
 * Conversion.Val, so blank or non-numeric text counts as 0.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3_24 : Form
	{
		/// <summary>
		/// Recomputes one row of the CG115AD sheet in a fixed order, because each step reads a cell
		/// written by an earlier one: 5, then 10, 8, 6, 12 and finally 13. Example: col3=100,
		/// col4=20 gives col5=2000; col9=15 gives col10=1500; col8=min(1500,2000)=1500; with
		/// col7=1800, col6=max(1500,1800)=1800; with col11=200, col12=2000 and col13=2000-2000=0.
		/// </summary>
		private void Cal_Capital115AD(short intRow)
		{
			// Only rows whose column 0 is exactly "BE" get column 5 derived as col3*col4; in other
			// rows column 5 keeps whatever the user typed.
			if (Operators.ConditionalCompareObjectEqual(this.sprCG115AD_Sheet1.Cells[(int)intRow, 0].Value, "BE", false))
			{
				this.sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 3].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 4].Value));
			}

			// Column 5 is rounded for every row, typed or derived. The late-bound call lets the
			// Math.Round overload be chosen at run time from the type of the cell value.
			FarPoint.Win.Spread.Cell cell = this.sprCG115AD_Sheet1.Cells[(int)intRow, 5];
			cell.Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
			{
				cell.Value
			}, null, null, null));

			// Math.Round on a double rounds halves to the nearest even number, so 2.5 becomes 2
			// and 3.5 becomes 4.
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 3].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 9].Value)));
			// Takes the smaller of column 10 and column 5. When they are equal, column 10 is used,
			// which has the same value.
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 10].Value))));
			// Takes the larger of column 8 and column 7, then rounds it. Column 8 must already
			// hold this call's result, or a stale value would feed column 6.
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(null, typeof(Math), "Round", new object[]
			{
				RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 7].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 8].Value))))
			}, null, null, null));
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 12].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 11].Value)));
			// Column 13 is column 5 less column 12, and it goes negative when column 12 is larger.
			this.sprCG115AD_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG115AD_Sheet1.Cells[(int)intRow, 12].Value)));
		}

		/// <summary>
		/// Same chain as Cal_Capital115AD on the CG112A sheet, with two differences: column 5 is
		/// rounded only when it is derived for a "BE" row, and column 6 is stored without rounding.
		/// </summary>
		private void Cal_Capital112A(short intRow)
		{
			if (Operators.ConditionalCompareObjectEqual(this.sprCG112A_Sheet1.Cells[(int)intRow, 0].Value, "BE", false))
			{
				this.sprCG112A_Sheet1.Cells[(int)intRow, 5].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 3].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 4].Value)));
			}
			this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 3].Value)) * Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 9].Value)));
			this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 10].Value))));
			this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 7].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 7].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 8].Value))));
			this.sprCG112A_Sheet1.Cells[(int)intRow, 12].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 11].Value)));
			this.sprCG112A_Sheet1.Cells[(int)intRow, 13].Value = Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprCG112A_Sheet1.Cells[(int)intRow, 12].Value)));
		}

		private void sprCG115AD_EditChange(object sender, EditorNotifyEventArgs e)
		{
			// The checked cast throws OverflowException for a row index above 32767, the largest
			// value a short can hold.
			this.Cal_Capital115AD(checked((short)e.Row));
		}

		private void sprCG115AD_Advance(object sender, AdvanceEventArgs e)
		{
			// AdvanceNext is true when the user moves forward past the last cell. Adding a row
			// here gives the cursor a place to land, so the grid grows as the user enters data.
			if (e.AdvanceNext)
			{
				this.sprCG115AD_Sheet1.RowCount = checked(this.sprCG115AD_Sheet1.RowCount + 1);
			}
		}

		/// <summary>
		/// Enter and Leave are paired. A grid is maximised while it has focus and shrunk again when
		/// focus leaves.
		/// </summary>
		private void sprDirector_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.sprDirector);
		}

		private void sprDirector_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.sprDirector);
		}

		private void sprclauseiv7provisio139iType_MouseDown(object sender, MouseEventArgs e)
		{
			// Stores this grid in a field shared across forms. The value is overwritten on every
			// click, so only the most recently clicked grid is kept.
			TPITRMod1.activeSpread = this.sprclauseiv7provisio139iType;
		}

		private void sprDirector_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprDirector;
		}

		private void sprLTCGLand_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				// This grid grows by columns instead of rows. SprLandWidth runs after the count
				// changes, so it sees the new column.
				this.sprLTCGLand_Sheet1.ColumnCount = checked(this.sprLTCGLand_Sheet1.ColumnCount + 1);
				TPITRMod1.SprLandWidth(this.sprLTCGLand_Sheet1);
			}
		}

		private void sprSTCGLand_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSTCGLand_Sheet1.ColumnCount = checked(this.sprSTCGLand_Sheet1.ColumnCount + 1);
				TPITRMod1.SprLandWidth(this.sprSTCGLand_Sheet1);
			}
		}

		private void sprCGDeduction54_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54;
		}

		private void sprCGDeduction54B_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54B;
		}

		private void sprCGDeduction54D_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54D;
		}

		private void sprCGDeduction54EC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54EC;
		}

		private void sprCGDeduction54F_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54F;
		}

		private void sprCGDeduction54G_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54G;
		}

		private void sprCGDeduction54GA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction54GA;
		}

		private void sprCGDeduction115F_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCGDeduction115F;
		}

		private void spr80RA_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.spr80RA);
		}

		private void spr80RA_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.spr80RA);
		}

		private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprEIagri;
		}

		private void sprEmtDTAA_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.sprEmtDTAA);
		}

		private void sprEmtDTAA_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.sprEmtDTAA);
		}

		private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprEmtDTAA;
		}

		private void sprCG112A_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCG112A;
		}

		private void sprCG115AD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprCG115AD;
		}

		private void sprITR2SchdFSI_EditChange(object sender, EditorNotifyEventArgs e)
		{
			// Copies the smaller of columns 5 and 6 into column 7. The comparison is numeric, but
			// the raw cell value is copied, not the converted number. Example: 800 and 1200 give
			// 800. When the two are equal, column 6 is copied.
			this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 7].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)), RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 5].Value),RuntimeHelpers.GetObjectValue(this.sprITR2SchdFSI_Sheet1.Cells[e.Row, 6].Value)));
		}

		private void sprIncChargebleIT3_Enter(object sender, EventArgs e)
		{
			this.MaximiseSpread(this.sprIncChargebleIT3);
		}

		private void sprIncChargebleIT3_Leave(object sender, EventArgs e)
		{
			this.MinimisedSprad(this.sprIncChargebleIT3);
		}

		/// <summary>
		/// Rewrites the saved P&amp;L detail rows for assessee intFinAss and the current
		/// TPITRMod1.strFY. Rows are deleted first, then the same filter is selected, so the table
		/// comes back empty but carries the column layout. Rows are then appended from each
		/// in-memory table, and the result is written back in one UpdateDataSet call.
		/// </summary>
		private void SavePL_BS_DetailsinFin(long intFinAss)
		{
			// The delete must come before the select. Otherwise the old rows would be loaded, and
			// the save would add new copies next to them.
			TPITRMod1.strsql = "delete from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " And FY='" + TPITRMod1.strFY + "'";
			Connect.RunSql(TPITRMod1.strsql);
			TPITRMod1.strsql = "Select * from FinAmountDetails where AssesseeNo=" + intFinAss.ToString() + " and FY='" + TPITRMod1.strFY + "'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			DataRow row;
			// For an empty source table num is -1, so the loop body never runs and that section
			// adds nothing.
			int num = checked(this.dtPL_AOI.Rows.Count - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				row = table.NewRow();
				row["AssesseeNo"] = intFinAss.ToString();
				row["FY"] = TPITRMod1.strFY;
				// The section code in Description becomes a readable header. Codes that
				// GetHeaderText does not recognise are stored as they are.
				row["Header"] = this.GetHeaderText(this.dtPL_AOI.Rows[i]["Description"].ToString());
				row["BusinessName"] = "";
				row["AccountType"] = "PL";
				// Col1 of the source row is saved as the line text and Col2 as the amount, both
				// converted with ToString.
				row["Discription"] = this.dtPL_AOI.Rows[i]["Col1"].ToString();
				row["Amount"] = this.dtPL_AOI.Rows[i]["Col2"].ToString();
				table.Rows.Add(row);
			}
			num = checked(this.dtPL_OthEx.Rows.Count - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				row = table.NewRow();
				row["AssesseeNo"] = intFinAss.ToString();
				row["FY"] = TPITRMod1.strFY;
				row["Header"] = this.GetHeaderText(this.dtPL_OthEx.Rows[i]["Description"].ToString());
				row["BusinessName"] = "";
				row["AccountType"] = "PL";
				row["Discription"] = this.dtPL_OthEx.Rows[i]["Col1"].ToString();
				row["Amount"] = this.dtPL_OthEx.Rows[i]["Col2"].ToString();
				table.Rows.Add(row);
			}
			num = checked(this.dtPL_BadD.Rows.Count - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				row = table.NewRow();
				row["AssesseeNo"] = intFinAss.ToString();
				row["FY"] = TPITRMod1.strFY;
				row["Header"] = this.GetHeaderText(this.dtPL_BadD.Rows[i]["Description"].ToString());
				row["BusinessName"] = "";
				row["AccountType"] = "PL";
				row["Discription"] = this.dtPL_BadD.Rows[i]["Col1"].ToString();
				row["Amount"] = this.dtPL_BadD.Rows[i]["Col2"].ToString();
				table.Rows.Add(row);
			}
			num = checked(this.dtPL_OthBadD.Rows.Count - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				row = table.NewRow();
				row["AssesseeNo"] = intFinAss.ToString();
				row["AY"] = TPITRMod1.strFY;
				row["Description"] = "PLBaddbts";
				row["Col1"] = this.dtPL_OthBadD.Rows[i]["Col1"].ToString();
				row["Col2"] = this.dtPL_OthBadD.Rows[i]["Col2"].ToString();
				row["Col3"] = this.dtPL_OthBadD.Rows[i]["Col3"].ToString();
				row["Col4"] = this.dtPL_OthBadD.Rows[i]["Col4"].ToString();
				row["Col5"] = this.dtPL_OthBadD.Rows[i]["Col5"].ToString();
				row["Col6"] = this.dtPL_OthBadD.Rows[i]["Col6"].ToString();
				row["Col7"] = this.dtPL_OthBadD.Rows[i]["Col7"].ToString();
				row["Col8"] = this.dtPL_OthBadD.Rows[i]["Col8"].ToString();
				row["Col9"] = this.dtPL_OthBadD.Rows[i]["Col9"].ToString();
				row["Col10"] = this.dtPL_OthBadD.Rows[i]["Col10"].ToString();
				row["ITRType"] = "";
				table.Rows.Add(row);
			}
			num = checked(this.dtPL_TR_OOR.Rows.Count - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				row = table.NewRow();
				row["AssesseeNo"] = intFinAss.ToString();
				row["FY"] = TPITRMod1.strFY;
				row["Header"] = this.GetHeaderText(this.dtPL_TR_OOR.Rows[i]["Description"].ToString());
				row["BusinessName"] = "";
				row["AccountType"] = "PL";
				row["Discription"] = this.dtPL_TR_OOR.Rows[i]["Col1"].ToString();
				row["Amount"] = this.dtPL_TR_OOR.Rows[i]["Col2"].ToString();
				table.Rows.Add(row);
			}
			num = checked(this.dtPL_TR_ODE.Rows.Count - 1);
			for (int i = 0; i <= num; i = checked(i + 1))
			{
				row = table.NewRow();
				row["AssesseeNo"] = intFinAss.ToString();
				row["FY"] = TPITRMod1.strFY;
				row["Header"] = this.GetHeaderText(this.dtPL_TR_ODE.Rows[i]["Description"].ToString());
				row["BusinessName"] = "";
				row["AccountType"] = "PL";
				row["Discription"] = this.dtPL_TR_ODE.Rows[i]["Col1"].ToString();
				row["Amount"] = this.dtPL_TR_ODE.Rows[i]["Col2"].ToString();
				table.Rows.Add(row);
			}
			// The table is passed with the same select text that loaded it, so only the rows added
			// above are new. The delete has already removed the earlier rows.
			Connect.UpdateDataSet(TPITRMod1.strsql, table);
		}

		/// <summary>
		/// Maps a section code to its display label with case-sensitive string comparisons.
		/// Example: "PL_BadD" returns "Bad debts-PL Account", while "pl_badd" or any unknown text
		/// is returned unchanged.
		/// </summary>
		public string GetHeaderText(string Header)
		{
			string text = Header;
			// The false argument selects binary, case-sensitive comparison rather than text
			// comparison.
			if (Operators.CompareString(text, "PL_AOI", false) != 0)
			{
				if (Operators.CompareString(text, "PL_OthEx", false) != 0)
				{
					if (Operators.CompareString(text, "PL_BadD", false) != 0)
					{
						if (Operators.CompareString(text, "PL_OthBadD", false) != 0)
						{
							if (Operators.CompareString(text, "PL_TR_OOR", false) != 0)
							{
								if (Operators.CompareString(text, "PL_TR_ODE", false) == 0)
								{
									Header = "Other direct expenses-Trading";
								}
							}
							else
							{
								Header = "Other operating revenues-Trading";
							}
						}
						else
						{
							Header = "PLBaddbts";
						}
					}
					else
					{
						Header = "Bad debts-PL Account";
					}
				}
				else
				{
					Header = "Other Expences-PL Account";
				}
			}
			else
			{
				Header = "Any other income-PL Account";
			}
			return Header;
		}

		private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
		{
			// "Yes" enables the three combo boxes and three text boxes. Any other text, including
			// blank, disables them and clears them.
			if (Operators.CompareString(this.cboSevenProvo.Text, "Yes", false) == 0)
			{
				this.cboDiposited1Crore.Enabled = true;
				this.cboTravelExpenses.Enabled = true;
				this.cboElectric.Enabled = true;
				this.txtDiposited1Crore.Enabled = true;
				this.txtTravelExpenses.Enabled = true;
				this.txtElectric.Enabled = true;
				return;
			}
			this.cboDiposited1Crore.Enabled = false;
			this.cboTravelExpenses.Enabled = false;
			this.cboElectric.Enabled = false;
			this.txtDiposited1Crore.Enabled = false;
			this.txtTravelExpenses.Enabled = false;
			this.txtElectric.Enabled = false;
			// Disabled fields are reset so values entered earlier cannot stay hidden behind a
			// disabled control: combos become blank and text boxes become "0".
			this.cboDiposited1Crore.Text = "";
			this.cboTravelExpenses.Text = "";
			this.cboElectric.Text = "";
			this.txtDiposited1Crore.Text = Conversions.ToString(0);
			this.txtTravelExpenses.Text = Conversions.ToString(0);
			this.txtElectric.Text = Conversions.ToString(0);
		}

		private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
		{
			// The check-up amount is capped first because it feeds the total. Values of 5001 or
			// more become 5000, but a value such as 5000.5 passes unchanged.
			if (Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			// Example: premium 22000 and check-up 7000 give check-up 5000, then a total of 27000,
			// which the next step caps at 25000.
			this.txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(this.txtHealthInsPremSlfFam.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFam.Text));
			// The cap test is ">= 25001", so totals between 25000 and 25001, such as 25000.5, are
			// left as entered.
			if (Conversion.Val(this.txtSelfAndFamily.Text) >= 25001.0)
			{
				this.txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}

		private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
			}
			// The senior-citizen total also adds the medical-expense box and has a higher cap of
			// 50000. Example: 30000 + 5000 + 20000 = 55000, which becomes 50000.
			this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(this.txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(this.txtMedicalExpSlfFamSrCtzn.Text));
			if (Conversion.Val(this.txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
			{
				this.txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

		private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpParents.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
			}
			// Same rule as for self and family: check-up capped at 5000, premium plus check-up
			// capped at 25000.
			this.txtParents.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremParents.Text) + Conversion.Val(this.txtPrevHlthChckUpParents.Text));
			if (Conversion.Val(this.txtParents.Text) >= 25001.0)
			{
				this.txtParents.Text = Conversions.ToString(25000);
			}
		}

		private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
			{
				this.txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
			}
			// Parents who are senior citizens: premium, capped check-up and medical expenses are
			// added, and the total is capped at 50000.
			this.txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(this.txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(this.txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(this.txtMedicalExpParentsSrCtzn.Text));
			if (Conversion.Val(this.txtParentsSeniorCitizen.Text) >= 50001.0)
			{
				this.txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
			}
		}

		private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			// "Yes" opens the senior-citizen boxes and locks and zeroes the ordinary
			// self-and-family boxes. The senior boxes keep any values they already hold.
			if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "Yes", false) == 0)
			{
				this.txtHlthInsPremSlfFamSrCtzn.Enabled = true;
				this.txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
				this.txtMedicalExpSlfFamSrCtzn.Enabled = true;
				this.txtHealthInsPremSlfFam.Enabled = false;
				this.txtPrevHlthChckUpSlfFam.Enabled = false;
				this.txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
				return;
			}
			// "No" does the reverse: the senior boxes are locked and zeroed, and the ordinary
			// boxes are enabled without being reset.
			if (Operators.CompareString(this.cboSeniorCitizenFlag.Text, "No", false) == 0)
			{
				this.txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				this.txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				this.txtMedicalExpSlfFamSrCtzn.Enabled = false;
				this.txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				this.txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				this.txtHealthInsPremSlfFam.Enabled = true;
				this.txtPrevHlthChckUpSlfFam.Enabled = true;
				return;
			}
			// Any other text, such as a blank selection, locks all five boxes and zeroes them, so
			// no amount remains from either set.
			this.txtHlthInsPremSlfFamSrCtzn.Enabled = false;
			this.txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
			this.txtMedicalExpSlfFamSrCtzn.Enabled = false;
			this.txtHealthInsPremSlfFam.Enabled = false;
			this.txtPrevHlthChckUpSlfFam.Enabled = false;
			this.txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
			this.txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
			this.txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
			this.txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
			this.txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
		}
	}
}
