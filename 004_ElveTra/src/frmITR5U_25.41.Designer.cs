using System;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Diagnostics;
using FarPoint.Win.Spread;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		#region Event Handlers

		private void mnuPrint_Click(object sender, EventArgs e)
		{
			string strPreFooter;
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}

			string strHeader = "/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-5 /n /n" + this.ActiveControl.Tag + "/n";
			string strPreheader = null;
			switch (TPITRMod1.activeSpread.Name)
			{
				case "sprAuditSec":
					if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprManagingCompany":
					if (sprManagingCompany_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprMemberInfo":
					if (sprMemberInfo_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprBusinessActivity":
					if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprGoodsTraded":
					if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprFinishedProduct":
					if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprRawmaterial":
					if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprHouseProperty":
					if (Conversion.Val(this.txtHPTotal.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal: " + this.txtHPTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprSTCG4":
					if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprDeduct9":
					if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprCGDeduct":
					if (Conversion.Val(this.txtTotalDeductClaim.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalDeductClaim.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprSch10AA":
					if (Conversion.Val(this.txtTotal10AA.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotal10AA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprOSOther":
					if (Conversion.Val(this.txtOtherGrossIncome.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprO2":
					if (Conversion.Val(this.txtDTAA.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtDTAA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprSchUD":
					if (Conversion.Val(this.txtUD1.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtUD1.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprDeduction":
					if (Conversion.Val(this.txtTotalDeduction.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalDeduction.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprIncChargebleIT3":
					if (Conversion.Val(this.txtSITAXTotal.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtSITAXTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprAdvanceTax":
					if (Conversion.Val(this.txtTotalAdvanceTax.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalAdvanceTax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprTDS16A":
					if (Conversion.Val(this.txtTotalTDS2.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalTDS2.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprTDS26QB":
					if (Conversion.Val(this.txtTotalTDS3.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalTDS3.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprTCS":
					if (Conversion.Val(this.txtTotalTCS.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprITR2SchdTR":
					if (Conversion.Val(this.txtTotTaxOnFSI.Text) > 0.0)
					{
						strPreFooter = @"/fz""9""/fb1/rTotal:" + this.txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreFooter);
					}

					break;
				case "sprSchBA":
					if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprITR2SchdFSI":
					if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprITR2SchFAC":
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprITR2SchFAD":
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprITR2SchFAE":
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprITR2SchFAF":
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprITR2SchFAG":
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprSchITR2FAA":
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprITR2SchFAB":
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprITR2CoOwnerProp":
					if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
				case "sprTenantDetails":
					if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, strPreheader);
					}

					break;
			}
		}

		private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchBA;
		}

		private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr80GGA;
		}

		private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip2.SetToolTip(this.PicFillFrmComputation, "Fill from Computation [F2]");
		}

		private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
		{
		}

		private void PicImportXML_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip2.SetToolTip(this.PicImportJson, "Import json File [F10]");
		}

		private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip2.SetToolTip(this.PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
		}
		private void PicPreview_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip2.SetToolTip(this.PicPreview, "Preview [F8]");
		}

		private void PicPrint_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip2.SetToolTip(this.PicPrint, "Print [F9]");
		}

		private void PicSave_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip2.SetToolTip(this.PicSave, "Data Saved in ( " + TPITRMod1.DBPath + @"\ITR) [F3]");
		}

		private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip2.SetToolTip(this.PicUploadReturn, "Upload Return [F11]");
		}

		private void PicValidateData_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip2.SetToolTip(this.PicValidateData, "Validate Data [F4]");
		}


		private void picValidateXML_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip2.SetToolTip(this.picValidateJson, "Validate json File with json Validator [F7]");
		}

		private void txtTaxPayable_TextChanged(object sender, EventArgs e)
		{
			if (blnDoNotRoundChallan)
			{
				this.txtTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtTaxPayable.Text));
			}
			else
			{
				this.txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTaxPayable.Text))));
			}
		}

		private void txtRefund_TextChanged(object sender, EventArgs e)
		{
			if (blnDoNotRoundChallan)
			{
				this.txtRefund.Text = Conversions.ToString(Conversion.Val(this.txtRefund.Text));
			}
			else
			{
				this.txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtRefund.Text))));
			}
		}

		private void MaximiseSpread(Control sprActiveCintrol)
		{
			sprActiveCintrol.Height = Conversions.ToInteger(Math.Round((double)(Conversion.Val(sprActiveCintrol.Height) * 3.0)));
			sprActiveCintrol.BringToFront();
		}

		private void MinimisedSprad(Control sprActiveCintrol)
		{
			sprActiveCintrol.Height = Conversions.ToInteger(Math.Round(Conversion.Val(sprActiveCintrol.Height) / 3.0));
		}

		private void sprAuditSec_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView argThis = this.sprAuditSec_Sheet1;
				SheetView arg0 = argThis;
				argThis.RowCount = checked (arg0.RowCount + 1);
			}
		}

		private void sprAuditSec_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprAuditSec;
		}

		private void sprManagingCompany_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView argThis = this.sprManagingCompany_Sheet1;
				SheetView arg0 = argThis;
				argThis.RowCount = checked (arg0.RowCount + 1);
			}
		}

		private void sprMemberInfo_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView argThis = this.sprMemberInfo_Sheet1;
				SheetView arg0 = argThis;
				argThis.RowCount = checked (arg0.RowCount + 1);
			}
		}

		private void sprManagingCompany_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprManagingCompany;
		}

		private void sprOS2_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprOS2);
		}

		private void sprOS2_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprOS2);
		}

		private void sprMemberInfo_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprMemberInfo);
		}

		private void sprMemberInfo_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprMemberInfo);
		}

		private void sprExempt_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprOtherExemptDetails);
		}

		private void sprExempt_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprOtherExemptDetails);
		}

		private void sprMemberInfo_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprMemberInfo;
		}

		private void sprBusinessActivity_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView argThis = this.sprBusinessActivity_Sheet1;
				SheetView arg0 = argThis;
				argThis.RowCount = checked (arg0.RowCount + 1);
			}
		}

		private void sprITR2SchFAE_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprITR2SchFAE);
		}

		private void sprITR2SchFAE_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprITR2SchFAE);
		}

		private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2SchFAE;
		}

		private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2SchFAF;
		}

		private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2SchFAG;
		}

		private void sprSchITR2FAA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprSchITR2FAA);
		}

		private void sprSchITR2FAA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprSchITR2FAA);
		}

		private void sprSchITR2FA2_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprSchITR2FA2);
		}

		private void sprSchITR2FA2_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprSchITR2FA2);
		}

		private void sprSchITR2FA3_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprSchITR2FA3);
		}

		private void sprSchITR2FA3_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprSchITR2FA3);
		}

		private void sprSchITR2FA4_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprSchITR2FA4);
		}

		private void sprSchITR2FA4_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprSchITR2FA4);
		}

		private void sprITR2SchFAB_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprITR2SchFAB);
		}

		private void sprITR2SchFAB_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprITR2SchFAB);
		}

		private void sprITR2SchFAC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprITR2SchFAC);
		}

		private void sprITR2SchFAC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprITR2SchFAC);
		}

		private void sprITR2SchFAD_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprITR2SchFAD);
		}

		private void sprITR2SchFAD_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprITR2SchFAD);
		}

		private void sprITR2SchFAF_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprITR2SchFAF);
		}

		private void sprITR2SchFAF_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprITR2SchFAF);
		}

		private void sprITR2SchFAG_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(this.sprITR2SchFAG);
		}

		private void sprITR2SchFAG_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(this.sprITR2SchFAG);
		}

		private string FormatRoman(int n, byte bytCase)
		{
			string functionReturnValue;
			if (n == 0)
			{
				functionReturnValue = "0";
			}
			else
			{
				string strRomanChar = bytCase == 1 ? "IVXLCDM" : "ivxlcdm";

				int intAbsValue = Math.Abs(n);
				string strRoman = "";
				int intPosition = 1;
				do
				{
					int intDigit = intAbsValue % 10;
					intAbsValue = (int)(intAbsValue / 10.0);
					switch (intDigit)
					{
						case var @case when 0 <= @case && @case <= 3:
						{
							strRoman = strRoman.PadLeft(checked(intDigit + Strings.Len(strRoman)), Conversions.ToChar(Strings.Mid(strRomanChar, intPosition, 1)));
							break;
						}
						case 4:
						{
							strRoman = Strings.Mid(strRomanChar, intPosition, 2) + strRoman;
							break;
						}
						case var case1 when 5 <= case1 && case1 <= 8:
						{
							strRoman = checked(Strings.Mid(strRomanChar, intPosition + 1, 1) + strRoman.PadLeft(intDigit - 5 + Strings.Len(strRoman), Conversions.ToChar(Strings.Mid(strRomanChar, intPosition, 1))));
							break;
						}
						case 9:
						{
							strRoman = Strings.Mid(strRomanChar, intPosition, 1) + Strings.Mid(strRomanChar, checked(intPosition + 2), 1) + strRoman;
							break;
						}
					}
					intPosition = checked(intPosition + 2);
				}
				while (intPosition <= 5);

				strRoman = strRoman.PadLeft(checked(intAbsValue + Strings.Len(strRoman)), 'M');

				if (n < 0) strRoman = @"-" + strRoman;
				functionReturnValue = strRoman;
			}

			return functionReturnValue;
		}
		private void lblDSCUseManual_Click(object sender, EventArgs e)
		{
			Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
		}

		private void PicDSC_Click(object sender, EventArgs e)
		{

		}



		private void Label351_Click(object sender, EventArgs e)
		{
			Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-06/CBDT_e-Filing_ITR%205_Validation%20Rules_V%201.0.pdf#");
		}
		#endregion
	}
}
