/*
 * Copies the brought-forward loss set-off schedule from a parsed return object into the
 * sprSetoffBfLosses grid on this form. Each income head fills one fixed row, from 0 to 13. Column
 * 1 holds the head's income after current-year loss set-off, column 2 the earlier-year loss set
 * off against it, and column 3 what remains. Rows 14 and 15 take the two totals. Every figure goes
 * through Conversion.Val, so only the number at the start of the text is kept.
 */
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
  public partial class frmITR2U_25 : Form
  {
    /// <summary>
    /// Only reads objJSon and writes grid cells. The row and column numbers are fixed, so they must
    /// match the sheet's layout; adding or moving a row in the sheet means renumbering every later
    /// block here.
    /// </summary>
    private void ImportScheduleBFLA(ref ITR2U_25MainJson objJSon)
    {
      // When the schedule is absent, the grid is left exactly as it was, not cleared. When it is
      // present, every head object and its IncBFLA are read without null checks, so all of them
      // must exist.
      if (objJSon.ITR.ITR2.ScheduleBFLA != null)
      {
        // The row cursor is a short and is cast to int for each cell index.
        short num = 0;
        // Val keeps the leading number and drops the rest, then ToString turns it back into text.
        // For example, "1500.75abc" becomes 1500.75 and is shown as "1500.75", while "abc" becomes
        // 0 and is shown as "0".
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        // The Salary row writes no column 2, so that cell keeps whatever it already held. The
        // house-property row below fills all three columns.
        num = (short) 1;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        // Rows 2 to 6 are the short-term capital gain heads. Each one fills all three columns in
        // the same order as the house-property row.
        num = (short) 2;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        num = (short) 3;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        num = (short) 4;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        num = (short) 5;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        num = (short) 6;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        // Rows 7 to 10 are the long-term capital gain heads and follow the same three-column
        // pattern.
        num = (short) 7;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        num = (short) 8;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        num = (short) 9;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        num = (short) 10;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        // Like the Salary row, this row and row 13 write only columns 1 and 3. Column 2 is not
        // touched for them.
        num = (short) 11;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        num = (short) 12;
        // This row, unlike rows 11 and 13, also fills column 2 from BFlossPrevYrUndSameHeadSetoff.
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        num = (short) 13;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA));
        this.sprSetoffBfLosses_Sheet1.Cells[(int) num, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
        // Row 14 holds the total brought-forward loss set off, in column 2 only. It is assigned
        // through Value as the number from Val, not through Text, so the cell gets a number rather
        // than a formatted string.
        short index = 14;
        this.sprSetoffBfLosses_Sheet1.Cells[(int) index, 2].Value = Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
        // Row 15, column 3 takes the income left for the year after both current-year and
        // brought-forward set-off. Like row 14, it is assigned as a number through Value, using a
        // literal row index.
        this.sprSetoffBfLosses_Sheet1.Cells[15, 3].Value = Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
      }
    }
  }
}
