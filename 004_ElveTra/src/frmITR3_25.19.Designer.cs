using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR3_25 : System.Windows.Forms.Form
	{
		private void txtOtherExemptIncome_TextChanged(object sender, EventArgs e)
		{
			txtISchEITotal.Text = Conversions.ToString(Conversion.Val(this.txtInterestExmptIncome.Text) + Conversion.Val(this.txtGrossAgri.Text) + Conversion.Val(this.txtOtherExemptIncome.Text) + Conversion.Val(this.txtExemptPass.Text) + Conversion.Val(this.txtExemptDTAA.Text));
		}
		
		private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtSchdSITotal.Text = "";
			this.txtSITotInc.Text = "";
			this.txtSITAXTotal.Text = "";
			for (int intRow = 0, loopTo = this.sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1; intRow <= loopTo; intRow++)
			{
				this.txtSITotInc.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtSITotInc.Text), this.sprIncChargebleIT3_Sheet1.Cells[intRow, 2].Value));
				this.txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtSchdSITotal.Text), this.sprIncChargebleIT3_Sheet1.Cells[intRow, 3].Value));
				this.txtSITAXTotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtSITAXTotal.Text), this.sprIncChargebleIT3_Sheet1.Cells[intRow, 4].Value));
			}
			txtSchdSITotal_TextChanged(null, null);
		}
		
		private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
		{
			this.txtSplIncome.Text = this.txtSITotInc.Text;
			this.txtSplRateTax.Text = this.txtSITAXTotal.Text;
		}
		
		private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtTotalAdvanceTax.Text = "";
			for (int intRow = 0, loopTo = this.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; intRow <= loopTo; intRow++)
				this.txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(this.txtTotalAdvanceTax.Text) + Conversion.Val((object)this.sprAdvanceTax_Sheet1.Cells[intRow, 4].Value));
			if (blnAutoCalculate)
			{
				this.txtAdvTaxPaid.Text = Conversions.ToString(0);
				this.txtSATaxPaid.Text = Conversions.ToString(0);
				for (int intRow = 0, loopTo1 = this.sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; intRow <= loopTo1; intRow++)
				{
					if (Operators.CompareString(this.sprAdvanceTax_Sheet1.Cells[intRow, 0].Text, "Advance Tax", false) == 0)
						this.txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(this.txtAdvTaxPaid.Text) + Conversion.Val((object)this.sprAdvanceTax_Sheet1.Cells[intRow, 4].Value));
					else
						this.txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(this.txtSATaxPaid.Text) + Conversion.Val((object)this.sprAdvanceTax_Sheet1.Cells[intRow, 4].Value));
				}
			}
		}
		
		private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtTotalTCS.Text = "";
			for (int intRow = 0, loopTo = this.sprTCS_Sheet1.NonEmptyRowCount - 1; intRow <= loopTo; intRow++)
			{
				this.txtTotalTCS.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text) + Conversion.Val((object)this.sprTCS_Sheet1.Cells[intRow, 7].Value) + Conversion.Val((object)this.sprTCS_Sheet1.Cells[intRow, 8].Value));
				if (Operators.CompareString(this.sprTCS_Sheet1.Cells[intRow, 0].Text, "1 - Self", false) == 0)
					this.sprTCS_Sheet1.Cells[intRow, 10].Value = Conversion.Val((object)this.sprTCS_Sheet1.Cells[intRow, 4].Value) + Conversion.Val((object)this.sprTCS_Sheet1.Cells[intRow, 5].Value) - Conversion.Val((object)this.sprTCS_Sheet1.Cells[intRow, 7].Value) - Conversion.Val((object)this.sprTCS_Sheet1.Cells[intRow, 8].Value);
				if (Operators.CompareString(this.sprTCS_Sheet1.Cells[intRow, 0].Text, "2 - Spouse or Other Person", false) == 0)
					this.sprTCS_Sheet1.Cells[intRow, 10].Value = Conversion.Val((object)this.sprTCS_Sheet1.Cells[intRow, 6].Value) - Conversion.Val((object)this.sprTCS_Sheet1.Cells[intRow, 7].Value);
				if (Conversion.Val((object)this.sprTCS_Sheet1.Cells[intRow, 10].Value) < 0.0)
					this.sprTCS_Sheet1.Cells[intRow, 10].Value = 0;
			}
		}
		
		private void txtTotalTCS_TextChanged(object sender, EventArgs e)
		{
			this.txtTCSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text));
		}
		
		private void txtTotalTDS16_TextChanged(object sender, EventArgs e)
		{
			this.txtTDSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotalTDS16.Text) + Conversion.Val(this.txtTDS16A.Text) + Conversion.Val(this.txtSellerTDS.Text));
		}
		
		private void sprITR2SchdTR_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTotTaxOnFSI.Text = Conversions.ToString(0);
			txtTxReliefUS90A.Text = Conversions.ToString(0);
			txtTotIncDTAAppl.Text = Conversions.ToString(0);
			txtTotIncDTANotAppl.Text = Conversions.ToString(0);
			for (int intRow = 0, loopTo = this.sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1; intRow <= loopTo; intRow++)
			{
				txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[intRow, 3].Value));
				txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[intRow, 4].Value));
				if (Operators.CompareString(this.sprITR2SchdTR_Sheet1.Cells[intRow, 5].Text, "90", false) == 0 | Operators.CompareString(this.sprITR2SchdTR_Sheet1.Cells[intRow, 5].Text, "90A", false) == 0)
					this.txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTAAppl.Text) + Conversion.Val((object)this.sprITR2SchdTR_Sheet1.Cells[intRow, 4].Value));
				else if (Operators.CompareString(this.sprITR2SchdTR_Sheet1.Cells[intRow, 5].Text, "91", false) == 0)
					this.txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(this.txtTotIncDTANotAppl.Text) + Conversion.Val((object)this.sprITR2SchdTR_Sheet1.Cells[intRow, 4].Value));
			}
		}
		
		private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
		{
			this.txtRelief90.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtTotIncDTAAppl.Text) < 0.0, 0, Conversion.Val(this.txtTotIncDTAAppl.Text)));
		}
		
		private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
		{
			this.txtRelief91.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(this.txtTotIncDTANotAppl.Text) < 0.0, 0, Conversion.Val(this.txtTotIncDTANotAppl.Text)));
		}
		
		private void sprGoodsTraded_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				sprGoodsTraded_Sheet1.RowCount += 1;
		}
		
		private void sprRawmaterial_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprRawmaterial_Sheet1.RowCount += 1;
		}
		
		private void sprFinishedProduct_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				sprFinishedProduct_Sheet1.RowCount += 1;
		}
		
		private void sprSalary_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprSalary_Sheet1.RowCount += 1;
		}
		
		private void sprSalary_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			int intCol;
			intCol = e.Column;
			switch (intCol)
			{
				case 3:
					{
						this.grbSal171.Visible = true;
						this.grbSal171.Location = new Point(3, 344);
						this.grbSal171.Size = new Size(724, 181);
						grbSal171.BringToFront();
						break;
					}
				case 5:
					{
						this.grbSal172.Visible = true;
						this.grbSal172.Location = new Point(3, 344);
						this.grbSal172.Size = new Size(724, 181);
						grbSal172.BringToFront();
						break;
					}
				case 7:
					{
						this.grbSal173.Visible = true;
						this.grbSal173.Location = new Point(3, 344);
						this.grbSal173.Size = new Size(724, 181);
						grbSal173.BringToFront();
						break;
					}
				case 9:
					{
						TabPage4.Controls.Add(this.grbITRDetails);
						grbITRDetails.BringToFront();
						grbITRDetails.Visible = true;
						ITRDetailsTag = "Sal_89A";
						ITRDetailsSheet();
						break;
					}
			}
		}
		
		private void sprOtherAllowanceDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtTotalOtherAllowance.Text = "";
			for (Int16 intRow = 0, loopTo = checked((Int16)Conversions.ToInteger(this.sprOtherAllowanceDetails_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo; intRow++)
				this.txtTotalOtherAllowance.Text = Conversions.ToString(Conversion.Val(this.txtTotalOtherAllowance.Text) + Conversion.Val((object)this.sprOtherAllowanceDetails_Sheet1.Cells[intRow, 1].Value));
		}
		
		private void sprSalary_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			this.txtTotalGrossSalary.Text = Conversions.ToString(0);
			for (int intRow = 0, loopTo = this.sprSalary_Sheet1.NonEmptyRowCount - 1; intRow <= loopTo; intRow++)
			{
				this.sprSalary_Sheet1.Cells[intRow, 12].Value = Conversion.Val((object)this.sprSalary_Sheet1.Cells[intRow, 2].Value) + Conversion.Val((object)this.sprSalary_Sheet1.Cells[intRow, 4].Value) + Conversion.Val((object)this.sprSalary_Sheet1.Cells[intRow, 6].Value) + Conversion.Val((object)this.sprSalary_Sheet1.Cells[intRow, 8].Value) + Conversion.Val((object)this.sprSalary_Sheet1.Cells[intRow, 10].Value) + Conversion.Val((object)this.sprSalary_Sheet1.Cells[intRow, 11].Value);
				this.txtTotalGrossSalary.Text = Conversions.ToString(Conversion.Val(this.txtTotalGrossSalary.Text) + Conversion.Val((object)this.sprSalary_Sheet1.Cells[intRow, 12].Value));
			}
		}
		
		private void sprsal171_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			for (Int16 intRow = 0, loopTo = checked((Int16)Conversions.ToInteger(this.sprSalary_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo; intRow++)
				this.sprSalary_Sheet1.Cells[intRow, 2].Value = 0;
			for (Int16 intRow = 0, loopTo1 = checked((Int16)Conversions.ToInteger(this.sprsal171_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo1; intRow++)
			{
				Int16 intSalaryRow = checked((Int16)Conversions.ToInteger(Math.Round(Conversion.Val(this.sprsal171_Sheet1.Cells[intRow, 0].Value) - 1.0)));
				if (intSalaryRow >= 0)
					this.sprSalary_Sheet1.Cells[intSalaryRow, 2].Value = Conversion.Val((object)this.sprSalary_Sheet1.Cells[intSalaryRow, 2].Value) + Conversion.Val((object)this.sprsal171_Sheet1.Cells[intRow, 2].Value);
			}
			sprSalary_Change(null, null);
		}
		
		private void sprsal172_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			for (Int16 intRow = 0, loopTo = checked((Int16)Conversions.ToInteger(this.sprSalary_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo; intRow++)
				this.sprSalary_Sheet1.Cells[intRow, 4].Value = 0;
			for (Int16 intRow = 0, loopTo1 = checked((Int16)Conversions.ToInteger(this.sprSal172_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo1; intRow++)
			{
				Int16 intSalaryRow;
				if (Conversion.Val((object)this.sprSal172_Sheet1.Cells[intRow, 0].Value) == 0.0 | Conversion.Val((object)this.sprSal172_Sheet1.Cells[intRow, 0].Value) > this.sprSalary_Sheet1.NonEmptyRowCount)
					intSalaryRow = 0;
				else
					intSalaryRow = checked((Int16)Conversions.ToInteger(Math.Round(Conversion.Val((object)this.sprSal172_Sheet1.Cells[intRow, 0].Value) - 1.0)));
				this.sprSalary_Sheet1.Cells[intSalaryRow, 4].Value = Conversion.Val((object)this.sprSalary_Sheet1.Cells[intSalaryRow, 4].Value) + Conversion.Val((object)this.sprSal172_Sheet1.Cells[intRow, 2].Value);
			}
			sprSalary_Change(null, null);
		}
		
		private void sprsal173_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			for (Int16 intRow = 0, loopTo = checked((Int16)Conversions.ToInteger(this.sprSalary_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo; intRow++)
				this.sprSalary_Sheet1.Cells[intRow, 6].Value = 0;
			for (Int16 intRow = 0, loopTo1 = checked((Int16)Conversions.ToInteger(this.sprSal173_Sheet1.NonEmptyRowCount - 1)); intRow <= loopTo1; intRow++)
			{
				Int16 intSalaryRow;
				if (Conversion.Val((object)this.sprSal173_Sheet1.Cells[intRow, 0].Value) == 0.0 | Conversion.Val((object)this.sprSal173_Sheet1.Cells[intRow, 0].Value) > this.sprSalary_Sheet1.NonEmptyRowCount)
					intSalaryRow = 0;
				else
					intSalaryRow = checked((Int16)Conversions.ToInteger(Math.Round(Conversion.Val((object)this.sprSal173_Sheet1.Cells[intRow, 0].Value) - 1.0)));
				this.sprSalary_Sheet1.Cells[intSalaryRow, 6].Value = Conversion.Val((object)this.sprSalary_Sheet1.Cells[intSalaryRow, 6].Value) + Conversion.Val((object)this.sprSal173_Sheet1.Cells[intRow, 2].Value);
			}
			sprSalary_Change(null, null);
		}
		
		private void btnSal171_Click(object sender, EventArgs e)
		{
			this.grbSal171.Visible = false;
			this.grbSal172.Visible = false;
			this.grbSal173.Visible = false;
			sprsal171_Change(null, null);
		}

        private void btnSal172_Click(object sender, EventArgs e)
		{
			this.grbSal171.Visible = false;
			this.grbSal172.Visible = false;
			this.grbSal173.Visible = false;
			sprsal172_Change(null, null);
		}
		
		private void btnSal173_Click(object sender, EventArgs e)
		{
			this.grbSal171.Visible = false;
			this.grbSal172.Visible = false;
			this.grbSal173.Visible = false;
			sprsal173_Change(null, null);
		}
		
		private void txtNetSalary_TextChanged(object sender, EventArgs e)
		{
			this.txtSalaryIncome.Text = Conversions.ToString(Conversion.Val(this.txtNetSalary.Text) - Conversion.Val(this.txtDeductionUS16.Text));
		}
		
		private void txtTotalGrossSalary_TextChanged(object sender, EventArgs e)
		{
			this.txtNetSalary.Text = Conversions.ToString(Conversion.Val(this.txtTotalGrossSalary.Text) - Conversion.Val(this.txtTotalOtherAllowance.Text));
		}
		
		private void txtSal16ia_TextChanged(object sender, EventArgs e)
		{
			this.txtDeductionUS16.Text = Conversions.ToString(Conversion.Val(this.txtSal16ia.Text) + Conversion.Val(this.txtSal16ii.Text) + Conversion.Val(this.txtSal16iii.Text));
		}

		#region CHAP 6A Deduction
		
		private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.spr80GA_Sheet1.RowCount += 1;
		}
		
		private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.spr80GB_Sheet1.RowCount += 1;
		}
		
		private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.spr80GC_Sheet1.RowCount += 1;
		}
		private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.spr80GD_Sheet1.RowCount += 1;
		}
		#endregion
		
		private void sprAdvanceTax_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprAdvanceTax_Sheet1.RowCount += 1;
		}
		
		private void sprTDS16_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprTDS16_Sheet1.RowCount += 1;
		}
		
		private void sprTDS16A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprTDS16A_Sheet1.RowCount += 1;
		}
		
		private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprTCS_Sheet1.RowCount += 1;
		}
		#region ITR2
		
		private void sprITR2CoOwnerProp_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprITR2CoOwnerProp_Sheet1.RowCount += 1;
		}
		
		private void sprITR2SchdTR_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprITR2SchdTR_Sheet1.RowCount += 1;
		}
		private void sprITR2SchFAB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprITR2SchFAB_Sheet1.RowCount += 1;
		}
		private void sprITR2SchFAC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprITR2SchFAC_Sheet1.RowCount += 1;
		}
		private void sprITR2SchFAD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprITR2SchFAD_Sheet1.RowCount += 1;
		}
		private void sprITR2SchFAE_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprITR2SchFAE_Sheet1.RowCount += 1;
		}
		private void sprITR2SchFAE_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (e.Column == 10)
			{
				string strCountry = sprITR2SchFAE_Sheet1.Cells[(int)e.Row, 10].Text;
				if (strCountry.Contains("-"))
					sprITR2SchFAE_Sheet1.Cells[(int)e.Row, 11].Text =  Strings.Split(strCountry, "-")[1].Trim();
				else
					sprITR2SchFAE_Sheet1.Cells[(int)e.Row, 11].Text = "";
			    
				SendKeys.Send("{Tab}");
			}
		}
		private void sprITR2SchFAF_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprITR2SchFAF_Sheet1.RowCount += 1;
		}
		private void sprSchITR2FAA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
				this.sprSchITR2FAA_Sheet1.RowCount += 1;
		}
        private void sprSch10AA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.sprSch10AA_Sheet1.RowCount += 1;
        }
        private void sprSchUD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.sprSchUD_Sheet1.RowCount += 1;
        }
        #endregion
    }
}
