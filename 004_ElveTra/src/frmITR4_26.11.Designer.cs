using System;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR4_26 : Form
	{
		private void WriteErrorFile(int IntRowNum, string strText)
		{
			if (sprValidation_Sheet1.RowCount >= 50)
			{
				FarPoint.Win.Spread.SheetView sheetView = sprValidation_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
			sprValidation_Sheet1.Cells[IntRowNum, 0].Text = strText;
		}
		public frmITR4_26()
		{
			base.FormClosing += frmITR4_FormClosing;
			base.KeyDown += frmITR4S_KeyDown;
			base.Load += frmITR4S_Load;
			dtAssesseeInfo = new DataTable();
			dtTaxDetails = new DataTable();
			intM = 0;
			dtBusCode = new DataTable();
			InitializeComponent();
		}
		private void spr44AE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				FarPoint.Win.Spread.SheetView sheetView = spr44AE_Sheet1;
				int rowCount = sheetView.RowCount;
				sheetView.RowCount = rowCount + 1;
			}
		}
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
		{
			streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-4S " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			txtAcknowNo.Text = strAckNo;
			txtRetDate.Text = strAckDate;
			if (blnLoadFormITR)
			{
				return;
			}
			if (Operators.CompareString(cboReturnType.Text, "Revised", TextCompare: false) == 0)
			{
				if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised), "", TextCompare: false) != 0)
				{
					ImportJSon(streReturnFileRevised);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
				{
					ClearForm();
					PicFillFrmComputation_Click(null, null);
				}
				else
				{
					lblFillFrom.Text = "Fill from Original Data";
					lblFillFrom.ForeColor = Color.Blue;
				}
				cboReturnCode.Text = "17-Revised Return-139(5)";
			}
			else if (Operators.CompareString(cboReturnType.Text, "Rectification", TextCompare: false) == 0)
			{
				TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
				txtLastName.Focus();
				if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation), "", TextCompare: false) != 0)
				{
					ImportJSon(streReturnFileIntimation);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Blue;
				}
				else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
				{
					ClearForm();
					PicFillFrmComputation_Click(null, null);
				}
				else
				{
					lblFillFrom.Text = "Fill from Original Data";
					lblFillFrom.ForeColor = Color.Blue;
				}
			}
			else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", TextCompare: false) == 0)
			{
				if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective), "", TextCompare: false) != 0)
				{
					ImportJSon(streReturnFileDefective);
					lblFillFrom.Text = "Fill from Saved Data";
					lblFillFrom.ForeColor = Color.Red;
				}
				else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
				{
					ClearForm();
					PicFillFrmComputation_Click(null, null);
				}
				else
				{
					lblFillFrom.Text = "Fill from Original Data";
					lblFillFrom.ForeColor = Color.Blue;
				}
				cboReturnCode.Text = "18-Response to Notice-u/s 139(9)";
			}
			else if (Operators.CompareString(FileSystem.Dir(streReturnFile), "", TextCompare: false) != 0)
			{
				ImportJSon(streReturnFile);
				lblFillFrom.Text = "Fill from Saved Data";
				lblFillFrom.ForeColor = Color.Red;
			}
			else
			{
				lblFillFrom.Text = "Fill from Computation";
				lblFillFrom.ForeColor = Color.Blue;
			}
		}
		private void sprDeduction_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string text = sprDeduction_Sheet1.Cells[e.Row, 0].Text;
			if (Operators.CompareString(text, "80CCG", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "80CCG Deduction. Enter Deduction Amount, do not enter Investment Amount";
				return;
			}
			if (Operators.CompareString(text, "80DD", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
				string comboCellText = "80DD";
				short rowNum = checked((short)e.Row);
				FarPoint.Win.Spread.SheetView sheetView = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText(comboCellText, rowNum, ref sheetView);
				sprDeduction_Sheet1 = sheetView;
			}
			else if (Operators.CompareString(text, "80DDB", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 40000. for Severe Desability, it is 60000";
				string comboCellText2 = "80DDB";
				short rowNum2 = checked((short)e.Row);
				FarPoint.Win.Spread.SheetView sheetView = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText(comboCellText2, rowNum2, ref sheetView);
				sprDeduction_Sheet1 = sheetView;
			}
			else if (Operators.CompareString(text, "80CCDEmployeeOrSE", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employees/Self Employed Contribution";
			}
			else if (Operators.CompareString(text, "80CCDEmployer", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Employers Contribution";
			}
			else if (Operators.CompareString(text, "80U", TextCompare: false) == 0)
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "Maximum eligible amount is 50000. for Severe Desability, it is 100000";
				string comboCellText3 = "80U";
				short rowNum3 = checked((short)e.Row);
				FarPoint.Win.Spread.SheetView sheetView = sprDeduction_Sheet1;
				TPITRMod1.Set80ComboCellTypeText(comboCellText3, rowNum3, ref sheetView);
				sprDeduction_Sheet1 = sheetView;
			}
			else
			{
				sprDeduction_Sheet1.Cells[e.Row, 1].Note = "";
			}
		}
		private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001.0)
			{
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
			}
			txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
			if (Conversion.Val(txtSelfAndFamily.Text) >= 25001.0)
			{
				txtSelfAndFamily.Text = Conversions.ToString(25000);
			}
		}
		private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001.0)
			{
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
			}
			txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
			if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001.0)
			{
				txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
			}
		}
		private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001.0)
			{
				txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
			}
			txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
			if (Conversion.Val(txtParents.Text) >= 25001.0)
			{
				txtParents.Text = Conversions.ToString(25000);
			}
		}
		private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001.0)
			{
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
			}
			txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
			if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001.0)
			{
				txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
			}
		}
		private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", TextCompare: false) == 0)
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = true;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
				txtMedicalExpSlfFamSrCtzn.Enabled = true;
				txtHealthInsPremSlfFam.Enabled = false;
				txtPrevHlthChckUpSlfFam.Enabled = false;
				txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
			}
			else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", TextCompare: false) == 0)
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				txtMedicalExpSlfFamSrCtzn.Enabled = false;
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtHealthInsPremSlfFam.Enabled = true;
				txtPrevHlthChckUpSlfFam.Enabled = true;
			}
			else
			{
				txtHlthInsPremSlfFamSrCtzn.Enabled = false;
				txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
				txtMedicalExpSlfFamSrCtzn.Enabled = false;
				txtHealthInsPremSlfFam.Enabled = false;
				txtPrevHlthChckUpSlfFam.Enabled = false;
				txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
				txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
				txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
			}
		}
		private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", TextCompare: false) == 0)
			{
				txtHlthInsPremParentsSrCtzn.Enabled = true;
				txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
				txtMedicalExpParentsSrCtzn.Enabled = true;
				txtHlthInsPremParents.Enabled = false;
				txtPrevHlthChckUpParents.Enabled = false;
				txtHlthInsPremParents.Text = Conversions.ToString(0);
				txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
			}
			else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", TextCompare: false) == 0)
			{
				txtHlthInsPremParentsSrCtzn.Enabled = false;
				txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
				txtMedicalExpParentsSrCtzn.Enabled = false;
				txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
				txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
				txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
				txtHlthInsPremParents.Enabled = true;
				txtPrevHlthChckUpParents.Enabled = true;
			}
		}
		private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
		{
			txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
			if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001.0)
			{
				txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
			}
		}
		private void PicFillFrmComputation_Click(object sender, EventArgs e)
		{
			try
			{
				Cursor = Cursors.WaitCursor;
				ClearForm();
				cboNewTaxRegime.Enabled = false;
				PnlTaxRegime.Enabled = false;
				FillfromDataBase();
				Cursor = Cursors.Default;
				lblFillFrom.Text = "Filled From Computation";
				lblFillFrom.ForeColor = Color.Violet;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string functionName = "frmITR4S - PicFillFrmComputation_Click";
				ClsError.LogError(ref functionName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
		private void PicGenerateJson_Click(object sender, EventArgs e)
		{
			ProjectData.ClearProjectError();
			try
			{
				TPITRMod1.strsql = "Select Revision from DatabaseVersion";
				if (checked((int)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql)))) > 10)
				{
					MessageBox.Show("You have consumed all of your 10 Json Generation Instance of Demo / Free Version. For further json generation need to purchase license version. For Purchase License Version Contact Example Software Services Pvt Ltd - 0000-0000000 ", "GalreRen IT", MessageBoxButtons.OK, MessageBoxIcon.Asterisk);
					return;
				}
				if (!Connect.CheckFreeLicense(cboReturnCode.Text))
				{
					return;
				}
				blnSave = false;
				SaveFileDialog saveFileDialog = new SaveFileDialog();
				if (TPITRMod1.dtOption.Rows.Count > 0 && TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'").Length > 0 && Directory.Exists(TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString()))
				{
					saveFileDialog.InitialDirectory = TPITRMod1.dtOption.Select("KeyName = 'XMLFolder'")[0]["KeyValue"].ToString();
				}
				saveFileDialog.Filter = "Json files (*.json)|*.json|All files (*.*)|*.*";
				saveFileDialog.FilterIndex = 0;
				saveFileDialog.FileName = ((!chkERI.Checked) ? ((cboReturnType.SelectedIndex == 1) ? (Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_R" + Strings.Left(TPITRMod1.strAY, 4)) : ((cboReturnType.SelectedIndex == 2) ? (Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_T" + Strings.Left(TPITRMod1.strAY, 4)) : ((cboReturnType.SelectedIndex == 3) ? (Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_C" + Strings.Left(TPITRMod1.strAY, 4)) : (Strings.Trim(dtAssesseeInfo.Rows[0]["AssesseeName"].ToString()) + "_" + txtPAN.Text + "_ITR-4_" + Strings.Left(TPITRMod1.strAY, 4))))) : (txtPAN.Text + "_ITR-4_" + Strings.Left(TPITRMod1.strAY, 4) + "_N_0001"));
				DialogResult dialogResult = saveFileDialog.ShowDialog();
				if (dialogResult == DialogResult.Cancel)
				{
					return;
				}
				TPITRMod1.strITRFile = saveFileDialog.FileName;
				if (Microsoft.VisualBasic.FileIO.FileSystem.FileExists(TPITRMod1.strITRFile))
				{
					Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(TPITRMod1.strITRFile);
				}
				GenerateJson(TPITRMod1.strITRFile);
				CheckJsonFileForValidation(1);
				string text = "";
				if (Conversion.Val(txtTotalIncome.Text) > 5000000.0)
				{
					text = "If Total Income is greater than 50 Lakhs, then fill ITR-3/5.\r\n";
				}
				if (blnNewTaxRegime)
				{
					if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 400000.0 & Conversion.Val(txtInterest234F.Text) == 0.0)
					{
						text = "Return Filed after due date and Fee u/s 234F is not paid.\r\n";
					}
				}
				else if (Operators.CompareString(cboReturnType.Text, "Original", TextCompare: false) == 0 & cboReturnCode.Text.StartsWith("12-") & Conversion.Val(txtGrossTotIncomeIncLTCG112A.Text) > 250000.0 & Conversion.Val(txtInterest234F.Text) == 0.0)
				{
					text = "Return Filed after due date and Fee u/s 234F is not paid.\r\n";
				}
				double num = 0.0;
				double num2 = 0.0;
				checked
				{
					short num3 = (short)(sprTDSOnOthThanSal_Sheet1.NonEmptyRowCount - 1);
					for (short num4 = 0; num4 <= num3; num4++)
					{
						if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[num4, 6].Text, "from Business / Profession", TextCompare: false) == 0)
						{
							num += Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[num4, 5].Value);
						}
						else if (Operators.CompareString(sprTDSOnOthThanSal_Sheet1.Cells[num4, 6].Text, "from Other Sources", TextCompare: false) == 0)
						{
							num2 += Conversion.Val(sprTDSOnOthThanSal_Sheet1.Cells[num4, 5].Value);
						}
					}
					if (num > Conversion.Val(Conversion.Val(txtGTOaccount.Text) + Conversion.Val(txtGTOother.Text) + Conversion.Val(txtGTO44ADA.Text) + Conversion.Val(txtPIncFrmHVehicles.Text)))
					{
						text = "Gross Amount in TDS on Business Income is more than Gross Receipt from Business Income. In case of deemed income 44AE skip this Message.\r\n";
					}
					if (num2 > Conversion.Val(txtOtherIncom.Text))
					{
						text = "Gross Amount in TDS on Other Sources should be not more than Gross Income from Other Sources.\r\n";
					}
					if (Conversion.Val(txtFinTotCapi.Text) == 0.0 & Conversion.Val(txtFinTotAsset.Text) == 0.0)
					{
						text = "Financial Particulars of the Business in Business Details is entered Zero (0).";
					}
					if (cboReturnCode.Text.StartsWith("12") & Operators.CompareString(cboNewTaxRegime.Text, "No", TextCompare: false) == 0)
					{
						text += "#.Old Tax Regime not applicable if Return filing after due date.ignore if File 10IEA file within due date for Old Tax Regime.";
					}
					if (Operators.CompareString(text, "", TextCompare: false) != 0)
					{
						Interaction.MsgBox(text);
					}
					TPITRMod1.ShowMessage("Kindly check Part A – General-Form 10IEA Details before filing the ITR. Please verify whether Form 10-IEA is correctly reflected on the Income Tax Portal based on the selected Old or New Tax Regime.");
				}
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string functionName = "frmITR4S - PicGenerateJson_Click";
				ClsError.LogError(ref functionName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
		private void PicImportJson_Click(object sender, EventArgs e)
		{
			try
			{
				OpenFileDialog openFileDialog = new OpenFileDialog();
				openFileDialog.DefaultExt = ".json";
				openFileDialog.Filter = "Json File (*.json)|*.json";
				if (openFileDialog.ShowDialog() == DialogResult.Cancel)
				{
					return;
				}
				ClearForm();
				ImportJSon(openFileDialog.FileName);
				lblFillFrom.Text = "Filled From Json File";
				lblFillFrom.ForeColor = Color.Blue;
				btnSaveToComputation.Visible = true;
			}
			catch (Exception ex)
			{
				ProjectData.SetProjectError(ex);
				string functionName = "frmITR4S - PicImportJson_Click";
				ClsError.LogError(ref functionName);
				ClsError.ReportErrors();
				ProjectData.ClearProjectError();
			}
		}
		private void PicPrint_Click(object sender, EventArgs e)
		{
			if (Operators.CompareString(txtPAN.Text, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
				return;
			}
			Cursor = Cursors.WaitCursor;
			WordITRV_Preview();
			Cursor = Cursors.Default;
		}
	}
}
