using System;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Data.SqlClient;
using FarPoint.Win.Spread;
using Microsoft.Win32;
using MySql.Data.MySqlClient;
using MySql.Data.Types;
using ElvaTec;

using FarPoint.Win;


namespace ElveTra
{
	public partial class frmITR7_25 : Form
	{

		private void mnuPrint_Click(System.Object eventSender, System.EventArgs eventArgs) {
			string TotalSheet = "";
			if (TPITRMod1.activeSpread == null) {
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}

			var Header = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-7 /n /n" + this.ActiveControl.Tag + "/n";
			string @ActiveSheetName = TPITRMod1.activeSpread.Name;



			switch (@ActiveSheetName) {

				case "sprIncChargebleIT3":
					break;
				case "sprAuditSec":
					if ((sprProjectOrInstDtls_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprBusinessActivity":
					if ((sprBusinessActivity_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprAuditDetails":
					if ((sprAuditDetails_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprOtherDetailB1":
					if ((sprOtherDetailB1_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprAmtAccumulatedDetail":
					if ((sprAmtAccumulatedDetail_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprSchKPartB":
					if ((sprSchKPartB_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprSchKPartC":
					if ((sprSchKPartC_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprSchKPartD":
					if ((sprSchKPartD_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprSchKPartE":
					if ((sprSchKPartE_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprSchLAuthorName":
					if ((sprSchLAuthorName_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprSchLNamePY":
					if ((sprSchLNamePY_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprSchLContribution":
					if ((sprSchLContribution_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprSchLRelativesName":
					if ((sprSchLRelativesName_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprHouseProperty":
					if ((Conversion.Val(txtHousePropIncome.Text) > 0))
					{
						TotalSheet = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					}
					break;
				case "sprOSOther":
					if ((Conversion.Val(txtOtherGrossIncome.Text) > 0))
					{
						TotalSheet = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					}
					break;
				case "sprAdvanceTax":
					if ((Conversion.Val(txtTotalSATax.Text) > 0))
					{
						TotalSheet = "/fz\"9\"/fb1/rTotal:" + txtTotalSATax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					}
					break;
				case "sprTDS16":
					if ((Conversion.Val(txtTotalTDS16.Text) > 0))
					{
						TotalSheet = "/fz\"9\"/fb1/rTotal:" + txtTotalTDS16.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					}
					break;
				case "sprTDS16A":
					if ((Conversion.Val(txtTDS16A.Text) > 0))
					{
						TotalSheet = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					}
					break;
				case "sprTDS26QB":
					if ((Conversion.Val(txtSellerTDS.Text) > 0))
					{
						TotalSheet = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					}
					break;
				case "sprTCS":
					if ((Conversion.Val(txtTotalTCS.Text) > 0))
					{
						TotalSheet = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					}
					break;
				case "sprITR2SchdTR":
					if ((Conversion.Val(txtTotTaxOnFSI.Text) > 0))
					{
						TotalSheet = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					}
					break;
				case "sprSchBA":
					if ((sprSchBA_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprITR2SchdFSI":
					if ((sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprITR2SchFAC":
					if ((sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprITR2SchFAD":
					if ((sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprITR2SchFAE":
					if ((sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprITR2SchFAF":
					if ((sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprITR2SchFAG":
					if ((sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprSchITR2FAA":
					if ((sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprITR2SchFAB":
					if ((sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprITR2CoOwnerProp":
					if ((sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;
				case "sprTenantDetails":
					if ((sprTenantDetails_Sheet1.NonEmptyRowCount > 0))
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Header, TotalSheet);
					break;

			}


		}


		private void sprTenantDetails_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs) {
			if (eventArgs.AdvanceNext) {
				var _with1 = sprTenantDetails_Sheet1;
				_with1.RowCount = _with1.RowCount + 1;
			}
		}

		private void sprAdvanceTax_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprAdvanceTax;
		}


		private void sprAmtAccumulatedDetail_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprAmtAccumulatedDetail;
		}

		private void sprITRDetails_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprITRDetails;
		}

		private void sprAuditDetails_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprAuditDetails;
		}


		private void sprAuditSec_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprProjectOrInstDtls;
		}


		private void sprRegApprUnderITADtls_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprRegApprUnderITADtls;
		}


		private void sprRegApprUnderOthITADtls_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprRegApprUnderOthITADtls;
		}


		private void sprHouseProperty_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprHouseProperty;
		}

		private void sprITR2CoOwnerProp_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprITR2CoOwnerProp;
		}



		private void sprITR2SchdFSI_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprITR2SchdFSI;
		}

		private void sprITR2SchdTR_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprITR2SchdTR;
		}

		private void sprITR2SchFAB_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprITR2SchFAB;
		}


		private void sprITR2SchFAC_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprITR2SchFAC;
		}


		private void sprITR2SchFAD_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprITR2SchFAD;
		}


		private void sprITR2SchFAE_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprITR2SchFAE;
		}


		private void sprITR2SchFAF_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprITR2SchFAF;
		}


		private void sprITR2SchFAG_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprITR2SchFAG;
		}

		private void sprOtherDetailB1_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprOtherDetailB1;
		}

		private void sprSchBA_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs) {
			if (eventArgs.AdvanceNext) {
				var _with50 = sprSchBA_Sheet1;
				_with50.RowCount = _with50.RowCount + 1;
			}
		}

		private void sprSchBA_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprSchBA;
		}


		private void sprSchITR2FAA_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprSchITR2FAA;
		}


		private void sprSchKPartB_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprSchKPartB;
		}


		private void sprSchKPartC_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprSchKPartC;
		}


		private void sprSchKPartD_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprSchKPartD;
		}


		private void sprSchKPartE_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprSchKPartE;
		}


		private void sprSchLAuthorName_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprSchLAuthorName;
		}


		private void sprSchLContribution_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprSchLContribution;
		}


		private void sprSchLNamePY_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprSchLNamePY;
		}


		private void sprSchLRelativesName_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprSchLRelativesName;
		}




		private void sprTCS_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprTCS;
		}

		private void sprTDS16_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprTDS16;
		}


		private void sprTDS16A_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprTDS16A;
		}


		private void sprTDS26QB_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprTDS26QB;
		}
		private void sprTenantDetails_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {
			TPITRMod1.activeSpread = sprTenantDetails;
		}




		private void sprHouseProperty_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs) {


			if ((eventArgs.Column > 0)) {
				HPCalculation((short)eventArgs.Column);
			}

			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, eventArgs.Column].Value, "False", false)) {
				sprHouseProperty_Sheet1.Cells[5, eventArgs.Column].Value = 1;
			}

		}

		private void sprHPInterest_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs) {

			txttotHPInt.Text = "";

			for (short j = 0; j <= (sprHPInterest_Sheet1.NonEmptyRowCount - 1); j++) {
				var _with64 = sprHPInterest_Sheet1;
				txttotHPInt.Text = Conversions.ToString(Conversion.Val(txttotHPInt.Text) + Conversion.Val(_with64.Cells[j, 7].Value));
			}

		}

		private void sprHPInterest_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs) {
			if (eventArgs.AdvanceNext) {
				var _with66 = sprHPInterest_Sheet1;
				_with66.RowCount = _with66.RowCount + 1;
			}
		}


		private void sprHPInterest_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs) {

			TPITRMod1.activeSpread = sprHPInterest;
		}

		private void PicNonEReturnAckno_MouseEnter(System.Object eventSender, System.EventArgs eventArgs) {
			ToolTip1.SetToolTip(PicNonEReturnAckno, "Non e-Return Acknowledgement [F5]");
		}

		private void sprValidation_CellClick(System.Object eventSender, FarPoint.Win.Spread.CellClickEventArgs eventArgs) {

			if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[eventArgs.Row, 1].Tag, "", false)) {
				bool[] canCast = {
					true
				};
				object[] ArrangedParamater = {
					sprValidation_Sheet1.Cells[eventArgs.Row, 0].Tag
				};


				NewLateBinding.LateCall(ITRTab, null, "SelectTab", ArrangedParamater, null, null, canCast, true);

				if (canCast[0]) {
					sprValidation_Sheet1.Cells[eventArgs.Row, 0].Tag = RuntimeHelpers.GetObjectValue(ArrangedParamater[0]);
				}
				Control FocusCtrl = new Control();
				FocusCtrl = (Control)(Controls.Find(sprValidation_Sheet1.Cells[eventArgs.Row, 1].Tag.ToString(), true).FirstOrDefault());
				FocusCtrl.Focus();
			}

		}

		private void txtTDS16A_TextChanged(System.Object eventSender, System.EventArgs eventArgs) {
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
		}
		private void txtSellerTDS_TextChanged(System.Object eventSender, System.EventArgs eventArgs) {
			txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text));
		}

		private void txtTotalTCS_TextChanged(System.Object eventSender, System.EventArgs eventArgs) {
			txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
		}

		private void txtTotalTaxesPaid_TextChanged(System.Object eventSender, System.EventArgs eventArgs) {
			if ((Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text))) {
				txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text));
				txtRefund.Text = "0";
			} else {
				txtRefund.Text = Conversions.ToString(Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text));
				txtTaxPayable.Text = "0";
			}

		}

		private void txtTaxPayable_TextChanged(System.Object eventSender, System.EventArgs eventArgs) {
			txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
		}
	}

}
