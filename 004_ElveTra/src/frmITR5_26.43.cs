/*
 * Event handlers and helpers for an ITR-5 entry form that keep grid cells and text-box totals in
 * step with user input. FillITRDetails loads a set of DataTables from IT_TablePrint. In "Saved"
 * mode it runs one query per Description key for the current assessee and AY; otherwise every
 * table is a copy of one shared query result. Change and EditChange handlers recompute derived
 * cells with Conversion.Val, and the land grids then call CalculateTotalCG. Advance handlers add
 * one row or column when AdvanceNext is reported, and the combo handlers fill dependent lists or
 * split a picked entry.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
		/// <summary>
		/// Fills the form's DataTable fields for the print and schedule grids. Only the exact,
		/// case-sensitive mode "Saved" loads the assessee's stored rows; any other mode, including
		/// null, takes the else branch. Every field is reassigned on both paths, so callers can
		/// rely on none of them being left from an earlier assessee.
		/// </summary>
		private void FillITRDetails(string strMode)
		{
			string strMode2 = strMode;
			// Single quotes in the AY are doubled so the value stays inside its SQL string
			// literal; a null AY becomes an empty string. The assessee number is concatenated as
			// is.
			string strAYSql = (TPITRMod1.strAY ?? "").Replace("'", "''");
			// Each query below differs only in its Description key. Its result goes to the field
			// in the line after it, so adding a table means adding both lines in this branch and a
			// matching Copy line in the else branch.
			if (Operators.CompareString(strMode2, "Saved", false) == 0)
			{
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='LTCG_10dDed'";
				dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='LTCG_DeemedInc'";
				dtLTCG_DeemedInc = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='LTCG_Land'";
				dtLTCG_Land = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='LTCG_LandDed'";
				dtLTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='STCG_DeemedCG'";
				dtSTCG_DeemedCG = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='STCG_6FDed'";
				dtSTCG_6FDed = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='STCG_LandDed'";
				dtSTCG_LandDed = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='STCG_Land'";
				dtSTCG_Land = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='PL_TR_OOR'";
				dtPL_TR_OOR = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='PL_TR_ODE'";
				dtPL_TR_ODE = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='PL_AOI'";
				dtPL_AOI = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='PL_OthEx'";
				dtPL_OthEx = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='PL_BadD'";
				dtPL_BadD = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='PL_OthBadD'";
				dtPL_OthBadD = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='PL_44AE'";
				dtPL_44AE = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='BP_Exempt'";
				dtBP_Exempt = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='BP_Exempt'";
				dtBP_IncCredited = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='LTCG_2a'";
				dtLTCG_2a = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='LTCG_Improve'";
				dtLTCG_Improve = Connect.GetTable(TPITRMod1.strsql);
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + strAYSql + "' and ITRType='ITR-5' and Description='STCG_2a'";
				dtSTCG_2a = Connect.GetTable(TPITRMod1.strsql);
			}
			else
			{
				// One query with AssesseeNo '-1' supplies a table with the IT_TablePrint columns.
				// Every other field gets its own DataTable.Copy of it, so they share its schema
				// and any rows it returned, yet are separate objects that can be edited
				// independently.
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo='-1' and AY='" + strAYSql + "' and ITRType='ITR-5'";
				dtLTCG_9dDed = Connect.GetTable(TPITRMod1.strsql);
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
		}

		/// <summary>
		/// Stretches the grids on one tab page to fit that page, leaving a 50-pixel margin for
		/// widths and a 20 to 40-pixel margin for heights. For example, if TabPage1 is 800 wide,
		/// sheet 0 sets sprUnlisted to 750. Sheets 6 to 10, 12 and 13, and any unlisted number,
		/// leave every size unchanged. The checked block makes an overflowing subtraction throw
		/// instead of wrapping.
		/// </summary>
		private void SetSpreadWidth(short intSheetNo)
		{
			short num = intSheetNo;
			checked
			{
				switch (num)
				{
				case 0:
					sprUnlisted.Width = TabPage1.Width - 50;
					break;
				case 1:
					sprMemberInfo.Width = TabPage19.Width - 50;
					break;
				case 2:
					sprBalanceSheet.Height = TabPage24.Height - 40;
					break;
				case 3:
					sprTrading.Height = TabPage28.Height - 20;
					break;
				case 4:
					sprPLAccount.Height = TabPage25.Height - 40;
					break;
				case 5:
					sprOI.Height = TabPage26.Height - 35;
					break;
				case 11:
					sprSchBP.Height = TabPage8.Height - 35;
					break;
				case 14:
					sprSTCGLand.Width = TabPage6.Width - 50;
					break;
				case 15:
					sprLTCGLand.Width = TabPage15.Width - 50;
					break;
				case 24:
					sprTDS26QB.Width = TabPage12.Width - 50;
					// Sheet 24 holds three grids stacked on one page, so all three get the same
					// width.
					sprTDS16A.Width = TabPage12.Width - 50;
					sprTCS.Width = TabPage12.Width - 50;
					break;
				case 26:
					sprSchITR2FAA.Width = TabPage18.Width - 50;
					sprSchITR2FA2.Width = TabPage18.Width - 50;
					sprSchITR2FA3.Width = TabPage18.Width - 50;
					sprSchITR2FA4.Width = TabPage18.Width - 50;
					sprITR2SchFAB.Width = TabPage18.Width - 50;
					sprITR2SchFAC.Width = TabPage18.Width - 50;
					sprITR2SchFAD.Width = TabPage18.Width - 50;
					sprITR2SchFAE.Width = TabPage18.Width - 50;
					sprITR2SchFAF.Width = TabPage18.Width - 50;
					sprITR2SchFAG.Width = TabPage18.Width - 50;
					break;
				case 25:
					sprPTI.Width = TabPage13.Width - 50;
					break;
				case 27:
					sprCG112A.Width = TabPage29.Width - 50;
					break;
				case 28:
					sprCG115AD.Width = TabPage30.Width - 50;
					break;
				case 29:
					sprVDA.Width = TabPage31.Width - 50;
					break;
				case 6:
				case 7:
				case 8:
				case 9:
				case 10:
				case 12:
				case 13:
					break;
				default:
					return;
				}
			}
		}

		/// <summary>
		/// Closes the LTCG panel and writes its text-box value back into cell (90, 4) of the LTCG
		/// sheet. The cell shows the raw text as a button caption, while its Value is
		/// Conversion.Val of that text. Val reads only a leading number, so "1500abc" stores 1500
		/// and non-numeric text stores 0.
		/// </summary>
		private void btnLTCG9_Click(object eventSender, EventArgs eventArgs)
		{
			pnlLTCG9.Visible = false;
			FarPoint.Win.Spread.CellType.ButtonCellType newCellType = new FarPoint.Win.Spread.CellType.ButtonCellType();
			newCellType.Text = txtLTCGNotChargeableTaxDTAA.Text;
			sprLTCG_Sheet1.Cells[90, 4].CellType = newCellType;
			sprLTCG_Sheet1.Cells[90, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
		}

		private void sprLTCGLand_Advance(object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				checked
				{
					// sheetView and sheetView2 point to the same sheet, so this line simply adds
					// one column. The sheet's column widths are then handed to SprLandWidth.
					FarPoint.Win.Spread.SheetView sheetView = sprLTCGLand_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
					sheetView.ColumnCount = sheetView2.ColumnCount + 1;
					TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
				}
			}
		}

		/// <summary>
		/// Recomputes every property column of the LTCG land grid from column 4 up to the last
		/// non-empty column, then refreshes the running total. Row 11 is the sum of rows 6, 7, 9
		/// and 10, and row 12 is row 4 minus row 11. Row 14 is row 12 minus row 13, but it becomes
		/// 0 when row 13 is positive and larger than row 12. Example: row 4 = 1000 and rows 6, 7,
		/// 9, 10 = 300, 100, 50, 50 give row 11 = 500 and row 12 = 500. A row 13 of 200 then gives
		/// row 14 = 300, while a row 13 of 600 gives 0.
		/// </summary>
		private void sprLTCGLand_Change(object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
			// The total is cleared first because the loop adds each column's row 14 onto it; with
			// no data columns it stays empty.
			txtTotalLTCGImmblPrprty.Text = "";
			checked
			{
				int num = sprLTCGLand_Sheet1.NonEmptyColumnCount - 1;
				// The counter is the form-level field i, not a local, so after the loop it holds
				// one past the last column processed.
				for (i = 4; i <= num; i++)
				{
					sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[6, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[9, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[10, i].Value)));
					sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[11, i].Value)));
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[13, i].Value)) > 0.0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[13, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)))
					{
						sprLTCGLand_Sheet1.Cells[14, i].Value = 0;
					}
					else
					{
						sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[13, i].Value)));
					}
					txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGImmblPrprty.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Value)));
				}
				// Runs after all columns are updated so the combined capital-gains figures see
				// every new row-14 result.
				CalculateTotalCG();
			}
		}

		/// <summary>
		/// Recomputes the STCG land grid from column 4 up to the last non-empty column, storing
		/// numbers in Value rather than Text. Row 10 is the sum of rows 6 to 9, and row 11 is row 4
		/// minus row 10. Row 13 is row 11 minus row 12, clamped to 0 only when row 12 is positive
		/// and exceeds row 11. Unlike the LTCG grid, no text-box total is kept here before
		/// CalculateTotalCG.
		/// </summary>
		private void sprSTCGLand_Change(object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
			checked
			{
				int num = sprSTCGLand_Sheet1.NonEmptyColumnCount - 1;
				for (i = 4; i <= num; i++)
				{
					sprSTCGLand_Sheet1.Cells[10, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[6, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[7, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[8, i].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[9, i].Value));
					sprSTCGLand_Sheet1.Cells[11, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[4, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[10, i].Value));
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[12, i].Value)) > 0.0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[12, i].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)))
					{
						sprSTCGLand_Sheet1.Cells[13, i].Value = 0;
					}
					else
					{
						sprSTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[12, i].Value));
					}
				}
				CalculateTotalCG();
			}
		}

		/// <summary>
		/// Adds one column to the STCG land sheet when the event reports AdvanceNext, then passes
		/// the sheet to SprLandWidth, just as the LTCG land handler does.
		/// </summary>
		private void sprSTCGLand_Advance(object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				checked
				{
					FarPoint.Win.Spread.SheetView sheetView = sprSTCGLand_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
					sheetView.ColumnCount = sheetView2.ColumnCount + 1;
					TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
				}
			}
		}

		/// <summary>
		/// Keeps column 9 of the edited row equal to column 7 plus column 8. Non-numeric cells
		/// count as 0 through Val, and other rows are not touched.
		/// </summary>
		private void spr80GGA_EditChange(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
		{
			checked
			{
				spr80GGA_Sheet1.Cells[eventArgs.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[eventArgs.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[eventArgs.Row, 8].Value));
			}
		}

		/// <summary>
		/// Keeps column 8 of the edited row equal to column 6 plus column 7. Non-numeric cells
		/// count as 0 through Val.
		/// </summary>
		private void spr80RA_EditChange(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
		{
			checked
			{
				spr80RA_Sheet1.Cells[eventArgs.Row, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[eventArgs.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[eventArgs.Row, 7].Value));
			}
		}

		/// <summary>
		/// Enables the representative's name, email and contact boxes only on an exact,
		/// case-sensitive "Yes". Any other choice leaves their current Enabled state as it is.
		/// </summary>
		private void cboAsseseeRepFlg_SelectedIndexChanged(object eventSender, EventArgs eventArgs)
		{
			if (Operators.CompareString(cboAsseseeRepFlg.Text, "Yes", false) == 0)
			{
				txtReprName.Enabled = true;
				txtReprEmail.Enabled = true;
				txtReprContNo.Enabled = true;
			}
		}

		/// <summary>
		/// Rebuilds txtExemptDTAA as the sum of column 0 over rows 0 to NonEmptyRowCount - 1,
		/// starting from "0". With no rows it stays "0". txtISchEITotal is cleared here but not
		/// refilled. Inside checked, a row count above 32768 makes the cast to short throw
		/// OverflowException.
		/// </summary>
		private void sprEmtDTAA_Change(object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
			txtExemptDTAA.Text = "";
			txtISchEITotal.Text = "";
			txtExemptDTAA.Text = Conversions.ToString(0);
			checked
			{
				short num = (short)(sprEmtDTAA_Sheet1.NonEmptyRowCount - 1);
				for (short i = 0; i <= num; i++)
				{
					txtExemptDTAA.Text = Conversions.ToString(Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprEmtDTAA_Sheet1.Cells[i, 0].Value)));
				}
			}
		}

		/// <summary>
		/// When the chosen column-2 entry has the form "code - description", it is split at the
		/// dash. The trimmed part before the first "-" stays in column 2, and the part after it
		/// goes to column 3. Example: "AB - Name" gives "AB" and "Name". With "A-B-C", column 3
		/// receives only "B", since Split returns each dash-separated piece.
		/// </summary>
		private void sprEmtDTAA_ComboCloseUp(object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
		{
			if (sprEmtDTAA_Sheet1.Cells[eventArgs.Row, 2].Text.Contains("-"))
			{
				string strTemp = sprEmtDTAA_Sheet1.Cells[eventArgs.Row, 2].Text;
				sprEmtDTAA_Sheet1.Cells[eventArgs.Row, 2].Text = Strings.Trim(Strings.Split(strTemp, "-", -1, CompareMethod.Binary)[0]);
				sprEmtDTAA_Sheet1.Cells[eventArgs.Row, 3].Text = Strings.Trim(Strings.Split(strTemp, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Repopulates the sub-status list for the chosen status and sets blnAMTApp. Firm adds the
		/// two partnership kinds and sets it true. Local authority adds nothing and sets it true.
		/// AOP/BOI adds nine entries and Artificial juridical person adds three, both setting it
		/// false. Any other status leaves the list empty and blnAMTApp unchanged. Matching is exact
		/// and case-sensitive.
		/// </summary>
		private void cboStatus_SelectedIndexChanged(object eventSender, EventArgs eventArgs)
		{
			cboSubStatus.Items.Clear();
			string strStatus = cboStatus.Text;
			if (Operators.CompareString(strStatus, "Firm", false) != 0)
			{
				if (Operators.CompareString(strStatus, "Local authority", false) != 0)
				{
					if (Operators.CompareString(strStatus, "AOP/BOI", false) == 0)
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
					else if (Operators.CompareString(strStatus, "Artificial juridical person", false) == 0)
					{
						cboSubStatus.Items.Add("Estate of the deseased");
						cboSubStatus.Items.Add("Estate of the insolvent");
						cboSubStatus.Items.Add("Other AJP");
						blnAMTApp = false;
					}
				}
				else
				{
					blnAMTApp = true;
				}
			}
			else
			{
				cboSubStatus.Items.Add("Partnership Firm");
				cboSubStatus.Items.Add("Limited Liability Partnership");
				blnAMTApp = true;
			}
		}

		/// <summary>
		/// Recomputes the cash-donation total from all four boxes, so the result is the same
		/// whichever box raised the event; blank or non-numeric boxes count as 0 through Val.
		/// </summary>
		private void txtCashDonationA_TextChanged(object eventSender, EventArgs eventArgs)
		{
			txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
		}

		/// <summary>
		/// Same four-box sum for the other-mode donations, written to txtTotalOthDonat80G.
		/// </summary>
		private void txtOthDonationa_TextChanged(object eventSender, EventArgs eventArgs)
		{
			txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
		}

		/// <summary>
		/// Same four-box sum for the donation amounts, written to txtTotalDonations.
		/// </summary>
		private void txtAmtDonationa_TextChanged(object eventSender, EventArgs eventArgs)
		{
			txtTotalDonations.Text = Conversions.ToString(Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text));
		}

		/// <summary>
		/// Same four-box sum for the eligible donation amounts, written to txtTotalElgDonation.
		/// </summary>
		private void txtELgAmtDonationa_TextChanged(object eventSender, EventArgs eventArgs)
		{
			txtTotalElgDonation.Text = Conversions.ToString(Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text));
		}

		/// <summary>
		/// Adds one row to the unlisted-shares sheet when AdvanceNext is reported, so entry can
		/// continue past the current last row. Both locals refer to the same sheet.
		/// </summary>
		private void sprUnlisted_Advance(object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				checked
				{
					FarPoint.Win.Spread.SheetView sheetView = sprUnlisted_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
					sheetView.RowCount = sheetView2.RowCount + 1;
				}
			}
		}

		/// <summary>
		/// Entering and leaving the grid call MaximiseSpread and MinimisedSprad as a pair on
		/// sprUnlisted.
		/// </summary>
		private void sprUnlisted_Enter(object eventSender, EventArgs eventArgs)
		{
			MaximiseSpread(sprUnlisted);
		}

		private void sprUnlisted_Leave(object eventSender, EventArgs eventArgs)
		{
			MinimisedSprad(sprUnlisted);
		}

		/// <summary>
		/// Adds one row to the CG112A sheet when AdvanceNext is reported, the same way the
		/// unlisted-shares grid grows.
		/// </summary>
		private void sprCG112A_Advance(object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
		{
			if (eventArgs.AdvanceNext)
			{
				checked
				{
					FarPoint.Win.Spread.SheetView sheetView = sprCG112A_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
					sheetView.RowCount = sheetView2.RowCount + 1;
				}
			}
		}
	}
}
