using CellType = FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;

using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR3U_24 : Form
	{
		private void ClearForm()
		{
			grbITRDetails.Visible = false;
			sprsal171_Sheet1.RowCount = 0;
			sprsal171_Sheet1.RowCount = 1;
			sprSal172_Sheet1.RowCount = 0;
			sprSal172_Sheet1.RowCount = 1;
			sprSal173_Sheet1.RowCount = 0;
			sprSal173_Sheet1.RowCount = 1;
			sprVDA_Sheet1.RowCount = 0;
			sprVDA_Sheet1.RowCount = 5;
			cboNonResJuri.Text = "";
			txtNonResTIN.Text = "";
			txtNonResPeriod.Text = "";
			txtNonResTIN2.Text = "";
			foreach (TabPage tabPage in TabControl1.TabPages)
			{
				foreach (object obj in tabPage.Controls)
				{
					if (!(obj is FpSpread))
					{
						continue;
					}
					FpSpread fpSpread = (FpSpread)obj;
					short startCol = 0;
					short startRow = 0;
					switch (fpSpread.Name)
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
							fpSpread.ActiveSheet.Cells[0, 2].Text = "";
							fpSpread.ActiveSheet.Cells[1, 2].Text = "";
							startRow = 3;
							startCol = 2;
							break;
						case "sprSchAMTC16":
							fpSpread.ActiveSheet.Cells[0, 5].Text = "";
							fpSpread.ActiveSheet.Cells[1, 5].Text = "";
							startRow = 7;
							startCol = 1;
							break;
						case "sprLTCGLand":
						case "sprSTCGLand":
							startRow = 2;
							startCol = 4;
							break;
						case "sprBalanceSheet":
						case "sprPLAccount":
						case "sprDPM":
						case "sprDOA":
						case "sprDCG":
						case "sprDEP":
						case "sprManuAc":
						case "sprTrading":
						case "sprBPSetOff":
							continue;
					}
					if (startRow == 0 && startCol == 0)
					{
						fpSpread.ActiveSheet.RowCount = 0;
						fpSpread.ActiveSheet.RowCount = 2;
					}
					else
					{
						int lastRow = checked(fpSpread.ActiveSheet.NonEmptyRowCount - 1);
						for (int row = startRow; row <= lastRow; row = checked(row + 1))
						{
							int lastCol = checked(fpSpread.ActiveSheet.NonEmptyColumnCount - 1);
							for (int col = startCol; col <= lastCol; col = checked(col + 1))
							{
								if (fpSpread.ActiveSheet.Cells[row, col].CellType is CellType.CheckBoxCellType)
								{
									fpSpread.ActiveSheet.Cells[row, col].Value = false;
								}
								if (Operators.CompareString(fpSpread.ActiveSheet.Cells[row, col].Formula, "", false) == 0)
								{
									fpSpread.ActiveSheet.Cells[row, col].Text = "";
								}
							}
						}
					}
				}
				object tabObject = tabPage;
				TPITRMod1.ClearControlText(ref tabObject);
			}
			CellType.ButtonCellType buttonCellType = new CellType.ButtonCellType();
			buttonCellType.Text = "Details";
			sprSTCG_Sheet1.Cells[47, 4].CellType = buttonCellType;
			sprSTCG_Sheet1.Cells[47, 4].Value = "0";
			int lastLandStcgCol = checked(sprSTCGLand_Sheet1.ColumnCount - 1);
			for (i = 4; i <= lastLandStcgCol; i = checked(i + 1))
			{
				sprSTCGLand_Sheet1.Cells[11, i].CellType = buttonCellType;
				sprSTCGLand_Sheet1.Cells[11, i].Value = "0";
			}
			int lastLandLtcgCol = checked(sprLTCGLand_Sheet1.ColumnCount - 1);
			for (i = 4; i <= lastLandLtcgCol; i = checked(i + 1))
			{
				sprLTCGLand_Sheet1.Cells[12, i].CellType = buttonCellType;
				sprLTCGLand_Sheet1.Cells[12, i].Value = "0";
			}
			sprSTCG_Sheet1.Cells[50, 4].CellType = buttonCellType;
			sprSTCG_Sheet1.Cells[50, 4].Value = "0";
			sprSTCG_Sheet1.Cells[57, 4].CellType = buttonCellType;
			sprSTCG_Sheet1.Cells[57, 4].Value = "0";
			pnlLTCG9.Visible = false;
			sprDeduct9_Sheet1.ClearRange(0, 0, sprDeduct9_Sheet1.NonEmptyRowCount, sprDeduct9_Sheet1.NonEmptyColumnCount, true);
			sprSTCG4_Sheet1.ClearRange(0, 0, sprSTCG4_Sheet1.NonEmptyRowCount, sprSTCG4_Sheet1.NonEmptyColumnCount, true);
			sprLTCG_Sheet1.Cells[105, 4].CellType = buttonCellType;
			sprLTCG_Sheet1.Cells[105, 4].Value = 0;
			FillITRDetails("");
			cboSch5A.SelectedIndex = 1;
			strAssessmentYear = Strings.Mid(TPITRMod1.strAY, 1, 4);
			sprSchUD_Sheet1.Cells[0, 0].Text = TPITRMod1.strAY;
		}

		private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
		{
			TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + txtAuditorName.Text.Replace("'", "''") + "'";
			DataTable table = Connect.GetTable(TPITRMod1.strsql);
			if (table.Rows.Count > 0)
			{
				txtAuditorMembershipNo.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[0]["Col11"])), "", RuntimeHelpers.GetObjectValue(table.Rows[0]["Col11"])));
				mskAudFrmPAN.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[0]["Col4"])), "", RuntimeHelpers.GetObjectValue(table.Rows[0]["Col4"])));
				txtAuditorNameProprietorshipFirm.Text = Conversions.ToString(Interaction.IIf(Information.IsDBNull(RuntimeHelpers.GetObjectValue(table.Rows[0]["Col5"])), "", RuntimeHelpers.GetObjectValue(table.Rows[0]["Col5"])));
			}
		}

		private void PicSave_Click(object sender, EventArgs e)
		{
			blnSaveReturn = true;
			if (Operators.CompareString(TPITRMod1.DBPath, "", false) == 0)
			{
				Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.", MsgBoxStyle.OkOnly, null);
				return;
			}

			string returnSuffix = "";
			if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
			{
				returnSuffix = "R";
			}
			else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
			{
				returnSuffix = "I";
			}
			else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
			{
				returnSuffix = "D";
			}
			strFileName = TPITRMod1.DBPath + "\\ITR\\ITR-3 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + returnSuffix;

			string itrFolder = TPITRMod1.DBPath + "\\ITR";
			if (!Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(itrFolder))
			{
				Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(itrFolder);
			}
			if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(strFileName))
			{
				Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(strFileName);
			}
			if (!GenerateJSon(strFileName))
			{
				TPITRMod1.ShowErrorMessage("");
			}
			SaveITRDetails("");
			if (TPITRMod1.blnSaveinDB)
			{
				clsSaveXMLtoDB saveToDB = new clsSaveXMLtoDB();
				saveToDB.savefilestoDB("ITR3", strFileName);
			}
			lblFillFrom.Text = "Data Saved";
			lblFillFrom.ForeColor = Color.Red;
		}

		private void PicValidateData_Click(object sender, EventArgs e)
		{
			CheckJsonFileForValidation(0);
		}
	}
}
