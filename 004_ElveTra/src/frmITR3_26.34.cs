/*
 * Loads an assessee's loss set-off and carry-forward figures for the current assessment year into
 * FarPoint Spread sheets on the form. It reads four tables in turn: CurrSetOff, BfLossesSetOff,
 * BfLosses and UnabsorbedDepreciation, each filtered by TPITRMod1.intAssesseeNo and
 * TPITRMod1.strAY. Every query string is built in the shared TPITRMod1.strsql. Each table's rows
 * go to fixed sheet rows, chosen by a source-of-income label or an assessment-year label. The
 * order matters because later steps read cells filled earlier: the carry-forward sheet reads
 * sprSetoffBfLosses and sprCGSetOffLOsses, and the depreciation step adds to a cell the BfLosses
 * step has just written.
 */
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;
using ElveTra.My;

namespace ElveTra
{
	public partial class frmITR3_26 : Form
	{
		/// <summary>
		/// Makes a value usable inside a single-quoted SQL literal by doubling each apostrophe, so
		/// "a'b" becomes "a''b"; null becomes an empty string.
		/// </summary>
		private static string EscapeSqlLiteral(string value)
		{
			return value == null ? "" : value.Replace("'", "''");
		}

		/// <summary>
		/// Fills the current-year set-off, brought-forward set-off, loss carry-forward and
		/// unabsorbed depreciation sheets from the database, then runs each sheet's change handler
		/// with null arguments.
		/// </summary>
		private void FillScheduleCYLA_BFLA_CFL_UD()
		{
			// The assessment year goes through EscapeSqlLiteral; the assessee number is inserted
			// as its ToString text.
			TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
			System.Data.DataTable table = Connect.GetTable(TPITRMod1.strsql);
			// Target row on the current-year sheet for the row being read; the switch below sets
			// it from SourceOfIncome.
			int i = 0;
			// These accumulators are only used in the carry-forward step further down, where they
			// are filled from a "SetOffCY" row or from sprSetoffBfLosses.
			double sngstcg30 = default;
			double sngstcg20 = default;
			double sngltcg125 = default;
			double sngstcg15 = default;
			double sngltcg20 = default;
			double sngltcg10 = default;
			double sngspecifiedLOSsam2 = default;
			double sngbussallowLOsamam = default;
			double sngbussLosssam = default;
			double sngdepLosssam = default;
			double sngHPAmt = default;
			double sngOtherSrcLossam = default;
			double sngraceHrsLoss = default;
			double sngspeculativeLOSsam2 = default;
			if (table.Rows.Count > 0)
			{
				int loopTo = table.Rows.Count - 1;
				for (int j = 0; j <= loopTo; j = checked(j + 1))
				{
					// Rows labelled "STCG Taxable @ 15 %", "LTCG Taxable @10%" or "LTCG Taxable
					// @20%" are skipped entirely. CompareString with false is a binary,
					// case-sensitive match, so the labels must match exactly, spaces included.
					if (!(Operators.CompareString(table.Rows[j]["SourceOfIncome"].ToString(), "STCG Taxable @ 15 %", false) == 0 | Operators.CompareString(table.Rows[j]["SourceOfIncome"].ToString(), "LTCG Taxable @10%", false) == 0 | Operators.CompareString(table.Rows[j]["SourceOfIncome"].ToString(), "LTCG Taxable @20%", false) == 0))
					{
						// Maps the income label to a fixed row of sprCurrYearSetoff, for example
						// "Salaries" to row 1 and "Owning Race Horses" to row 13.
						switch (table.Rows[j]["SourceOfIncome"].ToString())
						{
							case "Salaries":
							{
								i = 1;
								break;
							}
							case "House Property":
							{
								i = 2;
								break;
							}
							case "Business/Profession":
							{
								i = 3;
								break;
							}
							case "Speculation Business":
							{
								i = 4;
								break;
							}
							case "Specified Business":
							{
								i = 5;
								break;
							}
							case "STCG Taxable @ 20%":
							{
								i = 6;
								break;
							}
							case "STCG Taxable @ 30%":
							{
								i = 7;
								break;
							}
							case "STCG Taxable @ Normal Rates":
							{
								i = 8;
								break;
							}
							case "LTCG Taxable @12.5%":
							{
								i = 10;
								break;
							}
							case "Other Source":
							{
								i = 12;
								break;
							}
							case "Owning Race Horses":
							{
								i = 13;
								break;
							}
						}
						// For the capital-gain rows (6, 7, 8 and 10), column 1 of rows 6 to 11 is
						// copied as a block from column 9, rows 1 to 6, of sprCGSetOffLOsses
						// instead of from the database row. Repeating this for each capital-gain
						// row writes the same values again.
						if (i == 6 | i == 7 | i == 8 | i == 10 | i == 11)
						{
							sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value));
							sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value));
							sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value));
							sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value));
							sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value));
							sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));
						}
						else
						{
							// Other sources take their column 1 figure from IncomeOfCurIncome as
							// text.
							sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = table.Rows[j]["IncomeOfCurIncome"].ToString();
						}
						sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = table.Rows[j]["HPLossSetOff"].ToString();
						// The speculation row (4) keeps whatever column 3 already holds; business
						// loss is not written there.
						if (i != 4)
						{
							sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = table.Rows[j]["BussLoss"].ToString();
						}
						sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = table.Rows[j]["OSLOss"].ToString();
						sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = table.Rows[j]["CurrYearIncome"].ToString();
					}
				}
			}
			// Runs the current-year sheet's change handler directly with null sender and event
			// args once all rows are in place.
			sprCurrYearSetoff_Change(null, null);


			// The second pass fills sprSetoffBfLosses. Its row numbers are one lower than in the
			// first pass for the same labels, because there is no "Salaries" row here.
			TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
			table.Clear();
			table = new System.Data.DataTable();
			table = Connect.GetTable(TPITRMod1.strsql);
			i = 0;
			if (table.Rows.Count > 0)
			{
				int loopTo1 = table.Rows.Count - 1;
				for (int j = 0; j <= loopTo1; j = checked(j + 1))
				{
					if (!(Operators.CompareString(table.Rows[j]["SourceOfIncome"].ToString(), "STCG Taxable @ 15 %", false) == 0 | Operators.CompareString(table.Rows[j]["SourceOfIncome"].ToString(), "LTCG Taxable @10%", false) == 0 | Operators.CompareString(table.Rows[j]["SourceOfIncome"].ToString(), "LTCG Taxable @20%", false) == 0))
					{
						switch (table.Rows[j]["SourceOfIncome"].ToString())
						{
							case "House Property":
							{
								i = 1;
								break;
							}
							case "Business/Profession":
							{
								i = 2;
								break;
							}
							case "Speculation Business":
							{
								i = 3;
								break;
							}
							case "Specified Business":
							{
								i = 4;
								break;
							}
							case "STCG Taxable @ 20%":
							{
								i = 5;
								break;
							}
							case "STCG Taxable @ 30%":
							{
								i = 6;
								break;
							}
							case "STCG Taxable @ Normal Rates":
							{
								i = 7;
								break;
							}
							case "LTCG Taxable @12.5%":
							{
								i = 9;
								break;
							}
							case "Other Source":
							{
								i = 11;
								break;
							}
							case "Owning Race Horses":
							{
								i = 12;
								break;
							}
							// Unlike the first pass, an unrecognised label skips the row instead
							// of writing to the previous row index.
							default:
							{
								continue;
							}
						}
						// Rows 5, 6 and 9 ("STCG Taxable @ 20%", "STCG Taxable @ 30%" and "LTCG
						// Taxable @12.5%") keep their existing column 1 value; the other columns
						// are still written.
						if (!(i == 5 | i == 6 | i == 9 | i == 10 | i == 15 | i == 16))
						{
							sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = table.Rows[j]["IncomeAfterSetOff"].ToString();
						}
						sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = table.Rows[j]["BFLoss"].ToString();
						sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = table.Rows[j]["BFDepriciation"].ToString();
						sprSetoffBfLosses_Sheet1.Cells[i, 4].Text = table.Rows[j]["BFAllowance"].ToString();
						sprSetoffBfLosses_Sheet1.Cells[i, 5].Text = table.Rows[j]["CurrYearIncome"].ToString();
					}
				}
			}
			// Runs after the brought-forward cells are filled and before that sheet's change
			// handler, so the handler sees the recalculated figures.
			RecalculateBFLALoss();
			sprSetoffBfLosses_Change(null, null);
			// Calls FillCGQuartlyBreakUp with the pairs (5,0) through (10,5), in that order.
			FillCGQuartlyBreakUp(5, 0);
			FillCGQuartlyBreakUp(6, 1);
			FillCGQuartlyBreakUp(7, 2);
			FillCGQuartlyBreakUp(8, 3);
			FillCGQuartlyBreakUp(9, 4);
			FillCGQuartlyBreakUp(10, 5);
			// Set when a BfLosses row with LossAY "SetOffCY" is found; it decides how row 17 of
			// the carry-forward sheet is filled.
			bool flg = false;
			TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'order by RowID";
			table.Clear();
			table = new System.Data.DataTable();
			table = Connect.GetTable(TPITRMod1.strsql);
			if (table.Rows.Count > 0)
			{
				int loopTo2 = table.Rows.Count - 1;
				for (int j = 0; j <= loopTo2; j = checked(j + 1))
				{
					// Scans rows 3 to 15 of sprBfCfLosses for a column 0 label equal to the
					// trimmed LossAY. The first match gets the figures and the scan stops, so a
					// year not listed there is placed in none of those rows.
					short k = 3;
					do
					{
						if (Operators.CompareString(Strings.Trim(sprBfCfLosses_Sheet1.Cells[(int)k, 0].Text), Strings.Trim(table.Rows[j]["LossAY"].ToString()), false) == 0)
						{
							sprBfCfLosses_Sheet1.Cells[(int)k, 1].Text = table.Rows[j]["RetDate"].ToString();
							sprBfCfLosses_Sheet1.Cells[(int)k, 2].Text = table.Rows[j]["HPLoss"].ToString();
							// Column 3 combines business and depreciation loss. For example,
							// BussLoss "1000" and DepreciationLoss "250" give "1250".
							// Conversion.Val reads empty or non-numeric text as 0.
							sprBfCfLosses_Sheet1.Cells[(int)k, 3].Text = Conversions.ToString(Conversion.Val(table.Rows[j]["BussLoss"].ToString()) + Conversion.Val(table.Rows[j]["DepreciationLoss"].ToString()));
							sprBfCfLosses_Sheet1.Cells[(int)k, 6].Text = table.Rows[j]["SpeculationLoss"].ToString();
							sprBfCfLosses_Sheet1.Cells[(int)k, 7].Text = table.Rows[j]["SpecifiedLoss"].ToString();
							// The short-term total in column 8 adds the four STCG columns; STCGPTI
							// is only included in the current-year row 18 below.
							sprBfCfLosses_Sheet1.Cells[(int)k, 8].Text = Conversions.ToString(Conversion.Val(table.Rows[j]["STCG15"].ToString()) + Conversion.Val(table.Rows[j]["STCG30"].ToString()) + Conversion.Val(table.Rows[j]["STCGOther"].ToString()) + Conversion.Val(table.Rows[j]["STCG20"].ToString()));
							sprBfCfLosses_Sheet1.Cells[(int)k, 9].Text = Conversions.ToString(Conversion.Val(table.Rows[j]["LTCG10"].ToString()) + Conversion.Val(table.Rows[j]["LTCG20"].ToString()) + Conversion.Val(table.Rows[j]["LTCG125"].ToString()));
							sprBfCfLosses_Sheet1.Cells[(int)k, 10].Text = table.Rows[j]["RaceHorseLoss"].ToString();
							break;
						}
						k = checked((short)unchecked(k + 1));
					}
					while (k <= 15);
					// A row whose LossAY equals the current assessment year fills row 18. This
					// check is separate from the scan above, so such a row can also fill a
					// matching row between 3 and 15.
					if (Operators.CompareString(table.Rows[j]["LossAY"].ToString(), TPITRMod1.strAY, false) == 0)
					{
						sprBfCfLosses_Sheet1.Cells[18, 2].Text = table.Rows[j]["HPLoss"].ToString();
						sprBfCfLosses_Sheet1.Cells[18, 3].Text = Conversions.ToString(Conversion.Val(table.Rows[j]["BussLoss"].ToString()) + Conversion.Val(table.Rows[j]["DepreciationLoss"].ToString()));
						sprBfCfLosses_Sheet1.Cells[18, 6].Text = table.Rows[j]["SpeculationLoss"].ToString();
						sprBfCfLosses_Sheet1.Cells[18, 7].Text = table.Rows[j]["SpecifiedLoss"].ToString();
						sprBfCfLosses_Sheet1.Cells[18, 8].Text = Conversions.ToString(Conversion.Val(table.Rows[j]["STCG15"].ToString()) + Conversion.Val(table.Rows[j]["STCG20"].ToString()) + Conversion.Val(table.Rows[j]["STCG30"].ToString()) + Conversion.Val(table.Rows[j]["STCGOther"].ToString()) + Conversion.Val(table.Rows[j]["STCGPTI"].ToString()));
						// Compares the loaded short-term total with the sum of sprCGSetOffLOsses
						// row 8, columns 3 to 6, using Connect.AmtDiff.
						double diff = Connect.AmtDiff(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value)));
						// When that difference is strictly between 0 and 5, the cell takes the
						// sheet's sum instead. For example, if the loaded total is 10000, the
						// sheet sum is 10003 and AmtDiff yields 3, the cell becomes 10003. A
						// difference of 0, or of 5 or more, leaves the loaded figure.
						if (diff < 5.0 & diff > 0.0)
						{
							sprBfCfLosses_Sheet1.Cells[18, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value));
						}
						sprBfCfLosses_Sheet1.Cells[18, 9].Text = Conversions.ToString(Conversion.Val(table.Rows[j]["LTCG10"].ToString()) + Conversion.Val(table.Rows[j]["LTCG20"].ToString()) + Conversion.Val(table.Rows[j]["LTCG125"].ToString()) + Conversion.Val(table.Rows[j]["LTCGPTI"].ToString()));
						// The same check for the long-term total in column 9, against row 8,
						// columns 7 and 8, of sprCGSetOffLOsses.
						diff = Connect.AmtDiff(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, 9].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value)));
						if (diff < 5.0 & diff > 0.0)
						{
							sprBfCfLosses_Sheet1.Cells[18, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value));
						}
						sprBfCfLosses_Sheet1.Cells[18, 10].Text = table.Rows[j]["RaceHorseLoss"].ToString();
					}
					else if (Operators.CompareString(table.Rows[j]["LossAY"].ToString(), "SetOffCY", false) == 0)
					{
						// Captures the "SetOffCY" components for row 17. STCGPTI is folded into
						// the 15% figure and LTCGPTI into the 10% figure, and sngOtherSrcLossam
						// holds STCGOther here.
						flg = true;
						sngstcg15 = Conversion.Val(table.Rows[j]["STCG15"].ToString()) + Conversion.Val(table.Rows[j]["STCGPTI"].ToString());
						sngstcg20 = Conversion.Val(table.Rows[j]["STCG20"].ToString());
						sngstcg30 = Conversion.Val(table.Rows[j]["STCG30"].ToString());
						sngOtherSrcLossam = Conversion.Val(table.Rows[j]["STCGOther"].ToString());
						sngltcg10 = Conversion.Val(table.Rows[j]["LTCG10"].ToString()) + Conversion.Val(table.Rows[j]["LTCGPTI"].ToString());
						sngltcg125 = Conversion.Val(table.Rows[j]["LTCG125"].ToString());
						sngltcg20 = Conversion.Val(table.Rows[j]["LTCG20"].ToString());
						sngbussLosssam = Conversion.Val(table.Rows[j]["BussLoss"].ToString());
						sngdepLosssam = Conversion.Val(table.Rows[j]["DepreciationLoss"].ToString());
						sngbussallowLOsamam = Conversion.Val(table.Rows[j]["BussAllowanceLoss"].ToString());
						sngspeculativeLOSsam2 = Conversion.Val(table.Rows[j]["SpeculationLoss"].ToString());
						sngspecifiedLOSsam2 = Conversion.Val(table.Rows[j]["SpecifiedLoss"].ToString());
						sngHPAmt = Conversion.Val(table.Rows[j]["HPLoss"].ToString());
						sngraceHrsLoss = Conversion.Val(table.Rows[j]["RaceHorseLoss"].ToString());
					}
				}
			}
			// Without a "SetOffCY" row, row 17 is built from sprSetoffBfLosses. Each target cell
			// takes the sum of columns 2 to 4 of one source row: row 1 goes to house property, row
			// 2 to business, row 4 to specified business and row 13 to race horses.
			if (!flg)
			{
				sprBfCfLosses_Sheet1.Cells[17, 2].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value));
				sprBfCfLosses_Sheet1.Cells[17, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value));
				// Speculation (source row 3) goes to column 6 only if that cell already holds a
				// positive value. Otherwise row 17 column 3 is set to row 9 column 3 plus the
				// speculation sum, which replaces the business figure written just above.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 6].Value)) > 0.0)
				{
					sprBfCfLosses_Sheet1.Cells[17, 6].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value));
				}
				else
				{
					sprBfCfLosses_Sheet1.Cells[17, 3].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[9, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value));
				}
				sprBfCfLosses_Sheet1.Cells[17, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[4, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[4, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[4, 4].Value));
				// In this branch the accumulators are reused for source rows 5, 6, 7 and 9;
				// sngOtherSrcLossam now carries the row 7 sum.
				sngstcg20 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[5, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[5, 4].Value));
				sngstcg30 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[6, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[6, 4].Value));
				sngOtherSrcLossam = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[7, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[7, 4].Value));
				sngltcg125 = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[9, 4].Value));
				// Short-term total for row 17, for example row 5 = 100, row 6 = 50 and row 7 = 0
				// gives 150. Row 8 of the source sheet is not included.
				sprBfCfLosses_Sheet1.Cells[17, 8].Value = sngstcg30 + sngOtherSrcLossam + sngstcg20;
				sprBfCfLosses_Sheet1.Cells[17, 9].Value = sngltcg125;
				sprBfCfLosses_Sheet1.Cells[17, 10].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[13, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[13, 4].Value));
			}
			else
			{
				// With a "SetOffCY" row, row 17 takes the captured figures directly. Column 3 adds
				// business, depreciation and allowance losses.
				sprBfCfLosses_Sheet1.Cells[17, 2].Value = sngHPAmt;
				sprBfCfLosses_Sheet1.Cells[17, 3].Value = sngbussLosssam + sngdepLosssam + sngbussallowLOsamam;
				sprBfCfLosses_Sheet1.Cells[17, 6].Value = sngspeculativeLOSsam2;
				sprBfCfLosses_Sheet1.Cells[17, 7].Value = sngspecifiedLOSsam2;
				sprBfCfLosses_Sheet1.Cells[17, 8].Value = sngstcg15 + sngstcg30 + sngOtherSrcLossam + sngstcg20;
				sprBfCfLosses_Sheet1.Cells[17, 9].Value = sngltcg10 + sngltcg20 + sngltcg125;
				sprBfCfLosses_Sheet1.Cells[17, 10].Value = sngraceHrsLoss;
				// Cross-checks the capital-gain totals (columns 8 and 9 of row 17) against the sum
				// of column 2, rows 5 to 10, of sprSetoffBfLosses, using exact floating-point
				// equality.
				if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 8].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 9].Value)) != Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value)))
				{
					// On a mismatch, only one column is rebuilt from sprSetoffBfLosses: if
					// short-term is zero and row 16 long-term is positive, long-term becomes rows
					// 9 and 10. If long-term is zero and row 16 short-term is positive, short-term
					// becomes rows 5 to 8. In all other cases the values stay.
					if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 8].Value)) == 0.0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 9].Value)) > 0.0)
					{
						sprBfCfLosses_Sheet1.Cells[17, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value));
					}
					else if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[17, 9].Value)) == 0.0 & Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 8].Value)) > 0.0)
					{
						sprBfCfLosses_Sheet1.Cells[17, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value));
					}
				}
			}
			// Next free row of sprSchUD for earlier years; row 0 is kept for the current year's
			// carried-forward amounts.
			short rowIndex = 1;
			TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
			table.Clear();
			table = new System.Data.DataTable();
			table = Connect.GetTable(TPITRMod1.strsql);
			short loopTo3 = checked((short)(table.Rows.Count - 1));
			for (short j = 0; j <= loopTo3; j = checked((short)unchecked(j + 1)))
			{
				// Growing the sheet here keeps RowCount at least j + 2, and rowIndex is never
				// above j + 1, so the write below always has a row. For example, with RowCount 3
				// and j 2 the sheet grows to 4.
				if (j >= checked(sprSchUD_Sheet1.RowCount - 1))
				{
					FarPoint.Win.Spread.SheetView sheet = sprSchUD_Sheet1;
					sheet.RowCount = checked(sheet.RowCount + 1);
				}
				// The current year's row only sets the carried-forward depreciation and allowance
				// in row 0, columns 4 and 7, and does not consume a rowIndex.
				if (Operators.CompareString(table.Rows[(int)j]["DepYear"].ToString(), TPITRMod1.strAY, false) == 0)
				{
					sprSchUD_Sheet1.Cells[0, 4].Value = Conversion.Val(table.Rows[(int)j]["DepAmtCarriedForward"].ToString());
					sprSchUD_Sheet1.Cells[0, 7].Value = Conversion.Val(table.Rows[(int)j]["AllowAmtCarriedForward"].ToString());
					// Unless the return code starts with "12", the current year's carried-forward
					// depreciation is added to row 18 column 3 of sprBfCfLosses. That cell already
					// holds business plus depreciation loss from the BfLosses step, so this step
					// must stay after it.
					if (!cboReturnCode.Text.StartsWith("12"))
					{
						sprBfCfLosses_Sheet1.Cells[18, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[18, 3].Value)) + Conversion.Val(table.Rows[(int)j]["DepAmtCarriedForward"].ToString()));
					}
				}
				else
				{
					// Earlier years are packed into consecutive rows from 1 in the order the query
					// returns them, skipping the current-year row.
					sprSchUD_Sheet1.Cells[(int)rowIndex, 0].Text = table.Rows[(int)j]["DepYear"].ToString();
					sprSchUD_Sheet1.Cells[(int)rowIndex, 1].Value = Conversion.Val(table.Rows[(int)j]["DepAmtofBroForward"].ToString());
					sprSchUD_Sheet1.Cells[(int)rowIndex, 2].Value = Conversion.Val(table.Rows[(int)j]["DepAmt115BAA"].ToString());
					sprSchUD_Sheet1.Cells[(int)rowIndex, 3].Value = Conversion.Val(table.Rows[(int)j]["DepAmtofSetoff"].ToString());
					sprSchUD_Sheet1.Cells[(int)rowIndex, 4].Value = Conversion.Val(table.Rows[(int)j]["DepAmtCarriedForward"].ToString());
					sprSchUD_Sheet1.Cells[(int)rowIndex, 5].Value = Conversion.Val(table.Rows[(int)j]["AllowAmtofBroForward"].ToString());
					sprSchUD_Sheet1.Cells[(int)rowIndex, 6].Value = Conversion.Val(table.Rows[(int)j]["AllowAmtofSetoff"].ToString());
					sprSchUD_Sheet1.Cells[(int)rowIndex, 7].Value = Conversion.Val(table.Rows[(int)j]["AllowAmtCarriedForward"].ToString());
					rowIndex = checked((short)(rowIndex + 1));
				}
			}
			// Both change handlers run last, after every cell they may read has been filled, each
			// with null sender and event args.
			sprBfCfLosses_Change(null, null);
			sprSchUD_Change(null, null);
		}
	}
}
