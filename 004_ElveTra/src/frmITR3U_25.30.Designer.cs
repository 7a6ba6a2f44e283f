using System.CodeDom;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using System;
using System.Linq;

namespace ElveTra
{
	public partial class frmITR3U_25 : Form
	{
		private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprRawmaterial;
		}

		private void sprSalary_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSalary;
		}

		private void sprSch10AA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSch10AA;
		}

		private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchBA;
		}

		private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchIFPartenerDetail;
		}

		private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchITR2FAA;
		}

		private void sprSchUD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchUD;
		}

		private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSTCG4;
		}

		private void sprTCS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprTCS;
		}

		private void sprTDS16_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprTDS16;
		}

		private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprTDS16A;
		}

		private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprTDS26QB;
		}

		private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprTenantDetails;
		}

		private void sprITR2SchdFSI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2SchdFSI;
		}

		private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchBA_Sheet1.RowCount += 1;
			}
		}

		private void PicUploadReturn_Click(object sender, EventArgs e)
		{
			if (ChkuploadITR.Checked)
			{
				MyProject.Forms.frmOnlineUploadReturn.Show();
				MyProject.Forms.frmOnlineUploadReturn.BringToFront();
			}
			else
			{
				TPITRMod1.DITLogin();
			}
		}

		private void txtRefund_TextChanged(object sender, EventArgs e)
		{
			if (blnDoNotRoundChallan)
			{
				this.txtRefund.Text = Conversions.ToString(Conversion.Val(txtRefund.Text));
			}
			else
			{
				this.txtRefund.Text = Conversions.ToString(System.Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
			}
		}

		private void txtTaxPayable_TextChanged(object sender, EventArgs e)
		{
			if (blnDoNotRoundChallan)
			{
				this.txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTaxPayable.Text));
			}
			else
			{
				this.txtTaxPayable.Text = Conversions.ToString(System.Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
			}
		}

		private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
		}

		private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicGenerateXML, "Generate Json [F6]");
		}

		private void PicImportXML_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
		}

		private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
		}

		private void PicPreview_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
		}

		private void PicPrint_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicPrint, "Print [F9]");
		}

		private void PicSave_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + @"\ITR) [F3]");
		}

		private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
		}

		private void PicValidateData_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
		}

		private void picValidateXML_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(picValidateXML, "Validate Json File with Json Validator [F7]");
		}

		private void sprDEP_Change(object sender, ChangeEventArgs e)
		{
			if (blnAutoCalculate)
			{
				this.sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprDEP_Sheet1.Cells[13, 2].Value);
			}
		}

		private string FormatRoman(int n, byte bytCase)
		{
			string FormatRomanRet = default;
			if (n == 0)
			{
				FormatRomanRet = "0";
			}
			else
			{
				string chrSet;
				string strRoman = "";
				int intArithmetic;
				int intArrayIndex;

				if (bytCase == 1)
				{
					chrSet = "IVXLCDM";
				}
				else
				{
					chrSet = "ivxlcdm";
				}

				intArithmetic = Math.Abs(n);

				intArrayIndex = 1;

				do
				{
					int _with2 = intArithmetic % 10;

					intArithmetic = intArithmetic / 10;

					if (_with2 >= 0 && _with2 <= 3)
					{
						strRoman = strRoman.PadLeft(_with2 + strRoman.Length, Conversions.ToChar(Strings.Mid(chrSet, intArrayIndex, 1)));
					}
					else if (_with2 == 4)
					{
						strRoman = Strings.Mid(chrSet, intArrayIndex, 2) + strRoman;
					}
					else if (_with2 >= 5 && _with2 <= 8)
					{
						strRoman = Strings.Mid(chrSet, intArrayIndex + 1, 1) + strRoman.PadLeft(_with2 - 5 + strRoman.Length, Conversions.ToChar(Strings.Mid(chrSet, intArrayIndex, 1)));
					}
					else if (_with2 == 9)
					{
						strRoman = Strings.Mid(chrSet, intArrayIndex, 1) + Strings.Mid(chrSet, intArrayIndex + 2, 1) + strRoman;
					}

					intArrayIndex = intArrayIndex + 2;
				}
				while (intArrayIndex <= 5);
				strRoman = strRoman.PadLeft(intArithmetic + strRoman.Length, 'M');

				if (n < 0)
				{
					strRoman = "-" + strRoman;
				}

				FormatRomanRet = strRoman;
			}

			return FormatRomanRet;
		}

		private void PicDSC_Click(object sender, EventArgs e)
		{

		}

		private void lblDSCUseManual_Click(object sender, EventArgs e)
		{
			Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
		}

		private void Label112_Click(object sender, EventArgs e)
		{
			Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-05/CBDT_e-Filing_ITR%203_Validation%20Rules_V%201.0.pdf#");
		}

		private void MaximiseSpread(Control sprActiveCintrol)
		{

			sprActiveCintrol.Height = (int)System.Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2d);
			sprActiveCintrol.BringToFront();
		}

		private void MinimisedSprad(Control sprActiveCintrol)
		{

			sprActiveCintrol.Height = (int)System.Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2d);
		}

		private void sprSchITR2FAA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FAA);
		}

		private void sprSchITR2FAA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FAA);
		}

		private void sprEIagri_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprEIagri_Sheet1.RowCount += 1;
			}
		}

		private void sprEIagri_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprEIagri);
		}

		private void sprEIagri_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprEIagri);
		}

		private void sprITR2SchFAB_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAB);
		}

		private void sprITR2SchFAB_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAB);
		}

		private void sprITR2SchFAC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAC);
		}

		private void sprITR2SchFAC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAC);
		}

		private void sprITR2SchFAD_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAD);
		}

		private void sprITR2SchFAD_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAD);
		}

		private void sprITR2SchFAE_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAE);
		}

		private void sprITR2SchFAE_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAE);
		}

		private void sprITR2SchFAF_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAF);
		}

		private void sprITR2SchFAF_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAF);
		}

		private void sprSchBA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchBA);
		}

		private void sprSchBA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchBA);
		}

		private void sprUnlisted_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprUnlisted);
		}

		private void sprUnlisted_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprUnlisted);
		}

		private void sprAOPDetails_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprAOPDetails);
		}

		private void sprAOPDetails_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprAOPDetails);
		}

		private void sprITR2SchFAG_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprITR2SchFAG);
		}

		private void sprITR2SchFAG_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprITR2SchFAG);
		}

		private void sprSchITR2FA2_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FA2);
		}

		private void sprSchITR2FA2_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FA2);
		}

		private void sprSchITR2FA3_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FA3);
		}

		private void sprSchITR2FA3_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FA3);
		}

		private void sprSchITR2FA4_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchITR2FA4);
		}

		private void sprSchITR2FA4_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchITR2FA4);
		}

		private void sprOSOther_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOSOther);
		}

		private void sprOSOther_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOSOther);
		}

		private void sprOS2_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOS2);
		}

		private void sprOS2_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOS2);
		}

		private void sprOSSI_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOSSI);
		}

		private void sprOSSI_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOSSI);
		}

		private void sprOSPTI_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOSPTI);
		}

		private void sprOSPTI_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOSPTI);
		}

		private void sprPTI_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprPTI_Sheet1.AddRows(this.sprPTI_Sheet1.NonEmptyRowCount, 1);
			}
		}

		private void sprPTI_Change(object sender, ChangeEventArgs e)
		{
			this.txtSchPTIIncome.Text = Conversions.ToString(0);
			this.txtSchPTITDS.Text = Conversions.ToString(0);
			this.txtExemptPass.Text = Conversions.ToString(0);

			for (short i = 0, loopTo = (short)(this.sprPTI_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
			{
				this.sprPTI_Sheet1.Cells[i, 7].Value = Conversion.Val(this.sprPTI_Sheet1.Cells[i, 5].Value) - Conversion.Val(this.sprPTI_Sheet1.Cells[i, 6].Value);
				this.txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(this.txtSchPTIIncome.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[i, 7].Value));
				this.txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(this.txtSchPTITDS.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[i, 8].Value));
				if (Operators.CompareString(this.sprPTI_Sheet1.Cells[i, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[i, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[i, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
				{
					this.txtExemptPass.Text = Conversions.ToString(Conversion.Val(this.txtExemptPass.Text) + Conversion.Val(this.sprPTI_Sheet1.Cells[i, 7].Value));
				}
			}
		}

		private void sprPTI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprPTI;
		}

		private void sprSchICDS_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchICDS_Sheet1.RowCount += 1;
			}
		}

		private void sprSchICDS_Change(object sender, ChangeEventArgs e)
		{
			this.txtSchICDSTotalNegative.Text = Conversions.ToString(0);
			this.txtSchICDSTotal.Text = Conversions.ToString(0);

			double dblSum;
			double dblNegSum;

			dblSum = 0;
			dblNegSum = 0;

			for (short i = 0, loopTo = (short)(this.sprSchICDS_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
			{
				this.sprSchICDS_Sheet1.Cells[i, 3].Text = Conversions.ToString(Conversion.Val(this.sprSchICDS_Sheet1.Cells[i, 1].Value) - Conversion.Val(this.sprSchICDS_Sheet1.Cells[i, 2].Value));
				dblSum = dblSum + Conversion.Val(this.sprSchICDS_Sheet1.Cells[i, 1].Value);
				dblNegSum = dblNegSum + Conversion.Val(this.sprSchICDS_Sheet1.Cells[i, 2].Value);
			}

			this.txtSchICDSTotal.Text = Conversions.ToString(dblSum);
			this.txtSchICDSTotalNegative.Text = Conversions.ToString(dblNegSum);
			this.sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotal.Text));
			this.sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(this.txtSchICDSTotalNegative.Text));
		}

		private void sprSchICDS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchICDS;
		}

		private void lblDITLogin_Click(object sender, EventArgs e)
		{
			MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;

			if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
			{
				MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(3);
			}
			else
			{
				MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(4);
			}

			MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
			MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
			MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);

			if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
			{
				MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
			}

			MyProject.Forms.frmWebBrowser.Show();
			MyProject.Forms.frmWebBrowser.BringToFront();
		}

		private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
		{
			var objLogin = new ElvaTec.clsLogin();
			objLogin.intAssesseeNo = TPITRMod1.intAssesseeNo;
			objLogin.strAY = TPITRMod1.strAY;
			objLogin.strPAN = txtPAN.Text;
			objLogin.strPWD = strefilingPwd;
			objLogin.strXMLFile = TPITRMod1.strITRFile;
			objLogin.strWebBrowser = "Chrome";
			objLogin.strITR = "ITR-3";
			objLogin.strTask = "Upload";
			objLogin.DIT_Upload_Return();
		}

		private void sprImmovableAsset_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprImmovableAsset_Sheet1.RowCount += 1;
			}
		}

		private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprBankForeign;
		}

		private void picFin_Click(object sender, EventArgs e)
		{
			Process.Start(Application.StartupPath + @"\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo + " Fin D");
		}

		private void btnBussMaster_Click(object sender, EventArgs e)
		{
			MyProject.Forms.frmBusinessMasterCode.Show();
			MyProject.Forms.frmBusinessMasterCode.BringToFront();
		}

		private void sprSTCG_CellClick(object sender, CellClickEventArgs e)
		{

		}

		private void txtSTCGSpecialRateIndiaDTAA_TextChanged(object sender, EventArgs e)
		{
			txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) - Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
			txtSTCGDTAARate.Text = txtSTCGSpecialRateIndiaDTAA.Text;
		}

		private void txtLTCGSpecialRateIndiaDTAA_TextChanged(object sender, EventArgs e)
		{
			txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString( Conversion.Val(txtTotalLTCGDTAA.Text) -  Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
			txtLTCGDTAARate.Text = txtLTCGSpecialRateIndiaDTAA.Text;
		}

		private void sprSTCG4_Change(object sender, ChangeEventArgs e)
		{
			txtTotalSTCGDTAA.Text = Conversions.ToString(0);
			txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0);
			txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);

			for (short i = 0;i <= (short)(sprSTCG4_Sheet1.NonEmptyRowCount - 1); i++)
			{
				txtTotalSTCGDTAA.Text = Conversions.ToString( Conversion.Val(txtTotalSTCGDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
				if (Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "Yes", false) == 0)
				{
					txtSTCGNotChargeableToTaxDTAA.Text =  Conversions.ToString(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
				}
				else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[i, 9].Value, 0, false))))
				{
					txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
				}
			}
		}

		private void sprDeduct9_Change(object sender, ChangeEventArgs e)
		{
			double dblTemp = 0;
			for (short i = 0 ;  i <= (short)((sprDeduct9_Sheet1.NonEmptyRowCount - 1)); i++)
			{
				sprDeduct9_Sheet1.Cells[i, 9].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprDeduct9_Sheet1.Cells[i, 5].Value) > Conversion.Val(sprDeduct9_Sheet1.Cells[i, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[i, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[i, 5].Value)));
				dblTemp += Conversion.Val(sprDeduct9_Sheet1.Cells[i, 0].Value);
			}

			txtTotalLTCGDTAA.Text = Conversions.ToString(System.Math.Round(dblTemp));
			txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGDTAA.Text) - Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
		}

		private void sprCGDeduction54_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54_Sheet1.RowCount += 1;
			}
		}

		private void sprCGDeduction54B_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54B_Sheet1.RowCount += 1;
			}
		}

		private void sprCGDeduction54D_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54D_Sheet1.RowCount += 1;
			}
		}

		private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54EC_Sheet1.RowCount += 1;
			}
		}

		private void sprCGDeduction54F_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54F_Sheet1.RowCount += 1;
			}
		}

		private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54G_Sheet1.RowCount += 1;
			}
		}
	}
}
