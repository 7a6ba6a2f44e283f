/*
 * Copies the brought-forward loss set-off schedule from a parsed return object into the
 * sprSetoffBfLosses_Sheet1 grid on this form. ImportScheduleBFLA writes one grid row per income
 * head in a fixed order, then adds two total rows. Each value goes through Conversion.Val before
 * it reaches a cell. The grid's row layout must match the row numbers used here.
 */
using System.Xml.XPath;


using BriteRex.API21;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS.XML;
using Syncfusion.DocIO.Rendering;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.Windows.Forms;
using Configuration = System.Configuration;
using OpenQA.Selenium;
using FarPoint.Win.Spread;


namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
		/// <summary>
		/// Reads objJSon.ITR.ITR2.ScheduleBFLA without changing it. Column 1 gets
		/// IncOfCurYrUndHeadFromCYLA, column 2 gets BFlossPrevYrUndSameHeadSetoff and column 3 gets
		/// IncOfCurYrAfterSetOffBFLosses. Rows 0 to 13 are income heads, and rows 14 and 15 hold
		/// totals.
		/// </summary>
		void ImportScheduleBFLA(ref ITR2_25MainJson objJSon)
		{
			// importing BFLA
			if (!(objJSon.ITR.ITR2.ScheduleBFLA == null))
			{
				short I = 0;
				// Conversion.Val reads the leading number of the value, so text such as "1500"
				// becomes 1500 and then the cell text "1500". Text with no leading digits becomes
				// 0.
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				// The salary row fills only columns 1 and 3, and its column 2 cell is never
				// touched.
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.Salary.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				I = 1;
				// HP is the first optional head checked here. When it is null, row 1 keeps its
				// previous contents rather than being cleared.
				if (!(objJSon.ITR.ITR2.ScheduleBFLA.HP == null))
				{
					sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrUndHeadFromCYLA));
					sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
					sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.HP.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
				}

				// Rows 2 to 10 hold the capital-gains heads in this order: STCG15Per, STCG20Per,
				// STCG30Per, STCGAppRate, STCGDTAARate, LTCG10Per, LTCG12_5Per, LTCG20Per,
				// LTCGDTAARate. Moving a head means changing both its row number here and the grid
				// layout.
				I = 2;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG15Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				// Fills all three columns for the STCG20Per head, the same way as row 2.
				I = 3;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				I = 4;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCG30Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				I = 5;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGAppRate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				I = 6;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.STCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				I = 7;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG10Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				// Row 8 takes the LTCG12_5Per head and fills all three columns.
				I = 8;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG12_5Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG12_5Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				I = 9;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCG20Per.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				// LTCGDTAARate is the last capital-gains head and fills row 10.
				I = 10;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.LTCGDTAARate.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
				

				// Row 11, like the salary row, fills only columns 1 and 3.
				I = 11;
				sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
				sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcExclRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));

				I = 12;
				// OthSrcRaceHorse is optional. When it is null, row 12 is left unchanged.
				if (!(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse == null))
				{
					sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrUndHeadFromCYLA));
					sprSetoffBfLosses_Sheet1.Cells[I, 2].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.BFlossPrevYrUndSameHeadSetoff));
					sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.OthSrcRaceHorse.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
				}
								
				// Row 13 is optional as well and, when IncOSDTAA is present, fills only columns 1
				// and 3.
				I = 13;
				if (!(objJSon.ITR.ITR2.ScheduleBFLA.IncOSDTAA == null))
				{
					sprSetoffBfLosses_Sheet1.Cells[I, 1].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrUndHeadFromCYLA));
					sprSetoffBfLosses_Sheet1.Cells[I, 3].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.IncOSDTAA.IncBFLA.IncOfCurYrAfterSetOffBFLosses));
				}

				I = 14;
				// Value is set to the number from Conversion.Val rather than to text, so the cell
				// holds a numeric value. The total set-off goes in row 14, column 2, under the
				// per-head set-off column.
				sprSetoffBfLosses_Sheet1.Cells[14, 2].Value = Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.TotalBFLossSetOff.TotBFLossSetoff);
				// The income left after both kinds of set-off goes in row 15, column 3, under the
				// per-head after-set-off column.
				sprSetoffBfLosses_Sheet1.Cells[15, 3].Value = Conversion.Val(objJSon.ITR.ITR2.ScheduleBFLA.IncomeOfCurrYrAftCYLABFLA);
			}
		}
    }
}
