using System;
using System.Drawing;
using System.Windows.Forms;
using ElvaTec;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR5_24 : System.Windows.Forms.Form
	{
		private void cboNewTaxRegimeAY2122_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Strings.StrComp(cboNewTaxRegimeAY2122.Text, "Yes", CompareMethod.Binary) == 0)
			{
				rdoNotOpt.Checked = false;
				rdoOptNow.Checked = false;
			}
		}
		
		private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprVDA_Sheet1.AddRows(sprVDA_Sheet1.NonEmptyRowCount, 1);
			}
		}
		
		private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{

			txtTotalVDABP.Text = "";
			txtTotalVDACG.Text = "";

			int intRow = 0;

			for (intRow = 0; intRow <= (sprVDA_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				sprVDA_Sheet1.Cells[intRow, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[intRow, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[intRow, 3].Value);
				if (Conversion.Val(sprVDA_Sheet1.Cells[intRow, 5].Value) < 0)
				{
					sprVDA_Sheet1.Cells[intRow, 5].Value = 0;
				}
				if (Strings.StrComp(sprVDA_Sheet1.Cells[intRow, 2].Text, "BI : Business Income", CompareMethod.Binary) == 0)
				{
					txtTotalVDABP.Text = Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[intRow, 5].Value) + "";
				}
				else if (Strings.StrComp(sprVDA_Sheet1.Cells[intRow, 2].Text, "CG : Capital Gain", CompareMethod.Binary) == 0)
				{
					txtTotalVDACG.Text = Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[intRow, 5].Value) + "";
				}
			}
			
			sprSchBP_Sheet1.Cells[9, 5].Value = Conversion.Val(txtTotalVDABP.Text);
		}

		private void txtTotalCG_TextChanged(object sender, EventArgs e)
		{
			txtCGC3.Text = Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text) + "";
		}

		private void txtCGC2_TextChanged(object sender, EventArgs e)
		{
			txtCGC2.Text = Conversion.Val(txtTotalVDACG.Text) + "";
		}

		private void txtVDACG_TextChanged(object sender, EventArgs e)
		{
			txtVDACG.Text = Conversion.Val(txtTotalVDACG.Text) + "";
		}
        
		private void sprTCS_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Strings.StrComp(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S-self", CompareMethod.Binary) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[e.Row, 7].Value);
			}
		}
		
		private void sprTCS_Enter(Object eventSender, EventArgs eventArgs)
		{
			MaximiseSpread(this.sprTCS);
		}
		
		private void sprTCS_Leave(Object eventSender, EventArgs eventArgs)
		{
			MinimisedSprad(this.sprTCS);
		}

        private void sprTDS26QB_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
        }

        private void sprTDS16A_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {

        }

        private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (Strings.StrComp(sprTCS_Sheet1.Cells[e.Row, 0].Text, "O - Other Person", CompareMethod.Binary) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
			}
			else if (Strings.StrComp(sprTCS_Sheet1.Cells[e.Row, 0].Text, "S - Self", CompareMethod.Binary) == 0)
			{
				sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
				sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.FromArgb(224, 224, 224);
			}
			else
			{
				sprTCS_Sheet1.Cells[e.Row, 1].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 2].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 3].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 4].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 5].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 6].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 7].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 8].BackColor = System.Drawing.Color.Transparent;
				sprTCS_Sheet1.Cells[e.Row, 9].BackColor = System.Drawing.Color.Transparent;
			}
		}
		
		private void sprCGDeduction54D_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54D_Sheet1.RowCount++;
			}
		}
		
		private void sprCGDeduction54EC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54EC_Sheet1.RowCount++;
			}
		}
		
		private void sprVDA_MouseDown(Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprVDA;
		}
		
		private void sprCGDeduction54G_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54G_Sheet1.RowCount++;
			}
		}
		
		private void sprTPSAPaymentDetails_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtTaxesPaid.Text = "";
			for (short intRow = 0; intRow <= (sprTPSAPaymentDetails_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtTaxesPaid.Text = Conversion.Val(txtTaxesPaid.Text) + Conversion.Val(sprTPSAPaymentDetails_Sheet1.Cells[intRow, 4].Value) + "";
			}
			txtNetTaxPayable.Text = Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text) + "";
		}

		private void txtAmtPrimaryAdjUs92CE_2A_TextChanged(object sender, EventArgs e)
		{
			txtAdditionalIncTax18PercAbove.Text = System.Math.Round(Conversion.Val(txtAmtPrimaryAdjUs92CE_2A.Text) * 0.18) + "";
			txtSurcharge12Perc.Text = System.Math.Round(Conversion.Val(txtAdditionalIncTax18PercAbove.Text) * 0.12) + "";
			txtHealthEducationCess.Text = System.Math.Round(Conversion.Val(Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtAdditionalIncTax18PercAbove.Text)) * (4.0 / 100.0)) + "";
			txtTotalAdditionalTax.Text = Conversion.Val(txtAdditionalIncTax18PercAbove.Text) + Conversion.Val(txtSurcharge12Perc.Text) + Conversion.Val(txtHealthEducationCess.Text) + "";
			txtNetTaxPayable.Text = Conversion.Val(txtTotalAdditionalTax.Text) - Conversion.Val(txtTaxesPaid.Text) + "";
		}

		private void sprTPSAPaymentDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprTPSAPaymentDetails_Sheet1.RowCount++;
			}
		}
		private void sprManagingCompany_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotalRenumeration2.Text = 0 + "";
			for (int intRow = 0; intRow <= (sprManagingCompany_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtTotalRenumeration2.Text = Conversion.Val(txtTotalRenumeration2.Text) + Conversion.Val(sprManagingCompany_Sheet1.Cells[intRow, 4].Value) + "";
			}
		}
		private void txtVerificationPAN_TextChanged(object sender, EventArgs e)
		{
		}
		private void chksec160_CheckedChanged(object sender, EventArgs e)
		{
			if (this.chksec160.Checked != true)
			{
				sprSec160_Sheet1.Cells[0, 1].Text = "";
				sprSec160_Sheet1.Cells[1, 1].Text = "";
				sprSec160_Sheet1.Cells[2, 1].Text = "";
				sprSec160_Sheet1.Cells[4, 1].Text = "";
				sprSec160_Sheet1.Cells[5, 1].Text = "";
				sprSec160_Sheet1.Cells[6, 1].Text = "";
				sprSec160_Sheet1.Cells[7, 1].Text = "";
			}
		}
		private void sprPartnerInFirm_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprPartnerInFirm_Sheet1.RowCount++;
			}
		}
		private void sprPartnerInFirm_MouseDown(Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprPartnerInFirm;
		}
		private void sprOSPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOS_SI_PassIncome.Text = 0 + "";
			for (short intRow = 0; intRow <= (sprOSPTI_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtOS_SI_PassIncome.Text = Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[intRow, 1].Value) + "";
			}
		}
		private void sprOSPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprOSPTI_Sheet1.RowCount++;
			}
		}
		private void sprOSPTI_MouseDown(Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprOSPTI;
		}
		private void sprSch80IAC_MouseDown(Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprSch80IAC;
		}
		private void sprSch80IAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSch80IAC_Sheet1.RowCount++;
			}
			
		}
		private void sprSch80LA_MouseDown(Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = sprsch80LA;
		}
		private void sprsch80LA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprsch80LA_Sheet1.RowCount++;
			}
		}
		private void spr80GGC_MouseDown(Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = spr80GGC;
		}
		private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				spr80GGC_Sheet1.RowCount++;
			}
		}
		private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80GGCCash.Text = 0 + "";
			txt80GGCOther.Text = 0 + "";
			txt80GGCTotal.Text = 0 + "";
			txt80GGCeligibleamt.Text = 0 + "";
			for (short intRow = 0; intRow <= (spr80GGC_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				spr80GGC_Sheet1.Cells[intRow, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[intRow, 1].Value, spr80GGC_Sheet1.Cells[intRow, 2].Value);
				txt80GGCCash.Text = Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[intRow, 1].Value) + "";
				txt80GGCOther.Text = Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[intRow, 2].Value) + "";
				txt80GGCTotal.Text = Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[intRow, 3].Value) + "";
				txt80GGCeligibleamt.Text = Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[intRow, 4].Value) + "";
			}
		}
		private void sprsch80LA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtsch80LATotal.Text = "";
			for (short intRow = 0; intRow <= (sprsch80LA_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txtsch80LATotal.Text = Conversion.Val(txtsch80LATotal.Text) + Conversion.Val(sprsch80LA_Sheet1.Cells[intRow, 7].Value) + "";
			}
		}
		private void spr115TDPaymentDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				spr115TDPaymentDetails_Sheet1.RowCount++;
			}
		}
		private void spr115TDPaymentDetails_MouseDown(Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
		{
			TPITRMod1.activeSpread = spr115TDPaymentDetails;
		}
		private void spr115TDPaymentDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt115TD_11.Text = "";
			for (short intRow = 0; intRow <= (spr115TDPaymentDetails_Sheet1.NonEmptyRowCount - 1); intRow++)
			{
				txt115TD_11.Text = Conversion.Val(txt115TD_11.Text) + Conversion.Val(spr115TDPaymentDetails_Sheet1.Cells[intRow, 4].Value) + "";
			}
		}
		private void txt115TD_1_TextChanged(object sender, EventArgs e)
		{
			txt115TD_3.Text = Conversion.Val(txt115TD_1.Text) + Conversion.Val(txt115TD_2.Text) + "";
			txt115TD_4iv.Text = Conversion.Val(txt115TD_4i.Text) + Conversion.Val(txt115TD_4ii.Text) + Conversion.Val(txt115TD_4iii.Text) + "";
			txt115TD_6.Text = Conversion.Val(txt115TD_3.Text) - Conversion.Val(txt115TD_4iv.Text) - Conversion.Val(txt115TD_5.Text) + "";
			txt115TD_10.Text = Conversion.Val(txt115TD_7.Text) + Conversion.Val(txt115TD_8.Text) + "";
			txt115TD_12.Text = Conversion.Val(txt115TD_10.Text) - Conversion.Val(txt115TD_11.Text) + "";
			if (Conversion.Val(txt115TD_12.Text) < 0)
			{
				txt115TD_12.Text = 0 + "";
			}
			txtNetTaxpay115TD.Text = Conversion.Val(txt115TD_12.Text) + "";
		}
		private void sprschGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprGST_Sheet1.RowCount++;
			}
		}
		private void txtOS562XII_TextChanged(object sender, EventArgs e)
		{
			sprOSOther_Change(null, null);
		}
		private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
		{
			if (Strings.StrComp(cboSec44ABabYesNo.Text, "Yes", CompareMethod.Binary) == 0)
			{
				TPITRMod1.strTaxAudit44AB = "Yes";
			}
		}
		private void txtNetTaxpay115TD_TextChanged(object sender, EventArgs e)
		{
			txtTaxPay115TD.Text = Conversion.Val(txtNetTaxpay115TD.Text) - Conversion.Val(txtRefund.Text) + "";
			if (Conversion.Val(txtTaxPay115TD.Text) < 0)
			{
				txtTaxPay115TD.Text = 0 + "";
			}
			txtNetRefund115TD.Text = Conversion.Val(txtRefund.Text) - Conversion.Val(txtNetTaxpay115TD.Text) + "";
			if (Conversion.Val(txtNetRefund115TD.Text) < 0)
			{
				txtNetRefund115TD.Text = 0 + "";
			}
		}
		private void txtNetAgriIncome_TextChanged(object sender, EventArgs e)
		{
			txtAgriIncome.Text = Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0, 0, Conversion.Val(txtNetAgriIncome.Text)) + "";
		}
		private void sprEmtDTAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprEmtDTAA_Sheet1.RowCount++;
			}
		}
		private void sprEmtDTAA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtExemptDTAA.Text = 0 + "";
			for (short intIndex = 0; intIndex <= (sprEmtDTAA_Sheet1.NonEmptyRowCount - 1); intIndex++)
			{
				txtExemptDTAA.Text = Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(sprEmtDTAA_Sheet1.Cells[intIndex, 0].Value) + "";
			}
		}
		private void sprOtherExemptDetails_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			txtAgriIncome.Text = Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0, 0, Conversion.Val(txtNetAgriIncome.Text)) + "";
			txtISchEITotal.Text = Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtNetAgriIncome.Text) + "";
		}
		private void txtExpenditureIncome_TextChanged(object sender, EventArgs e)
		{
			txtNetAgriIncome.Text = Conversion.Val(txtGrossAgri.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text) + Conversion.Val(txtNetAgriIncRelateToRule7.Text) + "";
			if (Conversion.Val(txtNetAgriIncome.Text) < 0)
			{
				txtNetAgriIncome.Text = 0 + "";
			}
		}
		private void sprSchIFPartenerDetail_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprSchIFPartenerDetail_Sheet1.RowCount++;
			}
		}
		private void sprEIagri_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprEIagri_Sheet1.RowCount++;
			}
		}
		private void sprCGDeduction54GAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				sprCGDeduction54GA_Sheet1.RowCount++;
			}
		}

		private void sprSTCG4_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string strtest = "";

			if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				strtest = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
				sprSTCG4_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strtest, "-", -1, CompareMethod.Binary)[0]);
				sprSTCG4_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strtest, "-", -1, CompareMethod.Binary)[1]);
			}
		}
	}
}
