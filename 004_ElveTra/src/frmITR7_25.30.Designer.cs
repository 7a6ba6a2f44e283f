using System;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FileSystem = Microsoft.VisualBasic.FileIO.FileSystem;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra;

public partial class frmITR7_25 : Form
{

	private void ImportJson10b(string FileName)
	{
		string value = File.ReadAllText(FileName);
		FORM10B23MainWithMetaDataJson.Form10B23MainJson form10B23MainJson;
		if (value.Contains("form10bInvestmentDetails"))
		{
			new FORM10B23MainWithMetaDataJson();
			form10B23MainJson = JsonConvert.DeserializeObject<FORM10B23MainWithMetaDataJson>(value).data;
			if (form10B23MainJson == null)
			{
				return;
			}
		}
		else
		{
			new FORM10B23MainWithMetaDataJson();
			if ((object)(form10B23MainJson = JsonConvert.DeserializeObject<FORM10B23MainWithMetaDataJson>(value).data) == null && (object)(form10B23MainJson = JsonConvert.DeserializeObject<FORM10B23MainWithMetaDataJson.Form10B23MainJson>(value)) == null)
			{
				return;
			}
		}
		Sprform10b_Sheet1.Cells[0, 5].Value = form10B23MainJson.form10bnewOtherIncomeAmount3;
		Sprform10b_Sheet1.Cells[1, 5].Value = form10B23MainJson.form10bnewIncomeAmount2;
		Sprform10b_Sheet1.Cells[2, 5].Value = form10B23MainJson.form10bnewApplPrevAmt6;
		Sprform10b_Sheet1.Cells[3, 5].Value = form10B23MainJson.form10bnewApplPrevAmt7;
		Sprform10b_Sheet1.Cells[4, 5].Value = form10B23MainJson.form10bnewApplDisAmta;
		Sprform10b_Sheet1.Cells[5, 5].Value = form10B23MainJson.form10bnewApplDisAmtb;
		Sprform10b_Sheet1.Cells[6, 5].Value = form10B23MainJson.form10bnewApplDisAmte;
		Sprform10b_Sheet1.Cells[7, 5].Value = form10B23MainJson.form10bnewApplDisAmtf;
		Sprform10b_Sheet1.Cells[8, 5].Value = form10B23MainJson.form10bnewApplDisAmtg;
		Sprform10b_Sheet1.Cells[9, 5].Value = form10B23MainJson.form10bnewApplDisAmth;
		Sprform10b_Sheet1.Cells[10, 5].Value = form10B23MainJson.form10bnewApplDisAmti;
		Sprform10b_Sheet1.Cells[11, 5].Value = form10B23MainJson.form10bnewApplDisAmtj;
		Sprform10b_Sheet1.Cells[12, 5].Value = form10B23MainJson.form10bnewApplDisAmtl;
		Sprform10b_Sheet1.Cells[13, 5].Value = form10B23MainJson.form10bnewApplDisAmtn;
		Sprform10b_Sheet1.Cells[14, 5].Value = form10B23MainJson.form10bnewApplDisAmtm;
		Sprform10b_Sheet1.Cells[15, 5].Value = form10B23MainJson.form10bnewSectionAmtRs;
		Sprform10b_Sheet1.Cells[16, 5].Value = form10B23MainJson.form10bnewSectionAmtRs1;
		Sprform10b_Sheet1.Cells[17, 5].Value = form10B23MainJson.form10bnewSectionAmtRs6;
		Sprform10b_Sheet1.Cells[18, 5].Value = form10B23MainJson.form10bnewSectionAmtRs7;
		Sprform10b_Sheet1.Cells[19, 5].Value = form10B23MainJson.form10bnewSectionAmtRs9;
		Sprform10b_Sheet1.Cells[20, 5].Value = form10B23MainJson.form10bnewSectionAmtRs10;
		Sprform10b_Sheet1.Cells[21, 5].Value = form10B23MainJson.form10bnewOtherIncomeAmount1;
		Sprform10b_Sheet1.Cells[22, 5].Value = form10B23MainJson.form10bnewOtherIncomeAmount2;
		Sprform10b_Sheet1.Cells[23, 5].Value = form10B23MainJson.form10bnewOtherIncomeAmount;
		Sprform10b_Sheet1.Cells[24, 5].Value = form10B23MainJson.form10bnewElecModetot;
		Sprform10b_Sheet1.Cells[25, 5].Value = form10B23MainJson.form10bnewElecModetotA;
		Sprform10b_Sheet1.Cells[26, 5].Value = form10B23MainJson.form10bnewElecModetotB;
		Sprform10b_Sheet1.Cells[27, 5].Value = form10B23MainJson.form10bnewElecModetotC;
		Sprform10b_Sheet1.Cells[28, 5].Value = form10B23MainJson.form10bnewElecModetotD;
		Sprform10b_Sheet1.Cells[29, 5].Value = form10B23MainJson.form10bnewElecModetotE;
		Sprform10b_Sheet1.Cells[0, 3].Value = Conversion.Val(txtBusinessTrustIncome.Text);
		Sprform10b_Sheet1.Cells[1, 3].Value = Conversion.Val(txtAmtExemption11C.Text);
		Sprform10b_Sheet1.Cells[2, 3].Value = Conversion.Val(txtAmtAppliedSpecifiedMode.Text);
		Sprform10b_Sheet1.Cells[3, 3].Value = Conversion.Val(txtRepaymentOfLoan.Text);
		Sprform10b_Sheet1.Cells[4, 3].Value = Conversion.Val(txtAmtDsllwblUs111RWS40AIA.Text);
		Sprform10b_Sheet1.Cells[5, 3].Value = Conversion.Val(txtAmtExemption11D2017.Text);
		Sprform10b_Sheet1.Cells[6, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[14, 3].Value);
		Sprform10b_Sheet1.Cells[7, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[16, 3].Value);
		Sprform10b_Sheet1.Cells[8, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[17, 3].Value);
		Sprform10b_Sheet1.Cells[9, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[19, 3].Value);
		Sprform10b_Sheet1.Cells[10, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[18, 3].Value);
		Sprform10b_Sheet1.Cells[11, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[20, 3].Value);
		Sprform10b_Sheet1.Cells[12, 3].Value = Conversion.Val(txtAmtDeemedToBeApplied.Text);
		Sprform10b_Sheet1.Cells[13, 3].Value = Conversion.Val(txtAmtAccumulatedAmtTotal.Text);
		Sprform10b_Sheet1.Cells[14, 3].Value = Conversion.Val(txtAmtAccumulated112.Text);
		Sprform10b_Sheet1.Cells[15, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[1, 1].Value);
		Sprform10b_Sheet1.Cells[16, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[0, 1].Value);
		Sprform10b_Sheet1.Cells[17, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[2, 1].Value);
		Sprform10b_Sheet1.Cells[18, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[3, 1].Value);
		Sprform10b_Sheet1.Cells[19, 3].Value = RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[4, 1].Value);
		Sprform10b_Sheet1.Cells[20, 3].Value = Conversion.Val(txtIncomeExemptionUs11.Text);
		Sprform10b_Sheet1.Cells[21, 3].Value = Conversion.Val(txtIncExp3BUS80G.Text);
		Sprform10b_Sheet1.Cells[22, 3].Value = Conversion.Val(txtIncExp1BUS80G.Text);
		Sprform10b_Sheet1.Cells[23, 3].Value = Conversion.Val(txtIncomeChargeableUs12.Text);
		Sprform10b_Sheet1.Cells[24, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[24, 3].Value);
		Sprform10b_Sheet1.Cells[25, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[25, 3].Value);
		Sprform10b_Sheet1.Cells[26, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[26, 3].Value);
		Sprform10b_Sheet1.Cells[27, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[27, 3].Value);
		Sprform10b_Sheet1.Cells[28, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[28, 3].Value);
		Sprform10b_Sheet1.Cells[29, 3].Value = RuntimeHelpers.GetObjectValue(sprSchER_Sheet1.Cells[29, 3].Value);
	}

	private void txtTotLTCGBF23July_TextChanged(object sender, EventArgs e)
	{
		txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(txtTotLTCGBF23July.Text) + Conversion.Val(txtTotLTCGAF23July.Text));
	}

	private void PicSave_Click_1(object sender, EventArgs e)
	{
		try
		{
			blnSaveReturn = true;
			if (Operators.CompareString(TPITRMod1.strAY, "2026-27", TextCompare: false) >= 0)
			{
				TPITRMod1.OldITRMsg();
				return;
			}
			string text;
			if (Operators.CompareString(TPITRMod1.DBPath, "", TextCompare: false) == 0)
			{
				Interaction.MsgBox("Please give shared folder path in Application Settings.After that Click here to Save Data.");
				return;
			}
			if (Operators.CompareString(cboReturnType.Text, "Revised", TextCompare: false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
			}
			else if (Operators.CompareString(cboReturnType.Text, "Rectification", TextCompare: false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
			}
			else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", TextCompare: false) == 0)
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
			}
			else
			{
				text = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
			}
			string text2 = TPITRMod1.DBPath + "\\ITR";
			if (!FileSystem.DirectoryExists(text2))
			{
				FileSystem.CreateDirectory(text2);
			}
			if (FileSystem.FileExists(text))
			{
				FileSystem.DeleteFile(text);
			}
			if (!GenerateJSon(text))
			{
				TPITRMod1.ShowErrorMessage("");
			}
			if (TPITRMod1.blnSaveinDB)
			{
				new clsSaveXMLtoDB().savefilestoDB("ITR7", text);
			}
			lblFillFrom.Text = "Data Saved";
			lblFillFrom.ForeColor = Color.Red;
		}
		catch (Exception ex)
		{
			ProjectData.SetProjectError(ex);
			Exception ex2 = ex;
			string ProcedureName = "frmITR7 - PicSave_Click";
			ClsError.LogError(ref ProcedureName);
			ClsError.ReportErrors();
			ProjectData.ClearProjectError();
		}
	}
}
