/*
 * Event handlers for a tax-return form that keep derived figures in step as the user edits. Grid
 * Change handlers add up one column of a spread sheet into a text box. Text-box TextChanged
 * handlers add those boxes into higher totals, and the chain ends by writing cells of
 * sprCurrYearSetoff_Sheet1, rerunning sprCurrYearSetoff_Change and calling
 * Applicability_PartBTIB1. Other handlers add a row when the user moves forward past a sheet's
 * last cell, double a grid's height on Enter and halve it on Leave, fill dependent combo lists,
 * and save through clsSaveData. Mouse-down handlers record the clicked grid in the shared
 * TPITRMod1.activeSpread field.
 */
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
namespace ElveTra
{
  public partial class frmITR7_26 : Form
  {
    /// <summary>
    /// The Advance event fires when the user tries to move past the edge of the sheet. Only a
    /// forward move grows it, so tabbing off the last cell adds a row to type into. A backward
    /// advance leaves the row count unchanged.
    /// </summary>
    private void sprExmpIncomeUS1021_Advance(object sender, AdvanceEventArgs e)
    {
      if (!e.AdvanceNext)
        return;
      SheetView expr_13 = this.sprExmpIncomeUS1021_Sheet1;
      // The checked addition throws OverflowException rather than wrapping if RowCount is already
      // int.MaxValue.
      expr_13.RowCount = checked (expr_13.RowCount + 1);
    }

    /// <summary>
    /// Same grow-by-one-row behaviour as sprExmpIncomeUS1021_Advance, applied to the
    /// sprExmptIncomeUS1023C sheet.
    /// </summary>
    private void sprExmptIncomeUS1023C_Advance(object sender, AdvanceEventArgs e)
    {
      if (!e.AdvanceNext)
        return;
      SheetView expr_13 = this.sprExmptIncomeUS1023C_Sheet1;
      expr_13.RowCount = checked (expr_13.RowCount + 1);
    }

    private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
    {
      // Stores this grid in the shared TPITRMod1.activeSpread field, so any code reading that
      // field afterwards works on the grid the user last clicked.
      TPITRMod1.activeSpread = this.sprBankForeign;
    }

    /// <summary>
    /// Rebuilds the total of column 1 from scratch on every change, so edits and deletions are both
    /// reflected. The text box itself serves as the running accumulator.
    /// </summary>
    private void sprExmpIncomeUS1021_Change(object sender, ChangeEventArgs e)
    {
      // The box starts as an empty string. When the sheet has no non-empty rows, the loop never
      // runs and the box stays blank rather than showing "0".
      this.txtExmpIncomeUS1021.Text = "";
      // With no non-empty rows, num is -1 and the loop is skipped. The checked cast to short
      // throws if the count exceeds 32768 rows.
      short num = checked ((short) unchecked (this.sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1));
      short index = 0;
      while (index <= num)
      {
        // Val reads the leading numeric part of each value, and a cell with no numeric prefix adds
        // 0. For example, column 1 values 1000, 250.5 and "abc" give 1250.5.
        this.txtExmpIncomeUS1021.Text = Conversions.ToString(Conversion.Val(this.txtExmpIncomeUS1021.Text) + Conversion.Val(this.sprExmpIncomeUS1021_Sheet1.Cells[(int) index, 1].Value));
        checked { ++index; }
      }
    }

    /// <summary>
    /// Same column-1 summing as sprExmpIncomeUS1021_Change, writing into txtExmptIncomeUS1023C. The
    /// box is left blank when the sheet has no non-empty rows.
    /// </summary>
    private void sprExmptIncomeUS1023C_Change(object sender, ChangeEventArgs e)
    {
      this.txtExmptIncomeUS1023C.Text = "";
      short num = checked ((short) unchecked (this.sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1));
      short index = 0;
      while (index <= num)
      {
        this.txtExmptIncomeUS1023C.Text = Conversions.ToString(Conversion.Val(this.txtExmptIncomeUS1023C.Text) + Conversion.Val(this.sprExmptIncomeUS1023C_Sheet1.Cells[(int) index, 1].Value));
        checked { ++index; }
      }
    }

    /// <summary>
    /// Doubles the control's height and brings it in front of its siblings so the enlarged grid
    /// overlaps them. For example, a height of 150 becomes 300.
    /// </summary>
    private void MaximiseSpread(Control sprActiveCintrol)
    {
      // Val of the boxed height returns the same number as a double. Math.Round converts it back
      // to int, and the checked cast throws if the doubled height no longer fits in an int.
      sprActiveCintrol.Height = checked ((int) Math.Round(unchecked (Conversion.Val((object) sprActiveCintrol.Height) * 2.0)));
      sprActiveCintrol.BringToFront();
    }

    /// <summary>
    /// Undoes MaximiseSpread by halving the height, so each Enter must be paired with a Leave or
    /// the grid keeps growing. An even height round-trips exactly, such as 150 to 300 and back to
    /// 150. Math.Round rounds halves to even, so halving 151 gives 75.5, which becomes 76.
    /// </summary>
    private void MinimisedSprad(Control sprActiveCintrol)
    {
      sprActiveCintrol.Height = checked ((int) Math.Round(unchecked (Conversion.Val((object) sprActiveCintrol.Height) / 2.0)));
    }

    /// <summary>
    /// Enlarges this grid while it has focus. The Leave handler below shrinks it back.
    /// </summary>
    private void sprProjectOrInstDtls_Enter(object sender, EventArgs e)
    {
      this.MaximiseSpread((Control) this.sprProjectOrInstDtls);
    }

    private void sprProjectOrInstDtls_Leave(object sender, EventArgs e)
    {
      this.MinimisedSprad((Control) this.sprProjectOrInstDtls);
    }

    /// <summary>
    /// This Enter handler and the Leave handler below have empty bodies, so this grid keeps its
    /// size when focused.
    /// </summary>
    private void sprSchKPartB_Enter(object sender, EventArgs e)
    {
    }

    private void sprSchKPartB_Leave(object sender, EventArgs e)
    {
    }

    /// <summary>
    /// Enter/Leave pairs from here on follow the same pattern: double the grid's height on Enter
    /// and halve it on Leave.
    /// </summary>
    private void sprSchKPartC_Enter(object sender, EventArgs e)
    {
      this.MaximiseSpread((Control) this.sprSchKPartC);
    }

    private void sprSchKPartC_Leave(object sender, EventArgs e)
    {
      this.MinimisedSprad((Control) this.sprSchKPartC);
    }

    private void sprSchLAuthorName_Enter(object sender, EventArgs e)
    {
      this.MaximiseSpread((Control) this.sprSchLAuthorName);
    }

    private void sprSchLAuthorName_Leave(object sender, EventArgs e)
    {
      this.MinimisedSprad((Control) this.sprSchLAuthorName);
    }

    private void sprSchLNamePY_Enter(object sender, EventArgs e)
    {
      this.MaximiseSpread((Control) this.sprSchLNamePY);
    }

    private void sprSchLNamePY_Leave(object sender, EventArgs e)
    {
      this.MinimisedSprad((Control) this.sprSchLNamePY);
    }

    private void sprSchLContribution_Enter(object sender, EventArgs e)
    {
      this.MaximiseSpread((Control) this.sprSchLContribution);
    }

    private void sprSchLContribution_Leave(object sender, EventArgs e)
    {
      this.MinimisedSprad((Control) this.sprSchLContribution);
    }

    private void sprSchLRelativesName_Enter(object sender, EventArgs e)
    {
      this.MaximiseSpread((Control) this.sprSchLRelativesName);
    }

    private void sprSchLRelativesName_Leave(object sender, EventArgs e)
    {
      this.MinimisedSprad((Control) this.sprSchLRelativesName);
    }

    private void sprTDS16A_Enter(object sender, EventArgs e)
    {
      this.MaximiseSpread((Control) this.sprTDS16A);
    }

    private void sprTDS16A_Leave(object sender, EventArgs e)
    {
      this.MinimisedSprad((Control) this.sprTDS16A);
    }

    private void sprTDS26QB_Enter(object sender, EventArgs e)
    {
      this.MaximiseSpread((Control) this.sprTDS26QB);
    }

    private void sprTDS26QB_Leave(object sender, EventArgs e)
    {
      this.MinimisedSprad((Control) this.sprTDS26QB);
    }

    private void sprTCS_Enter(object sender, EventArgs e)
    {
      this.MaximiseSpread((Control) this.sprTCS);
    }

    private void sprTCS_Leave(object sender, EventArgs e)
    {
      this.MinimisedSprad((Control) this.sprTCS);
    }

    /// <summary>
    /// Recomputes the interest total from all five component boxes, not just the one that changed.
    /// For example, 4000 + 12000 + 0 + 500 + 0 gives 16500. Empty or non-numeric boxes count as 0.
    /// </summary>
    private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
    {
      this.txtInterestIncome.Text = Conversions.ToString(Conversion.Val(this.txtOSbnksaving.Text) + Conversion.Val(this.txtOSTermDeposit.Text) + Conversion.Val(this.txtOSTaxRefund.Text) + Conversion.Val(this.txtOSotherinterest.Text) + Conversion.Val(this.txtOSPassInc.Text));
    }

    /// <summary>
    /// Sums the five property and aggregate-value boxes into txtTot562x, which is one of the inputs
    /// to txtOtherGrossIncome in txtDividendsIncome_TextChanged.
    /// </summary>
    private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
    {
      this.txtTot562x.Text = Conversions.ToString(Conversion.Val(this.txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(this.txtimmovpropwithoutcons562x.Text) + Conversion.Val(this.txtimmovpropinadeqcons562x.Text) + Conversion.Val(this.txtanyotherpropwithoutcons562x.Text) + Conversion.Val(this.txtanyotherpropinadeqcons562x.Text));
    }

    /// <summary>
    /// Totals column 1 of sprOSSI into txtIncChrgAtSpecialRate. Unlike the exempt-income sheets,
    /// the box is reset to "0", so an empty sheet shows 0 rather than blank.
    /// </summary>
    private void sprOSSI_Change(object sender, ChangeEventArgs e)
    {
      this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
      short num = checked ((short) unchecked (this.sprOSSI_Sheet1.NonEmptyRowCount - 1));
      short index = 0;
      while (index <= num)
      {
        this.txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + Conversion.Val(this.sprOSSI_Sheet1.Cells[(int) index, 1].Value));
        checked { ++index; }
      }
    }

    /// <summary>
    /// Grows sprOSSI by one row on a forward advance past the last cell.
    /// </summary>
    private void sprOSSI_Advance(object sender, AdvanceEventArgs e)
    {
      if (!e.AdvanceNext)
        return;
      SheetView expr_13 = this.sprOSSI_Sheet1;
      expr_13.RowCount = checked (expr_13.RowCount + 1);
    }

    /// <summary>
    /// Gross other-source income is the sum of dividends, interest, rent, txtTot562x, the
    /// other-sources total and the disallowed-exemption box. For example, 10000 + 16500 + 0 + 0 +
    /// 2000 + 0 gives 28500.
    /// </summary>
    private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
    {
      this.txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(this.txtDividendsIncome.Text) + Conversion.Val(this.txtInterestIncome.Text) + Conversion.Val(this.txtRentalIncome.Text) + Conversion.Val(this.txtTot562x.Text) + Conversion.Val(this.txtOSOthers.Text) + Conversion.Val(this.txtOSIncDisallwnExmpUs10.Text));
    }

    /// <summary>
    /// Sums column 1 of sprOSOther into txtOSOthers, which feeds the gross other-source total
    /// above. An empty sheet leaves "0".
    /// </summary>
    private void sprOSOther_Change(object sender, ChangeEventArgs e)
    {
      this.txtOSOthers.Text = Conversions.ToString(0);
      short num = checked ((short) unchecked (this.sprOSOther_Sheet1.NonEmptyRowCount - 1));
      short index = 0;
      while (index <= num)
      {
        this.txtOSOthers.Text = Conversions.ToString(Conversion.Val(this.txtOSOthers.Text) + Conversion.Val(this.sprOSOther_Sheet1.Cells[(int) index, 1].Value));
        checked { ++index; }
      }
    }

    /// <summary>
    /// Adds the six boxes txtOS68 through txtOS69D into txtOSTot115BBE, which is then one of the
    /// terms of txtOSTotSI below.
    /// </summary>
    private void txtOS68_TextChanged(object sender, EventArgs e)
    {
      this.txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(this.txtOS68.Text) + Conversion.Val(this.txtOS69.Text) + Conversion.Val(this.txtOS69A.Text) + Conversion.Val(this.txtOS69B.Text) + Conversion.Val(this.txtOS69C.Text) + Conversion.Val(this.txtOS69D.Text));
    }

    /// <summary>
    /// Special-rate total equals lottery winnings + txtOSTot115BBE + the sprOSSI total +
    /// pass-through income + the DTAA total from sprOS2.
    /// </summary>
    private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
    {
      this.txtOSTotSI.Text = Conversions.ToString(Conversion.Val(this.txtWinningFromLotteries.Text) + Conversion.Val(this.txtOSTot115BBE.Text) + Conversion.Val(this.txtIncChrgAtSpecialRate.Text) + Conversion.Val(this.txtOS_SI_PassIncome.Text) + Conversion.Val(this.txtDTAA.Text));
    }

    /// <summary>
    /// Unlike the other summing handlers, this one totals column 0 and also fills column 9 of each
    /// row with the smaller of columns 5 and 8.
    /// </summary>
    private void sprOS2_Change(object sender, ChangeEventArgs e)
    {
      this.txtDTAA.Text = Conversions.ToString(0);
      short num = checked ((short) unchecked (this.sprOS2_Sheet1.NonEmptyRowCount - 1));
      short index = 0;
      while (index <= num)
      {
        this.txtDTAA.Text = Conversions.ToString(Conversion.Val(this.txtDTAA.Text) + Conversion.Val(this.sprOS2_Sheet1.Cells[(int) index, 0].Value));
        // Column 9 gets the text of column 5 when column 5's numeric value is lower, otherwise the
        // text of column 8. Ties therefore take column 8. For example, 3000 and 2500 give "2500".
        if (Conversion.Val(this.sprOS2_Sheet1.Cells[(int) index, 5].Value) < Conversion.Val(this.sprOS2_Sheet1.Cells[(int) index, 8].Value))
          this.sprOS2_Sheet1.Cells[(int) index, 9].Text = this.sprOS2_Sheet1.Cells[(int) index, 5].Text;
        else
          this.sprOS2_Sheet1.Cells[(int) index, 9].Text = this.sprOS2_Sheet1.Cells[(int) index, 8].Text;
        checked { ++index; }
      }
    }

    /// <summary>
    /// The section 57 deduction total is expenses + depreciation + interest expense. It is
    /// subtracted in txtOtherGrossIncome_TextChanged.
    /// </summary>
    private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
    {
      this.txtTotalSec57.Text = Conversions.ToString(Conversion.Val(this.txtExpensesSec57.Text) + Conversion.Val(this.txtDepreciationSec57.Text) + Conversion.Val(this.txtIntExp57.Text));
    }

    private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
    {
      // Net other-source income is gross minus the section 57 total, with the section 58 and 59
      // amounts added back. For example, 28500 - 3000 + 500 + 0 gives 26000, and the result may be
      // negative.
      this.txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(this.txtOtherGrossIncome.Text) - Conversion.Val(this.txtTotalSec57.Text) + Conversion.Val(this.txtOSDed58.Text) + Conversion.Val(this.txtOSDed59.Text));
    }

    /// <summary>
    /// Splits the net figure into income and loss. Positive income goes to txtOtherIncome and
    /// set-off cell [12,1]. A loss is stored as a positive amount in cell [0,4]. Zero takes the
    /// else branch and writes 0 everywhere.
    /// </summary>
    private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
    {
      if (Conversion.Val(this.txtIncomeFrmOthSrc.Text) > 0.0)
      {
        this.txtOtherIncome.Text = Conversions.ToString(Conversion.Val(this.txtIncomeFrmOthSrc.Text));
        this.sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = (object) Conversion.Val(this.txtIncomeFrmOthSrc.Text);
        // Clearing the opposite cell keeps only one of [12,1] and [0,4] non-zero at a time.
        this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = (object) 0;
      }
      else
      {
        this.txtOtherIncome.Text = Conversions.ToString(0);
        // Negating stores the loss as a positive amount. For example, net income of -5000 puts
        // 5000 in cell [0,4] and 0 in cell [12,1].
        this.sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = (object) -Conversion.Val(this.txtIncomeFrmOthSrc.Text);
        this.sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = (object) 0;
      }
      this.txtIncSplRate.Text = Conversions.ToString(Conversion.Val(this.txtOSTotSI.Text));
      // Other income from other sources equals the special-rate total plus the net figure when it
      // is not negative. A loss contributes 0 here, so 1200 with a net of -5000 gives 1200.
      // AddObject on the two boxed doubles yields their double sum.
      this.txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(
        (object) Conversion.Val(this.txtOSTotSI.Text),
        !(Conversion.Val(this.txtIncomeFrmOthSrc.Text) < 0.0) ? (object) Conversion.Val(this.txtIncomeFrmOthSrc.Text) : (object) 0));
      // Called directly with null sender and arguments so the set-off sheet recomputes from the
      // cells just written. It must run after those writes, and it relies on
      // sprCurrYearSetoff_Change not reading its parameters.
      this.sprCurrYearSetoff_Change((object) null, (ChangeEventArgs) null);
    }

    private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
    {
      // The race-horse balance is receipts minus the section 57 deduction, with the section 58 and
      // 59 amounts added back. For example, 50000 - 8000 + 0 + 0 gives 42000, and the result may
      // be negative.
      this.txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(this.txtReceiptRaceHorse.Text) - Conversion.Val(this.txtDeductionSec57RaceHorse.Text) + Conversion.Val(this.txtOSDed58RaceHor.Text) + Conversion.Val(this.txtOSDed59RaceHor.Text));
    }

    private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
    {
      // Race-horse income is the balance floored at 0, so a balance of -3000 shows 0.
      this.txtRaceHorseIncome.Text = Conversions.ToString(!(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) < 0.0) ? (object) Conversion.Val(this.txtBalanceRaceHorseIncome.Text) : (object) 0);
      // Adds the race-horse balance only when it is positive. The result is
      // txtOtherIncomeOthSource plus max(balance, 0), so 1200 and 42000 give 43200.
      this.txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(
        (object) Conversion.Val(this.txtOtherIncomeOthSource.Text),
        !(Conversion.Val(this.txtBalanceRaceHorseIncome.Text) > 0.0) ? (object) 0 : (object) Conversion.Val(this.txtBalanceRaceHorseIncome.Text)));
      // txtRaceHorseIncome was just set to a non-negative value, so this normally copies it into
      // set-off cell [13,1].
      if (Conversion.Val(this.txtRaceHorseIncome.Text) >= 0.0)
        this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = (object) Conversion.Val(this.txtRaceHorseIncome.Text);
      else
        this.sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = (object) 0;
      // The other-sources figure copied here excludes race-horse income, unlike
      // txtOtherSourceIncome above.
      this.txtIncomFromOtherSources.Text = Conversions.ToString(Conversion.Val(this.txtOtherIncomeOthSource.Text));
      // Runs last, after every box and cell above has been updated.
      this.Applicability_PartBTIB1();
    }

    /// <summary>
    /// Converts n to Roman numerals, upper case when bytCase is 1 and lower case otherwise. It
    /// works one decimal digit at a time from ones to hundreds, prepending each digit's symbols,
    /// then adds one 'M' per remaining thousand.
    /// </summary>
    private string FormatRoman(int n, byte bytCase)
    {
      string str;
      if (n == 0)
      {
        // Zero has no Roman form, so the plain string "0" is returned.
        str = "0";
      }
      else
      {
        string s1;
        if (bytCase == (byte) 1)
          s1 = "IVXLCDM";
        else
          s1 = "ivxlcdm";
        string s2 = s1;
        // Negative input is converted by magnitude and gets a "-" prefix at the end. Math.Abs
        // throws OverflowException for int.MinValue.
        int num1 = Math.Abs(n);
        string str1 = "";
        // Start points into the symbol string at the unit symbol for the current digit. Start+1 is
        // the five symbol and Start+2 is the ten symbol, with Start taking 1, 3 and 5 for ones,
        // tens and hundreds.
        int Start = 1;
        do
        {
          int num2 = num1 % 10;
          num1 /= 10;
          switch (num2)
          {
            case 0:
            case 1:
            case 2:
            case 3:
              // Digits 0 to 3 prepend that many unit symbols, so 3 adds "III" and 0 adds nothing.
              str1 = str1.PadLeft(checked (num2 + Strings.Len(str1)), Conversions.ToChar(Strings.Mid(s2, Start, 1)));
              break;
            case 4:
              str1 = Strings.Mid(s2, Start, 2) + str1;
              break;
            case 5:
            case 6:
            case 7:
            case 8:
              // Digits 5 to 8 prepend the five symbol followed by num2-5 unit symbols, so 7
              // becomes "VII".
              str1 = checked (Strings.Mid(s2, Start + 1, 1) + str1.PadLeft(num2 - 5 + Strings.Len(str1), Conversions.ToChar(Strings.Mid(s2, Start, 1))));
              break;
            case 9:
              // A 9 is written as unit then ten, such as "IX", "XC" or "CM".
              str1 = Strings.Mid(s2, Start, 1) + Strings.Mid(s2, checked (Start + 2), 1) + str1;
              break;
          }
          Start = checked (Start + 2);
        }
        while (Start <= 5);
        // Whatever remains after three digits is the count of thousands, written as that many
        // 'M's. Tracing 1994 gives "IV", then "XCIV", then "CMXCIV", and finally "MCMXCIV". 5000
        // gives "MMMMM". The 'M' is upper case whichever case was requested.
        string str2 = str1.PadLeft(checked (num1 + Strings.Len(str1)), 'M');
        if (n < 0)
          str2 = "-" + str2;
        str = str2;
      }
      return str;
    }

    /// <summary>
    /// When the chosen combo text has "|"-separated parts, the third part goes into column 0 and
    /// the second into column 1, while the first is dropped. For example, "x|y|z" gives column 0
    /// "z" and column 1 "y". The text must have at least three parts or indexing throws.
    /// </summary>
    private void sprBusinessActivity_ComboCloseUp(object sender, EditorNotifyEventArgs e)
    {
      // Read once before column 0 is overwritten. Once replaced, the cell holds no "|", so a later
      // close-up on the same text returns early.
      string strA = this.sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
      if (!strA.Contains("|"))
        return;
      this.sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strA, "|", -1, CompareMethod.Binary)[2]);
      this.sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strA, "|", -1, CompareMethod.Binary)[1]);
    }

    private void sprSchET_Change(object sender, ChangeEventArgs e)
    {
      // Copies the value of row 13, column 2 of the schedule sheet. Non-numeric content gives 0.
      this.txtIncChrgbleUS13B.Text = Conversions.ToString(Conversion.Val(this.sprSchET_Sheet1.Cells[13, 2].Value));
    }

    private void sprBusinessActivity_MouseDown(object sender, MouseEventArgs e)
    {
      TPITRMod1.activeSpread = this.sprBusinessActivity;
    }

    /// <summary>
    /// When TPITRMod1.blnImportITR is set, the data is saved with no confirmation and no success
    /// message. Otherwise the user must answer Yes before saving, and the success message appears
    /// only on that path.
    /// </summary>
    private void btnSaveToComputation_Click(object sender, EventArgs e)
    {
      if (TPITRMod1.blnImportITR)
      {
        new clsSaveData().SaveToDataBase("7");
      }
      else
      {
        if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes)
          return;
        new clsSaveData().SaveToDataBase("7");
        int num3 = (int) Interaction.MsgBox((object) "Data Saved Successfully..", MsgBoxStyle.OkOnly);
      }
    }

    private void txtDonationChargable_TextChanged(object sender, EventArgs e)
    {
      // Passing the text through Val and back normalises it to a number, so "abc" becomes "0" and
      // "12abc" becomes "12".
      this.txtAnonymousDonations.Text = Conversions.ToString(Conversion.Val(this.txtDonationChargable.Text));
    }

    private void sprProjectOrInstDtls_ComboCloseUp(object sender, EditorNotifyEventArgs e)
    {
      // Only a close-up in column 1 (the category) rebuilds the sub-classification list. The
      // checked cast of the row to short throws above 32767.
      if ((int) e.Column != 1)
        return;
      this.ClassificationCode(checked ((short) e.Row));
    }

    /// <summary>
    /// Rebuilds the column-2 combo list of row intR from the category text in column 1. Each item
    /// has the form "label-code", with the code after the last hyphen. The items are the same
    /// strings that GetProjectCode returns for those codes.
    /// </summary>
    private void ClassificationCode(short intR)
    {
      string[] strArray = (string[]) null;
      ComboBoxCellType comboBoxCellType = new ComboBoxCellType();
      comboBoxCellType.ListWidth = 0;
      comboBoxCellType.MaxDrop = 15;
      comboBoxCellType.Editable = true;
      // Column 2 is cleared first so a selection made under a previous category does not stay in
      // the cell.
      this.sprProjectOrInstDtls_Sheet1.Cells[(int) intR, 2].Text = "";
      string Expression = this.sprProjectOrInstDtls_Sheet1.Cells[(int) intR, 1].Text;
      switch (Expression)
      {
        case "CHARITABLERELIGIOUS":
          strArray = new string[8]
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
          strArray = new string[4]
          {
            "Scientific Research-iiiA",
            "Social Research-iiiB",
            "Statistical research-iiiC",
            "Any other research-iiiD"
          };
          break;
        case "NEWSAGENCY":
          strArray = new string[1]{ "News Agency-NEWSAGENCY" };
          break;
        case "PROFESSIONALBODIES":
          strArray = new string[10]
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
          strArray = new string[1]{ "Trade union-TRADEUNION" };
          break;
        case "POLITICAL":
          strArray = new string[1]
          {
            "Political party-POLITICAL_PARTY"
          };
          break;
        case "ELECTORALTRUST":
          strArray = new string[1]{ "Electoral trust-ELECTORALTRUST" };
          break;
        case "OTHERS":
          strArray = new string[3]
          {
            "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA",
            "Infrastructure Debt fund u/s 1047-ixB",
            "Any other-OTH"
          };
          break;
      }
      // A category text not listed in the switch leaves strArray null, and that null becomes the
      // combo's item list.
      comboBoxCellType.Items = strArray;
      this.sprProjectOrInstDtls_Sheet1.Cells[(int) intR, 2].CellType = (ICellType) comboBoxCellType;
    }

    /// <summary>
    /// Maps a stored code to its "label-code" display string using a case-sensitive binary
    /// comparison, since the text-compare flag is false. For example, "vC" returns
    /// "Accountancy-vC". An unrecognised code returns null.
    /// </summary>
    private string GetProjectCode(string strCode)
    {
      string str = (string) null;
      if (Operators.CompareString(strCode, "iA", false) == 0)
        str = "Relief of the poor-iA";
      else if (Operators.CompareString(strCode, "iB", false) == 0)
        str = "Education-iB";
      else if (Operators.CompareString(strCode, "iC", false) == 0)
        str = "Medical Relief-iC";
      else if (Operators.CompareString(strCode, "iD", false) == 0)
        str = "Preservation of environment including watersheds, forests and  wildlife-iD";
      else if (Operators.CompareString(strCode, "iE", false) == 0)
        str = "Preservation of monuments or places or objects of artistic or historic interest-iE";
      else if (Operators.CompareString(strCode, "iF", false) == 0)
        str = "Object of general public utility-iF";
      else if (Operators.CompareString(strCode, "iG", false) == 0)
        str = "Development of khadi or village industries-iG";
      else if (Operators.CompareString(strCode, "RELIGIOUS", false) == 0)
        str = "Religious-RELIGIOUS";
      else if (Operators.CompareString(strCode, "iiiA", false) == 0)
        str = "Scientific Research-iiiA";
      else if (Operators.CompareString(strCode, "iiiB", false) == 0)
        str = "Social Research-iiiB";
      else if (Operators.CompareString(strCode, "iiiC", false) == 0)
        str = "Statistical research-iiiC";
      else if (Operators.CompareString(strCode, "iiiD", false) == 0)
        str = "Any other research-iiiD";
      else if (Operators.CompareString(strCode, "NEWSAGENCY", false) == 0)
        str = "News Agency-NEWSAGENCY";
      else if (Operators.CompareString(strCode, "vA", false) == 0)
        str = "Law-vA";
      else if (Operators.CompareString(strCode, "vB", false) == 0)
        str = "Medicine-vB";
      else if (Operators.CompareString(strCode, "vC", false) == 0)
        str = "Accountancy-vC";
      else if (Operators.CompareString(strCode, "vD", false) == 0)
        str = "Engineering-vD";
      else if (Operators.CompareString(strCode, "vE", false) == 0)
        str = "Architecture-vE";
      else if (Operators.CompareString(strCode, "vF", false) == 0)
        str = "Company secretaries-vF";
      else if (Operators.CompareString(strCode, "vG", false) == 0)
        str = "Chemistry-vG";
      else if (Operators.CompareString(strCode, "vH", false) == 0)
        str = "Materials management-vH";
      else if (Operators.CompareString(strCode, "vI", false) == 0)
        str = "Town planning-vI";
      else if (Operators.CompareString(strCode, "vJ", false) == 0)
        str = "Any other profession-vJ";
      else if (Operators.CompareString(strCode, "TRADEUNION", false) == 0)
        str = "Trade union-TRADEUNION";
      else if (Operators.CompareString(strCode, "POLITICAL_PARTY", false) == 0)
        str = "Political party-POLITICAL_PARTY";
      else if (Operators.CompareString(strCode, "ELECTORALTRUST", false) == 0)
        str = "Electoral trust-ELECTORALTRUST";
      else if (Operators.CompareString(strCode, "ixA", false) == 0)
        str = "Specified income arising to a body/authority/Board/Trust/Commission u/s 1046-ixA";
      else if (Operators.CompareString(strCode, "ixB", false) == 0)
        str = "Infrastructure Debt fund u/s 1047-ixB";
      else if (Operators.CompareString(strCode, "OTH", false) == 0)
        str = "Any Other-OTH";
      // Exactly one branch can match because all codes differ. No match leaves str null.
      return str;
    }

    /// <summary>
    /// Grows sprDtlsSHEndPreviousYearUC by one row when the user advances forward past its last
    /// cell.
    /// </summary>
    private void sprDtlsSHEndPreviousYearUC_Advance(object sender, AdvanceEventArgs e)
    {
      if (!e.AdvanceNext)
        return;
      SheetView expr_13 = this.sprDtlsSHEndPreviousYearUC_Sheet1;
      expr_13.RowCount = checked (expr_13.RowCount + 1);
    }
  }
}
