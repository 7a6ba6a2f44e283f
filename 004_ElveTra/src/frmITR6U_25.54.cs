/*
 * Event handlers for a Windows Forms tax-return entry form that keep derived totals in step as the
 * user edits text boxes and FarPoint Spread grids. Grid Change handlers reset a total box and
 * re-add one column over the rows up to the last non-empty one. TextChanged handlers add or
 * subtract other boxes into a result box using Conversion.Val, which reads blank or non-numeric
 * text as 0. Setting a box's Text raises its own TextChanged event, so results written here can
 * feed further handlers in a chain. Advance handlers grow a grid by one row, Enter and Leave
 * handlers resize grids through MaximiseSpread and MinimisedSprad, and MouseDown handlers record
 * the clicked grid in TPITRMod1.activeSpread.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		/// <summary>
		/// Totals column 1 of sprOSOther into txtOSOthers. The running sum is kept in the text box
		/// itself, so each row parses the box, adds the cell and writes it back, and each write
		/// raises TextChanged. txtOS562xii is zeroed before the loop, so at the final addition it
		/// contributes 0.
		/// </summary>
		private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOSOthers.Text = Conversions.ToString(0);
			txtOS562xii.Text = Conversions.ToString(0);
			checked
			{
				// For an empty sheet NonEmptyRowCount is 0, loopTo becomes -1 and the loop body
				// never runs, leaving the total at "0".
				for (short i = 0, loopTo = (short)(unchecked(sprOSOther_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i += 1)
				{
					txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSOther_Sheet1.Cells[i, 1].Value)));
				}
			}

			txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOS562xii.Text));
		}

		/// <summary>
		/// Other gross income is the plain sum of five boxes. For example, dividends 1000, interest
		/// 500 and blanks elsewhere give 1500.
		/// </summary>
		private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
		{
			unchecked
			{
				txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
			}
		}

		/// <summary>
		/// Same pattern as sprOSOther_Change: zero the target, then add column 1 of every row up to
		/// the last non-empty one into txtIncChrgAtSpecialRate.
		/// </summary>
		private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
			checked
			{
				for (short i = 0, loopTo = (short)(unchecked(sprOSSI_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i += 1)
				{
					txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSSI_Sheet1.Cells[i, 1].Value)));
				}
			}
		}

        /// <summary>
        /// Adds the five special-rate amounts, including the box filled by sprOSSI_Change and the
        /// sum from txtOS68_TextChanged, into txtOSTotSI.
        /// </summary>
        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
		{
            txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtWinningfromgame115BBJ.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text));
        }

		/// <summary>
		/// Adds the six txtOS68 to txtOS69D boxes into txtOSTot115BBE, which
		/// txtWinningFromLotteries_TextChanged then reads as one of its terms.
		/// </summary>
		private void txtOS68_TextChanged(object sender, EventArgs e)
		{
			txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
		}

		/// <summary>
		/// AdvanceNext is true when the user moves forward past the last cell, so the grid gains
		/// one empty row at a time and never shrinks here.
		/// </summary>
		private void sprOS2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprOS2_Sheet1.RowCount += 1; }
			}
		}

		/// <summary>
		/// Unlike the other grid totals, this one adds column 0, not column 1, into txtDTAA.
		/// </summary>
		private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			short i = 0;
			txtDTAA.Text = Conversions.ToString(0);
			checked
			{
				short loopTo = (short)(unchecked(sprOS2_Sheet1.NonEmptyRowCount - 1));
				i = 0;
				for (; i <= loopTo; i += 1)
				{
					txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[i, 0].Value)));
				}
			}
		}

		/// <summary>
		/// When the chosen text in column 2 holds a hyphen, the part before the first hyphen stays
		/// in column 2 and the next part goes to column 3, both trimmed. For example, "A - B"
		/// becomes "A" and "B". With "A-B-C", column 3 gets only "B". Text without a hyphen is left
		/// as chosen.
		/// </summary>
		private void sprOS2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			string strPAN = "";
			if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
			{
				strPAN = sprOS2_Sheet1.Cells[e.Row, 2].Text;
				sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strPAN, "-", -1, CompareMethod.Binary)[0]);
				sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strPAN, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Adds the three deduction boxes into txtTotalSec57, which txtOtherGrossIncome_TextChanged
		/// subtracts.
		/// </summary>
		private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
		{
			txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(IntExp57.Text));
		}

        /// <summary>
        /// Evaluated left to right, so only txtTotalSec57 is subtracted while the two Ded boxes are
        /// added. For example, 10000 - 2000 + 300 + 0 = 8300.
        /// </summary>
        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
		{
			txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text));
        }

        /// <summary>
        /// Splits the net other-source figure into a positive income part and a loss part for the
        /// set-off grid, then builds the combined other-source total.
        /// </summary>
        private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
        {
            // A positive figure goes to txtOtherIncome and to set-off cell [13,1], and clears the
            // loss cell [0,4].
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0.0)
            {
                txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
            }
            else
            {
                // Zero or a loss sets the income parts to 0 and stores the loss as a positive
                // number in [0,4]. For example, -500 puts 500 there.
                txtOtherIncome.Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
            }

            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));

            // IIf clamps a negative figure to 0 before adding the special-rate total. For example,
            // OSTotSI 2000 with income -500 gives 2000, and with income 800 gives 2800. IIf
            // evaluates both branches, and its result is an object, hence Operators.AddObject.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
        }

        /// <summary>
        /// Race-horse balance follows the same left-to-right pattern as
        /// txtOtherGrossIncome_TextChanged: receipts minus the section 57 deduction, plus the two
        /// Ded boxes.
        /// </summary>
        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        /// <summary>
        /// Uses the race-horse balance as it stands when this handler runs. txtRaceHorseIncome
        /// shows the balance clamped at 0.
        /// </summary>
        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            // Set-off cell [14,1] is written only for a zero or positive balance. A negative
            // balance leaves whatever value the cell already held.
            if (Conversion.Val(txtBalanceRaceHorseIncome.Text) >= 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(txtBalanceRaceHorseIncome.Text);
            }

            // Only a positive balance is added. For example, 2000 plus a balance of 700 gives
            // 2700, while a balance of -300 gives 2000.
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));

        }

        /// <summary>
        /// Net agricultural income subtracts expenditure and the unabsorbed amount, then adds
        /// txtNetAgriIncRelateToRule7. For example, 50000 - 10000 - 0 + 2000 = 42000.
        /// </summary>
        private void txtGrossAgri_TextChanged(object sender, EventArgs e)
		{
			txtNetAgriIncome.Text = Conversions.ToString(Conversion.Val(txtGrossAgri.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text) + Conversion.Val(txtNetAgriIncRelateToRule7.Text));
		}

		private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprOtherExemptDetails_Sheet1.RowCount += 1; }
			}
		}

		/// <summary>
		/// The total is reset to "" rather than "0". Val("") is 0, so the sum still starts from
		/// zero, but a sheet with no rows leaves the box blank. The amounts are read from column 2.
		/// </summary>
		private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtOtherExemptIncome.Text = "";
			checked
			{
				for (short i = 0, loopTo = (short)(unchecked(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i += 1)
				{
					txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOtherExemptDetails_Sheet1.Cells[i, 2].Value)));
				}
			}
		}

		/// <summary>
		/// Recomputes the fixed subtotal rows of column 6, then passes the result on to the trading
		/// grid. Order matters: rows 3, 10 and 18 must be written before row 19 adds them, and rows
		/// 19 and 23 before row 24 takes their difference.
		/// </summary>
		private void sprManuAc_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			sprManuAc_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[1, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[2, 6].Value)));
			sprManuAc_Sheet1.Cells[10, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[7, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[8, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[9, 6].Value)));
			sprManuAc_Sheet1.Cells[18, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[12, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[13, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[14, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[15, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[16, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[17, 6].Value)));
			sprManuAc_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[3, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[4, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[5, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[10, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[18, 6].Value)));
			sprManuAc_Sheet1.Cells[23, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[21, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[22, 6].Value)));
			// The result in row 24 is row 19 minus row 23. For example, 90000 - 15000 = 75000.
			sprManuAc_Sheet1.Cells[24, 6].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[19, 6].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[23, 6].Value)));
			// Copies that result into trading cell [40,6], then calls sprTrading_Change directly
			// with null sender and args so that handler runs on the new figure.
			sprTrading_Sheet1.Cells[40, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprManuAc_Sheet1.Cells[24, 6].Value));
			sprTrading_Change(null, null);
		}

		private void sprFrnCompImmediatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1; }
			}
		}

		private void sprFrnCompUltimatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1; }
			}
		}

		/// <summary>
		/// While a row of spr80RA is edited, column 8 is kept as column 6 plus column 7. For
		/// example, 5000 and 3000 give 8000.
		/// </summary>
		private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 6].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[e.Row, 7].Value));
		}

		private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprCG112A_Sheet1.RowCount += 1; }
			}
		}

		private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { sprCG115AD_Sheet1.RowCount += 1; }
			}
		}

		private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { spr80RA_Sheet1.RowCount += 1; }
			}
		}

		/// <summary>
		/// Rebuilds four totals in one pass over columns 6 to 9, one box per column. Column 8 holds
		/// the per-row sums kept by spr80RA_EditChange. Column 9 is added as entered.
		/// </summary>
		private void spr80RA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80RACash.Text = Conversions.ToString(0);
			txt80RADonation.Text = Conversions.ToString(0);
			txt80RAOthMode.Text = Conversions.ToString(0);
			txt80RAEligibleDon.Text = Conversions.ToString(0);
			checked
			{
				for (short i = 0, loopTo = (short)(unchecked(spr80RA_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i += 1)
				{
					txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 6].Value)));
					txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 7].Value)));
					txt80RADonation.Text = Conversions.ToString(Conversion.Val(txt80RADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 8].Value)));
					txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80RA_Sheet1.Cells[i, 9].Value)));
				}
			}
		}

		private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			if (e.AdvanceNext)
			{
				checked { spr80GGA_Sheet1.RowCount += 1; }
			}
		}

		/// <summary>
		/// Same four-total pass as spr80RA_Change, but this grid's amounts sit one column further
		/// right, in columns 7 to 10.
		/// </summary>
		private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txt80GGACash.Text = Conversions.ToString(0);
			txt80GGADonation.Text = Conversions.ToString(0);
			txt80GGAEligibleDon.Text = Conversions.ToString(0);
			txt80GGAOthMode.Text = Conversions.ToString(0);
			checked
			{
				for (short i = 0, loopTo = (short)(unchecked(spr80GGA_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i += 1)
				{
					txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 7].Value)));
					txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 8].Value)));
					txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 9].Value)));
					txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 10].Value)));
				}
			}
		}

		/// <summary>
		/// Column 9 is kept as column 7 plus column 8 of the edited row, so it matches what
		/// spr80GGA_Change adds up.
		/// </summary>
		private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[e.Row, 8].Value));
		}

		/// <summary>
		/// Each Leave and Enter pair below hands its grid to MinimisedSprad when focus leaves and
		/// to MaximiseSpread when focus arrives.
		/// </summary>
		private void spr80RA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80RA);
		}

		private void spr80RA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80RA);
		}

		/// <summary>
		/// Records this grid in the shared static TPITRMod1.activeSpread on a mouse press. The
		/// later MouseDown handlers do the same for their own grids, and each press overwrites the
		/// previous one.
		/// </summary>
		private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = spr80GGA;
		}

		private void sprHoldingStatus_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprHoldingStatus);
		}

		private void sprHoldingStatus_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprHoldingStatus);
		}

		private void sprBusiness_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprBusiness);
		}

		private void sprBusiness_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprBusiness);
		}

		private void sprShareHolder_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprShareHolder);
		}

		private void sprShareHolder_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprShareHolder);
		}

		private void sprOwnership_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOwnership);
		}

		private void sprOwnership_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOwnership);
		}

		private void sprOSSI_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOSSI);
		}

		private void sprOSSI_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOSSI);
		}

		private void sprOS2_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOS2);
		}

		private void sprOS2_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOS2);
		}

		private void spr80GA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80GA);
		}

		private void spr80GA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80GA);
		}

		private void spr80GB_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80GB);
		}

		private void spr80GB_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80GB);
		}

		private void spr80GC_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80GC);
		}

		private void spr80GC_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80GC);
		}

		private void spr80GD_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(spr80GD);
		}

		private void spr80GD_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(spr80GD);
		}

		private void sprIncChargebleIT3_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprIncChargebleIT3);
		}

		private void sprIncChargebleIT3_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprIncChargebleIT3);
		}

		/// <summary>
		/// sprEIagri has all three handlers: resize on leaving, resize on entering, and
		/// activeSpread on a mouse press.
		/// </summary>
		private void sprEIagri_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprEIagri);
		}

		private void sprEIagri_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprEIagri);
		}

		private void sprEIagri_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprEIagri;
		}

		private void sprOtherExemptDetails_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprOtherExemptDetails);
		}

		private void sprOtherExemptDetails_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprOtherExemptDetails);
		}

		private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprOtherExemptDetails;
		}

		private void sprEmtDTAA_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprEmtDTAA);
		}

		private void sprEmtDTAA_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprEmtDTAA);
		}

		private void sprEmtDTAA_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprEmtDTAA;
		}

		private void sprSchICDS_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprSchICDS);
		}

		private void sprSchICDS_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprSchICDS);
		}

		private void sprSchICDS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchICDS;
		}

		private void sprTCS_Leave(object sender, EventArgs e)
		{
			MinimisedSprad(sprTCS);
		}

		private void sprTCS_Enter(object sender, EventArgs e)
		{
			MaximiseSpread(sprTCS);
		}

		private void sprTCS_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTCS;
		}

		/// <summary>
		/// These six grids only record themselves in TPITRMod1.activeSpread when clicked.
		/// </summary>
		private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA2;
		}

		private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA4;
		}

		private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprSchITR2FA3;
		}

		private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAD;
		}

		private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAE;
		}

		private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprITR2SchFAF;
		}

	}
}
