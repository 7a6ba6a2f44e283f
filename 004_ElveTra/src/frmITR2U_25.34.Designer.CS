using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2U_25 : Form
	{
		private void sprITRUTxPayment_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRUTxPayment;
		}

		private void sprITRUTxPayment2_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprITRUTxPayment2;
		}

		private void cboITRUTaxReturn_SelectedIndexChanged(object sender, EventArgs e)
		{
			this.txtAggTaxLiaRefundNotIssue_TextChanged(null, null);
		}

		private void sprCGDeduction54B_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.sprCGDeduction54B);
		}

		private void sprCGDeduction54B_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.sprCGDeduction54B);
		}

		private void sprCGDeduction54EC_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.sprCGDeduction54EC);
		}

		private void sprCGDeduction54EC_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.sprCGDeduction54EC);
		}

		private void sprCGDeduction54F_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.sprCGDeduction54F);
		}

		private void sprCGDeduction54F_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.sprCGDeduction54F);
		}

		private void sprCGDeduction115F_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.sprCGDeduction115F);
		}

		private void sprCGDeduction115F_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.sprCGDeduction115F);
		}

		private void sprHPInterest_Advance(object sender, AdvanceEventArgs e)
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

		private void sprDeduct8_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				this.sprDeduct8_Sheet1.RowCount += 1;
			}
		}

		private void sprDeduct7_Change(object sender, ChangeEventArgs e)
		{
		}

		private void spr80U_Leave(object sender, EventArgs e)
		{
			TPITRMod1.MinimisedSprad(this.spr80U);
		}

		private void spr80U_Enter(object sender, EventArgs e)
		{
			TPITRMod1.MaximiseSpread(this.spr80U);
		}

		private void spr80U_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.spr80U;
		}

		private void txtEligibleAmountOfDedn_TextChanged(object sender, EventArgs e)
		{
			this.txt80DAllowable.Text = Conversions.ToString(Conversion.Val(this.txtEligibleAmountOfDedn.Text));
		}

		private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2021-05/Instructions_ITR2_AY2021_22.pdf");
		}

		private void sprOS89A_Change(object sender, ChangeEventArgs e)
		{
			this.txtOSNotified89A.Text = Conversions.ToString(0);
            checked
            {
				short num = (short)(this.sprOS89A_Sheet1.NonEmptyRowCount - 1);
				short num2 = 0;
				while (num2 <= num)
				{
					this.txtOSNotified89A.Text = Conversions.ToString(Conversion.Val(this.txtOSNotified89A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOS89A_Sheet1.Cells[(int)num2, 1].Value)));
					num2 += 1;
				}
			}
		}

		private void sprESOP_ButtonClicked(object sender, EditorNotifyEventArgs e)
		{
			this.TabPage23.Controls.Add(this.grbITRDetails);
			this.grbITRDetails.BringToFront();
			this.grbITRDetails.Visible = true;
			this.ITRDetailsTag = Conversions.ToString(this.sprESOP_Sheet1.Columns[5].Tag);
			this.ITRDetailsSheet();
		}

		private void sprESOP_Change(object sender, ChangeEventArgs e)
		{
			this.txtTotalTaxAttributedAmt.Text = Conversions.ToString(0);
			checked
			{
				short num = (short)(this.sprESOP_Sheet1.NonEmptyRowCount - 1);
				short num2 = 0;
				while (num2 <= num)
				{
					this.txtTotalTaxAttributedAmt.Text = Conversions.ToString(Conversion.Val(this.txtTotalTaxAttributedAmt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprESOP_Sheet1.Cells[(int)num2, 7].Value)));
					num2 += 1;
				}
			}
		}

		private void sprVDA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = this.sprVDA;
		}
    }
}
