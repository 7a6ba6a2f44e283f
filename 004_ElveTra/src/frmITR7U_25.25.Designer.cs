using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
namespace ElveTra
{
	public partial class frmITR7U_25 : Form
	{
		private void mnuPrint_Click(object sender, EventArgs e)
		{
			string strFotter = null;

			if (TPITRMod1.activeSpread == null)
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}

			string strHeader = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-7 /n /n";
			string strPrint = Conversions.ToString(Operators.AddObject(Operators.AddObject(strHeader, this.ActiveControl.Tag), "/n"));

			switch (TPITRMod1.activeSpread.Name)
			{
				case "sprAuditSec":
					if (sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprBusinessActivity":
					if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprAuditDetails":
					if (sprAuditDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprOtherDetailB1":
					if (sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprAmtAccumulatedDetail":
					if (sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprSchKPartB":
					if (sprSchKPartB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprSchKPartC":
					if (sprSchKPartC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;

				case "sprSchKPartD":
					if (sprSchKPartD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;

				case "sprSchKPartE":
					if (sprSchKPartE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprSchLAuthorName":
					if (sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprSchLNamePY":
					if (sprSchLNamePY_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprSchLContribution":
					if (sprSchLContribution_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprSchLRelativesName":
					if (sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprHouseProperty":
					if (Conversion.Val(txtHousePropIncome.Text) > 0)
					{
						strFotter = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;

						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprOSOther":
					if (Conversion.Val(txtOtherGrossIncome.Text) > 0)
					{
						strFotter = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprIncChargebleIT3":
					break;
				case "sprAdvanceTax":
					if (Conversion.Val(txtTotalSATax.Text) > 0)
					{
						strFotter = "/fz\"9\"/fb1/rTotal:" + txtTotalSATax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprTDS16":
					if (Conversion.Val(txtTotalTDS16.Text) > 0)
					{
						strFotter = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprTDS16A":
					if (Conversion.Val(txtTDS16A.Text) > 0)
					{
						strFotter = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprTDS26QB":
					if (Conversion.Val(txtSellerTDS.Text) > 0)
					{
						strFotter = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprTCS":
					if (Conversion.Val(txtTotalTCS.Text) > 0)
					{
						strFotter = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprITR2SchdTR":
					if (Conversion.Val(txtTotTaxOnFSI.Text) > 0)
					{
						strFotter = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}

					break;
				case "sprSchBA":
					if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprITR2SchdFSI":
					if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;

				case "sprITR2SchFAC":
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprITR2SchFAD":
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprITR2SchFAE":
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprITR2SchFAF":
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprITR2SchFAG":
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprSchITR2FAA":
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprITR2SchFAB":
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprITR2CoOwnerProp":
					if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
				case "sprTenantDetails":
					if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
					{
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strPrint, strFotter);
					}
					break;
			}
		}

		private void sprTenantDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprTenantDetails_Sheet1.RowCount += 1;
			}
		}

		private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprAdvanceTax;
		}

		private void sprAmtAccumulatedDetail_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprAmtAccumulatedDetail;
		}

		private void sprITRDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRDetails;
		}

		private void sprAuditDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprAuditDetails;
		}

		private void sprAuditSec_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprProjectOrInstDtls;
		}

		private void sprRegApprUnderITADtls_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprRegApprUnderITADtls;
		}

		private void sprRegApprUnderOthITADtls_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprRegApprUnderOthITADtls;
		}

		private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprHouseProperty;
		}

		private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2CoOwnerProp;
		}

		private void sprITR2SchdFSI_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2SchdFSI;
		}

		private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2SchdTR;
		}

		private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2SchFAB;
		}

		private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2SchFAC;
		}

		private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITR2SchFAD;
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

		private void sprOtherDetailB1_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprOtherDetailB1;
		}

		private void sprSchBA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprSchBA_Sheet1.RowCount += 1;
			}
		}

		private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchBA;
		}

		private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchITR2FAA;
		}

		private void sprSchKPartB_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchKPartB;
		}

		private void sprSchKPartC_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchKPartC;
		}

		private void sprSchKPartD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchKPartD;
		}

		private void sprSchKPartE_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchKPartE;
		}

		private void sprSchLAuthorName_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchLAuthorName;
		}

		private void sprSchLContribution_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchLContribution;
		}

		private void sprSchLNamePY_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchLNamePY;
		}

		private void sprSchLRelativesName_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprSchLRelativesName;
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

		private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			if (e.Column > 0)
			{
				HPCalculation(Convert.ToInt16(e.Column));
			}
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
			{
				sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
			}
		}

		private void sprHPInterest_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short strTotNonPSOMark = 0;
			txttotHPInt.Text = "";
			
			for (strTotNonPSOMark = 0; strTotNonPSOMark <= (short)(sprHPInterest_Sheet1.NonEmptyRowCount - 1); strTotNonPSOMark++)
			{
				txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprHPInterest_Sheet1.Cells[Convert.ToInt32(strTotNonPSOMark), 7].Value)));
			}
		}

		private void sprHPInterest_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprHPInterest_Sheet1.RowCount += 1;
			}
		}

		private void sprHPInterest_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprHPInterest;
		}
		
		private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
		}

		private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
			if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
			{
				Object tempLateBinding = ITRTab;
				Cell cell;
				object[] args = new object[] { (cell = sprValidation_Sheet1.Cells[e.Row, 0]).Tag };
				object[] CopyBack = args;
				bool[] copyBackWrapped = new bool[] { true };
				NewLateBinding.LateCall(tempLateBinding, null, "SelectTab", args, null, null, copyBackWrapped, true);
				if (copyBackWrapped[0])
				{
					cell.Tag = RuntimeHelpers.GetObjectValue(RuntimeHelpers.GetObjectValue(CopyBack[0]));
				}
				Control TempControl = null;
				TempControl = Controls.Find(Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag), true).FirstOrDefault();
				TempControl.Focus();
			}
		}

		private void txtTDS16A_TextChanged(System.Object sender, System.EventArgs e)
		{
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
		}

		private void txtSellerTDS_TextChanged(object sender, EventArgs e)
		{
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
		}

		private void txtTotalTCS_TextChanged(object sender, EventArgs e)
		{
			txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));

		}

		private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
		{
			if (Conversion.Val(this.txtAggregateLiability.Text) > Conversion.Val(this.txtTotalTaxesPaid.Text))
			{
				this.txtTaxPayable.Text = Conversions.ToString(Conversion.Val(this.txtAggregateLiability.Text) - Conversion.Val(this.txtTotalTaxesPaid.Text));
				this.txtRefund.Text = "0";
			}
			else
			{
				this.txtRefund.Text = Conversions.ToString(Conversion.Val(this.txtTotalTaxesPaid.Text) - Conversion.Val(this.txtAggregateLiability.Text));
				this.txtTaxPayable.Text = "0";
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
				this.txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(this.txtTaxPayable.Text))));
			}
		}
	}
}
