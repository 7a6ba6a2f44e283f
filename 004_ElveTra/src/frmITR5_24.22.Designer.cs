using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR5_24 : Form
	{
		private void BPSetOff(double NetProfitLoss)
		{
			double speculativeProfit = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
			double specifiedProfit = Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value);
			if (NetProfitLoss <= 0.0)
			{
				sprBPSetOff_Sheet1.Cells[0, 3].Value = (-Conversion.Val(NetProfitLoss));
				double lossBalance = Conversion.Val(-Conversion.Val(NetProfitLoss));
				sprBPSetOff_Sheet1.Cells[3, 3].Value = lossBalance;
				if (speculativeProfit > 0.0)
				{
					sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(speculativeProfit);
					if (lossBalance >= speculativeProfit)
					{
						sprBPSetOff_Sheet1.Cells[4, 3].Value = speculativeProfit;
						lossBalance -= speculativeProfit;
					}
					else
					{
						sprBPSetOff_Sheet1.Cells[4, 3].Value = lossBalance;
						lossBalance = 0.0;
					}
				}
				else
				{
					sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
					sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
				}
				if (specifiedProfit > 0.0)
				{
					sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(specifiedProfit);
					if (lossBalance > 0.0)
					{
						if (lossBalance >= specifiedProfit)
						{
							sprBPSetOff_Sheet1.Cells[5, 3].Value = specifiedProfit;
							lossBalance -= specifiedProfit;
						}
						else
						{
							sprBPSetOff_Sheet1.Cells[5, 3].Value = lossBalance;
							lossBalance = 0.0;
						}
					}
					else
					{
						sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
					}
				}
				else
				{
					sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
					sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
				}
				txtPGFromBusiness.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[110, 5].Value))));
				if (Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0.0)
				{
					txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));
				}
				if (Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0.0)
				{
					txtPFFromSpecifiedBusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);
				}
				if (Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) > 0.0)
				{
					sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
					txtBPLoss.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value));
				}
				else
				{
					txtBPLoss.Text = Conversions.ToString(0);
				}
			}
			else
			{
				sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
				txtPGFromBusiness.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[110, 5].Value))));
				txtPFFromSpeculativeBusiness.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[116, 5].Value))));
				txtPFFromSpecifiedBusiness.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(sprSchBP_Sheet1.Cells[123, 5].Value))));
				sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpeculativeBusiness.Text));
				sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpecifiedBusiness.Text));
				if (Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) > 0.0)
				{
					sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value);
					txtBPLoss.Text = Conversions.ToString(0);
				}
				else
				{
					sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
					txtBPLoss.Text = Conversions.ToString(-Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value));
				}
			}
			txtNetTotalFromBP.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Operators.AddObject(Operators.AddObject(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value)))), Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value))))));
			if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0.0)
			{
				sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
			}
			else
			{
				sprCurrYearSetoff_Sheet1.Cells[2, 1].Text = Conversions.ToString(0);
				sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
			}
			if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0.0)
			{
				sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
			}
			else
			{
				sprCurrYearSetoff_Sheet1.Cells[3, 1].Text = Conversions.ToString(0);
				sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = 0;
			}
		}

		private void sprDPM_Change(object sender, ChangeEventArgs e)
		{
			double excess;
			short col = 1;
			do
			{
				double adjustment = 0.0;
				sprDPM_Sheet1.Cells[2, col].Value = (Conversion.Val(sprDPM_Sheet1.Cells[0, col].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, col].Value));
				sprDPM_Sheet1.Cells[5, col].Value = (Conversion.Val(sprDPM_Sheet1.Cells[2, col].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[4, col].Value));
				if (Conversion.Val(sprDPM_Sheet1.Cells[5, col].Value) < 0.0)
				{
					sprDPM_Sheet1.Cells[5, col].Value = 0;
				}
				excess = Conversion.Val(sprDPM_Sheet1.Cells[4, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[3, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[2, col].Value);
				sprDPM_Sheet1.Cells[8, col].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[6, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, col].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue((excess > 0.0) ? (Conversion.Val(sprDPM_Sheet1.Cells[6, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, col].Value) - excess) : (Conversion.Val(sprDPM_Sheet1.Cells[6, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[7, col].Value)))));
				if (Conversion.Val(sprDPM_Sheet1.Cells[8, col].Value) > 0.0)
				{
					adjustment = Conversion.Val(sprDPM_Sheet1.Cells[8, col].Value);
				}
				else
				{
					sprDPM_Sheet1.Cells[8, col].Value = 0;
					adjustment = Conversion.Val(sprDPM_Sheet1.Cells[7, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[6, col].Value);
				}
				if (chkAutoCalculatrDEM.Checked & (sprDPM_Sheet1.ActiveColumnIndex > 0))
				{
					DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);
				}
				sprDPM_Sheet1.Cells[14, col].Value = (Conversion.Val(sprDPM_Sheet1.Cells[9, col].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, col].Value) + Conversion.Val(sprDPM_Sheet1.Cells[11, col].Value) + Conversion.Val(sprDPM_Sheet1.Cells[12, col].Value) + Conversion.Val(sprDPM_Sheet1.Cells[13, col].Value));
				sprDPM_Sheet1.Cells[16, col].Value = (Conversion.Val(sprDPM_Sheet1.Cells[14, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[15, col].Value));
				if (Conversion.Val(sprDPM_Sheet1.Cells[19, col].Value) == 0.0)
				{
					if (Conversion.Val(sprDPM_Sheet1.Cells[8, col].Value) == 0.0)
					{
						sprDPM_Sheet1.Cells[20, col].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[5, col].Value) - adjustment - Conversion.Val(sprDPM_Sheet1.Cells[14, col].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(Conversion.Val(sprDPM_Sheet1.Cells[5, col].Value) - adjustment - Conversion.Val(sprDPM_Sheet1.Cells[14, col].Value))));
					}
					else
					{
						sprDPM_Sheet1.Cells[20, col].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDPM_Sheet1.Cells[5, col].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, col].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(Conversion.Val(sprDPM_Sheet1.Cells[5, col].Value) + Conversion.Val(sprDPM_Sheet1.Cells[8, col].Value) - Conversion.Val(sprDPM_Sheet1.Cells[14, col].Value))));
					}
				}
				else
				{
					sprDPM_Sheet1.Cells[20, col].Value = 0;
				}
				col++;
			}
			while (col <= 4);
			Cal_DEP_DCG();
		}

		private void sprDOA_Change(object sender, ChangeEventArgs e)
		{
			double excess;
			short col = 2;
			do
			{
				sprDOA_Sheet1.Cells[3, col].Value = (Conversion.Val(sprDOA_Sheet1.Cells[0, col].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[2, col].Value));
				if (Conversion.Val(sprDOA_Sheet1.Cells[3, col].Value) < 0.0)
				{
					sprDOA_Sheet1.Cells[3, col].Value = 0;
				}
				excess = Conversion.Val(sprDOA_Sheet1.Cells[2, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[1, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[0, col].Value);
				sprDOA_Sheet1.Cells[6, col].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[4, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, col].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue((excess > 0.0) ? (Conversion.Val(sprDOA_Sheet1.Cells[4, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, col].Value) - excess) : (Conversion.Val(sprDOA_Sheet1.Cells[4, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, col].Value)))));
				if (Conversion.Val(sprDOA_Sheet1.Cells[6, col].Value) < 0.0)
				{
					sprDOA_Sheet1.Cells[6, col].Value = 0;
				}
				if (chkAutoCalculatrDEM.Checked & (sprDOA_Sheet1.ActiveColumnIndex > 0))
				{
					DOACalculation(e.Column);
				}
				sprDOA_Sheet1.Cells[9, col].Value = (Conversion.Val(sprDOA_Sheet1.Cells[7, col].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, col].Value));
				sprDOA_Sheet1.Cells[11, col].Value = (Conversion.Val(sprDOA_Sheet1.Cells[9, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, col].Value));
				if (Conversion.Val(sprDOA_Sheet1.Cells[14, col].Value) == 0.0)
				{
					if (Conversion.Val(sprDOA_Sheet1.Cells[6, col].Value) == 0.0)
					{
						sprDOA_Sheet1.Cells[15, col].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, col].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, col].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(Conversion.Val(sprDOA_Sheet1.Cells[3, col].Value) + Conversion.Val(sprDOA_Sheet1.Cells[4, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[5, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, col].Value))));
					}
					else
					{
						sprDOA_Sheet1.Cells[15, col].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(sprDOA_Sheet1.Cells[3, col].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, col].Value) < 0.0, RuntimeHelpers.GetObjectValue(0), RuntimeHelpers.GetObjectValue(Conversion.Val(sprDOA_Sheet1.Cells[3, col].Value) + Conversion.Val(sprDOA_Sheet1.Cells[6, col].Value) - Conversion.Val(sprDOA_Sheet1.Cells[9, col].Value))));
					}
				}
				else
				{
					sprDOA_Sheet1.Cells[15, col].Value = 0;
				}
				col++;
			}
			while (col <= 7);
			sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
			Cal_DEP_DCG();
		}
	}
}
