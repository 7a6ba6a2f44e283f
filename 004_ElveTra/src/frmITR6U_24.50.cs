/*
 * Event handlers for part of a tax-return form keep derived totals in step with what the user
 * types into text boxes and spreadsheet grids. Most handlers re-read every input with
 * Conversion.Val, which yields 0 for empty text, and write the result back as text, so a total is
 * always rebuilt from scratch rather than adjusted. Several results land in boxes that are
 * themselves inputs to later sums, and two handlers write fixed cells of the sprCurrYearSetoff
 * sheet. Grid handlers follow three patterns: Advance appends a row, Enter and Leave call
 * MaximiseSpread and MinimisedSprad in pairs, and MouseDown records the clicked grid in
 * TPITRMod1.activeSpread.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR6U_24 : Form
{
    private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // The running total is kept in the text box itself, so it is reset to 0 first and each
        // row's value is parsed back out of the box and added to it.
        txtOSOthers.Text = Conversions.ToString(0);
        checked
        {
            txtOS562xii.Text = Conversions.ToString(0);
            // Rows 0 through NonEmptyRowCount - 1 are summed; with no non-empty rows the bound is
            // -1 and the loop body never runs, leaving 0. Inside checked, a count too large for
            // short raises OverflowException instead of wrapping.
            short num = (short)(sprOSOther_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num; i = (short)(i + 1))
            {
                // Column 1 holds the amount; a blank or non-numeric cell adds 0 through Val.
                txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
            }
            txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOS562xii.Text));
        }
    }

    private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
    {
        // All five components are re-read on every change, so the total is correct whichever
        // component changed last. Example: dividends 100, interest 50, others empty gives "150".
        txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
    }

    private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
        checked
        {
            // Same bound as the other grid sums: an empty sheet gives -1 and the total stays at 0.
            short num = (short)(sprOSSI_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num; i = (short)(i + 1))
            {
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
            }
        }
    }

    private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
    {
        // Adds five special-rate components, one of which, txtIncChrgAtSpecialRate, is itself the
        // grid total built by sprOSSI_Change.
        txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtWinningfromgame115BBJ.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text));
    }

    private void txtOS68_TextChanged(object sender, EventArgs e)
    {
        // Rebuilds the subtotal from all six component boxes; the result feeds the special-rate
        // total computed in txtWinningFromLotteries_TextChanged.
        txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
    }

    private void sprOS2_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        checked
        {
            // One row is appended only when the event reports a forward advance; a backward
            // advance leaves the grid unchanged. checked makes the increment throw rather than
            // wrap on overflow.
            if (e.AdvanceNext)
            {
                sprOS2_Sheet1.RowCount++;
            }
        }
    }

    private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        checked
        {
            short num = 0;
            txtDTAA.Text = Conversions.ToString(0);
            // Unlike the other grids, the amount summed here is in column 0.
            short num2 = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
            num = 0;
            while (num <= num2)
            {
                txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(sprOS2_Sheet1.Cells[num, 0].Value));
                // The increment is cast back to short inside unchecked, so it is not
                // overflow-checked while the bound computation above is.
                num = (short)unchecked(num + 1);
            }
        }
    }

    private void sprOS2_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        string text = "";
        // Only a combo choice containing a hyphen is split; any other text is left as chosen.
        if (!sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
        {
            return;
        }
        text = sprOS2_Sheet1.Cells[e.Row, 2].Text;
        // The part before the first hyphen stays in column 2 and the part after it goes to column
        // 3, both trimmed. Example: "12 - Other" gives "12" and "Other". Any text after a second
        // hyphen is dropped.
        sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
        sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
    }

    private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
    {
        // Total of the three expense components, including the box named IntExp57; it is
        // subtracted from gross income in txtOtherGrossIncome_TextChanged.
        txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(IntExp57.Text));
    }

    private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
    {
        // Net figure is gross minus the expense total plus the two deduction-section boxes.
        // Example: 10000 - 2000 + 300 + 0 gives "8300".
        txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text));
    }

    private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
    {
        // Positive income and zero-or-negative results are routed to different places: a profit
        // goes to txtOtherIncome and set-off cell [13,1], and a loss goes to cell [0,4].
        if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0.0)
        {
            txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
            sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
            // A profit clears the loss cell so a stale loss from an earlier value does not remain.
            sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0);
        }
        else
        {
            txtOtherIncome.Text = Conversions.ToString(0);
            // The loss is stored as a positive amount. Example: -500 gives "500" in cell [0,4],
            // while [13,1] and txtOtherIncome become 0.
            sprCurrYearSetoff_Sheet1.Cells[0, 4].Text = Conversions.ToString(0.0 - Conversion.Val(txtIncomeFrmOthSrc.Text));
            sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
        }
        // The special-rate total is copied over on every change of net income, not only when the
        // special-rate total changes.
        txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
        // Adds the special-rate total to net income floored at 0. IIf evaluates both branches and
        // returns an object, so Operators.AddObject does the addition. Example: special-rate 1000
        // and net -200 give 1000.
        txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0.0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
    }

    private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
    {
        // Same shape as the general net-income formula: receipts minus the expense box plus the
        // two deduction boxes.
        txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
    }

    private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
    {
        // Negative balances are shown as 0 in the income box.
        txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0.0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
        // Cell [14,1] is written only for a zero or positive balance; for a negative balance it
        // keeps whatever value it held before.
        if (Conversion.Val(txtBalanceRaceHorseIncome.Text) >= 0.0)
        {
            sprCurrYearSetoff_Sheet1.Cells[14, 1].Value = Conversion.Val(txtBalanceRaceHorseIncome.Text);
        }
        // Final other-sources total is the previous total plus the race-horse balance when it is
        // above 0. Example: 5000 and -300 give 5000; 5000 and 300 give 5300.
        txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0.0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
    }

    private void txtGrossAgri_TextChanged(object sender, EventArgs e)
    {
        // Net agricultural income subtracts expenditure and the unabsorbed amount, then adds the
        // amount held in txtNetAgriIncRelateToRule7.
        txtNetAgriIncome.Text = Conversions.ToString(Conversion.Val(txtGrossAgri.Text) - Conversion.Val(txtExpenditureIncome.Text) - Conversion.Val(txtUnabsorbedAgriIncome.Text) + Conversion.Val(txtNetAgriIncRelateToRule7.Text));
    }

    private void sprOtherExemptDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        checked
        {
            if (e.AdvanceNext)
            {
                sprOtherExemptDetails_Sheet1.RowCount++;
            }
        }
    }

    private void sprOtherExemptDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Reset to empty rather than 0; Val reads the empty text as 0 for the first row, but with
        // no rows the box stays blank instead of showing 0.
        txtOtherExemptIncome.Text = "";
        checked
        {
            short num = (short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num; i = (short)(i + 1))
            {
                // Exempt amounts are read from column 2.
                txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(sprOtherExemptDetails_Sheet1.Cells[i, 2].Value));
            }
        }
    }

    private void sprManuAc_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Column 6 of this sheet is a fixed-row layout: rows 3, 10 and 18 are subtotals, row 19
        // adds them with rows 4 and 5, row 23 adds rows 21 and 22, and row 24 is row 19 minus row
        // 23. The subtotals must be written before the rows that read them, so this order must be
        // kept.
        sprManuAc_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[1, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[2, 6].Value));
        sprManuAc_Sheet1.Cells[10, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[7, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[8, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[9, 6].Value));
        sprManuAc_Sheet1.Cells[18, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[12, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[13, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[14, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[15, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[16, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[17, 6].Value));
        sprManuAc_Sheet1.Cells[19, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[3, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[4, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[5, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[10, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[18, 6].Value));
        sprManuAc_Sheet1.Cells[23, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[21, 6].Value) + Conversion.Val(sprManuAc_Sheet1.Cells[22, 6].Value));
        sprManuAc_Sheet1.Cells[24, 6].Text = Conversions.ToString(Conversion.Val(sprManuAc_Sheet1.Cells[19, 6].Value) - Conversion.Val(sprManuAc_Sheet1.Cells[23, 6].Value));
        // The final figure in row 24 is copied into trading sheet cell [40,6], and the trading
        // sheet's change handler is then called directly with null sender and arguments so that
        // its totals are rebuilt.
        sprTrading_Sheet1.Cells[40, 6].Value = Conversion.Val(sprManuAc_Sheet1.Cells[24, 6].Value);
        sprTrading_Change(null, null);
    }

    private void sprFrnCompImmediatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            checked
            {
                sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount++;
            }
        }
    }

    private void sprFrnCompUltimatePrntCompDtls_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        if (e.AdvanceNext)
        {
            checked
            {
                sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount++;
            }
        }
    }

    private void spr80RA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // Column 8 is kept as the sum of columns 6 and 7 for the row being edited, so the per-row
        // total shows while typing, before the change handler totals the grid.
        spr80RA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80RA_Sheet1.Cells[e.Row, 7].Value);
    }

    private void sprCG112A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        checked
        {
            if (e.AdvanceNext)
            {
                sprCG112A_Sheet1.RowCount++;
            }
        }
    }

    private void sprCG115AD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        checked
        {
            if (e.AdvanceNext)
            {
                sprCG115AD_Sheet1.RowCount++;
            }
        }
    }

    private void spr80RA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        checked
        {
            if (e.AdvanceNext)
            {
                spr80RA_Sheet1.RowCount++;
            }
        }
    }

    private void spr80RA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // All four totals are reset before the loop because each one is accumulated in its own
        // text box.
        txt80RACash.Text = Conversions.ToString(0);
        txt80RADonation.Text = Conversions.ToString(0);
        txt80RAOthMode.Text = Conversions.ToString(0);
        txt80RAEligibleDon.Text = Conversions.ToString(0);
        checked
        {
            short num = (short)(spr80RA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num; i = (short)(i + 1))
            {
                // Columns 6, 7, 8 and 9 map to cash, other-mode, total donation and eligible
                // amount. Column 8 is the per-row sum kept by spr80RA_EditChange.
                txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 6].Value));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 7].Value));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(txt80RADonation.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 8].Value));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 9].Value));
            }
        }
    }

    private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
    {
        checked
        {
            if (e.AdvanceNext)
            {
                spr80GGA_Sheet1.RowCount++;
            }
        }
    }

    private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        // Same pattern as spr80RA_Change, but this grid's amount columns start one column later.
        txt80GGACash.Text = Conversions.ToString(0);
        txt80GGADonation.Text = Conversions.ToString(0);
        txt80GGAEligibleDon.Text = Conversions.ToString(0);
        txt80GGAOthMode.Text = Conversions.ToString(0);
        checked
        {
            short num = (short)(spr80GGA_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num; i = (short)(i + 1))
            {
                // Columns 7, 8, 9 and 10 map to cash, other-mode, total donation and eligible
                // amount. Column 9 is the per-row sum kept by spr80GGA_EditChange.
                txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
            }
        }
    }

    private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
    {
        // Keeps column 9 equal to columns 7 plus 8 for the edited row.
        spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
    }

    private void spr80RA_Leave(object sender, EventArgs e)
    {
        // Leave and Enter handlers come in pairs: entering a grid calls MaximiseSpread, and
        // leaving it calls MinimisedSprad on the same control. The pairs below follow this
        // pattern.
        MinimisedSprad(spr80RA);
    }

    private void spr80RA_Enter(object sender, EventArgs e)
    {
        MaximiseSpread(spr80RA);
    }

    private void spr80GGA_MouseDown(object sender, MouseEventArgs e)
    {
        // Records the clicked grid in the shared TPITRMod1.activeSpread field, overwriting any
        // grid recorded before. The other MouseDown handlers below do the same for their own
        // grids.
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
