using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5U_24 : Form
	{

		private void txtAggTaxLiaRefundNotIssue_TextChanged(object sender, EventArgs e)
		{
			txtITRUAddiTaxLia.Text = Conversions.ToString(0);
			txtITRUNetAmtPayable.Text = Conversions.ToString(0);
			var AggAmt = Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) - Conversion.Val(txtITRU234F.Text);
			if (AggAmt > 0d)
			{
				if (cboITRUTaxReturn.SelectedIndex == 0)
				{
					txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.25));
					if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) != 0)
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.35));
					}
				}
				else if (cboITRUTaxReturn.SelectedIndex == 1)
				{
					if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) == 0)
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.5));
					}
					else
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.6));
					}
				}
				else if (cboITRUTaxReturn.SelectedIndex == 2)
				{
					if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) == 0)
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.6));
					}
					else
					{
						txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.7));
					}
				}
				else if (Operators.CompareString(txtDINNo.Text.Trim(), "", false) == 0)
				{
					txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.7));
				}
				else
				{
					txtITRUAddiTaxLia.Text = Conversions.ToString(Math.Round(AggAmt * 0.8));
				}
			}
			else
			{
				txtITRUAddiTaxLia.Text = Conversions.ToString(0);
			}
			txtITRUAddiTaxLia_TextChanged(null, null);
			txtITRUTax140B_TextChanged(null, null);
		}

		private void txtDINNo_TextChanged(object sender, EventArgs e)
		{
			txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
		}

		private void txtITRU140B_TextChanged(object sender, EventArgs e)
		{
			txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text));
		}

		private void txtITRUTax140B_TextChanged(object sender, EventArgs e)
		{
			txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text) - Conversion.Val(txtITRUTax140B.Text));
			if (Conversion.Val(txtITRUTaxDue.Text) < 0d)
			{
				txtITRUTaxDue.Text = Conversions.ToString(0);
			}
		}

		private void txtITRUAddiTaxLia_TextChanged(object sender, EventArgs e)
		{
			txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text) + Conversion.Val(txtITRUAggTaxLiaRefundIssue.Text) + Conversion.Val(txtITRUAddiTaxLia.Text));
		}

		private void cboITRUAssyr_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(cboITRUAssyr.Text, "Yes", false) == 0)
			{
				txtITRUTotHead_TextChanged(null, null);
			}
			else
			{
				txtITRUtotInconLastValidRet.Text = Conversions.ToString(0);
			}
			txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(txtBalanceTotalIncome.Text));
			txtITRUAmtPayable.Text = txtTaxPayable.Text;
			txtITRUAmtRefundable.Text = txtRefund.Text;
		}

		private void sprITRUTxPayment_Change(object sender, ChangeEventArgs e)
		{
			txtITRU140B.Text = Conversions.ToString(0);
			var loopTo = Convert.ToInt16(sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= loopTo; i++)
				txtITRU140B.Text = Conversions.ToString(Conversion.Val(txtITRU140B.Text) + Conversion.Val(sprITRUTxPayment_Sheet1.Cells[i, 3].Value));
		}

		private void sprITRUTxPayment2_Change(object sender, ChangeEventArgs e)
		{
			txtITRU140B2.Text = Conversions.ToString(0);
			var loopTo = Convert.ToInt16(sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= loopTo; i++)
				txtITRU140B2.Text = Conversions.ToString(Conversion.Val(txtITRU140B2.Text) + Conversion.Val(sprITRUTxPayment2_Sheet1.Cells[i, 3].Value));
		}

		private void sprITRUTxPayment_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITRUTxPayment;
		}

		private void sprITRUTxPayment2_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITRUTxPayment2;
		}

		private void txtITRUTotHead_TextChanged(object sender, EventArgs e)
		{
			txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(txtITRUTotIncPartBTI.Text) - Conversion.Val(txtITRUTotHead.Text));
		}

		private void txtITRUAck_TextChanged(object sender, EventArgs e)
		{
			txtReceiptNo.Text = txtITRUAck.Text;
			mskRetDate.Text = mskITRUDate.Text;
		}

		private void sprOtherExemptDetails_EditChange(object sender, EditorNotifyEventArgs e)
		{
			txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0d, 0, Conversion.Val(txtNetAgriIncome.Text)));
			txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtNetAgriIncome.Text));
		}
		private void txtExpenditureIncome_TextChanged(object sender, EventArgs e)
		{
			txtNetAgriIncome.Text = Conversions.ToString(Conversion.Val(txtGrossAgri.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text) + Conversion.Val(txtNetAgriIncRelateToRule7.Text));
			if (Conversion.Val(txtNetAgriIncome.Text) < 0d)
			{
				txtNetAgriIncome.Text = Conversions.ToString(0);
			}
		}

		private void sprSchIFPartenerDetail_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSchIFPartenerDetail_Sheet1.RowCount += 1;
			}
		}

		private void sprEIagri_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprEIagri_Sheet1.RowCount += 1;
			}
		}

		private void sprCGDeduction54GAC_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54GA_Sheet1.RowCount = sprCGDeduction54GA_Sheet1.RowCount + 1;
			}
		}

		private void sprSTCG4_ComboCloseUp(object sender, EditorNotifyEventArgs e)
		{
			string S = "";

			if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				S = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
				sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(S, "-", -1, CompareMethod.Binary)[0]);
				sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(S, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void sprDeduct9_Change(object sender, ChangeEventArgs e)
		{
			txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(0);
			txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
			var loopTo = Convert.ToInt16(sprDeduct9_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= loopTo; i++)
			{
				sprDeduct9_Sheet1.Cells[i, 9].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[i, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[i, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[i, 5].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[i, 8].Value))));
				if (Operators.CompareString(sprDeduct9_Sheet1.Cells[i, 6].Text, "Yes", false) == 0)
				{
					txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[i, 0].Value)));
				}
				else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprDeduct9_Sheet1.Cells[i, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprDeduct9_Sheet1.Cells[i, 9].Value, 0, false))))
				{
					txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[i, 0].Value)));
				}
			}
		}

		private void sprSTCG4_Change(object sender, ChangeEventArgs e)
		{
			txtTotalSTCGDTAA.Text = Conversions.ToString(0);
			txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0);
			txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
			var loopTo = Convert.ToInt16(sprSTCG4_Sheet1.NonEmptyRowCount - 1);
			for (short i = 0; i <= loopTo; i++)
			{
				txtTotalSTCGDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				if (Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "Yes", false) == 0)
				{
					txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				}
				else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprSTCG4_Sheet1.Cells[i, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[i, 9].Value, 0, false))))
				{
					txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[i, 0].Value)));
				}
			}
		}

		private void txtTotal10AA_TextChanged(object sender, EventArgs e)
		{
			txtDeduction10A.Text = txtTotal10AA.Text;
		}
	}
}
