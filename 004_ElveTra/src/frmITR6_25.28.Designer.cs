#pragma warning disable IDE0001
#pragma warning disable IDE0006
#pragma warning disable IDE1006
namespace ElveTra;

partial class frmITR6_25 {
	private void mnuPreview_Click(System.Object sender, System.EventArgs e) {
		string Title_Renamed = null;
		if(TPITRMod1.activeSpread == null) {
			_ = System.Windows.Forms.MessageBox.Show("Click on sheet after that Click here.");
			return;
		}
		string SelectItem_Renamed = "/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-6 /n /n" + this.ActiveControl.Tag + "/n";
		switch(TPITRMod1.activeSpread.Name) {
			case "sprAuditSec": {
					if(sprAuditSec_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprHoldingStatus": {
					if(sprHoldingStatus_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprBusiness": {
					if(sprBusiness_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprKeyPersons": {
					if(sprKeyPersons_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprShareHolder": {
					if(this.sprShareHolder_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprBusinessActivity": {
					if(this.sprBusinessActivity_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprGoodsTraded": {
					if(sprGoodsTraded_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprFinishedProduct": {
					if(sprFinishedProduct_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprRawmaterial": {
					if(sprRawmaterial_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprHouseProperty": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtHousePropIncome.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total: " + this.txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprSTCG3": {
					if(sprSTCG3_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprSTCG4": {
					if(this.sprSTCG4_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprCGDeduct": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtTotalDeductClaim.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtTotalDeductClaim.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprOSOther": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtOtherGrossIncome.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprOS2": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtDTAA.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtDTAA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprSchUD": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtUD3.Text) > 0d) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprDeduction": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtTotalDeduction.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtTotalDeduction.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprIncChargebleIT3": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtSITAXTotal.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtSITAXTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprAdvanceTax": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtTotalAdvanceTax.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtTotalAdvanceTax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprTDS16A": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtTDS16A.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprTDS26QB": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtSellerTDS.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprTCS": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtTotalTCS.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprSch10AA": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtTotalSch10AA.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtTotalSch10AA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprITR2SchdTR": {
					if(Microsoft.VisualBasic.Conversion.Val(this.txtTotTaxOnFSI.Text) > 0d) {
						Title_Renamed = "/fz\"" + 9.ToString() + "\"/fb1/r" + "Total:" + this.txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprSchBA": {
					if(sprSchBA_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprITR2SchdFSI": {
					if(sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprITR2SchFAC": {
					if(sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprITR2SchFAD": {
					if(sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprITR2SchFAE": {
					if(sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprITR2SchFAF": {
					if(sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprITR2SchFAG": {
					if(sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprSchITR2FAA": {
					if(sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprITR2SchFAB": {
					if(sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprITR2CoOwnerProp": {
					if(sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
			case "sprTenantDetails": {
					if(sprTenantDetails_Sheet1.NonEmptyRowCount > 0) {
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, SelectItem_Renamed, Title_Renamed);
					}
					break;
				}
		}
	}
	private void sprCG112A_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprCG112A;
	}

	private void sprCG115AD_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprCG115AD;
	}

	private void spr80GA_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = spr80GA;
	}

	private void spr80GB_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = spr80GB;
	}

	private void spr80GC_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = spr80GC;
	}

	private void spr80GD_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = spr80GD;
	}

	private void sprAdvanceTax_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprAdvanceTax;
	}
	private void sprAuditSec_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = this.sprAuditSec;
	}

	private void sprDeduction_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprDeduction;
	}

	private void sprFinishedProduct_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = this.sprFinishedProduct;
	}
	private void sprGoodsTraded_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = this.sprGoodsTraded;
	}
	private void sprHoldingStatus_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
		if(this.sprHoldingStatus_Sheet1.Cells[e.Row, 7].Text.Contains("-")) {
			this.sprHoldingStatus_Sheet1.Cells[e.Row, 8].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(this.sprHoldingStatus_Sheet1.Cells[e.Row, 7].Text, "-")[1]);
		}
		this.sprHoldingStatus_Sheet1.SetActiveCell(e.Row, 9);
	}

	private void sprSubsidaryStatus_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e) {
		if(this.sprSubsidaryStatus_Sheet1.Cells[e.Row, 7].Text.Contains("-")) {
			this.sprSubsidaryStatus_Sheet1.Cells[e.Row, 8].Text = Microsoft.VisualBasic.Strings.Trim(Microsoft.VisualBasic.Strings.Split(this.sprSubsidaryStatus_Sheet1.Cells[e.Row, 7].Text, "-")[1]);
		}
		this.sprSubsidaryStatus_Sheet1.SetActiveCell(e.Row, 9);
	}

	private void sprSubsidaryStatus_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSubsidaryStatus;
	}

	private void sprSubsidaryStatus_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
		if(e.AdvanceNext) {
			_ = this.sprSubsidaryStatus_Sheet1.RowCount++;
		}
	}
	private void sprHoldingStatus_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprHoldingStatus;
	}

	private void sprHouseProperty_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprHouseProperty;
	}

	private void sprIncChargebleIT3_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprIncChargebleIT3;
	}

	private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e) {
		if(e.AdvanceNext) {
			_ = this.sprITR2CoOwnerProp_Sheet1.RowCount++;
		}
	}

	private void sprITR2CoOwnerProp_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprITR2CoOwnerProp;
	}
	private void sprKeyPersons_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = this.sprKeyPersons;
	}
	private void sprRawmaterial_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = this.sprRawmaterial;
	}

	private void sprSch10AA_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSch10AA;
	}

	private void sprSchBA_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchBA;
	}

	private void sprSchUD_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprSchUD;
	}

	private void sprShareHolder_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = this.sprShareHolder;
	}

	private void sprTDS16A_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprTDS16A;
	}

	private void sprTDS26QB_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprTDS26QB;
	}

	private void sprTenantDetails_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e) {
		TPITRMod1.activeSpread = sprTenantDetails;
	}
}
