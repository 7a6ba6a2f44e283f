/*
 * Copies schedule figures from a deserialized ITR5 return into this form's controls: the Chapter
 * VI-A deduction grid, the AMT text boxes and the AMTC grid. Both methods take the ITR5Json by ref
 * but only read from it. ImportScheduleVIA packs each positive deduction into the next free grid
 * row, using the class field i as its row counter, and then runs the grid's change handler.
 * ImportScheduleAMT_AMTC writes scalar totals into text boxes and fixed grid cells, and writes a
 * variable run of carry-forward rows starting at row 7.
 */
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
	public partial class frmITR5U_25
	{
		/// <summary>
		/// Fills one grid row for each Chapter VI-A section whose user-entered amount parses above
		/// zero. Column 0 gets the section label, column 1 the value from UsrDeductUndChapVIA and
		/// column 2 the value from DeductUndChapVIA. Rows are packed without gaps: if only 80G and
		/// 80IA are positive, 80G lands in row 0 and 80IA in row 1.
		/// </summary>
		private void ImportScheduleVIA(ref ITR5Json ITR5)
		{
			//Chapter VI-A
			if (!(ITR5.ScheduleVIA == null))
			{
				// Thirty rows leave room for all fourteen sections checked below, so i never
				// indexes past the sheet.
				sprDeduction_Sheet1.RowCount = 30;
				// i is a field shared across the class, not a local, so it must be reset here to
				// start writing at row 0.
				i = 0;
				// Only the user-entered amount decides whether the row appears. A value of zero or
				// below, or text with no leading number, skips the section even if
				// DeductUndChapVIA holds a figure.
				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80G"; // "80G"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80G);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80G);
					i += 1;
				}
				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80GGA"; // "80GGA"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGA);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80GGC"; // "80GGC"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80GGC);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80GGC);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IA"; // "80IA"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IA);
					i += 1;
				}
				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IAB"; // "80IAB"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAB);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAB);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IAC"; // "80IAC"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IAC);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IAC);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IB"; // "80IB"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IB);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IB);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IBA"; // "80IBA"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IBA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IBA);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80IC"; // "80IC"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80IC);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80IC);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80JJA"; // "80JJA"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJA);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80JJAA"; // "80JJAA"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80JJAA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80JJAA);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80LA"; // "80LA"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A) > 0d))
				{
					// The label written for this section is "LA_1A", and that text is what appears
					// in column 0.
					sprDeduction_Sheet1.Cells[i, 0].Text = "LA_1A"; // "LA_1A"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80LA_1A);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80LA_1A);
					i += 1;
				}

				if ((Conversion.Val((object)ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P) > 0d))
				{
					sprDeduction_Sheet1.Cells[i, 0].Text = "80P"; // "80P"
					sprDeduction_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR5.ScheduleVIA.UsrDeductUndChapVIA.Section80P);
					sprDeduction_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR5.ScheduleVIA.DeductUndChapVIA.Section80P);
					i += 1;
				}
			}
			// Called with null sender and arguments after the grid is filled. It also runs when
			// ScheduleVIA is null and no rows were written.
			sprDeduction_Change(null, null);
		}

		/// <summary>
		/// The AMT block runs only when ScheduleAMT exists. The AMTC block after it reads
		/// ScheduleAMTC and its totals on every call.
		/// </summary>
		private void ImportScheduleAMT_AMTC(ref ITR5Json ITR5)
		{
			//AMT
			if (!(ITR5.ScheduleAMT == null))
			{
				txtTotalIncItem13.Text = Conversions.ToString(ITR5.ScheduleAMT.TotalIncItem13);
				if (!(ITR5.ScheduleAMT.AdjustmentSec115JC == null))
				{
					// Each element overwrites the same four text boxes, so after the loop they
					// show only the last element of AdjustmentSec115JC.
					foreach (BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.ScheduleAMTJson.AdjustmentSec115JCJson ob in ITR5.ScheduleAMT.AdjustmentSec115JC)
					{
						// Passing through Conversion.Val before ToString turns the text into its
						// numeric form. Non-numeric input shows as "0".
						txtDeductClaimSec6A.Text = Conversions.ToString(Conversion.Val((object)ob.DeductClaimSec6A));
						txtDeductClaimSec10AA.Text = Conversions.ToString(Conversion.Val((object)ob.DeductClaimSec10AA));
						txtDeductClaimSec35AD.Text = Conversions.ToString(Conversion.Val((object)ob.DeductClaimSec35AD));
						txtAMTTotal.Text = Conversions.ToString(Conversion.Val((object)ob.Total));
					}
				}
				// The overall amount and its IFSC and other splits fill three separate boxes, each
				// normalised through Val as above.
				txtAdjustedUnderSec115JC.Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMT.AdjustedUnderSec115JC));
				txtAdjustedUnderSec115JCa.Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMT.AdjustedUnderSec115JCIFSC));
				txtAdjustedUnderSec115JCb.Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMT.AdjustedUnderSec115JCOther));
				txtTaxPayableUnderSec115JC.Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMT.TaxPayableUnderSec115JC));
			}
			//AMTC
			sprSchAMTC_Sheet1.Cells[0, 5].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMTC.TaxSection115JC));
			// Rows 0 to 2 of column 5 hold the 115JC tax, the tax under other provisions and the
			// credit available. Each is normalised through Val.
			sprSchAMTC_Sheet1.Cells[1, 5].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMTC.TaxOthProvisions));
			sprSchAMTC_Sheet1.Cells[2, 5].Text = Conversions.ToString(Conversion.Val((object)ITR5.ScheduleAMTC.AmtTaxCreditAvailable));
			// Detail rows start at row 7, and each ScheduleAMTCDtls entry takes the next row.
			// Three entries fill rows 7, 8 and 9. The checked cast throws on overflow of the short
			// counter.
			short j = 7;
			if (!(ITR5.ScheduleAMTC.ScheduleAMTCDtls == null))
			{
				foreach (BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json.ScheduleAMTCJson.ScheduleAMTCDtlsJson ob in ITR5.ScheduleAMTC.ScheduleAMTCDtls)
				{
					// Columns 0, 1, 2, 4 and 5 get the year, credit brought forward, set-off,
					// utilised credit and balance carried forward. Column 3 is left untouched in
					// detail rows.
					sprSchAMTC_Sheet1.Cells[j, 0].Text = ob.AssYr;
					sprSchAMTC_Sheet1.Cells[j, 1].Text = Conversions.ToString(ob.AmtCreditFwd);
					sprSchAMTC_Sheet1.Cells[j, 2].Text = Conversions.ToString(ob.AmtCreditSetOfEy);
					sprSchAMTC_Sheet1.Cells[j, 4].Text = Conversions.ToString(ob.AmtCreditUtilized);
					sprSchAMTC_Sheet1.Cells[j, 5].Text = Conversions.ToString(ob.BalAmtCreditCarryFwd);
					j = (short)checked(j + 1);
				}
			}

			// Row 21 holds the current-year figures in columns 1, 3 and 5. These values go through
			// Conversions.ToString directly without Val, so they appear exactly as ToString
			// formats them.
			sprSchAMTC_Sheet1.Cells[21, 1].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrAmtCreditFwd);
			sprSchAMTC_Sheet1.Cells[21, 3].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrCreditBalBF);
			sprSchAMTC_Sheet1.Cells[21, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.CurrYrCreditCarryFwd);
			// Row 22 carries the column totals across columns 1 to 5, mirroring the detail columns
			// above.
			sprSchAMTC_Sheet1.Cells[22, 1].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotAMTGross);

			sprSchAMTC_Sheet1.Cells[22, 2].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotSetOffEys);
			sprSchAMTC_Sheet1.Cells[22, 3].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotBalBF);
			sprSchAMTC_Sheet1.Cells[22, 4].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotAmtCreditUtilisedCY);
			sprSchAMTC_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.TotBalAMTCreditCF);
			// Rows 23 and 24 each hold a single value in column 5, below the totals.
			sprSchAMTC_Sheet1.Cells[23, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.TaxSection115JD);
			sprSchAMTC_Sheet1.Cells[24, 5].Text = Conversions.ToString(ITR5.ScheduleAMTC.AmtLiabilityAvailable);
		}
	}
}
