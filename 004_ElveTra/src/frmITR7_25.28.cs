/*
 * Event handlers and helpers for a tax-return schedule form built from FarPoint spreads and text
 * boxes. Most handlers recompute a total text box from its input boxes or from column values of a
 * spread, so typing anywhere refreshes the totals downstream. Income from other sources flows from
 * the interest, property and other-income totals into txtOtherGrossIncome, then
 * txtIncomeFrmOthSrc, then txtOtherIncomeOthSource, and from there into cells of sprCurrYearSetoff
 * and txtIncomFromOtherSources. Other handlers grow spreads by a row on forward navigation, double
 * a spread's height while it has focus, refill classification combos, and hand the form's data to
 * clsSaveData under form type "7".
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json.Linq;
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// When the user moves forward past the end of the sheet (AdvanceNext true), one row is
        /// appended so entry can go on without a separate add-row action; the checked addition
        /// throws OverflowException instead of wrapping.
        /// </summary>
        private void sprExmpIncomeUS1021_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprExmpIncomeUS1021_Sheet1.RowCount = checked(sprExmpIncomeUS1021_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Grows this spread by one row on forward advance, exactly like the 10(21) spread above.
        /// </summary>
        private void sprExmptIncomeUS1023C_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprExmptIncomeUS1023C_Sheet1.RowCount = checked(sprExmptIncomeUS1023C_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// Records this spread in the shared TPITRMod1.activeSpread field on any mouse press, so
        /// module code that works on "the active spread" acts on this one.
        /// </summary>
        private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }

        /// <summary>
        /// Rebuilds the 10(21) total from scratch on every cell change by summing column 1 of every
        /// row up to the non-empty row count, so edits and deletions are both reflected.
        /// </summary>
        private void sprExmpIncomeUS1021_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExmpIncomeUS1021.Text = "";
            // With no non-empty rows lastRow is -1, the loop never runs and the total stays empty;
            // the checked short cast throws OverflowException if the count exceeds the short
            // range.
            short lastRow = checked((short)(sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1));
            for (short row = 0; row <= lastRow; row = checked((short)(row + 1)))
            {
                // Val of the empty starting text is 0, so the first pass yields just the first
                // cell's number; non-numeric cells contribute 0.
                txtExmpIncomeUS1021.Text = Conversions.ToString(Conversion.Val(txtExmpIncomeUS1021.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmpIncomeUS1021_Sheet1.Cells[row, 1].Value)));
            }
        }

        /// <summary>
        /// Same summing rule as the 10(21) handler, applied to column 1 of the 10(23C) spread.
        /// </summary>
        private void sprExmptIncomeUS1023C_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExmptIncomeUS1023C.Text = "";
            short lastRow = checked((short)(sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1));
            for (short row = 0; row <= lastRow; row = checked((short)(row + 1)))
            {
                txtExmptIncomeUS1023C.Text = Conversions.ToString(Conversion.Val(txtExmptIncomeUS1023C.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprExmptIncomeUS1023C_Sheet1.Cells[row, 1].Value)));
            }
        }

        /// <summary>
        /// Doubles the control's height and raises it above overlapping controls so it can show
        /// more rows while in use; a 120-pixel spread becomes 240.
        /// </summary>
        private void MaximiseSpread(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val((object)sprActiveCintrol.Height) * 2.0));
            sprActiveCintrol.BringToFront();
        }

        /// <summary>
        /// Halves the height, undoing MaximiseSpread when the two calls are paired; 240 returns to
        /// 120, and since a doubled height is even the rounding is exact.
        /// </summary>
        private void MinimisedSprad(Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = checked((int)Math.Round(Conversion.Val((object)sprActiveCintrol.Height) / 2.0));
        }

        /// <summary>
        /// Entering the audit spread enlarges sprProjectOrInstDtls, not the audit spread itself,
        /// and the matching Leave handler shrinks that same control.
        /// </summary>
        private void sprAuditSec_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprProjectOrInstDtls);
        }

        private void sprAuditSec_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprProjectOrInstDtls);
        }

        private void sprSchKPartB_Enter(object sender, EventArgs e)
        {
        }

        private void sprSchKPartB_Leave(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Each Enter/Leave pair from here on doubles its spread on focus and halves it on leaving;
        /// a second Enter without a Leave between them would double the height again.
        /// </summary>
        private void sprSchKPartC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchKPartC);
        }

        private void sprSchKPartC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchKPartC);
        }

        private void sprSchLAuthorName_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchLAuthorName);
        }

        private void sprSchLAuthorName_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchLAuthorName);
        }

        private void sprSchLNamePY_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchLNamePY);
        }

        private void sprSchLNamePY_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchLNamePY);
        }

        private void sprSchLContribution_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchLContribution);
        }

        private void sprSchLContribution_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchLContribution);
        }

        private void sprSchLRelativesName_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchLRelativesName);
        }

        private void sprSchLRelativesName_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchLRelativesName);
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

        private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
        {
            // Interest income is the sum of the five interest boxes, each read with Val so an
            // empty box counts as 0; for example 1000, 250.5 and three empty boxes give "1250.5".
            txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text));
        }

        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
        {
            // Totals the five property and receipt amounts into txtTot562x, with empty or
            // non-numeric boxes counting as 0.
            txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
        }

        private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Starts the special-rate total at "0" and adds column 1 of every non-empty row, so an
            // empty sheet leaves "0".
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            short lastRow = checked((short)(sprOSSI_Sheet1.NonEmptyRowCount - 1));
            for (short row = 0; row <= lastRow; row = checked((short)(row + 1)))
            {
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSSI_Sheet1.Cells[row, 1].Value)));
            }
        }

        /// <summary>
        /// Appends a row on forward advance past the end of the special-income spread.
        /// </summary>
        private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSSI_Sheet1.RowCount = checked(sprOSSI_Sheet1.RowCount + 1);
            }
        }

        private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
        {
            // Gross other income adds dividends to totals kept by other handlers (interest,
            // property receipts, spread-based others) plus the disallowed-exemption box.
            txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOSIncDisallwnExmpUs10.Text));
        }

        private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Recomputes txtOSOthers from column 1 of every non-empty row of sprOSOther, starting
            // from "0".
            txtOSOthers.Text = Conversions.ToString(0);
            short lastRow = checked((short)(sprOSOther_Sheet1.NonEmptyRowCount - 1));
            for (short row = 0; row <= lastRow; row = checked((short)(row + 1)))
            {
                txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOSOther_Sheet1.Cells[row, 1].Value)));
            }
        }

        private void txtOS68_TextChanged(object sender, EventArgs e)
        {
            // Adds the six 68–69D amounts into the 115BBE total, which in turn feeds the
            // special-rate total below.
            txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
        }

        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            // The total of special-rate income combines lottery winnings, the 115BBE total, the
            // special-rate spread total, pass-through income and the DTAA total.
            txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtDTAA.Text));
        }

        private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The DTAA total is rebuilt from column 0 of each non-empty row, and in the same pass
            // column 9 of each row is refreshed.
            txtDTAA.Text = Conversions.ToString(0);
            short lastRow = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
            for (short row = 0; row <= lastRow; row = checked((short)(row + 1)))
            {
                txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[row, 0].Value)));
                // Column 9 takes the smaller of the numeric values in columns 5 and 8; for example
                // 1200 and 900 give "900", and on a tie column 8 is copied. The cell text is
                // copied, not the parsed number.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[row, 5].Value)) < Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS2_Sheet1.Cells[row, 8].Value)))
                {
                    sprOS2_Sheet1.Cells[row, 9].Text = sprOS2_Sheet1.Cells[row, 5].Text;
                }
                else
                {
                    sprOS2_Sheet1.Cells[row, 9].Text = sprOS2_Sheet1.Cells[row, 8].Text;
                }
            }
        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            // Total section 57 deductions are the sum of expenses, depreciation and interest.
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtIntExp57.Text));
        }

        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
        {
            // Evaluated left to right: gross minus section 57 total, then plus the 58 and 59
            // amounts; for example 50000, 8000, 1000 and 500 give "43500".
            txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text));
        }

        /// <summary>
        /// Splits the net other-source figure into a positive part and a loss part, writes them
        /// into the set-off spread, then derives the other-income total and triggers the set-off
        /// recalculation.
        /// </summary>
        private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
        {
            // A positive figure goes to txtOtherIncome and set-off cell [12,1] with the loss cell
            // [0,4] zeroed; any other value takes the else branch.
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0.0)
            {
                txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = 0;
            }
            else
            {
                txtOtherIncome.Text = Conversions.ToString(0);
                // A loss is stored as a positive amount in cell [0,4]; for example -5000 stores
                // 5000 while txtOtherIncome and cell [12,1] become 0.
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = -Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = 0;
            }
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
            // Other income from other sources is the special-rate total plus the net figure
            // clamped at 0, so a loss never reduces it; for example 2000 and -5000 give "2000".
            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0.0, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
            // The set-off handler is called directly with null sender and arguments so the
            // spread's totals reflect the cells just written.
            sprCurrYearSetoff_Change(null, null);
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            // Race-horse balance is receipts minus section 57 deductions, plus the 58 and 59
            // amounts, evaluated left to right.
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            // Race-horse income is the balance clamped at 0, so a loss shows as "0".
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0.0, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            // Adds only a positive race-horse balance to txtOtherIncomeOthSource; for example
            // 10000 and -3000 give "10000".
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0.0, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
            if (Conversion.Val(txtRaceHorseIncome.Text) >= 0.0)
            {
                // Writes the clamped race-horse income into set-off cell [13,1].
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Conversion.Val(txtRaceHorseIncome.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
            }
            // Mirrors the other-source total into txtIncomFromOtherSources before
            // Applicability_PartBTIB1 runs, so that call sees the updated values.
            txtIncomFromOtherSources.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text));
            Applicability_PartBTIB1();
        }

        /// <summary>
        /// Converts an integer to Roman numerals, uppercase when bytCase is 1 and lowercase for any
        /// other value; zero gives "0" and a negative number gets a leading minus.
        /// </summary>
        private string FormatRoman(int n, byte bytCase)
        {
            string result;
            if (n == 0)
            {
                result = "0";
            }
            else
            {
                string letters;
                if (bytCase == 1)
                {
                    letters = "IVXLCDM";
                }
                else
                {
                    letters = "ivxlcdm";
                }

                // Digits are taken from the absolute value, least significant first, and each
                // digit's numeral is prepended to what is already built.
                int remaining = Math.Abs(n);
                string roman = "";
                int pos = 1;
                // pos indexes the ones letter of the current decade in letters: 1 for units
                // (I,V,X), 3 for tens (X,L,C), 5 for hundreds (C,D,M); the loop runs exactly three
                // times.
                do
                {
                    int digit = remaining % 10;
                    remaining /= 10;
                    if (digit >= 0 && digit <= 3)
                    {
                        // For 0–3 PadLeft prepends that many copies of the ones letter; digit 0
                        // adds nothing.
                        roman = roman.PadLeft(checked(digit + Strings.Len(roman)), Conversions.ToChar(Strings.Mid(letters, pos, 1)));
                    }
                    else if (digit == 4)
                    {
                        // For 4 the two letters at pos, such as "IV" or "XL", are prepended.
                        roman = Strings.Mid(letters, pos, 2) + roman;
                    }
                    else if (digit >= 5 && digit <= 8)
                    {
                        // For 5–8 the five letter goes in front of digit-5 copies of the ones
                        // letter; 7 in units becomes "VII".
                        roman = Strings.Mid(letters, checked(pos + 1), 1) + roman.PadLeft(checked(digit - 5 + Strings.Len(roman)), Conversions.ToChar(Strings.Mid(letters, pos, 1)));
                    }
                    else if (digit == 9)
                    {
                        // For 9 the ones letter precedes the letter two places on, such as "IX" or
                        // "CM".
                        roman = Strings.Mid(letters, pos, 1) + Strings.Mid(letters, checked(pos + 2), 1) + roman;
                    }

                    pos = checked(pos + 2);
                }
                while (pos <= 5);
                // Whatever is left after the hundreds is the thousands count, written as that many
                // M's with no upper limit; 1994 traces to "IV", then "XCIV", then "CMXCIV", then
                // "MCMXCIV", and 5000 gives "MMMMM".
                roman = roman.PadLeft(checked(remaining + Strings.Len(roman)), 'M');
                if (n < 0)
                {
                    roman = "-" + roman;
                }

                result = roman;
            }
            return result;
        }

        /// <summary>
        /// After a combo closes in column 0, a selection of the form "x | code | description" is
        /// split so column 0 keeps the description and column 1 the code, both trimmed.
        /// </summary>
        private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string selected = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            // Text without a bar is left as it is; text with a bar needs at least three parts, or
            // the index 2 lookup throws.
            if (selected.Contains("|"))
            {
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(selected, "|", -1, CompareMethod.Binary)[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(selected, "|", -1, CompareMethod.Binary)[1]);
            }
        }

        private void sprSchET_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Copies the numeric value of cell [13,2] of the schedule spread into
            // txtIncChrgbleUS13B, with non-numeric content becoming 0.
            txtIncChrgbleUS13B.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchET_Sheet1.Cells[13, 2].Value)));
        }

        private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBusinessActivity;
        }

        /// <summary>
        /// Writes the form's data through clsSaveData under form type "7", replacing existing
        /// computation data.
        /// </summary>
        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            // During an ITR import the save happens at once, with no confirmation and no success
            // message.
            if (TPITRMod1.blnImportITR)
            {
                clsSaveData modITRData = new clsSaveData();
                modITRData.SaveToDataBase("7");
                return;
            }
            // Otherwise the save runs only when the user answers Yes, and a confirmation box
            // follows it.
            if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                clsSaveData modITRData = new clsSaveData();
                modITRData.SaveToDataBase("7");
                Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly, null);
            }
        }

        private void txtDonationChargable_TextChanged(object sender, EventArgs e)
        {
            // Mirrors the chargeable donation amount into txtAnonymousDonations as a number, so
            // non-numeric text becomes "0".
            txtAnonymousDonations.Text = Conversions.ToString(Conversion.Val(txtDonationChargable.Text));
        }

        private void sprProjectOrInstDtls_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Only a change of category in column 1 rebuilds the classification combo in column 2
            // of that row; the checked cast to short throws OverflowException for rows beyond the
            // short range.
            if (e.Column == 1)
            {
                ClassificationCode(checked((short)e.Row));
            }
        }

        /// <summary>
        /// Gives column 2 of row intR a fresh combo whose items depend on the category text in
        /// column 1, clearing any earlier classification so it can't disagree with the new
        /// category.
        /// </summary>
        private void ClassificationCode(short intR)
        {
            string[] items = null;
            FarPoint.Win.Spread.CellType.ComboBoxCellType comboBoxCellType = new FarPoint.Win.Spread.CellType.ComboBoxCellType();
            // ListWidth 0 keeps the drop list at the cell's width, at most 15 entries show before
            // scrolling, and Editable lets the user type a value.
            comboBoxCellType.ListWidth = 0;
            comboBoxCellType.MaxDrop = 15;
            comboBoxCellType.Editable = true;
            sprProjectOrInstDtls_Sheet1.Cells[intR, 2].Text = "";
            string category = sprProjectOrInstDtls_Sheet1.Cells[intR, 1].Text;
            // The category must match one of the upper-case keys exactly; any other text leaves
            // items null.
            switch (category)
            {
                case "CHARITABLERELIGIOUS":
                    // Every item has the form "description-code", with the code after the final
                    // hyphen; GetProjectCode maps such codes back to these strings.
                    items = new string[]
                    {
                        "Relief of the poor-iA",
                        "Education-iB",
                        "Medical Relief-iC",
                        "Preservation of environment including watersheds, forests and  wildlife-iD",
                        "Preservation of monuments or places or objects of artistic or historic interest-iE",
                        "Object of general public utility-iF",
                        "YOGA-YOGA",
                        "Religious-RELIGIOUS"
                    };
                    break;
                case "RESEARCH":
                    items = new string[]
                    {
                        "Scientific Research-iiiA",
                        "Social Research-iiiB",
                        "Statistical research-iiiC",
                        "Any other research-iiiD"
                    };
                    break;
                case "NEWSAGENCY":
                    items = new string[] { "News Agency-NEWSAGENCY" };
                    break;
                case "PROFESSIONALBODIES":
                    items = new string[]
                    {
                        "Law-vA",
                        "Medicine-vB",
                        "Accountancy-vC",
                        "Engineering-vD",
                        "Architecture-vE",
                        "Company secretaries-vF",
                        "Chemistry-vG",
                        "Materials management-vH",
                        "Town planning-vI",
                        "Any other profession-vJ"
                    };
                    break;
                case "TRADEUNION":
                    items = new string[] { "Trade union-TRADEUNION" };
                    break;
                case "POLITICAL":
                    items = new string[] { "Political party-POLITICAL_PARTY" };
                    break;
                case "ELECTORALTRUST":
                    items = new string[] { "Electoral trust-ELECTORALTRUST" };
                    break;
                case "OTHERS":
                    items = new string[]
                    {
                        "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA",
                        "Infrastructure Debt fund u/s 1047-ixB",
                        "Any other-OTH"
                    };
                    break;
            }
            comboBoxCellType.Items = items;
            sprProjectOrInstDtls_Sheet1.Cells[intR, 2].CellType = comboBoxCellType;
        }

        /// <summary>
        /// Turns a stored classification code back into its display string, for example "vC" gives
        /// "Accountancy-vC"; the match is case-sensitive and an unknown code returns null.
        /// </summary>
        private string GetProjectCode(string strCode)
        {
            string result = null;
            switch (strCode)
            {
                case "iA": result = "Relief of the poor-iA"; break;
                case "iB": result = "Education-iB"; break;
                case "iC": result = "Medical Relief-iC"; break;
                case "iD": result = "Preservation of environment including watersheds, forests and  wildlife-iD"; break;
                case "iE": result = "Preservation of monuments or places or objects of artistic or historic interest-iE"; break;
                case "iF": result = "Object of general public utility-iF"; break;
                case "iG": result = "Development of khadi or village industries-iG"; break;
                case "RELIGIOUS": result = "Religious-RELIGIOUS"; break;
                case "iiiA": result = "Scientific Research-iiiA"; break;
                case "iiiB": result = "Social Research-iiiB"; break;
                case "iiiC": result = "Statistical research-iiiC"; break;
                case "iiiD": result = "Any other research-iiiD"; break;
                case "NEWSAGENCY": result = "News Agency-NEWSAGENCY"; break;
                case "vA": result = "Law-vA"; break;
                case "vB": result = "Medicine-vB"; break;
                case "vC": result = "Accountancy-vC"; break;
                case "vD": result = "Engineering-vD"; break;
                case "vE": result = "Architecture-vE"; break;
                case "vF": result = "Company secretaries-vF"; break;
                case "vG": result = "Chemistry-vG"; break;
                case "vH": result = "Materials management-vH"; break;
                case "vI": result = "Town planning-vI"; break;
                case "vJ": result = "Any other profession-vJ"; break;
                case "TRADEUNION": result = "Trade union-TRADEUNION"; break;
                case "POLITICAL_PARTY": result = "Political party-POLITICAL_PARTY"; break;
                case "ELECTORALTRUST": result = "Electoral trust-ELECTORALTRUST"; break;
                case "ixA": result = "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA"; break;
                case "ixB": result = "Infrastructure Debt fund u/s 1047-ixB"; break;
                case "OTH": result = "Any Other-OTH"; break;
            }
            return result;
        }

        /// <summary>
        /// Appends a row to the shareholder-details spread when the user advances past its end.
        /// </summary>
        private void sprDtlsSHEndPreviousYearUC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprDtlsSHEndPreviousYearUC_Sheet1.RowCount = checked(sprDtlsSHEndPreviousYearUC_Sheet1.RowCount + 1);
            }
        }
    }
}
