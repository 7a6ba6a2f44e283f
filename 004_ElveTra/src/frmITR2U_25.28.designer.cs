using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{

		//Description: This function is used for Print AND View of Sheet.
		//Return Value: None
		private void mnuPreview_Click(System.Object eventSender, System.EventArgs eventArgs)
		{
			string sprStr = null;
			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}

			string strHeader = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-3 " + "/n /n" + this.ActiveControl.Tag + "/n";
			string strSpreadName = TPITRMod1.activeSpread.Name;

			switch (TPITRMod1.activeSpread.Name ?? "")
			{
				case "sprSalary": 
					if ((Conversion.Val(txtSalaryIncome.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal: " + txtSalaryIncome.Text;
					}
					TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					break;

				case "sprHouseProperty": 
					if ((Conversion.Val(txtHousePropIncome.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;

				case "sprCGDeduct": 
					if ((Conversion.Val(txtTotalDeductClaim.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;

				case "sprOSOther": 
					if ((Conversion.Val(txtOtherGrossIncome.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;

				case "sprDTAA": 
					if ((Conversion.Val(txtDTAA.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtDTAA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprDeduction": 
					if ((Conversion.Val(txtTotalDeduction.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "spr80GA": 
					if ((Conversion.Val(txtELgAmtDonationA.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "spr80GB": 
					if ((Conversion.Val(txtELgAmtDonationB.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "spr80GC": 
					if ((Conversion.Val(txtELgAmtDonationC.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "spr80GD": 
					if ((Conversion.Val(txtELgAmtDonationD.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprIncChargebleIT3": 
					if ((Conversion.Val(txtSITAXTotal.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprAdvanceTax": 
					if ((Conversion.Val(txtTotalAdvanceTax.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprTDS16": 
					if ((Conversion.Val(txtTotalTDS16.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprTDS16A": 
					if ((Conversion.Val(txtTDS16A.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprTDS26QB": 
					if ((Conversion.Val(txtSellerTDS.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprITR2SchdTR": 
					if ((Conversion.Val(txtTotTaxOnFSI.Text) > 0.0))
					{
						sprStr = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprSchBA": 
					if ((sprSchBA_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprMinorIncome": 
					if ((sprMinorIncome_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprITR2SchdFSI": 
					if ((sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprITR2SchFAC": 
					if ((sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprITR2SchFAD": 
					if ((sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprITR2SchFAE": 
					if ((sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprITR2SchFAF": 
					if ((sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprITR2SchFAG": 
					if ((sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprSchITR2FAA": 
					if ((sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprITR2SchFAB": 
					if ((sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprITR2CoOwnerProp": 
					if ((sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprTenantDetails": 
					if ((sprTenantDetails_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprSTCG1": 
					if ((sprSTCG1_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprSTCG2": 
					if ((sprSTCG2_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprDeduct7": 
					if ((sprDeduct7_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "sprDeduct8": 
					if ((sprDeduct8_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "spr80GGC": 
					if ((spr80GGC_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
				case "spr80DD": 
					if ((spr80DD_Sheet1.NonEmptyRowCount > 0))
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHeader, sprStr);
					}
					break;
			}
		}
	}
}
