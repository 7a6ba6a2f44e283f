using System;
using System.Drawing;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1_26 : System.Windows.Forms.Form
	{
		
		private void txtGrossTotalIncomeinLTCG112a_TextChanged(object sender, System.EventArgs e)
		{
			
			txtTotalIncome.Text = (Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text) - Conversion.Val(txtTotalDeduction.Text)).ToString();
			
			if (Conversion.Val(txtTotalIncome.Text) <= 0)
			{
				txtTotalIncome.Text = 0.ToString();
			}
			else
			{
				txtTotalIncome.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))).ToString();
			}
		}
		
		private void txtTotalDeduction_TextChanged(object sender, System.EventArgs e)
		{
			
			txtTotalIncome.Text = (Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text) - Conversion.Val(txtTotalDeduction.Text)).ToString();
			
			txtTotalIncome.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))).ToString();
			
			if (Conversion.Val(txtTotalIncome.Text) <= 0)
			{
				txtTotalIncome.Text = 0.ToString();
			}
			else
			{
				txtTotalIncome.Text = Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalIncome.Text))).ToString();
			}
		}
		
		private void txtTaxPayableIncome_TextChanged(object sender, System.EventArgs e)
		{
			
			txtTaxPayableAfterRebate.Text = (Conversion.Val(txtTaxPayableIncome.Text) - Conversion.Val(txt87A.Text)).ToString();
		}
		
		private void txtTaxPlusSCEduCess_TextChanged(object sender, System.EventArgs e)
		{
			txtBalanceTaxPayable.Text = (Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text)).ToString();
		}
		
		private void txtRelief89_TextChanged(object sender, System.EventArgs e)
		{
			
			txtBalanceTaxPayable.Text = (Conversion.Val(txtTaxPlusSCEduCess.Text) - Conversion.Val(txtRelief89.Text)).ToString();
		}
		
		private void txtInterest234C_TextChanged(object sender, System.EventArgs e)
		{
			
			txtTotIntrstPayable.Text = (Conversion.Val(txtInterest234A.Text) + Conversion.Val(txtInterest234B.Text) + Conversion.Val(txtInterest234C.Text) + Conversion.Val(txtInterest234F.Text) + Conversion.Val(txtInterest234I.Text)).ToString();
		}
		
		private void txtBalanceTaxPayable_TextChanged(object sender, System.EventArgs e)
		{
		    txtTotTxplsIntrst.Text = (Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text)).ToString();
		}
		
		private void txtTotIntrstPayable_TextChanged(object sender, System.EventArgs e)
		{
			txtTotTxplsIntrst.Text = (Conversion.Val(txtBalanceTaxPayable.Text) + Conversion.Val(txtTotIntrstPayable.Text)).ToString();
		}
		
		private void txtTotTxplsIntrst_TextChanged(object sender, System.EventArgs e)
		{
			if (Conversion.Val(txtTotTxplsIntrst.Text) > Conversion.Val(txtTotalTaxPaid.Text))
			{
				txtTaxPayable.Text = TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotTxplsIntrst.Text) - Conversion.Val(txtTotalTaxPaid.Text)).ToString();
				txtRefund.Text = 0.ToString();
			}
			else
			{
				txtRefund.Text = TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTotalTaxPaid.Text) - Conversion.Val(txtTotTxplsIntrst.Text)).ToString();
				txtTaxPayable.Text = 0.ToString();
			}
		}
		
		private void txtCashDonationA_TextChanged(object sender, System.EventArgs e)
		{
			txtTotalCashDonat80G.Text = (Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text)).ToString();
		}
		
		private void txtOthDonationA_TextChanged(object sender, System.EventArgs e)
		{
			txtTotalOthDonat80G.Text = (Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text)).ToString();
		}
		
		private void txtAmtDonationA_TextChanged(object sender, System.EventArgs e)
		{
			txtTotalDonat80G.Text = (Conversion.Val(txtAmtDonationA.Text) + Conversion.Val(txtAmtDonationB.Text) + Conversion.Val(txtAmtDonationC.Text) + Conversion.Val(txtAmtDonationD.Text)).ToString();
		}
		
		private void txtELgAmtDonationA_TextChanged(object sender, System.EventArgs e)
		{
			
			txtTotEligibleDonat80G.Text = (Conversion.Val(txtELgAmtDonationA.Text) + Conversion.Val(txtELgAmtDonationB.Text) + Conversion.Val(txtELgAmtDonationC.Text) + Conversion.Val(txtELgAmtDonationD.Text)).ToString();
		}
		
		private void spr80GA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			
			if (e.AdvanceNext)
			{
				spr80GA_Sheet1.AddRows((int)spr80GA_Sheet1.NonEmptyRowCount, 1);
			}
		}
		
		private void spr80GB_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			
			if (e.AdvanceNext)
			{
				spr80GB_Sheet1.AddRows((int)spr80GB_Sheet1.NonEmptyRowCount, 1);
			}
		}
		
		private void spr80GC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			
			if (e.AdvanceNext)
			{
				spr80GC_Sheet1.AddRows((int)spr80GC_Sheet1.NonEmptyRowCount, 1);
			}
		}
		
		private void spr80GD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			
			if (e.AdvanceNext)
			{
				spr80GD_Sheet1.AddRows((int)spr80GD_Sheet1.NonEmptyRowCount, 1);
			}
		}
		
		private void spr80DD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			
			if (e.AdvanceNext)
			{
			   spr80DD_Sheet1.RowCount = checked((int)(spr80DD_Sheet1.RowCount + 1L));
			}
		}
		
		private void spr80DD_Enter(object sender, System.EventArgs e)
		{
			
		}
		
		private void spr80DD_Leave(object sender, System.EventArgs e)
		{
			
		}
		
		private void spr80DD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			
			TPITRMod1.activeSpread = spr80DD;
		}
		
		private void spr80U_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			
			if (e.AdvanceNext)
			{
			     spr80U_Sheet1.RowCount = checked((int)(spr80U_Sheet1.RowCount + 1L));
			}
		}
		
		private void spr80U_Enter(object sender, System.EventArgs e)
		{
			
		}
		
		private void spr80U_Leave(object sender, System.EventArgs e)
		{
			
		}
		
		private void spr80U_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			
			TPITRMod1.activeSpread = spr80U;
		}
		
		private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			
			if (e.AdvanceNext)
			{
			     spr80GGC_Sheet1.RowCount = checked((int)(spr80GGC_Sheet1.RowCount + 1L));
			}
		}
		
		private void spr80GGC_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
		{
			
			TPITRMod1.activeSpread = spr80GGC;
			
		}
		
		private void spr80GGC_Leave(object sender, System.EventArgs e)
		{
			
		}
		
		private void spr80GGC_Enter(object sender, System.EventArgs e)
		{
			
		}
		
		private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			 
			txt80GGCCash.Text = 0.ToString();
			txt80GGCOther.Text = 0.ToString();
			txt80GGCTotal.Text = 0.ToString();
			txt80GGCeligibleamt.Text = 0.ToString();
			
			short i = 0;
			for(i = 0;i <= (spr80GGC_Sheet1.NonEmptyRowCount - 1);i = (short)(checked(i + 1)))
			{
			    spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
			    
		        txt80GGCCash.Text = (Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Value)).ToString();
		        txt80GGCOther.Text = (Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Value)).ToString();
		        
		        txt80GGCTotal.Text = (Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Value)).ToString();
		        
		        txt80GGCeligibleamt.Text = (Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Value)).ToString();
			}
		}
		
		private void mnuInsertRow_Click(object sender, System.EventArgs e)
		{
		   InsertRows(TPITRMod1.activeSpread);
		}
		
		public object InsertRows(System.Windows.Forms.Control crActiveControl)
		{
			
			TPITRMod1.sprSpreadSheet = ((FarPoint.Win.Spread.FpSpread)(object)crActiveControl).ActiveSheet;
			
			object functionReturnValue = null;
			FarPoint.Win.Spread.Model.CellRange cr = null;
			cr = new FarPoint.Win.Spread.Model.CellRange(checked(TPITRMod1.sprSpreadSheet.ActiveRowIndex + 1), TPITRMod1.sprSpreadSheet.ActiveColumnIndex, 1, 1);
			
			TPITRMod1.sprSpreadSheet.AddRows(cr.Row, cr.RowCount);
			return functionReturnValue;
		}
		
		private void mnuDeleteRow_Click(object sender, System.EventArgs e)
		{
			
			if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
			{
				TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
				
				sprHouseProperty_Change(null, null);
			}
			else
			{
				TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
			}
			
			switch(TPITRMod1.activeSpread.Name)
			{
				case "sprSalAllowance":
					sprSalAllowance_Change(null, null);
					break;
				case "sprTDS16AB":
					sprTDS16AB_Change(null, null);
					break;
				case "sprExemptIncome":
					sprExemptIncome_Change(null, null);
					break;
				case "sprTxPayment":
					sprTxPayment_Change(null, null);
					break;
				case "sprTDS16A":
					sprTDS16A_Change(null, null);
					break;
				case "sprTCS":
					sprTCS_Change(null, null);
					break;
				case "spr80GGA":
					spr80GGA_Change(null, null);
					break;
				case "spr80GA":
					spr80GA_Change(null, null);
					spr80GB_Change(null, null);
					spr80GC_Change(null, null);
					spr80GD_Change(null, null);
					break;
				case "sprHPInterest":
					sprHPInterest_Change(null, null);
					break;
				case "sprInt80E":
					sprInt80E_Change(null, null);
					break;
				case "sprInt80EE":
					sprInt80EE_Change(null, null);
					break;
				case "sprInt80EEA":
					sprInt80EEA_Change(null, null);
					break;
				case "sprInt80EEB":
					sprInt80EEB_Change(null, null);
					break;
				case "spr80CDetails":
					spr80CDetails_Change(null, null);
					break;
			}
		}
		
		void ITRTab_DrawItem(object sender, System.Windows.Forms.DrawItemEventArgs e)
		{
			
			
			System.Windows.Forms.TabControl tc = (System.Windows.Forms.TabControl)sender;
			
			Graphics g = e.Graphics;
			
			string tabName = tc.TabPages[e.Index].Text;
			
			var titleSize = g.MeasureString(tabName, tc.Font);

			//Find the position that the tab name's string drawing start at.
			int titleLeft = checked(e.Bounds.Left + 6);
			int titleTop = checked((int)Math.Round((double)e.Bounds.Top + (e.Bounds.Height - titleSize.Height) / 2f));
			if (tc.SelectedIndex == e.Index)
			{
				//Vertically center the string,but stick to the left.
				
				StringFormat tabFoStr = new StringFormat();
				tabFoStr.Alignment = StringAlignment.Near;
				tabFoStr.LineAlignment = StringAlignment.Center;
				var selFont = new System.Drawing.Font(ITRTab.Font, FontStyle.Bold);
				e.Graphics.DrawString(ITRTab.TabPages[e.Index].Text.ToString(), selFont, Brushes.Navy, e.Bounds, new StringFormat(tabFoStr));
			}
			else
			{
				//Draw string.
				g.DrawString(tabName, Font, Brushes.Black, titleLeft, titleTop);
			}
		}
    
        private void sprTDS16AB_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
          
            if (e.AdvanceNext)
            {
                sprTDS16AB_Sheet1.AddRows((int)sprTDS16AB_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprTDS16A_Advance1(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            
            if (e.AdvanceNext)
            {
                sprTDS16A_Sheet1.AddRows((int)sprTDS16A_Sheet1.NonEmptyRowCount, 1);

            }

        }

        private void sprTxPayment_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            
            if (e.AdvanceNext)
            {
                sprTxPayment_Sheet1.AddRows((int)sprTxPayment_Sheet1.NonEmptyRowCount, 1);
            }

        }

        private void sprTDS16AB_Sheet1_CellChanged1(object sender, FarPoint.Win.Spread.SheetViewEventArgs e)
        {
            
             txtTotTaxDeductedFrmSal.Text =(0.ToString());
	    	 
		    short i = 0;
		    for(i = 0;i <= (sprTDS16AB_Sheet1.NonEmptyRowCount - 1);i = (short)(checked(i + 1)))
		    {
		    	txtTotTaxDeductedFrmSal.Text = (Operators.AddObject(Conversion.Val(txtTotTaxDeductedFrmSal.Text), sprTDS16AB_Sheet1.Cells[i, 3].Value)).ToString();
		    }
		}
	}
}
