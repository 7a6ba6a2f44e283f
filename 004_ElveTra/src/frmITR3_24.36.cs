/*
 * Copies an ITR3 object parsed from JSON into this form's deduction and unabsorbed-depreciation
 * grids and their total text boxes. ImportScheduleVIA writes one compact grid row for each Chapter
 * VIA section with a positive claimed amount, then calls sprDeduction_Change and fills the two
 * deduction totals. ImportITR4ScheduleUD writes a current-year header in row 0, then one row per
 * ScheduleUD entry from row 1, then seven totals. Both methods reuse the form field i as their row
 * cursor and leave it one past the last row they wrote, so any other code reading i sees that
 * position afterward. Neither method reassigns the ITR3 argument even though it is passed by ref.
 */
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3_24 : Form
	{
		/// <summary>
		/// Each section uses the same three columns: column 0 holds the section label, column 1 the
		/// amount from UsrDeductUndChapVIA, and column 2 the amount from DeductUndChapVIA. A
		/// section appears only when Conversion.Val of its claimed amount is above zero, and the
		/// row cursor only advances then, so rows stay packed. For example, if only 80C and 80D are
		/// positive, they land in rows 0 and 1.
		/// </summary>
		private void ImportScheduleVIA(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			// ScheduleVIA is read once into obj, and that reference is tested both before the rows
			// are written and again before the totals.
			object obj = ITR3.ScheduleVIA;
			if (!Information.IsNothing(obj))
			{
				// Thirty rows is enough for the 29 section checks below, so i stays in range even
				// when every section is positive.
				sprDeduction_Sheet1.RowCount = 30;
				// Resets the shared form field, so rows start at the top no matter what an earlier
				// import left in i.
				i = 0;
				// The test uses only the user-claimed figure. A section whose DeductUndChapVIA
				// value is positive while its claimed value reads as 0 or less through Val is not
				// shown.
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80C";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80C);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80C);
					// Checked arithmetic makes the increment throw on overflow instead of
					// wrapping, though 29 rows cannot get near that limit.
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80CCC";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCC);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCC);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployeeOrSE";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployeeOrSE);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployeeOrSE);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80CCD1B";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCD1B);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCD1B);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80CCDEmployer";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80CCDEmployer);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80CCDEmployer);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80D";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80D);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80D);
					i = checked(i + 1);
				}
				// One local holds the sheet for the by-ref helper calls made for 80DD, 80DDB and
				// 80U.
				FarPoint.Win.Spread.SheetView sheet;
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80DD";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DD);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DD);
					// The sheet field is copied into a local, passed by ref to the helper, and the
					// local is then stored back, so if the helper replaces the sheet, the form
					// field points at the replacement. The row index is narrowed to short with
					// overflow checking, which at most 29 rows always passes.
					sheet = sprDeduction_Sheet1;
					TPITRMod1.Set80ComboCellTypeText("80DD", checked((short)i), ref sheet);
					sprDeduction_Sheet1 = sheet;
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80DDB";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDB);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80DDB);
					sheet = sprDeduction_Sheet1;
					TPITRMod1.Set80ComboCellTypeText("80DDB", checked((short)i), ref sheet);
					sprDeduction_Sheet1 = sheet;
					// 80DDB is the only section that also fills column 3, and it does so after the
					// cell-type call for the same row. The text comes from
					// TPITRMod1.get80DDBUserTypeText applied to Section80DDBUsrType.
					sprDeduction_Sheet1.Cells[i, 3].Value = TPITRMod1.get80DDBUserTypeText(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80DDBUsrType);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80E";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80E);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80E);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80EE";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EE);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EE);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80EEA";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEA);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80EEB";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80EEB);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80EEB);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80G";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80G);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80GG";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GG);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GG);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGA);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80GGC);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IA";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IA);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IAB);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IB";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IB);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IBA);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IC";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80IC);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJA);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80QQB";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80QQB);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80QQB);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80RRB";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80RRB);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80RRB);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80U";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80U);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80U);
					sheet = sprDeduction_Sheet1;
					TPITRMod1.Set80ComboCellTypeText("80U", checked((short)i), ref sheet);
					sprDeduction_Sheet1 = sheet;
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80TTA";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTA);
					i = checked(i + 1);
				}
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80TTB";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.Section80TTB);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.Section80TTB);
					i = checked(i + 1);
				}
				// The label written here is "80CCH" although the property is AnyOthSec80CCH, so
				// code that matches rows by column 0 text must use "80CCH".
				if (Conversion.Val(ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH) > 0.0)
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80CCH";
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR3.ScheduleVIA.UsrDeductUndChapVIA.AnyOthSec80CCH);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.AnyOthSec80CCH);
					i = checked(i + 1);
				}
			}
			// This call sits outside the null check, so the change handler runs even when the JSON
			// has no ScheduleVIA and no rows were written. It is passed null for both sender and
			// event arguments.
			sprDeduction_Change(null, null);
			// The totals are written after the handler call. If that handler also sets these two
			// text boxes, the imported totals replace whatever it computed.
			if (!Information.IsNothing(obj))
			{
				// Both totals come from DeductUndChapVIA, the figures shown in column 2, not from
				// the user-claimed block.
				txtTotalDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotalChapVIADeductions);
				txtPartBDeductionAllowable.Text = Conversions.ToString(ITR3.ScheduleVIA.DeductUndChapVIA.TotPartBchapterVIA);
			}
		}

		/// <summary>
		/// Fills the unabsorbed depreciation grid from ITR3ScheduleUD and then fills its seven
		/// total boxes. Columns 1 to 3 hold the brought-forward depreciation, the 115BAC adjustment
		/// and the amount set off this year, and column 4 the depreciation carried to next year.
		/// Columns 5 to 7 hold the same brought-forward, set-off and carried-forward figures for
		/// the allowance.
		/// </summary>
		private void ImportITR4ScheduleUD(ref BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3JSon ITR3)
		{
			object obj = ITR3.ITR3ScheduleUD;
			// With no ITR3ScheduleUD, the method returns early and leaves the grid and all total
			// boxes untouched.
			if (Information.IsNothing(obj))
			{
				return;
			}
			// Row 0 gets only the current assessment year and the two carried-forward values, in
			// columns 4 and 7. The other columns of row 0 are not written here.
			sprSchUD_Sheet1.Cells[0, 0].Text = ITR3.ITR3ScheduleUD.CurrAssYr;
			sprSchUD_Sheet1.Cells[0, 4].Value = ITR3.ITR3ScheduleUD.CurBalCFNY;
			sprSchUD_Sheet1.Cells[0, 7].Value = ITR3.ITR3ScheduleUD.CurAllowBalCFNY;
			// Rows for earlier years start at 1 because row 0 belongs to the current year.
			i = 1;
			obj = ITR3.ITR3ScheduleUD.ScheduleUD;
			// A null ScheduleUD list skips only the per-year rows. The totals below are still
			// written from ITR3ScheduleUD.
			if (!Information.IsNothing(obj))
			{
				List<BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3ScheduleUDJSon.ScheduleUDJson>.Enumerator enumerator = ITR3.ITR3ScheduleUD.ScheduleUD.GetEnumerator();
				try
				{
					while (enumerator.MoveNext())
					{
						BriteRex.API21.ITR3_24MainJson.ITRJSon.ITR3ScheduleUDJSon.ScheduleUDJson current = enumerator.Current;
						// The grid grows one row at a time whenever the cursor reaches the last
						// row. For example, with 5 rows, writing index 4 first raises RowCount to
						// 6, which leaves row 5 empty after it.
						if (i >= checked(sprSchUD_Sheet1.RowCount - 1))
						{
							sprSchUD_Sheet1.RowCount = checked(sprSchUD_Sheet1.RowCount + 1);
						}
						sprSchUD_Sheet1.Cells[i, 0].Text = current.AssYr;
						sprSchUD_Sheet1.Cells[i, 1].Value = current.AmtBFUD;
						sprSchUD_Sheet1.Cells[i, 2].Value = current.AdjustAccTax115BACAmt;
						sprSchUD_Sheet1.Cells[i, 3].Value = current.AmtDeprSOCY;
						sprSchUD_Sheet1.Cells[i, 4].Value = current.BalCFNY;
						sprSchUD_Sheet1.Cells[i, 5].Value = current.AmtBFUAllow;
						sprSchUD_Sheet1.Cells[i, 6].Value = current.AmtAllowSOCY;
						sprSchUD_Sheet1.Cells[i, 7].Value = current.AllowBalCFNY;
						// After the loop, i equals 1 plus the number of entries written.
						i = checked(i + 1);
					}
				}
				finally
				{
					// Disposing in finally releases the list enumerator even if a cell write
					// throws partway through the loop.
					enumerator.Dispose();
				}
			}
			// The totals are copied straight from the JSON as text and are not summed from the
			// grid rows, so they can differ from the rows if the source data disagrees.
			txtUD1.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotBFUDepritAmt);
			TotAdjustAccTax115BACAmt.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotAdjustAccTax115BACAmt);
			txtUD2.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotCurYrdepritSetoffInc);
			txtUD3.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotDepritBalCFNY);
			txtUD4.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotBFUAllowAmt);
			txtUD5.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotCurYrAllowSetoffInc);
			txtUD6.Text = Conversions.ToString(ITR3.ITR3ScheduleUD.TotalBalCFNY);
		}
	}
}
