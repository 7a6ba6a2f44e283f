using System;
using System.Windows.Forms;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR6U_24 : System.Windows.Forms.Form
	{
		private void mnuPreview_Click(object sender, EventArgs e)
		{
			string filePath = default;
			if (TPITRMod1.activeSpread is null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}
			string activeTable = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n " + "/n " + "Assessee Name : " + txtFullName.Text + "/n " + "/n " + "A. Y.  : " + TPITRMod1.strAY + "/n " + "/n " + "Return of Income : ITR-6 " + "/n " + "/n", ActiveControl.Tag), "/n"));
			switch (TPITRMod1.activeSpread.Name ?? "")
			{
				case "sprAuditSec":
					{
						if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprHoldingStatus":
					{
						if (sprHoldingStatus_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprBusiness":
					{
						if (sprBusiness_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprKeyPersons":
					{
						if (sprKeyPersons_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprShareHolder":
					{
						if (sprShareHolder_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprBusinessActivity":
					{
						if (sprBusinessActivity_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprGoodsTraded":
					{
						if (sprGoodsTraded_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprFinishedProduct":
					{
						if (sprFinishedProduct_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprRawmaterial":
					{
						if (sprRawmaterial_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprHouseProperty":
					{
						if (Conversion.Val(txtHousePropIncome.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal: " + txtHousePropIncome.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprSTCG3":
					{
						if (sprSTCG3_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprSTCG4":
					{
						if (sprSTCG4_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprCGDeduct":
					{
						if (Conversion.Val(txtTotalDeductClaim.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtTotalDeductClaim.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprOSOther":
					{
						if (Conversion.Val(txtOtherGrossIncome.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtOtherGrossIncome.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprOS2":
					{
						if (Conversion.Val(txtDTAA.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtDTAA.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprSchUD":
					{
						if (Conversion.Val(txtUD3.Text) <= 0d)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprDeduction":
					{
						if (Conversion.Val(txtTotalDeduction.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtTotalDeduction.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprIncChargebleIT3":
					{
						if (Conversion.Val(txtSITAXTotal.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtSITAXTotal.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprAdvanceTax":
					{
						if (Conversion.Val(txtTotalAdvanceTax.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtTotalAdvanceTax.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprTDS16A":
					{
						if (Conversion.Val(txtTDS16A.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtTDS16A.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprTDS26QB":
					{
						if (Conversion.Val(txtSellerTDS.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtSellerTDS.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprTCS":
					{
						if (Conversion.Val(txtTotalTCS.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtTotalTCS.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprSch10AA":
					{
						if (Conversion.Val(txtTotalSch10AA.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtTotalSch10AA.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprITR2SchdTR":
					{
						if (Conversion.Val(txtTotTaxOnFSI.Text) <= 0d)
						{
						}
						else
						{
							filePath = @"/fz""9""/fb1/rTotal:" + txtTotTaxOnFSI.Text;
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprSchBA":
					{
						if (sprSchBA_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprITR2SchdFSI":
					{
						if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprITR2SchFAC":
					{
						if (sprITR2SchFAC_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprITR2SchFAD":
					{
						if (sprITR2SchFAD_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprITR2SchFAE":
					{
						if (sprITR2SchFAE_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprITR2SchFAF":
					{
						if (sprITR2SchFAF_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprITR2SchFAG":
					{
						if (sprITR2SchFAG_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprSchITR2FAA":
					{
						if (sprSchITR2FAA_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprITR2SchFAB":
					{
						if (sprITR2SchFAB_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprITR2CoOwnerProp":
					{
						if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}

				case "sprBP1":
					{
						break;
					}

				case "sprTenantDetails":
					{
						if (sprTenantDetails_Sheet1.NonEmptyRowCount <= 0)
						{
						}
						else
						{
							TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, activeTable, filePath);
						}

						break;
					}
			}
		}

		private void sprCG112A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCG112A;
		}

		private void sprCG115AD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprCG115AD;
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

		private void sprDeduction_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprDeduction;
		}

		private void sprFinishedProduct_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprFinishedProduct;
		}

		private void sprGoodsTraded_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprGoodsTraded;
		}

		private void sprHoldingStatus_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (sprHoldingStatus_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
			{
				sprHoldingStatus_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(sprHoldingStatus_Sheet1.Cells[e.Row, 7].Text, "-")[1]);
			}

			sprHoldingStatus_Sheet1.SetActiveCell(e.Row, 9);
		}

		private void sprSubsidaryStatus_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (sprSubsidaryStatus_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
			{
				sprSubsidaryStatus_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(sprSubsidaryStatus_Sheet1.Cells[e.Row, 7].Text, "-")[1]);
			}

			sprSubsidaryStatus_Sheet1.SetActiveCell(e.Row, 9);
		}

		private void sprSubsidaryStatus_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSubsidaryStatus;
		}

		private void sprSubsidaryStatus_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprSubsidaryStatus_Sheet1.RowCount += 1;
			}
		}

		private void sprHoldingStatus_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHoldingStatus;
		}

		private void sprHouseProperty_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprHouseProperty;
		}

		private void sprIncChargebleIT3_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprIncChargebleIT3;
		}

		private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				sprITR2CoOwnerProp_Sheet1.RowCount += 1;
			}
		}

		private void sprITR2CoOwnerProp_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2CoOwnerProp;
		}

		private void sprKeyPersons_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprKeyPersons;
		}

		private void sprRawmaterial_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprRawmaterial;
		}

		private void sprSch10AA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSch10AA;
		}

		private void sprSchBA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchBA;
		}

		private void sprSchUD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchUD;
		}

		private void sprShareHolder_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprShareHolder;
		}

		private void sprTDS16A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTDS16A;
		}

		private void sprTDS26QB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTDS26QB;
		}

		private void sprTenantDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTenantDetails;
		}
	}
}
