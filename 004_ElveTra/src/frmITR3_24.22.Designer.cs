using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{

		private void mnuPreview_Click(object sender, EventArgs e)
		{
			string footerstr = null;
			if ((TPITRMod1.activeSpread == null))
			{
				System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.");
				return;
			}

			//Get the Name of the activated Spread sheet and build the heading
			string printheadstr = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 /n /n", ActiveControl.Tag), "/n"));

			switch ((TPITRMod1.activeSpread.Name ?? ""))
			{
				case "sprAuditSec":
					if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprBusinessActivity":
					if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprPLDetails1":
					break;
				case "sprGoodsTraded":
					if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprFinishedProduct":
					if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprRawmaterial":
					if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprSalary":
					footerstr = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text + "";
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					break;
				case "sprHouseProperty":
					footerstr = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text + "";
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					break;
				case "sprSTCG2":
					break;
				case "sprSTCG3":
					if (sprITRDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprSTCG4":
					if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprDeduct9":
					if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprCGDeduct":
					if ((Conversion.Val(txtTotalDeductClaim.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprOSOther":
					if ((Conversion.Val(txtOtherGrossIncome.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprOS2":
					if ((Conversion.Val(txtDTAA.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprSchUD":
					if ((Conversion.Val(txtUD1.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtUD1.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprDeduction":
					if ((Conversion.Val(txtTotalDeduction.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprIncChargebleIT3":
					if ((Conversion.Val(txtSITAXTotal.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprSchIFPartenerDetail":
					if (sprSchIFPartenerDetail_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprAdvanceTax":
					if ((Conversion.Val(txtTotalAdvanceTax.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprTDS16":
					if ((Conversion.Val(txtTotalTDS16.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprTDS16A":
					if ((Conversion.Val(txtTDS16A.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprTDS26QB":
					if ((Conversion.Val(txtSellerTDS.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprTCS":
					if ((Conversion.Val(txtTotalTCS.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprSch10AA":
					if ((Conversion.Val(txtTotalSch10AA.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtTotalSch10AA.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprITR2SchdTR":
					if ((Conversion.Val(txtTotTaxOnFSI.Text) > 0))
					{
						footerstr = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text + "";
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprSchBA":
					if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprMinorIncome":
					if (sprMinorIncome_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprITR2SchdFSI":
					if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprITR2SchFAC":
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprITR2SchFAD":
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprITR2SchFAE":
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprITR2SchFAF":
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprITR2SchFAG":
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprSchITR2FAA":
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprITR2SchFAB":
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprITR2CoOwnerProp":
					if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
				case "sprTenantDetails":
					if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, printheadstr, footerstr);
					}

					break;
			}
		}
	}
}
