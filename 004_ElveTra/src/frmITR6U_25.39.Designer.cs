using Microsoft.VisualBasic;
using System;
using System.ComponentModel;
using System.Data;
using System.Windows.Forms;
using ElvaTec;
using MySql.Data.MySqlClient;
using BriteRex.API21;
using Microsoft.Office.Interop.Word;
using OpenQA.Selenium;

using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6U_25 : System.Windows.Forms.Form
	{

		private void mnuPrint_Click(object sender, EventArgs e)
		{
			string strPrintCol = null;

			if ((TPITRMod1.activeSpread == null))
			{
				MessageBox.Show("Click on sheet after that Click here.");
				return;
			}
			string heading = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-6 /n /n" + this.ActiveControl.Tag + "/n";

			switch (TPITRMod1.activeSpread.Name)
			{
				case "sprAuditSec":
					if (sprAuditSec_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprHoldingStatus":
					if (sprHoldingStatus_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprBusiness":
					if (sprBusiness_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprKeyPersons":
					if (sprKeyPersons_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprShareHolder":
					if (sprShareHolder_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprBusinessActivity":
					if (sprBusinessActivity_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprGoodsTraded":
					if (sprGoodsTraded_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprFinishedProduct":
					if (sprFinishedProduct_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprRawmaterial":
					if (sprRawmaterial_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprHouseProperty":
					if (Conversion.Val(txtHousePropIncome.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal: " + txtHousePropIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprSTCG3":
					if (sprSTCG3_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprSTCG4":
					if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprCGDeduct":
					if (Conversion.Val(txtTotalDeductClaim.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtTotalDeductClaim.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprOSOther":
					if (Conversion.Val(txtOtherGrossIncome.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprOS2":
					if (Conversion.Val(txtDTAA.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtOtherGrossIncome.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprSchUD":
					if (Conversion.Val(txtUD3.Text) > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprDeduction":
					if (Conversion.Val(txtTotalDeduction.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtTotalDeduction.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprIncChargebleIT3":
					if (Conversion.Val(txtSITAXTotal.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtSITAXTotal.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprAdvanceTax":
					if (Conversion.Val(txtTotalAdvanceTax.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtTotalAdvanceTax.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprTDS16A":
					if (Conversion.Val(txtTDS16A.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtTDS16A.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprTDS26QB":
					if (Conversion.Val(txtSellerTDS.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtSellerTDS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprTCS":
					if (Conversion.Val(txtTotalTCS.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtTotalTCS.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprSch10AA":
					if (Conversion.Val(txtTotalSch10AA.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtTotalSch10AA.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprITR2SchdTR":
					if (Conversion.Val(txtTotTaxOnFSI.Text) > 0)
					{
						strPrintCol = "/fz\"9\"/fb1/rTotal:" + txtTotTaxOnFSI.Text;
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					}
					break;
				case "sprSchBA":
					if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprITR2SchdFSI":
					if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprITR2SchFAC":
					if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprITR2SchFAD":
					if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprITR2SchFAE":
					if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprITR2SchFAF":
					if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprITR2SchFAG":
					if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprSchITR2FAA":
					if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprITR2SchFAB":
					if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprITR2CoOwnerProp":
					if (sprITR2CoOwnerProp_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprBP1":
					break;
				case "sprTenantDetails":
					if (sprTenantDetails_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
				case "sprVDA":
					if (sprVDA_Sheet1.NonEmptyRowCount > 0)
						TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, heading, strPrintCol);
					break;
			}
		}
		private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
		{
			var dtblNameType = new DataTable();

			TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + txtAuditorName.Text.Replace("'", "''") + "'";
			dtblNameType = Connect.GetTable(TPITRMod1.strsql);
			if (dtblNameType.Rows.Count > 0)
			{
				txtAuditorMembershipNo.Text = dtblNameType.Rows[0]["Col11"].ToString();
				mskAuditorPAN.Text = dtblNameType.Rows[0]["Col4"].ToString();
				txtAuditorNameProprietorshipFirm.Text = dtblNameType.Rows[0]["Col5"].ToString();
				txtAuditFirmRegNo.Text = dtblNameType.Rows[0]["Col12"].ToString();
				mskFurnishingDate.Text = "";
				mskDateofAuditReport1.Text = "";
			}
		}
		private void sprValidation_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
		{
			FarPoint.Win.Spread.Cell Cell;

			if (Operators.ConditionalCompareObjectNotEqual(sprValidation_Sheet1.Cells[e.Row, 1].Tag, "", false))
			{
				Cell = sprValidation_Sheet1.Cells[e.Row, 0];
				Interaction.CallByName(TabControl1, "SelectTab", CallType.Method, Cell.Tag);
				var C = new Control();

				C.Name = Conversions.ToString(sprValidation_Sheet1.Cells[e.Row, 1].Tag);
				C.Focus();
			}
		}
		private void sprBusiness_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (sprBusiness_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
			{
				sprBusiness_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(sprBusiness_Sheet1.Cells[e.Row, 7].Text, "-", -1, CompareMethod.Binary)[1]);
			}
			sprBusiness_Sheet1.SetActiveCell(e.Row, 9);
		}
		private void sprBusiness_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprBusiness;
		}

		private void txtGrossTaxPayable_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
		}

		private void txtTaxPaid115JD_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayable115JD.Text = Conversions.ToString(Conversion.Val(txtGrossTaxPayable.Text) - Conversion.Val(txtTaxPaid115JD.Text));
		}
		private void txtAggregateLiability_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
			txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
		}
		private void txtTotalTaxesPaid_TextChanged(object sender, EventArgs e)
		{
			txtTaxPayable.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) > Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtAggregateLiability.Text) - Conversion.Val(txtTotalTaxesPaid.Text), 0));
			txtRefund.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtAggregateLiability.Text) < Conversion.Val(txtTotalTaxesPaid.Text), Conversion.Val(txtTotalTaxesPaid.Text) - Conversion.Val(txtAggregateLiability.Text), 0));
		}
		private void txtTaxPayable_TextChanged(object sender, EventArgs e)
		{
			if (blnDoNotRoundChallan)
			{
				txtTaxPayable.Text = Conversions.ToString(Conversion.Val(txtTaxPayable.Text));
			}
			else
			{
				txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text)), 0));
			}
		}
		private void txtRefund_TextChanged(object sender, EventArgs e)
		{
			if (blnDoNotRoundChallan)
			{
				txtRefund.Text = Conversions.ToString(Conversion.Val(txtRefund.Text));
			}
			else
			{
				txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
			}
		}
		private void DPMCalculation(int intCol)
		{
			if ((intCol == 1))
			{
				sprDPM_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.15) }, null, null, null);
				sprDPM_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.075) }, null, null, null);
			}
			if ((intCol == 2))
			{
				sprDPM_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.3) }, null, null, null);
				sprDPM_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.15) }, null, null, null);
			}
			if ((intCol == 3))
			{
				sprDPM_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.4) }, null, null, null);
				sprDPM_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.2) }, null, null, null);
			}
			if ((intCol == 4))
			{
				sprDPM_Sheet1.Cells[7, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[3, intCol].Value, 0.45) }, null, null, null);
				sprDPM_Sheet1.Cells[8, intCol].Value = NewLateBinding.LateGet(null, typeof(Math), "Round", new object[] { Operators.MultiplyObject(sprDPM_Sheet1.Cells[6, intCol].Value, 0.225) }, null, null, null);
			}
		}
	}
}
