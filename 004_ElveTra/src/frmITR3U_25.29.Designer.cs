using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
	public partial class frmITR3U_25 : Form
	{
		private void mnuPrint_Click(object sender, EventArgs e)
		{
			var strBottomLine = default(string);
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}

			var strFirstLine = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 /n /n", this.ActiveControl.Tag), "/n"));
			switch (TPITRMod1.activeSpread.Name ?? "")
			{
				case "sprAuditSec":
					if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprBusinessActivity":
					if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprPLDetails1":
					break;
				case "sprGoodsTraded":
					if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprFinishedProduct":
					if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprRawmaterial":
					if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprSalary":
					if (Conversion.Val(txtSalaryIncome.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprHouseProperty":
					if (Conversion.Val(txtHousePropIncome.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprSTCG1":
					break;
				case "sprSTCG2":
					break;
				case "sprSTCG3":
					if (sprITRDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprSTCG4":
					if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprDeduct1":
					break;
				case "sprDeduct9":
					if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprCGDeduct":
					if (Conversion.Val(txtTotalDeductClaim.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprOSOther":
					if (Conversion.Val(txtOtherGrossIncome.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprO2":
					if (Conversion.Val(txtDTAA.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprSchUD":
					if (Conversion.Val(txtUD1.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprDeduction":
					if (Conversion.Val(txtTotalDeduction.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprSchIFPartenerDetail":
					if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprIncChargebleIT3":
					if (Conversion.Val(txtSITAXTotal.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprAdvanceTax":
					if (Conversion.Val(txtTotalAdvanceTax.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprTDS16":
					if (Conversion.Val(txtTotalTDS16.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprTDS16A":
					if (Conversion.Val(txtTDS16A.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprTDS26QB":
					if (Conversion.Val(txtSellerTDS.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprTCS":
					if (Conversion.Val(txtTotalTCS.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprITR2SchdTR":
					if (Conversion.Val(txtTotTaxOnFSI.Text) > 0.0d)
					{
						strBottomLine = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprSchBA":
					if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprMinorIncome":
					if (sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprITR2SchdFSI":
					if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprITR2SchFAC":
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprITR2SchFAD":
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprITR2SchFAE":
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprITR2SchFAF":
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprITR2SchFAG":
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprSchITR2FAA":
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprITR2SchFAB":
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprITR2CoOwnerProp":
					if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
				case "sprTenantDetails":
					if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFirstLine, strBottomLine);
					}

					break;
			}
		}

		private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
		{
			//'Net Agriculture Income/Loss (1a-2e /Loss as Nil)
			txtGrossAgri.Text = Conversions.ToString(Conversion.Val(txtNetAgriIncome.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text));
			if (Conversion.Val(txtGrossAgri.Text) < 0.0d)
			{
				txtGrossAgri.Text = Conversions.ToString(0);
			}
		}

		private void txtGrossAgri_TextChanged(object sender, EventArgs e)
		{
			txtAgriIncome.Text = txtGrossAgri.Text;
			txtDeductionChapVIA_TextChanged(null, null);
		}

		private void sprCGSetOffLOsses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			if (!chkEditGCSetoff.Checked)
			{
				CGIntraSetoff();
			}

			txtSTCG15Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
			txtSTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
			txtSTCG30Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
			txtSTCGAppRate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));

			txtLTCG10Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
			txtLTCG125Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
			txtLTCG20Per.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));

			txtSTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
			txtLTCGDTAARate.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
			txtTotalCG.Text = Conversions.ToString(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
		}

		private void sprImmovableAsset_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprImmovableAsset;
		}

		private void sprAOPDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprAOPDetails;
		}

		private void sprSchITR2FA2_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA2;
		}

		private void sprSchITR2FA4_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA4;
		}

		private void sprSchITR2FA3_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA3;
		}

		private void spr80GA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GA;
		}

		private void spr80GB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GB;
		}

		private void spr80GC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GC;
		}

		private void spr80GD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GD;
		}

		private void sprAdvanceTax_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprAdvanceTax;
		}

		private void sprAuditSec_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprAuditSec;
		}

		private void sprBusinessActivity_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprBusinessActivity;
		}

		private void sprDeduct9_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDeduct9;
		}

		private void sprFinishedProduct_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprFinishedProduct;
		}

		private void sprGoodsTraded_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprGoodsTraded;
		}

		private void sprHouseProperty_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHouseProperty;
		}

		private void sprIncChargebleIT3_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprIncChargebleIT3;
		}

		private void sprITR2CoOwnerProp_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2CoOwnerProp;
		}

		private void sprITR2SchdTR_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchdTR;
		}

		private void sprITR2SchFAB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAB;
		}

		private void sprITR2SchFAC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAC;
		}


		private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
		{
			txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text) + Conversion.Val(txtPFFromSpecifiedBusiness.Text) + Conversion.Val(txtBP115BBF.Text));
		}

		private void sprITR2SchFAD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAD;
		}

		private void sprITR2SchFAE_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAE;
		}

		private void sprITR2SchFAF_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAF;
		}

		private void sprITR2SchFAG_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAG;
		}

		private void sprMinorIncome_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprMinorIncome;
		}

		private void sprOSOther_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOSOther;
		}

		private void sprOSSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOSSI;
		}

		private void sprOSPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOSPTI;
		}

		private void sprOS2_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOS2;
		}
	}
}
