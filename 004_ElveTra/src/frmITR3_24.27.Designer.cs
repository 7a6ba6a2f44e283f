using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	 public partial class frmITR3_24
	{
		private object GetOtherAllowanceNatureDesc(string strCode)
		{
			object functionReturnValue = null;
			string strReturn = "";
			object switchValue = strCode;
			while (true)
			{
				if (Operators.ConditionalCompareObjectEqual(switchValue, "10(6)", false))
				{
					strReturn = "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(7)", false))
				{
					strReturn = "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(10)", false))
				{
					strReturn = "Sec 10(10)-Death-cum-retirement gratuity received ";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(10A)", false))
				{
					strReturn = "Sec 10(10A)-Commuted value of pension received";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(10AA)", false))
				{
					strReturn = "Sec 10(10AA)-Earned leave encashment";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(10B)", false))
				{
					strReturn = "Sec 10(10B)-Retirement Compensation received";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(10C)", false))
				{
					strReturn = "Sec 10(10C)-Amount received on voluntary retirement or termination of service";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(10D)", false))
				{
					strReturn = "Sec 10(10D)-Sum received under a life insurance policy including bonus";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(11)", false))
				{
					strReturn = "Sec 10(11)-Statuory Provident Fund received";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(12)", false))
				{
					strReturn = "Sec 10(12)-Recognised Provident Fund received";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(13)", false))
				{
					strReturn = "Sec 10(13)-Approved superannuation fund received";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "10(14)", false))
				{
					strReturn = "Sec 10(14)-Amount received towards the expenditure incurred during performance of duty";
				}
				else if (Operators.ConditionalCompareObjectEqual(switchValue, "OTH", false))
				{
					strReturn = "Any Other";
				}

				break;
			}

			functionReturnValue = strReturn;
			return functionReturnValue;
		}

		private void sprTDS16A_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprTDS16A);
		}

		private void sprTDS16A_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprTDS16A);
		}

		private void sprTDS26QB_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprTDS26QB);
		}

		private void sprTDS26QB_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprTDS26QB);
		}

		private void sprTCS_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprTCS);
		}

		private void sprTCS_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprTCS);
		}

		private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOtherExemptDetails;
		}

		private void sprOtherAllowanceDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOtherAllowanceDetails;
		}

		private void spr80RA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80RA;
		}

		private void SetSpreadWidth(short intSheetNo)
		{
			switch (intSheetNo)
			{
				case 0:
					{
						sprUnlisted.Width = TabPage1.Width - 50;
						break;
					}

				case 1:
					{
						break;
					}

				case 2:
					{
						sprBalanceSheet.Height = TabPage24.Height - 50;
						break;
					}

				case 3:
					{
						sprManuAc.Height = TabPage29.Height - 50;
						sprTrading.Height = TabPage29.Height - 50;
						break;
					}

				case 4:
					{
						sprPLAccount.Height = TabPage25.Height - 50;
						break;
					}

				case 9:
					{
						sprSalary.Width = TabPage4.Width - 50;
						break;
					}

				case 11:
					{
						sprSchBP.Height = TabPage8.Height - 30;
						break;
					}

				case 20:
					{
						spr80GGA.Width = TabPage10.Width - 50;
						break;
					}

				case 21:
				case 22:
				case 25:
					{
						break;
					}

				case 23:
					{
						sprPTI.Width = TabPage11.Width - 80;
						break;
					}

				case 24:
					{
						sprTDS26QB.Width = TabPage12.Width - 50;
						sprTDS16A.Width = TabPage12.Width - 50;
						sprTCS.Width = TabPage12.Width - 50;

						break;
					}

				case 26:
					{
						sprSchITR2FAA.Width = TabPage18.Width - 50;
						sprSchITR2FA2.Width = TabPage18.Width - 50;
						sprSchITR2FA3.Width = TabPage18.Width - 50;
						sprSchITR2FA4.Width = TabPage18.Width - 50;
						sprITR2SchFAB.Width = TabPage18.Width - 50;
						sprITR2SchFAC.Width = TabPage18.Width - 50;
						sprITR2SchFAD.Width = TabPage18.Width - 50;
						sprITR2SchFAE.Width = TabPage18.Width - 50;
						sprITR2SchFAF.Width = TabPage18.Width - 50;
						sprITR2SchFAG.Width = TabPage18.Width - 50;

						break;
					}

				case 27:
					{
						sprImmovableAsset.Width = TabPage19.Width - 50;
						sprAOPDetails.Width = TabPage19.Width - 50;
						break;
					}

				case 28:
					{
						sprCG112A.Width = TabPage30.Width - 50;
						break;
					}

				case 29:
					{
						sprCG115AD.Width = TabPage31.Width - 50;
						break;
					}

				case 30:
					{
						sprVDA.Width = TabPage32.Width - 50;
						break;
					}
			}
		}

		private void sprOtherAllowanceDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprOtherAllowanceDetails_Sheet1;
				sheet.RowCount += 1;
			}
		}

		private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
		{
			txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text) + Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
		}

		private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
		{
			txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
		}

		private void btnSavePL_Click(object sender, EventArgs e)
		{
			if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
			{
				clsSaveData funSaveBS = new clsSaveData();
				funSaveBS.SaveBSIndOrHUF24(Conversions.ToString(TPITRMod1.intAssesseeNo));
				funSaveBS.SavePLIndOrHUF24(TPITRMod1.intAssesseeNo);
				SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
			}
		}

		private void chkAutoCalculatrDEM_CheckedChanged(object sender, EventArgs e)
		{
			if (chkAutoCalculatrDEM.Checked == true)
			{
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
			}
			else
			{
				TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
			}
		}

		private void sprSchAMTC16_Change(object sender, ChangeEventArgs e)
		{
			if (Conversion.Val(sprSchAMTC16_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC16_Sheet1.Cells[1, 5].Value))
			{
				sprSchAMTC16_Sheet1.Cells[18, 1].Text = Conversions.ToString(Conversion.Val(sprSchAMTC16_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC16_Sheet1.Cells[1, 5].Value));
			}
			else
			{
				sprSchAMTC16_Sheet1.Cells[18, 1].Text = Conversions.ToString(0);
			}
		}

		private void spr80GA_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationA.Text = Conversions.ToString(0);
			txtELgAmtDonationA.Text = Conversions.ToString(0);
			txtCashDonationA.Text = Conversions.ToString(0);
			txtOthDonationA.Text = Conversions.ToString(0);
			Int16 i = default(Int16);
			var loopTo = (Int16)(spr80GA_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= loopTo; i++)
			{
				spr80GA_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[i, 7].Value);
				txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[i, 6].Value));
				txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[i, 7].Value));
				txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 8].Value));
				txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[i, 9].Value));
			}
		}

		private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
		{
			spr80GA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value);
		}

		private void spr80GB_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationB.Text = Conversions.ToString(0);
			txtELgAmtDonationB.Text = Conversions.ToString(0);
			txtCashDonationB.Text = Conversions.ToString(0);
			txtOthDonationB.Text = Conversions.ToString(0);
			int i = 0;
			var loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo; i++)
			{
				spr80GB_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[i, 7].Value);
				txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 6].Value));
				txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
				txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
				txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
			}
		}

		private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
		{
			spr80GB_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value);
		}

		private void spr80GC_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationC.Text = Conversions.ToString(0);
			txtELgAmtDonationC.Text = Conversions.ToString(0);
			txtCashDonationC.Text = Conversions.ToString(0);
			txtOthDonationC.Text = Conversions.ToString(0);
			int i = 0;
			var loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo; i++)
			{
				spr80GC_Sheet1.Cells[i, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[i, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[i, 7].Value);
				txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 6].Value));
				txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
				txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
				txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
			}
		}

		private void spr80GC_EditChange(object sender, EditorNotifyEventArgs e)
		{
			spr80GC_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value);
		}

		private void spr80GD_Change(object sender, ChangeEventArgs e)
		{
			txtAmtDonationD.Text = Conversions.ToString(0);
			txtELgAmtDonationD.Text = Conversions.ToString(0);
			txtCashDonationd.Text = Conversions.ToString(0);
			txtOthDonationD.Text = Conversions.ToString(0);
			int i = 0;
			var loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1;
			for (i = 0; i <= loopTo; i++)
			{
				spr80GD_Sheet1.Cells[i, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[i, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[i, 8].Value);
				txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
				txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
				txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
				txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
			}
		}

		private void spr80GD_EditChange(object sender, EditorNotifyEventArgs e)
		{
			spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value);
		}

		private void spr80GGA_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = spr80GGA_Sheet1;
				sheet.RowCount += 1;
			}
		}

		private void spr80GGA_Change(object sender, ChangeEventArgs e)
		{
			txt80GGACash.Text = Conversions.ToString(0);
			txt80GGAOthMode.Text = Conversions.ToString(0);
			txt80GGADonation.Text = Conversions.ToString(0);
			txt80GGAEligibleDon.Text = Conversions.ToString(0);
			Int16 i = default(Int16);
			var loopTo = (Int16)(spr80GGA_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= loopTo; i++)
			{
				txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
				txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
				txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
				txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
			}
		}

		private void btnSaveToComputation_Click(object sender, EventArgs e)
		{
			clsSaveData funSave;

			if (TPITRMod1.blnImportITR == true)
			{
				funSave = new clsSaveData();
				funSave.SaveToDataBase("3");
				SavePL_BS_DetailsinFin(Conversions.ToLong(funSave.lnAssNo.ToString()));
				funSave = null;
				return;
			}

			if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
			{
				funSave = new clsSaveData();
				funSave.SaveToDataBase("3");
				SavePL_BS_DetailsinFin(Conversions.ToLong(funSave.lnAssNo.ToString()));
				funSave = null;
				Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly);
			}
		}
		private void sprUnlisted_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprUnlisted_Sheet1;
				sheet.RowCount += 1;
			}
		}

		private void sprUnlisted_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprUnlisted;
		}

		private void sprDirector_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprDirector_Sheet1;
				sheet.RowCount += 1;
			}
		}

		private void sprITRDetails_Advance(object sender, AdvanceEventArgs e)
		{
			if (e.AdvanceNext == true)
			{
				SheetView sheet = sprITRDetails_Sheet1;
				sheet.RowCount += 1;
			}
		}
	}
}
