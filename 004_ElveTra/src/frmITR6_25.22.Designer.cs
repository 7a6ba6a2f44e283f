using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_25 : global::System.Windows.Forms.Form
	{
		private void sprBusiness_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				global::FarPoint.Win.Spread.SheetView targetSheet = this.sprBusiness_Sheet1;
				global::FarPoint.Win.Spread.SheetView sheetView = this.sprBusiness_Sheet1;
				targetSheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void sprKeyPersons_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				global::FarPoint.Win.Spread.SheetView targetSheet = this.sprKeyPersons_Sheet1;
				global::FarPoint.Win.Spread.SheetView sheetView = this.sprKeyPersons_Sheet1;
				targetSheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void sprShareHolder_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				global::FarPoint.Win.Spread.SheetView targetSheet = this.sprShareHolder_Sheet1;
				global::FarPoint.Win.Spread.SheetView sheetView = this.sprShareHolder_Sheet1;
				targetSheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void sprBalanceSheet_ButtonClicked(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			this.TabPage24.Controls.Add(this.grbITRDetails);
			this.grbITRDetails.BringToFront();
			this.grbITRDetails.Visible = true;
			this.ITRDetailsTag = Conversions.ToString(this.sprBalanceSheet_Sheet1.Cells[e.Row, 3].Tag);
			this.ITRDetailsSheet();
		}

		private void btnBSDetails_Click(object sender, global::System.EventArgs e)
		{
			double num = 0.0;
			this.sprBalanceSheet_Sheet1.Cells[14, 5].Value = num;
		}

		private void sprPLAccount_ButtonClicked(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			this.TabPage25.Controls.Add(this.grbITRDetails);
			this.grbITRDetails.BringToFront();
			this.grbITRDetails.Visible = true;
			this.ITRDetailsTag = Conversions.ToString(this.sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
			this.ITRDetailsSheet();
		}

		private void cboHoldingStatus_SelectedIndexChanged(object sender, global::System.EventArgs e)
		{
			this.FillHoldingStatus_NatureOfCompany();
		}

		private void sprGoodsTraded_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				global::FarPoint.Win.Spread.SheetView targetSheet = this.sprGoodsTraded_Sheet1;
				global::FarPoint.Win.Spread.SheetView sheetView = this.sprGoodsTraded_Sheet1;
				targetSheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void sprRawmaterial_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				global::FarPoint.Win.Spread.SheetView targetSheet = this.sprRawmaterial_Sheet1;
				global::FarPoint.Win.Spread.SheetView sheetView = this.sprRawmaterial_Sheet1;
				targetSheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void sprFinishedProduct_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				global::FarPoint.Win.Spread.SheetView targetSheet = this.sprFinishedProduct_Sheet1;
				global::FarPoint.Win.Spread.SheetView sheetView = this.sprFinishedProduct_Sheet1;
				targetSheet.RowCount = checked(sheetView.RowCount + 1);
			}
		}

		private void BPSetOff(double NetProfitLoss)
		{
			double num = Conversion.Val(this.sprSchBP_Sheet1.Cells[113, 5].Value);
			double num2 = Conversion.Val(this.sprSchBP_Sheet1.Cells[120, 5].Value);
			if (NetProfitLoss <= 0.0)
			{
				this.sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss);
				double num3 = Conversion.Val(-Conversion.Val(NetProfitLoss));
				this.sprBPSetOff_Sheet1.Cells[3, 3].Value = num3;
				if (num > 0.0)
				{
					this.sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(num);
					if (num3 >= num)
					{
						this.sprBPSetOff_Sheet1.Cells[4, 3].Value = num;
						num3 -= num;
					}
					else
					{
						this.sprBPSetOff_Sheet1.Cells[4, 3].Value = num3;
						num3 = 0.0;
					}
				}
				else
				{
					this.sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
					this.sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
				}
				if (num2 > 0.0)
				{
					this.sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(num2);
					if (num3 > 0.0)
					{
						if (num3 >= num2)
						{
							this.sprBPSetOff_Sheet1.Cells[5, 3].Value = num2;
							num3 -= num2;
						}
						else
						{
							this.sprBPSetOff_Sheet1.Cells[5, 3].Value = num3;
							num3 = 0.0;
						}
					}
					else
					{
						this.sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
					}
				}
				else
				{
					this.sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
					this.sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
				}
				this.txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value) < 0.0, 0, this.sprSchBP_Sheet1.Cells[107, 5].Value));
				if (Conversion.Val(this.sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0.0)
				{
					this.txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(this.sprBPSetOff_Sheet1.Cells[4, 4].Value));
				}
				else
				{
					this.txtPFFromSpeculativeBusiness.Text = Conversions.ToString(0);
				}
				if (Conversion.Val(this.sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0.0)
				{
					this.txtPFFromSpecifiedBusiness.Text = Conversions.ToString(this.sprBPSetOff_Sheet1.Cells[5, 4].Value);
				}
				if (Conversion.Val(this.sprBPSetOff_Sheet1.Cells[7, 4].Value) > 0.0)
				{
					this.txtRawdiambusiness.Text = Conversions.ToString(this.sprBPSetOff_Sheet1.Cells[7, 4].Value);
				}
				if (Conversion.Val(this.sprBPSetOff_Sheet1.Cells[9, 3].Value) > 0.0)
				{
					this.sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
					this.sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(Conversion.Val(this.sprBPSetOff_Sheet1.Cells[9, 3].Value));
				}
			}
			else
			{
				this.sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
				this.txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value) < 0.0, 0, this.sprSchBP_Sheet1.Cells[107, 5].Value));
				this.txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.sprSchBP_Sheet1.Cells[113, 5].Value) < 0.0, 0, this.sprSchBP_Sheet1.Cells[113, 5].Value));
				this.txtPFFromSpecifiedBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.sprSchBP_Sheet1.Cells[120, 5].Value) < 0.0, 0, this.sprSchBP_Sheet1.Cells[120, 5].Value));
				this.sprBPSetOff_Sheet1.Cells[4, 2].Text = this.txtPFFromSpeculativeBusiness.Text;
				this.sprBPSetOff_Sheet1.Cells[5, 2].Text = this.txtPFFromSpecifiedBusiness.Text;
				if (Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value) > 0.0)
				{
					this.sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value);
					this.sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(0);
				}
				else
				{
					this.sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
					this.sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Conversions.ToString(-Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value));
				}
			}
			this.txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(Operators.AddObject(Conversion.Val(this.sprSchBP_Sheet1.Cells[107, 5].Value), Interaction.IIf(Conversion.Val(this.sprSchBP_Sheet1.Cells[113, 5].Value) < 0.0, 0, Conversion.Val(this.sprSchBP_Sheet1.Cells[113, 5].Value))), Interaction.IIf(Conversion.Val(this.sprSchBP_Sheet1.Cells[120, 5].Value) < 0.0, 0, Conversion.Val(this.sprSchBP_Sheet1.Cells[120, 5].Value))));
			if (Conversion.Val(this.txtPFFromSpeculativeBusiness.Text) > 0.0)
			{
				this.sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Conversion.Val(this.txtPFFromSpeculativeBusiness.Text);
			}
			else
			{
				this.sprCurrYearSetoff_Sheet1.Cells[4, 1].Text = Conversions.ToString(0);
				this.sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = 0;
			}
			if (Conversion.Val(this.txtPFFromSpecifiedBusiness.Text) > 0.0)
			{
				this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Conversion.Val(this.txtPFFromSpecifiedBusiness.Text);
				return;
			}
			this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Text = Conversions.ToString(0);
			this.sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
		}

		private void txtTotalHousePropIncome_TextChanged(object sender, global::System.EventArgs e)
		{
			this.txtHousePropIncome.Text = Conversions.ToString(Conversion.Val(this.txtTotalHousePropIncome.Text) + Conversion.Val(this.txtRentEarlierYear.Text));
		}

		private void cmdDetailsOfCoOwner_Click(object sender, global::System.EventArgs e)
		{
			if (!this.grpITR2CoOwnProperty.Visible)
			{
				this.grpITR2CoOwnProperty.Visible = true;
				this.grpITR2CoOwnProperty.BringToFront();
				return;
			}
			this.grpITR2CoOwnProperty.Visible = false;
		}

		private void sprSchBP_ButtonClicked(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			this.TabPage8.Controls.Add(this.grbITRDetails);
			this.grbITRDetails.BringToFront();
			this.grbITRDetails.Visible = true;
			if (e.Row == 6)
			{
				this.ITRDetailsTag = Conversions.ToString(this.sprSchBP_Sheet1.Cells[6, 4].Tag);
			}
			else
			{
				this.ITRDetailsTag = Conversions.ToString(this.sprSchBP_Sheet1.Cells[e.Row, 3].Tag);
			}
			this.ITRDetailsSheet();
		}
	}
}
