/*
 * Handles part of an ITR-5 return form: it loads the per-assessee detail tables from
 * IT_TablePrint, sizes spread grids to their tab pages, and recomputes derived cells and totals
 * when the user edits grids, text boxes or combos. The land capital-gains sheets recompute each
 * filled column and then call CalculateTotalCG, so the overall total sees the updated cells. Their
 * loops use the form-level field i as the column index, and SQL text passes through the shared
 * TPITRMod1.strsql. Donation and deduction handlers total their inputs with Conversion.Val, so
 * blank or non-numeric text counts as zero.
 */
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_25 : Form
	{
		/// <summary>
		/// Fills the twenty dt* detail tables. Any mode other than exactly "Saved" (case-sensitive
		/// compare) gets empty tables; "Saved" loads the current assessee's stored rows, one
		/// Description per table.
		/// </summary>
		private void FillITRDetails(string strMode)
		{
			string text = strMode;
			// Doubles single quotes so the assessment year can be embedded inside a quoted SQL
			// literal; a null year becomes an empty string.
			string strAY = (TPITRMod1.strAY ?? "").Replace("'", "''");
			if (StringType.StrCmp(text, "Saved", false) != 0)
			{
				// AssesseeNo '-1' is used to fetch the IT_TablePrint columns for a fresh return;
				// whatever rows that query returns become the starting content of every table.
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + strAY + "' and ITRType='ITR-5'";
				dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
				// Copy() gives each table its own schema and rows, so edits to one detail table do
				// not show up in the others.
				dtLTCG_DeemedInc = dtLTCG_9dDed.Copy();
				dtLTCG_Land = dtLTCG_9dDed.Copy();
				dtLTCG_LandDed = dtLTCG_9dDed.Copy();
				dtSTCG_DeemedCG = dtLTCG_9dDed.Copy();
				dtSTCG_6FDed = dtLTCG_9dDed.Copy();
				dtSTCG_LandDed = dtLTCG_9dDed.Copy();
				dtSTCG_Land = dtLTCG_9dDed.Copy();
				dtPL_TR_OOR = dtLTCG_9dDed.Copy();
				dtPL_TR_ODE = dtLTCG_9dDed.Copy();
				dtPL_AOI = dtLTCG_9dDed.Copy();
				dtPL_OthEx = dtLTCG_9dDed.Copy();
				dtPL_BadD = dtLTCG_9dDed.Copy();
				dtPL_OthBadD = dtLTCG_9dDed.Copy();
				dtPL_44AE = dtLTCG_9dDed.Copy();
				dtBP_Exempt = dtLTCG_9dDed.Copy();
				dtBP_IncCredited = dtLTCG_9dDed.Copy();
				dtLTCG_2a = dtLTCG_9dDed.Copy();
				dtLTCG_Improve = dtLTCG_9dDed.Copy();
				dtSTCG_2a = dtLTCG_9dDed.Copy();
			}
			else
			{
				// Each query reuses TPITRMod1.strsql and overwrites it, so after this branch it
				// holds only the last statement. The assessee number is concatenated as is,
				// without quotes.
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='LTCG_10dDed'";
				dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='LTCG_DeemedInc'";
				dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='LTCG_Land'";
				dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='LTCG_LandDed'";
				dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='STCG_DeemedCG'";
				dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='STCG_6FDed'";
				dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='STCG_LandDed'";
				dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='STCG_Land'";
				dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='PL_TR_OOR'";
				dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='PL_TR_ODE'";
				dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='PL_AOI'";
				dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='PL_OthEx'";
				dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='PL_BadD'";
				dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='PL_OthBadD'";
				dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='PL_44AE'";
				dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='BP_Exempt'";
				dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='BP_Exempt'";
				dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='LTCG_2a'";
				dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='LTCG_Improve'";
				dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAY + "' and ITRType='ITR-5' and Description='STCG_2a'";
				dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
			}
		}

		/// <summary>
		/// Resizes the spread(s) on one tab to fit the tab page, leaving a margin of 20 to 50
		/// pixels. Some cases set width and others set height. An index with no case, such as 6 or
		/// 30, changes nothing.
		/// </summary>
		private void SetSpreadWidth(short intSheetNo)
		{
			switch (intSheetNo)
			{
			case 0:
				// unchecked makes the int subtraction wrap rather than throw if a page size were
				// ever near int.MinValue.
				unchecked
				{
					sprUnlisted.Width = TabPage1.Width - 50;
					break;
				}
			case 1:
				unchecked
				{
					((Control)sprMemberInfo).Width = TabPage19.Width - 50;
					break;
				}
			case 2:
				unchecked
				{
					((Control)sprBalanceSheet).Height = TabPage24.Height - 40;
					break;
				}
			case 3:
				unchecked
				{
					((Control)sprTrading).Height = TabPage28.Height - 20;
					break;
				}
			case 4:
				unchecked
				{
					((Control)sprPLAccount).Height = TabPage25.Height - 40;
					break;
				}
			case 5:
				unchecked
				{
					((Control)sprOI).Height = TabPage26.Height - 35;
					break;
				}
			case 11:
				unchecked
				{
					((Control)sprSchBP).Height = TabPage8.Height - 35;
					break;
				}
			case 14:
				unchecked
				{
					((Control)sprSTCGLand).Width = TabPage6.Width - 50;
					break;
				}
			case 15:
				unchecked
				{
					((Control)sprLTCGLand).Width = TabPage15.Width - 50;
					break;
				}
			case 24:
				unchecked
				{
					// All three TDS/TCS grids on this tab share the same width.
					sprTDS26QB.Width = TabPage12.Width - 50;
					sprTDS16A.Width = TabPage12.Width - 50;
					sprTCS.Width = TabPage12.Width - 50;
					break;
				}
			case 26:
				unchecked
				{
					((Control)sprSchITR2FAA).Width = TabPage18.Width - 50;
					((Control)sprSchITR2FA2).Width = TabPage18.Width - 50;
					((Control)sprSchITR2FA3).Width = TabPage18.Width - 50;
					((Control)sprSchITR2FA4).Width = TabPage18.Width - 50;
					((Control)sprITR2SchFAB).Width = TabPage18.Width - 50;
					((Control)sprITR2SchFAC).Width = TabPage18.Width - 50;
					((Control)sprITR2SchFAD).Width = TabPage18.Width - 50;
					((Control)sprITR2SchFAE).Width = TabPage18.Width - 50;
					((Control)sprITR2SchFAF).Width = TabPage18.Width - 50;
					((Control)sprITR2SchFAG).Width = TabPage18.Width - 50;
					break;
				}
			case 25:
				unchecked
				{
					sprPTI.Width = TabPage13.Width - 50;
					break;
				}
			case 27:
				unchecked
				{
					sprCG112A.Width = TabPage29.Width - 50;
					break;
				}
			case 28:
				unchecked
				{
					sprCG115AD.Width = TabPage30.Width - 50;
					break;
				}
			case 29:
				unchecked
				{
					sprVDA.Width = TabPage31.Width - 50;
					break;
				}
			}
		}

		/// <summary>
		/// Closes the DTAA entry panel and copies its value to cell (127, 4) of the LTCG sheet. The
		/// typed text becomes the button caption, and the cell value becomes its numeric part, for
		/// example 0 for text with no leading number.
		/// </summary>
		private void btnLTCG9_Click(object sender, EventArgs e)
		{
			pnlLTCG9.Visible = false;
			ButtonCellType buttonCellType = new ButtonCellType();
			buttonCellType.Text = txtLTCGNotChargeableTaxDTAA.Text;
			sprLTCG_Sheet1.Cells[127, 4].CellType = buttonCellType;
			sprLTCG_Sheet1.Cells[127, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
		}

		/// <summary>
		/// Pressing advance past the last cell adds one more property column, then
		/// TPITRMod1.SprLandWidth is called for the sheet with the new column count.
		/// </summary>
		private void sprLTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprLTCGLand_Sheet1;
				sheetView.ColumnCount = checked(sheetView.ColumnCount + 1);
				TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
			}
		}

		/// <summary>
		/// Recomputes every dated property column of the LTCG land sheet and rebuilds the two
		/// totals from zero, so repeated change events never add the same column twice.
		/// </summary>
		private void sprLTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotLTCGAF23July.Text = "";
			txtTotLTCGBF23July.Text = "";

			// Data columns start at index 4 and run to the last non-empty column; if there are
			// none, the loop does not run.
			int num = checked(sprLTCGLand_Sheet1.NonEmptyColumnCount - 1);
			for (i = 4; i <= num; i++)
			{
				// A column whose row 17 is not a valid date is skipped entirely. Its rows 11, 12
				// and 14 are left as they are and it is added to neither total.
				if (Information.IsDate(sprLTCGLand_Sheet1.Cells[17, i].Text))
				{
					DateTime t = Conversions.ToDate(sprLTCGLand_Sheet1.Cells[17, i].Text);
					// On or after the cut-off date in the code, row 7 is part of the deduction
					// sum; before it, row 8 is used instead. The result is added to the
					// after-cut-off total or the before-cut-off total to match.
					if (DateTime.Compare(t, Conversions.ToDate("23/07/2024")) >= 0)
					{
						// Row 11 is the sum of rows 6, 7, 9 and 10, and row 12 is row 4 minus row
						// 11. Example: 1000 in row 4 with 200, 100, 50 and 0 gives 350 and 650.
						sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value));
						sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value));
						// Both sides of & are always evaluated. If row 13 is positive and larger
						// than row 12, for example 700 against 650, the gain is set to 0.
						// Otherwise row 14 is row 12 minus row 13, for example 650 − 150 = 500,
						// which can be negative when row 12 is already negative.
						if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > 0.0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value))
						{
							sprLTCGLand_Sheet1.Cells[14, i].Value = 0;
						}
						else
						{
							sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value));
						}
						txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(txtTotLTCGAF23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value));
					}
					else
					{
						sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value) + Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value));
						sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value));
						if (Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > 0.0 & Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value) > Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value))
						{
							sprLTCGLand_Sheet1.Cells[14, i].Value = 0;
						}
						else
						{
							sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value) - Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value));
						}
						txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(sprLTCGLand_Sheet1.Cells[14, i].Value));
					}
				}
			}
			// Runs after all columns are recomputed, so the overall capital gains figure reads the
			// fresh row 14 values.
			CalculateTotalCG();
		}

		/// <summary>
		/// Same calculation for the STCG land sheet, but with no date split and no running totals
		/// in this handler. Every column from 4 to the last non-empty column is recomputed.
		/// </summary>
		private void sprSTCGLand_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			int num = checked(sprSTCGLand_Sheet1.NonEmptyColumnCount - 1);
			for (i = 4; i <= num; i++)
			{
				// Row 10 is the sum of rows 6 to 9, and row 11 is row 4 minus row 10. Example: 500
				// in row 4 with 100, 50, 0 and 0 gives 150 and 350.
				sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value) + Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value);
				sprSTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value);
				// If row 12 is positive and larger than row 11, row 13 is 0; otherwise it is row
				// 11 minus row 12, for example 350 − 100 = 250.
				if (Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value) > 0.0 & Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value) > Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value))
				{
					sprSTCGLand_Sheet1.Cells[13, i].Value = 0;
				}
				else
				{
					sprSTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value) - Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value);
				}
			}
			CalculateTotalCG();
		}

		/// <summary>
		/// Adds a property column when the user advances past the end, then calls SprLandWidth for
		/// this sheet.
		/// </summary>
		private void sprSTCGLand_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprSTCGLand_Sheet1;
				sheetView.ColumnCount = checked(sheetView.ColumnCount + 1);
				TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
			}
		}
		/// <summary>
		/// Keeps column 9 of the edited 80GGA row equal to column 7 plus column 8, for example 300
		/// + 200 = 500.
		/// </summary>
		private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
		}

		/// <summary>
		/// Keeps column 8 of the edited 80RA row equal to column 6 plus column 7.
		/// </summary>
		private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 7].Value);
		}

		/// <summary>
		/// Only the exact text "Yes" enables the three representative fields; any other selection
		/// leaves their enabled state unchanged.
		/// </summary>
		private void cboAsseseeRepFlg_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (StringType.StrCmp(cboAsseseeRepFlg.Text, "Yes", false) == 0)
			{
				txtReprName.Enabled = true;
				txtReprAddress.Enabled = true;
				mskReprPAN.Enabled = true;
			}
		}

		/// <summary>
		/// Rebuilds the DTAA exempt total from column 0 of every row up to the last non-empty row,
		/// starting from "0". Blank cells add nothing. With no non-empty rows the bound is −1, so
		/// the total stays 0.
		/// </summary>
		private void sprEmtDTAA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtExemptDTAA.Text = "";
			txtISchEITotal.Text = "";
			txtExemptDTAA.Text = Conversions.ToString(0);
			// The short counters mean that a sheet with more than 32767 non-empty rows would
			// overflow in this checked arithmetic.
			for (short b = checked((short)(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1)), b2 = 0; b2 <= b; b2 = checked((short)(b2 + 1)))
			{
				txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[b2, 0].Value));
			}
		}

		private void sprEmtDTAA_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			// A combo entry of the form "A - B" is split at the hyphen into "A" in column 2 and
			// "B" in column 3, both trimmed. Any text after a second hyphen is dropped.
			if (sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				var text = sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text;
				sprEmtDTAA_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprEmtDTAA_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Rebuilds the sub-status list for the chosen status and sets blnAMTApp. It is true for
		/// Firm and Local authority and false for AOP/BOI and artificial juridical persons. Local
		/// authority leaves the list empty, and any other status leaves the list empty and
		/// blnAMTApp unchanged.
		/// </summary>
		private void cboStatus_SelectedIndexChanged(object sender, EventArgs e)
		{
			cboSubStatus.Items.Clear();
			string text = cboStatus.Text;
			if (StringType.StrCmp(text, "Firm", false) == 0)
			{
				cboSubStatus.Items.Add("Partnership Firm");
				cboSubStatus.Items.Add("Limited Liability Partnership");
				blnAMTApp = true;
			}
			else if (StringType.StrCmp(text, "Local authority", false) == 0)
			{
				blnAMTApp = true;
			}
			else if (StringType.StrCmp(text, "AOP/BOI", false) == 0)
			{
				cboSubStatus.Items.Add("Cooperative Society");
				cboSubStatus.Items.Add("Any Other AOP/BOI");
				cboSubStatus.Items.Add("Society Registered under Societies Registration act-1860 Or any other law corresponding to that Act");
				cboSubStatus.Items.Add("Trust other than trust eligible to file return in ITR-7");
				cboSubStatus.Items.Add("Cooperative Bank - Primary Agricultural Credit Society");
				cboSubStatus.Items.Add("Cooperative Bank - Primary Co-operative Agricultural And Rural Development bank");
				cboSubStatus.Items.Add("Cooperative Bank other than Primary Agricultural Credit Society Or a Primary Co-operative Agricultural And Rural Development bank");
				cboSubStatus.Items.Add("Business Trust");
				cboSubStatus.Items.Add("Investment Fund");
				blnAMTApp = false;
			}
			else if (StringType.StrCmp(text, "Artificial juridical person", false) == 0)
			{
				cboSubStatus.Items.Add("Estate of the deseased");
				cboSubStatus.Items.Add("Estate of the insolvent");
				cboSubStatus.Items.Add("Other AJP");
				blnAMTApp = false;
			}
		}

		/// <summary>
		/// Recomputes the cash-donation total from all four boxes, so the same handler gives the
		/// right result whichever box changed.
		/// </summary>
		private void txtCashDonationA_TextChanged(object sender, EventArgs e)
		{
			txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
		}

		/// <summary>
		/// Recomputes the other-donation total from its four boxes, treating blank entries as zero.
		/// </summary>
		private void txtOthDonationa_TextChanged(object sender, EventArgs e)
		{
			txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
		}

		/// <summary>
		/// Recomputes the total donation amount from boxes A to D.
		/// </summary>
		private void txtAmtDonationa_TextChanged(object sender, EventArgs e)
		{
			txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
		}

		/// <summary>
		/// Recomputes the total eligible donation from boxes A to D.
		/// </summary>
		private void txtELgAmtDonationa_TextChanged(object sender, EventArgs e)
		{
			txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
		}

		/// <summary>
		/// Advancing past the last cell of the unlisted-shares grid appends one row, so the user
		/// can keep entering data.
		/// </summary>
		private void sprUnlisted_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprUnlisted_Sheet1;
				sheetView.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		/// <summary>
		/// Entering the unlisted-shares grid passes it to MaximiseSpread.
		/// </summary>
		private void sprUnlisted_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprUnlisted);
		}
	}
}
