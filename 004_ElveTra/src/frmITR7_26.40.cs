/*
 * Builds two schedules of an ITR7Json object from spreadsheet sheets on the form. Schedule115BBI
 * copies seven fixed cells as they are. ScheduleFSI turns rows of foreign income into one entry
 * per country, with four income heads and country-wise totals. While the rows are being grouped,
 * column 9 of the FSI sheet marks each row already used, so the outer loop skips rows that were
 * merged into an earlier country. The markers are cleared at the end, so the sheet is unmarked
 * again for the next call.
 */
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR7_26MainJson;

namespace ElveTra;

public partial class frmITR7_26 : Form
{

	/// <summary>
	/// Fills Schedule115BBI from column 1 of rows 0 to 6 of spr115BBI_Sheet1. Each row maps to one
	/// field in a fixed order, so moving a row in the sheet moves its value into a different field.
	/// </summary>
	private void GenerateSchedule115BBI(ref ITR7Json ITR7)
	{
		ITR7!.Schedule115BBI = new ITR7Json.Schedule115BBIJson();
		// Conversion.Val turns the cell value into a double. Math.Round rounds halves to even (2.5
		// becomes 2, 3.5 becomes 4). The checked cast throws OverflowException when a value is
		// outside the long range.
		ITR7.Schedule115BBI!.DeemedIncSec1023C_113 = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[0, 1].Value))));
		ITR7.Schedule115BBI!.DeemedIncSec111B = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[1, 1].Value))));
		ITR7.Schedule115BBI!.IncDeemedSec131c = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[2, 1].Value))));
		ITR7.Schedule115BBI!.IncNotExemptSec131d = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[3, 1].Value))));
		ITR7.Schedule115BBI!.IncNotExcludedSec111c = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[4, 1].Value))));
		ITR7.Schedule115BBI!.IncAccInExcess = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[5, 1].Value))));
		// Total is read from row 6 as entered and is not recomputed from the rows above it.
		ITR7.Schedule115BBI!.Total = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(spr115BBI_Sheet1.Cells[6, 1].Value))));
	}

	/// <summary>
	/// Groups the FSI sheet rows by country name. For each country it finds the first later row for
	/// each of "House Property", "Business or Profession", "Capital Gain" and "Other Sources",
	/// copies that row's amounts, and sums them into TotalCountryWise.
	/// </summary>
	private void GenerateScheduleFSI(ref ITR7Json ITR7)
	{
		// When the first country cell is blank, nothing is built and ITR7.ScheduleFSI keeps
		// whatever it held before.
		if (!string.IsNullOrEmpty(sprITR2SchdFSI_Sheet1.Cells[0, 0].Text))
		{
			if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
			{
				ITR7!.ScheduleFSI = new ITR7Json.ScheduleFSIJson();
				ITR7.ScheduleFSI!.ScheduleFSIDtls = new List<ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson>();
				// NonEmptyRowCount bounds every scan, so rows after the last non-empty row are
				// never read.
				int num = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
				for (i = 0; i <= num; i = checked(i + 1))
				{
					double num2 = 0.0;
					double num3 = 0.0;
					double num4 = 0.0;
					double num5 = 0.0;
					string text = sprITR2SchdFSI_Sheet1.Cells[i, 9].Text;
					// A row is started as a new country entry only when it has a country name and
					// no marker in column 9. A marker means the row was already merged into an
					// earlier entry.
					if (!string.IsNullOrEmpty(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text) & string.IsNullOrEmpty(text))
					{
						ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson scheduleFSIDtlsJson = new();
						scheduleFSIDtlsJson.CountryName = Strings.Trim(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text);
						// The untrimmed name is used for matching, and string.Equals compares
						// exactly, so "India" and "India " count as different countries.
						string text2 = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
						scheduleFSIDtlsJson.CountryCode = sprITR2SchdFSI_Sheet1.Cells[i, 1].Text;
						scheduleFSIDtlsJson.TaxIdentificationNo = Strings.Trim(sprITR2SchdFSI_Sheet1.Cells[i, 2].Text);
						// The starting row is marked even if its head matches none of the four
						// names. Such a row still yields an entry whose heads are all zero.
						sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
						int found = 0;
						int num6 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
						// The scan starts at row i and stops at the first match, so only one row
						// per head is taken. For example, rows India/House Property 100 and
						// India/House Property 50 give one India entry with 100. The second row
						// stays unmarked and later becomes a separate India entry with 50.
						for (int j = i; j <= num6; j = checked(j + 1))
						{
							string text3 = sprITR2SchdFSI_Sheet1.Cells[j, 0].Text;
							if (string.Equals(text2, text3) & string.Equals(sprITR2SchdFSI_Sheet1.Cells[j, 3].Text, "House Property"))
							{
								found = 1;
								sprITR2SchdFSI_Sheet1.Cells[j, 9].Text = "1";
								scheduleFSIDtlsJson.IncFromHP = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
								// Each head amount is converted to long on its own, while num2 to
								// num5 add up the unrounded doubles for the totals.
								scheduleFSIDtlsJson.IncFromHP!.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value))));
								num2 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 4].Value));
								scheduleFSIDtlsJson.IncFromHP!.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value))));
								num3 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 5].Value));
								scheduleFSIDtlsJson.IncFromHP!.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value))));
								num4 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 6].Value));
								scheduleFSIDtlsJson.IncFromHP!.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value))));
								num5 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[j, 7].Value));
								scheduleFSIDtlsJson.IncFromHP!.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[j, 8].Text;
								break;
							}
						}
						// A head with no matching row is still written, with zero amounts and "0"
						// as the relief text.
						if (found == 0)
						{
							scheduleFSIDtlsJson.IncFromHP = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromHPJson();
							scheduleFSIDtlsJson.IncFromHP!.IncFrmOutsideInd = 0L;
							scheduleFSIDtlsJson.IncFromHP!.TaxPaidOutsideInd = 0L;
							scheduleFSIDtlsJson.IncFromHP!.TaxPayableinInd = 0L;
							scheduleFSIDtlsJson.IncFromHP!.TaxReliefinInd = 0L;
							scheduleFSIDtlsJson.IncFromHP!.DTAAReliefUs90or90A = "0";
						}
						found = 0;
						num6 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
						// The same forward scan and marking as for house property, applied to
						// "Business or Profession" rows, adding into the same running totals.
						for (int k = i; k <= num6; k = checked(k + 1))
						{
							string text3 = sprITR2SchdFSI_Sheet1.Cells[k, 0].Text;
							if (string.Equals(text2, text3) & string.Equals(sprITR2SchdFSI_Sheet1.Cells[k, 3].Text, "Business or Profession"))
							{
								found = 1;
								sprITR2SchdFSI_Sheet1.Cells[k, 9].Text = "1";
								scheduleFSIDtlsJson.IncFromBusiness = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
								scheduleFSIDtlsJson.IncFromBusiness!.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[k, 4].Value))));
								num2 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[k, 4].Value));
								scheduleFSIDtlsJson.IncFromBusiness!.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[k, 5].Value))));
								num3 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[k, 5].Value));
								scheduleFSIDtlsJson.IncFromBusiness!.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[k, 6].Value))));
								num4 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[k, 6].Value));
								scheduleFSIDtlsJson.IncFromBusiness!.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[k, 7].Value))));
								num5 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[k, 7].Value));
								scheduleFSIDtlsJson.IncFromBusiness!.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[k, 8].Text;
								break;
							}
						}
						if (found == 0)
						{
							scheduleFSIDtlsJson.IncFromBusiness = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncFromBusinessJson();
							scheduleFSIDtlsJson.IncFromBusiness!.IncFrmOutsideInd = 0L;
							scheduleFSIDtlsJson.IncFromBusiness!.TaxPaidOutsideInd = 0L;
							scheduleFSIDtlsJson.IncFromBusiness!.TaxPayableinInd = 0L;
							scheduleFSIDtlsJson.IncFromBusiness!.TaxReliefinInd = 0L;
							scheduleFSIDtlsJson.IncFromBusiness!.DTAAReliefUs90or90A = "0";
						}
						found = 0;
						num6 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
						// The same pattern for "Capital Gain" rows.
						for (int l = i; l <= num6; l = checked(l + 1))
						{
							string text3 = sprITR2SchdFSI_Sheet1.Cells[l, 0].Text;
							if (string.Equals(text2, text3) & string.Equals(sprITR2SchdFSI_Sheet1.Cells[l, 3].Text, "Capital Gain"))
							{
								found = 1;
								sprITR2SchdFSI_Sheet1.Cells[l, 9].Text = "1";
								scheduleFSIDtlsJson.IncCapGain = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
								scheduleFSIDtlsJson.IncCapGain!.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[l, 4].Value))));
								num2 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[l, 4].Value));
								scheduleFSIDtlsJson.IncCapGain!.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[l, 5].Value))));
								num3 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[l, 5].Value));
								scheduleFSIDtlsJson.IncCapGain!.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[l, 6].Value))));
								num4 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[l, 6].Value));
								scheduleFSIDtlsJson.IncCapGain!.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[l, 7].Value))));
								num5 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[l, 7].Value));
								scheduleFSIDtlsJson.IncCapGain!.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[l, 8].Text;
								break;
							}
						}
						if (found == 0)
						{
							scheduleFSIDtlsJson.IncCapGain = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncCapGainJson();
							scheduleFSIDtlsJson.IncCapGain!.IncFrmOutsideInd = 0L;
							scheduleFSIDtlsJson.IncCapGain!.TaxPaidOutsideInd = 0L;
							scheduleFSIDtlsJson.IncCapGain!.TaxPayableinInd = 0L;
							scheduleFSIDtlsJson.IncCapGain!.TaxReliefinInd = 0L;
							scheduleFSIDtlsJson.IncCapGain!.DTAAReliefUs90or90A = "0";
						}
						found = 0;
						num6 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
						// The same pattern for "Other Sources" rows.
						for (int m = i; m <= num6; m = checked(m + 1))
						{
							string text3 = sprITR2SchdFSI_Sheet1.Cells[m, 0].Text;
							if (string.Equals(text2, text3) & string.Equals(sprITR2SchdFSI_Sheet1.Cells[m, 3].Text, "Other Sources"))
							{
								found = 1;
								sprITR2SchdFSI_Sheet1.Cells[m, 9].Text = "1";
								scheduleFSIDtlsJson.IncOthSrc = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
								scheduleFSIDtlsJson.IncOthSrc!.IncFrmOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[m, 4].Value))));
								num2 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[m, 4].Value));
								scheduleFSIDtlsJson.IncOthSrc!.TaxPaidOutsideInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[m, 5].Value))));
								num3 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[m, 5].Value));
								scheduleFSIDtlsJson.IncOthSrc!.TaxPayableinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[m, 6].Value))));
								num4 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[m, 6].Value));
								scheduleFSIDtlsJson.IncOthSrc!.TaxReliefinInd = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[m, 7].Value))));
								num5 += Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdFSI_Sheet1.Cells[m, 7].Value));
								scheduleFSIDtlsJson.IncOthSrc!.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[m, 8].Text;
								break;
							}
						}
						if (found == 0)
						{
							scheduleFSIDtlsJson.IncOthSrc = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.IncOthSrcJson();
							scheduleFSIDtlsJson.IncOthSrc!.IncFrmOutsideInd = 0L;
							scheduleFSIDtlsJson.IncOthSrc!.TaxPaidOutsideInd = 0L;
							scheduleFSIDtlsJson.IncOthSrc!.TaxPayableinInd = 0L;
							scheduleFSIDtlsJson.IncOthSrc!.TaxReliefinInd = 0L;
							scheduleFSIDtlsJson.IncOthSrc!.DTAAReliefUs90or90A = "0";
						}
						// Each total is rounded once from the summed doubles, so it can differ
						// from the sum of the rounded heads. Heads of 10.4 and 20.4 are written as
						// 10 and 20, but their total 30.8 is written as 31.
						scheduleFSIDtlsJson.TotalCountryWise = new ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalCountryWiseJson();
						scheduleFSIDtlsJson.TotalCountryWise!.IncFrmOutsideInd = checked((long)Math.Round(num2));
						scheduleFSIDtlsJson.TotalCountryWise!.TaxPaidOutsideInd = checked((long)Math.Round(num3));
						scheduleFSIDtlsJson.TotalCountryWise!.TaxPayableinInd = checked((long)Math.Round(num4));
						scheduleFSIDtlsJson.TotalCountryWise!.TaxReliefinInd = checked((long)Math.Round(num5));
						// Entries are added in the order of each country's first unmarked row.
						ITR7.ScheduleFSI!.ScheduleFSIDtls.Add(scheduleFSIDtlsJson);
					}
				}
			}
			// All markers are cleared so that a later call sees every row as unused. Without this,
			// a second run would skip every row and produce an empty list.
			int num7 = checked(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1);
			for (i = 0; i <= num7; i = checked(i + 1))
			{
				sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "";
			}
		}
	}
}
