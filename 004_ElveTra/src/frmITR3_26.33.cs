/*
 * Loads saved HRA figures into the HRA grid when the old tax regime applies, and keeps the
 * other-sources income boxes in step as grids and text boxes change. Grid change handlers sum
 * column 1 into a text box, and text-change handlers roll those boxes into gross, net and
 * special-rate totals, which end in the current-year set-off grid. Every amount is read through
 * Conversion.Val, so empty or non-numeric text counts as 0. Each handler reads the current text of
 * other boxes, so a total is only as fresh as the boxes it reads.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{
		private void HRACalculation()
		{
			// Under the new regime the grid is left untouched.
			bool flag = !this.blnNewTaxRegime;
			if (flag)
			{
				// A null AY becomes an empty string, and backslashes and quotes are doubled before
				// it goes into the quoted literal.
				TPITRMod1.strsql = string.Concat(new string[]
				{
					"Select * from HRACalculation2025 where AssesseeNo=",
					Conversions.ToString(TPITRMod1.intAssesseeNo),
					" and AY='",
					(TPITRMod1.strAY ?? "").Replace("\\", "\\\\").Replace("'", "''"),
					"'"
				});
				DataTable table = Connect.GetTable(TPITRMod1.strsql);
				checked
				{
					bool flag3 = table.Rows.Count > 0;
					if (flag3)
					{
						// An empty table leaves the grid as it is. Each row writes the same cells
						// 0 to 8 of column 1, so with several rows the last row's values remain.
						short num = (short)(table.Rows.Count - 1);
						for (short num2 = 0; num2 <= num; num2 += 1)
						{
							this.sprHRACalculation_Sheet1.Cells[0, 1].Text = table.Rows[(int)num2]["HRAWorkPlace"].ToString();
							this.sprHRACalculation_Sheet1.Cells[1, 1].Text = table.Rows[(int)num2]["ActualHRA"].ToString();
							this.sprHRACalculation_Sheet1.Cells[2, 1].Text = table.Rows[(int)num2]["ActualRent"].ToString();
							this.sprHRACalculation_Sheet1.Cells[3, 1].Text = table.Rows[(int)num2]["Salary17"].ToString();
							this.sprHRACalculation_Sheet1.Cells[4, 1].Text = table.Rows[(int)num2]["BasicSalaly"].ToString();
							this.sprHRACalculation_Sheet1.Cells[5, 1].Text = table.Rows[(int)num2]["DearnessAllowance"].ToString();
							this.sprHRACalculation_Sheet1.Cells[6, 1].Text = table.Rows[(int)num2]["Salary10"].ToString();
							this.sprHRACalculation_Sheet1.Cells[7, 1].Text = table.Rows[(int)num2]["Salary4050"].ToString();
							this.sprHRACalculation_Sheet1.Cells[8, 1].Text = table.Rows[(int)num2]["EligibleHRA"].ToString();
						}
					}
				}
			}
		}

		private void sprOS89A_Change(object sender, ChangeEventArgs e)
		{
			// Resetting to 0 first stops repeated change events from adding onto the old total.
			this.txtOSNotified89A.Text = Conversions.ToString(0);
			checked
			{
				// With no non-empty rows this is -1 and the loop is skipped, leaving 0. The
				// checked short cast throws OverflowException past 32767.
				short num = (short)(this.sprOS89A_Sheet1.NonEmptyRowCount - 1);
				for (short num2 = 0; num2 <= num; num2 += 1)
				{
					// Example: column 1 values 100, "abc" and 50 give 0+100, then +0, then +50, so
					// the box shows 150.
					this.txtOSNotified89A.Text = Conversions.ToString(Conversion.Val(this.txtOSNotified89A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOS89A_Sheet1.Cells[(int)num2, 1].Value)));
				}
			}
		}

		private void sprOSOther_Change(object sender, ChangeEventArgs e)
		{
			this.txtOSOthers.Text = Conversions.ToString(0);
			checked
			{
				short num = (short)(this.sprOSOther_Sheet1.NonEmptyRowCount - 1);
				for (short num2 = 0; num2 <= num; num2 += 1)
				{
					this.txtOSOthers.Text = Conversions.ToString(Conversion.Val(this.txtOSOthers.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSOther_Sheet1.Cells[(int)num2, 1].Value)));
				}
				// The grid sum is topped up with family pension, the 89A boxes, 56(xii) and
				// 56(xiii). txtOSNotified89A is the sum built by sprOS89A_Change, so that sum
				// should be current first.
				this.txtOSOthers.Text = Conversions.ToString(Conversion.Val(this.txtOSOthers.Text) + Conversion.Val(this.txtFamilyPension.Text) + Conversion.Val(this.txtOSNotified89A.Text) + Conversion.Val(this.txtOSOthNotified89A.Text) + Conversion.Val(this.txtIncomeNotifiedPrYr89AOS.Text) + Conversion.Val(this.txtBussTrust56xii.Text) + Conversion.Val(this.txtLifeIsur56xiii.Text));
			}
		}

		private void txtFamilyPension_TextChanged(object sender, EventArgs e)
		{
			// The handler ignores sender and e, so null arguments are enough to force a recompute.
			this.sprOSOther_Change(null, null);
		}

		private void sprOSSI_Change(object sender, ChangeEventArgs e)
		{
			this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
			checked
			{
				short num = (short)(this.sprOSSI_Sheet1.NonEmptyRowCount - 1);
				for (short num2 = 0; num2 <= num; num2 += 1)
				{
					this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprOSSI_Sheet1.Cells[(int)num2, 1].Value)));
				}
			}
		}

		private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
		{
			this.txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(this.txtDividendsIncome.Text) + Conversion.Val(this.txtInterestIncome.Text) + Conversion.Val(this.txtRentalIncome.Text) + Conversion.Val(this.txtTot562x.Text) + Conversion.Val(this.txtOSOthers.Text));
		}

		private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
		{
			// Example: gross 1000, section 57 200, 58 50, 59 0, DTAA 100 and 89A relief 0 give
			// 1000-200+50+0-100-0 = 750.
			this.txtIncomeFrmOthSrc.Text = Conversions.ToString(checked(Conversion.Val(this.txtOtherGrossIncome.Text) - Conversion.Val(this.txtTotalSec57.Text) + Conversion.Val(this.txtOSDed58.Text) + Conversion.Val(this.txtOSDed59.Text) - Conversion.Val(this.txtDTAA.Text) - Conversion.Val(this.txtIncreliefus89AOS.Text)));
		}

		private void txtOS68_TextChanged(object sender, EventArgs e)
		{
			this.txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(this.txtOS68.Text) + Conversion.Val(this.txtOS69.Text) + Conversion.Val(this.txtOS69A.Text) + Conversion.Val(this.txtOS69B.Text) + Conversion.Val(this.txtOS69C.Text) + Conversion.Val(this.txtOS69D.Text));
		}

		private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
		{
			// This reads the 115BBE and special-rate totals as they stand, so those boxes must
			// already be updated.
			this.txtOSTotSI.Text = Conversions.ToString(Conversion.Val(this.txtWinningFromLotteries.Text) + Conversion.Val(this.txtOSTot115BBE.Text) + Conversion.Val(this.txtOSPFIncome.Text) + Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + Conversion.Val(this.txtDTAA.Text) + Conversion.Val(this.txtWinningonlinegame.Text));
		}

		private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
		{
			// A negative race-horse balance is shown as 0 here.
			this.txtRaceHorseIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) < 0.0, 0, Conversion.Val(this.txtBalanceRaceHorseIncome.Text))));
			// Only a positive balance is added. A balance of -300 adds 0, and 400 adds 400 to the
			// other-income amount.
			this.txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) > 0.0, Conversion.Val(this.txtBalanceRaceHorseIncome.Text), 0)));
		}

		private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
		{
			checked
			{
				// Example: a net of -500 puts 0 in txtOtherIncome and set-off row 13, and records
				// 500 as a loss in row 0, column 4. A positive net is copied to both and clears
				// that loss cell.
				bool flag = Conversion.Val(this.txtIncomeFrmOthSrc.Text) > 0.0;
				if (flag)
				{
					this.txtOtherIncome.Text = Conversions.ToString(Conversion.Val(this.txtIncomeFrmOthSrc.Text));
					this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Conversion.Val(this.txtIncomeFrmOthSrc.Text);
					this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
				}
				else
				{
					this.txtOtherIncome.Text = Conversions.ToString(0);
					this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Conversion.Val(this.txtIncomeFrmOthSrc.Text));
					this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
				}
				this.txtIncSplRate.Text = Conversions.ToString(Conversion.Val(this.txtOSTotSI.Text));
				// The net income is clamped at zero here, so a loss never lowers the special-rate
				// total it is added to.
				this.txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(this.txtOSTotSI.Text), Interaction.IIf(Conversion.Val(this.txtIncomeFrmOthSrc.Text) < 0.0, 0, Conversion.Val(this.txtIncomeFrmOthSrc.Text))));
			}
		}
	}
}
