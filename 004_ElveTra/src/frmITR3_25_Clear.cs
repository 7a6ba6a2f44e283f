/*
 * Resets the ITR-3 entry form and handles three of its buttons or events. ClearForm empties every
 * grid and text control across the tab pages, skipping heading rows and label columns where a grid
 * needs them. It then rebuilds the "Details" button cells and column captions that the sweep
 * wiped, and reloads defaults through FillITRDetails. Choosing an auditor name looks up that
 * auditor's record and fills the related fields. The save handler builds a file path from the
 * shared folder, assessee number, assessment year and return type, then regenerates the JSON file
 * and saves the details.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElveTra.My;

namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		
		private void ClearForm()
		{
			
			grbITRDetails.Visible = false;
			// Setting RowCount to 0 and then 1 drops every row, including any added by the user,
			// and leaves one blank row.
			sprsal171_Sheet1.RowCount = 0;
			sprsal171_Sheet1.RowCount = 1;
			
			
			sprSal172_Sheet1.RowCount = 0;
			sprSal172_Sheet1.RowCount = 1;
			
			
			sprSal173_Sheet1.RowCount = 0;
			sprSal173_Sheet1.RowCount = 1;
			
			// Clears only the occupied block, from cell (0,0) out to the last non-empty row and
			// column, so the sheet keeps its size.
			sprInt80E_Sheet1.ClearRange(0, 0, sprInt80E_Sheet1.NonEmptyRowCount, sprInt80E_Sheet1.NonEmptyColumnCount, true);
			
			sprInt80EE_Sheet1.ClearRange(0, 0, sprInt80EE_Sheet1.NonEmptyRowCount, sprInt80EE_Sheet1.NonEmptyColumnCount, true);
			
			sprInt80EEA_Sheet1.ClearRange(0, 0, sprInt80EEA_Sheet1.NonEmptyRowCount, sprInt80EEA_Sheet1.NonEmptyColumnCount, true);
			
			sprInt80EEB_Sheet1.ClearRange(0, 0, sprInt80EEB_Sheet1.NonEmptyRowCount, sprInt80EEB_Sheet1.NonEmptyColumnCount, true);
			
			//  Scheme80C_80CCC_80CCD   --------------------------------------------------------------------------
			spr80CDetails_Sheet1.ClearRange(0, 0, spr80CDetails_Sheet1.NonEmptyRowCount, spr80CDetails_Sheet1.NonEmptyColumnCount, true);
			
			sprHPInterest_Sheet1.ClearRange(0, 0, sprHPInterest_Sheet1.NonEmptyRowCount, sprHPInterest_Sheet1.NonEmptyColumnCount, true);
			
			spr80DHealthIns1a_Sheet1.ClearRange(0, 0, spr80DHealthIns1a_Sheet1.NonEmptyRowCount, spr80DHealthIns1a_Sheet1.NonEmptyColumnCount, true);
			
			spr80DHealthIns1b_Sheet1.ClearRange(0, 0, spr80DHealthIns1b_Sheet1.NonEmptyRowCount, spr80DHealthIns1b_Sheet1.NonEmptyColumnCount, true);
			
			spr80DHealthIns2a_Sheet1.ClearRange(0, 0, spr80DHealthIns2a_Sheet1.NonEmptyRowCount, spr80DHealthIns2a_Sheet1.NonEmptyColumnCount, true);
			
			spr80DHealthIns2b_Sheet1.ClearRange(0, 0, spr80DHealthIns2b_Sheet1.NonEmptyRowCount, spr80DHealthIns2b_Sheet1.NonEmptyColumnCount, true);
			
			//  Vda_new   --------------------------------------------------------------------------
			sprVDA_Sheet1.ClearRange(0, 0, sprVDA_Sheet1.NonEmptyRowCount, sprVDA_Sheet1.NonEmptyColumnCount, true);
			cboNonResJuri.Text = "";
			txtNonResTIN.Text = "";
			txtNonResPeriod.Text = "";
			txtNonResTIN2.Text = "";
			
			// Only direct children of each tab page are scanned, so a grid placed inside a panel
			// or group box on a page is not reached by this loop.
			foreach (TabPage ff in TabControl1.TabPages)
			{
				foreach (object Subc in ff.Controls)
				{
					if (Subc is FarPoint.Win.Spread.FpSpread)
					{
						FarPoint.Win.Spread.FpSpread sp = (FarPoint.Win.Spread.FpSpread)Subc;
						short startCol = 0;
						short startRow = 0;
						
						// startRow and startCol mark the first cell that may be wiped, so heading
						// rows and label columns before them survive. For example, sprSTCG gets
						// startCol 4, which keeps columns 0–3 and clears column 4 onward in every
						// row.
						switch (sp.Name)
						{
							case "sprHouseProperty":
							case "sprCurrYearSetoff":
							case "sprSetoffBfLosses":
							case "sprBfCfLosses":
							case "sprSetOffCY":
							case "sprOSAccruDtls":
							case "sprSchAlMobable":
							case "sprDeduction35":
								startCol = 1;
								break;
							case "sprCGSetOffLOsses":
							case "sprSch80IA":
							case "sprSch80IB":
								startCol = 2;
								break;
							case "spr80ICIE":
							case "sprSCHAMT":
								startCol = 3;
								break;
							case "sprSTCG":
							case "sprLTCG":
							case "sprOI":
								startCol = 4;
								break;
							case "sprSchAL":
							case "sprSchBP":
								startCol = 5;
								break;
							case "sprITR2Sch5A":
								sp.ActiveSheet.Cells[0, 2].Text = "";
								sp.ActiveSheet.Cells[1, 2].Text = "";
								startRow = 3;
								startCol = 2;
								break;
							case "sprSchAMTC16":
								sp.ActiveSheet.Cells[0, 5].Text = "";
								sp.ActiveSheet.Cells[1, 5].Text = "";
								startRow = 7;
								startCol = 1;
								break;
							case "sprLTCGLand":
							case "sprSTCGLand":
								startRow = 2;
								startCol = 4;
								break;
							case "sprHRACalculation":
							case "sprESOP":
								startCol = 1;
								break;
							case "sprBalanceSheet":
							case "sprPLAccount":
							case "sprDPM":
							case "sprDOA":
							case "sprDCG":
							case "sprDEP":
							case "sprManuAc":
							case "sprTrading":
							// This continue applies to the enclosing foreach, so these grids are
							// left completely untouched.
							case "sprBPSetOff":
								continue;
						}
						
						// When a grid has no protected rows or columns it is truncated to two
						// blank rows instead of being cleared cell by cell.
						if (startRow == 0 & startCol == 0)
						{
							sp.ActiveSheet.RowCount = 0;
							sp.ActiveSheet.RowCount = 2;
						}
						else
						{
							int lastRow = sp.ActiveSheet.NonEmptyRowCount - 1;
							for (int row = startRow; row <= lastRow; row++)
							{
								int lastCol = sp.ActiveSheet.NonEmptyColumnCount - 1;
								for (int col = startCol; col <= lastCol; col++)
								{
									// A checkbox cell is unticked. It also falls through to the
									// formula test below, so its text is emptied too when it holds
									// no formula.
									if (sp.ActiveSheet.Cells[row, col].CellType is CheckBoxCellType)
									{
										sp.ActiveSheet.Cells[row, col].Value = false;
									}
									// Cells with a formula keep their contents, so computed totals
									// recalculate from the cleared inputs instead of being erased.
									if (Operators.CompareString(sp.ActiveSheet.Cells[row, col].Formula, "", false) == 0)
									{
										sp.ActiveSheet.Cells[row, col].Text = "";
									}
								}
							}
						}
					}
				}
				
				// ClearControlText takes its argument by ref, and the foreach variable cannot be
				// passed by ref, so the page is first copied into an object variable.
				object objPage = ff;
				TPITRMod1.ClearControlText(ref objPage);
			}
			
			// A single button cell type instance is shared by every "Details" cell set below.
			FarPoint.Win.Spread.CellType.ButtonCellType objbutton = new FarPoint.Win.Spread.CellType.ButtonCellType();
			objbutton.Text = "Details";
			sprSTCG_Sheet1.Cells[49, 4].CellType = objbutton;
			sprSTCG_Sheet1.Cells[49, 4].Value = "0";
			
			
			// Uses the class-level i. Every column from 4 to the last on row 11 becomes a Details
			// button holding "0".
			for (i = 4; i <= sprSTCGLand_Sheet1.ColumnCount - 1; i++)
			{
				sprSTCGLand_Sheet1.Cells[11, i].CellType = objbutton;
				sprSTCGLand_Sheet1.Cells[11, i].Value = "0";
			}
			
			
			for (i = 4; i <= sprLTCGLand_Sheet1.ColumnCount - 1; i++)
			{
				sprLTCGLand_Sheet1.Cells[14, i].CellType = objbutton;
				sprLTCGLand_Sheet1.Cells[14, i].Value = "0";
			}
			
			sprSTCG_Sheet1.Cells[52, 4].CellType = objbutton;
			sprSTCG_Sheet1.Cells[52, 4].Value = "0";
			
			
			//  STCGdetails   --------------------------------------------------------------------------
			sprSTCG_Sheet1.Cells[60, 4].CellType = objbutton;
			sprSTCG_Sheet1.Cells[60, 4].Value = "0";
			// Hides the LTCG panel and empties the deduction and STCG4 grids, which the tab sweep
			// does not handle this way.
			pnlLTCG9.Visible = false;
			sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
			
			sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
			sprLTCG_Sheet1.Cells[105, 4].CellType = objbutton;
			sprLTCG_Sheet1.Cells[105, 4].Value = 0;
			// The sweep cleared columns 4 and 5 from row 0 in sprSTCG and sprLTCG, so the captions
			// that split those columns are written back here.
			sprSTCG_Sheet1.Cells[0, 4].Text = "where transfer is before 23rd July 2024";
			sprSTCG_Sheet1.Cells[0, 5].Text = "where transfer is on or after 23rd July 2024";
			
			sprLTCG_Sheet1.Cells[0, 4].Text = "where transfer is before 23rd July 2024";
			sprLTCG_Sheet1.Cells[16, 4].Text = "where transfer is before 23rd July 2024";
			sprLTCG_Sheet1.Cells[37, 4].Text = "where transfer is before 23rd July 2024";
			
			sprLTCG_Sheet1.Cells[83, 4].Text = "where transfer is before 23rd July 2024";
			sprLTCG_Sheet1.Cells[136, 4].Text = "where transfer is before 23rd July 2024";
			
			sprLTCG_Sheet1.Cells[0, 5].Text = "where transfer is on or after 23rd July 2024";
			sprLTCG_Sheet1.Cells[16, 5].Text = "where transfer is on or after 23rd July 2024";
			sprLTCG_Sheet1.Cells[37, 5].Text = "where transfer is on or after 23rd July 2024";
			
			sprLTCG_Sheet1.Cells[83, 5].Text = "where transfer is on or after 23rd July 2024";
			sprLTCG_Sheet1.Cells[136, 5].Text = "where transfer is on or after 23rd July 2024";
			// Defaults are loaded only after everything is cleared, so they are not wiped again.
			// cboSch5A is then set to its second entry.
			FillITRDetails("");
			cboSch5A.SelectedIndex = 1;
			// Mid is 1-based, so this takes the first four characters of strAY, while the UD sheet
			// receives the full strAY text.
			strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
			sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
		}
		
		private void txtAuditorName_SelectedIndexChanged(System.Object sender, System.EventArgs e)
		{
			// Single quotes in the chosen name are doubled so that the name stays inside the
			// quoted SQL literal.
			TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + txtAuditorName.Text.Replace("'", "''") + "'";
			DataTable rsAudName = Connect.GetTable(TPITRMod1.strsql);
			// If no matching auditor is found, the three fields keep their previous values.
			if (rsAudName.Rows.Count > 0)
			{
				// A DBNull column becomes an empty string before it is shown.
				txtAuditorMembershipNo.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(rsAudName.Rows[0]["Col11"]), "", rsAudName.Rows[0]["Col11"]));
				mskAudFrmPAN.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(rsAudName.Rows[0]["Col4"]), "", rsAudName.Rows[0]["Col4"]));
				txtAuditorNameProprietorshipFirm.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(rsAudName.Rows[0]["Col5"]), "", rsAudName.Rows[0]["Col5"]));
			}
		}
		
		private void PicSave_Click(System.Object eventSender, System.EventArgs eventArgs)
		{
			// The flag is set before the folder check, so it stays true even when the method
			// returns early.
			blnSaveReturn = true;
			if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
			{
				Interaction.MsgBox("Please give shared folder path in Application Settings." + "After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
				return ;
			}
			
			if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
				strFileName = TPITRMod1.DBPath + @"\ITR\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
				strFileName = TPITRMod1.DBPath + @"\ITR\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
				strFileName = TPITRMod1.DBPath + @"\ITR\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			else
				strFileName = TPITRMod1.DBPath + @"\ITR\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			
			string strFolderPath = TPITRMod1.DBPath + @"\ITR";
			// The ITR subfolder is created on first use, and any earlier file with the same name
			// is removed so that GenerateJSon writes a fresh one.
			if (!System.IO.Directory.Exists(strFolderPath)) System.IO.Directory.CreateDirectory(strFolderPath);
			if (System.IO.File.Exists(strFileName)) System.IO.File.Delete(strFileName);
			
			// A failed JSON generation only shows an error message; the save below still runs.
			if (GenerateJSon(strFileName) == false)
			{
				TPITRMod1.ShowErrorMessage("");
			}
			
			//'''Calling Function For save data....
			SaveITRDetails("");
			
			// When saving to the database is switched on, the finished file is passed to
			// savefilestoDB under the "ITR3" tag.
			if (TPITRMod1.blnSaveinDB)
			{
				clsSaveXMLtoDB objSaveToDB = new ElveTra.clsSaveXMLtoDB();
				objSaveToDB.savefilestoDB("ITR3", strFileName);
			}
			lblFillFrom.Text = "Data Saved";
			lblFillFrom.ForeColor = Color.Red;
		}
		
		private void PicValidateData_Click(System.Object eventSender, System.EventArgs eventArgs)
		{
			// Validation is handed to CheckJsonFileForValidation with argument 0.
			CheckJsonFileForValidation(0);
		}
	}
}
