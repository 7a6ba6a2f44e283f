/*
 * Writes the contents of a shared detail grid back into the form when its details button is
 * clicked. ITRDetailsTag names the schedule the grid was editing. For most tags, the matching
 * DataTable is cleared and refilled with one row per grid row, and each row is stamped with the
 * assessee number, assessment year, tag and a return type. A summary figure is then written into
 * the related schedule sheet. Depending on the tag, that figure is the entered total, per-column
 * sums, the larger of two grid figures, or the smaller of the entered total and an existing cell,
 * and several cases end by calling the target sheet's change handler.
 */
using Interaction = Microsoft.VisualBasic.Interaction;
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.IO.Compression;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using ElveTra.My;
using static ElveTra.TPITRMod1;

namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Click handler that commits the detail grid. It reads sprITRDetails_Sheet1 and
		/// txtITRDetails, so both must already hold the data for the schedule named by
		/// ITRDetailsTag.
		/// </summary>
		private void btnITRDetails_Click(object sender, EventArgs e)
		{
			// Running sums used only by the ER_OthInc case; every other case leaves them at zero.
			double totCol2 = 0.0;
			double totCol3 = 0.0;
			// The detail panel is hidden first; the rest of the method works only on the grid's
			// retained cells and the text box.
			grbITRDetails.Visible = false;
			// The grid's change handler runs before any case reads txtITRDetails or the grid, so
			// any values it updates are in place first.
			sprITRDetails_Change(null, null);
			// A null tag becomes "" and matches no case, so only the hiding and the handler call
			// above take effect.
			switch (ITRDetailsTag ?? "")
			{
				case "BS_OthRes":
				{
					{
						// Clearing first makes each commit replace the table's rows instead of
						// appending duplicates on a second click.
						dtBS_OthRes.Clear();
						var withBlock = sprITRDetails_Sheet1;
						var loopTo = withBlock.NonEmptyRowCount - 1;
						// The counter i is declared outside this method. With no non-empty rows
						// the bound is -1 and the loop adds nothing, which leaves the table empty.
						for (i = 0; i <= loopTo; i++)
						{
							DataRow dr = dtBS_OthRes.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							// Cells are stored by their displayed Text, so the table keeps strings
							// exactly as shown in the grid.
							dr["Col1"] = withBlock.Cells[i, 0].Text;
							dr["Col2"] = withBlock.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtBS_OthRes.Rows.Add(dr);
						}
					}

					// Val reads the leading number of the text, so "250abc" gives 250 and
					// non-numeric text gives 0; the result lands in row 7, column 6 of the balance
					// sheet.
					sprBalanceSheet_Sheet1.Cells[7, 6].Value = Conversion.Val(txtITRDetails.Text);
					break;
				}

				case "ER_Expenses":
				{
					{
						dtER_Expenses.Clear();
						var withBlock1 = sprITRDetails_Sheet1;
						var loopTo1 = withBlock1.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo1; i++)
						{
							DataRow dr = dtER_Expenses.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock1.Cells[i, 0].Text;
							dr["Col2"] = withBlock1.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtER_Expenses.Rows.Add(dr);
						}
					}

					// Same pattern as above; the expenses total goes to row 15, column 1 of the ER
					// schedule.
					sprSchER_Sheet1.Cells[15, 1].Value = Conversion.Val(txtITRDetails.Text);
					break;
				}

				case "BP_IncCredited":
				{
					{
						dtBP_IncCredited.Clear();
						var withBlock2 = sprITRDetails_Sheet1;
						var loopTo2 = withBlock2.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo2; i++)
						{
							DataRow dr = dtBP_IncCredited.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock2.Cells[i, 0].Text;
							dr["Col2"] = withBlock2.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtBP_IncCredited.Rows.Add(dr);
						}
					}

					// The credited-income total goes to row 4, column 4 of the BP schedule.
					sprSchBP_Sheet1.Cells[4, 4].Value = Conversion.Val(txtITRDetails.Text);
					break;
				}

				case "BP_Exempt":
				{
					{
						dtBP_Exempt.Clear();
						var withBlock3 = sprITRDetails_Sheet1;
						var loopTo3 = withBlock3.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo3; i++)
						{
							DataRow dr = dtBP_Exempt.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock3.Cells[i, 0].Text;
							dr["Col2"] = withBlock3.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtBP_Exempt.Rows.Add(dr);
						}
					}

					// The exempt total goes to row 9, column 4 of the BP schedule.
					sprSchBP_Sheet1.Cells[9, 4].Value = Conversion.Val(txtITRDetails.Text);
					break;
				}

				case "BP_Expendebited":
				{
					{
						dtBP_Expendebited.Clear();
						var withBlock4 = sprITRDetails_Sheet1;
						var loopTo4 = withBlock4.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo4; i++)
						{
							DataRow dr = dtBP_Expendebited.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock4.Cells[i, 0].Text;
							dr["Col2"] = withBlock4.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtBP_Expendebited.Rows.Add(dr);
						}
					}

					// The debited-expense total is written to both row 12 and row 13 in column 4.
					sprSchBP_Sheet1.Cells[12, 4].Value = Conversion.Val(txtITRDetails.Text);
					sprSchBP_Sheet1.Cells[13, 4].Value = Conversion.Val(txtITRDetails.Text);
					break;
				}

				case "ER_OthInc":
				{
					{
						dtER_OthInc.Clear();
						var withBlock5 = sprITRDetails_Sheet1;
						var loopTo5 = withBlock5.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo5; i++)
						{
							DataRow dr = dtER_OthInc.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock5.Cells[i, 0].Text;
							// Unlike the text-only cases, Col2 and Col3 are stored as numbers, so
							// blank or non-numeric cells become 0 in the table.
							dr["Col2"] = Conversion.Val(withBlock5.Cells[i, 1].Value);
							dr["Col3"] = Conversion.Val(withBlock5.Cells[i, 2].Value);
							dr["ITRType"] = "ITR-7";
							// The sums use the same Val conversion as the stored values, so the
							// sheet totals match the table rows.
							totCol2 += Conversion.Val(withBlock5.Cells[i, 1].Value);
							totCol3 += Conversion.Val(withBlock5.Cells[i, 2].Value);
							dtER_OthInc.Rows.Add(dr);
						}
					}

					// Example: grid rows (a, 100, 50) and (b, 20, 0) give 120 in column 1, 50 in
					// column 2 and 170 in column 3 of row 29. No value is taken from txtITRDetails
					// here.
					sprSchER_Sheet1.Cells[29, 1].Value = totCol2;
					sprSchER_Sheet1.Cells[29, 2].Value = totCol3;
					sprSchER_Sheet1.Cells[29, 3].Value = totCol2 + totCol3;
					break;
				}

				case "AI_OthInc":
				{
					{
						dtAI_OthInc.Clear();
						var withBlock6 = sprITRDetails_Sheet1;
						var loopTo6 = withBlock6.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo6; i++)
						{
							DataRow dr = dtAI_OthInc.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock6.Cells[i, 0].Text;
							dr["Col2"] = withBlock6.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtAI_OthInc.Rows.Add(dr);
						}
					}

					// Passing the text through Val and back normalises it; for example "42abc"
					// becomes "42".
					txtSchAIOthers.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
					break;
				}

				case "LTCG_Improve":
				{
					{
						DataRow dr;
						var withBlock7 = sprLTCGLand_Sheet1;
						// Columns 4 through the last column of the land sheet each receive a
						// total. The bounds are cast to short, so the loop assumes the sheet stays
						// within the short range.
						var loopTo7 = (short)(withBlock7.ColumnCount - 1);
						for (short c = 4; c <= loopTo7; c++)
						{
							double colTotal = 0d;
							var withBlock8 = sprITRDetails_Sheet1;
							var loopTo8 = (short)(withBlock8.NonEmptyRowCount - 1);
							for (short r = 0; r <= loopTo8; r++)
							{
								// Column 0 of a detail row chooses the target column as c - 3.
								// Example: rows (1, …, …, 500), (1, …, …, 300) and (2, …, …, 200)
								// put 800 in column 4 and 200 in column 5.
								if (Operators.ConditionalCompareObjectEqual(withBlock8.Cells[r, 0].Value, c - 3, false))
									colTotal += Conversion.Val(withBlock8.Cells[r, 3].Value);
							}

							// Every column in range is written, including a 0 when no row matches,
							// so totals from an earlier commit are overwritten.
							withBlock7.Cells[8, c].Value = colTotal;
						}

						// The table is rebuilt after the sums, from the same grid rows.
						dtLTCG_Improve.Clear();
						var withBlock9 = sprITRDetails_Sheet1;
						var loopTo9 = (short)(withBlock9.NonEmptyRowCount - 1);
						for (short r = 0; r <= loopTo9; r++)
						{
							dr = dtLTCG_Improve.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							// Columns 0, 1 and 3 are stored as numbers, and column 2 as its
							// displayed text.
							dr["Col1"] = Conversion.Val(withBlock9.Cells[r, 0].Value);
							dr["Col2"] = Conversion.Val(withBlock9.Cells[r, 1].Value);
							dr["Col3"] = withBlock9.Cells[r, 2].Text;
							dr["Col4"] = Conversion.Val(withBlock9.Cells[r, 3].Value);
							dr["ITRType"] = "ITR-2";
							dtLTCG_Improve.Rows.Add(dr);
						}
					}

					break;
				}

				case "LTCG_Land":
				{
					{
						// All nine grid columns are copied as text, and no summary cell is written
						// for this tag.
						dtLTCG_Land.Clear();
						var withBlock10 = sprITRDetails_Sheet1;
						var loopTo10 = withBlock10.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo10; i++)
						{
							DataRow dr = dtLTCG_Land.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock10.Cells[i, 0].Text;
							dr["Col2"] = withBlock10.Cells[i, 1].Text;
							dr["Col3"] = withBlock10.Cells[i, 2].Text;
							dr["Col4"] = withBlock10.Cells[i, 3].Text;
							dr["Col5"] = withBlock10.Cells[i, 4].Text;

							dr["Col6"] = withBlock10.Cells[i, 5].Text;
							dr["Col7"] = withBlock10.Cells[i, 6].Text;
							dr["Col8"] = withBlock10.Cells[i, 7].Text;
							dr["Col9"] = withBlock10.Cells[i, 8].Text;
							dr["ITRType"] = "ITR-5";
							dtLTCG_Land.Rows.Add(dr);
						}
					}

					break;
				}

				case "LTCG_2a":
				{
					{
						var withBlock11 = sprLTCG_Sheet1;
						// The larger of the first row's two figures goes to row 1, column 4 of the
						// LTCG sheet. For example, 120 and 90 give 120. IIf evaluates both
						// branches before choosing.
						withBlock11.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
						dtLTCG_2a.Clear();
						var withBlock12 = sprITRDetails_Sheet1;
						var loopTo11 = withBlock12.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo11; i++)
						{
							DataRow dr = dtLTCG_2a.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = Conversion.Val(withBlock12.Cells[0, 0].Value);
							dr["Col2"] = withBlock12.Cells[0, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtLTCG_2a.Rows.Add(dr);
						}
					}

					// Called after the cell write so the LTCG sheet's handler sees the new value.
					sprLTCG_Change(null, null);
					break;
				}

				case "LTCG_2dDed":
				{
					{
						var withBlock13 = sprLTCG_Sheet1;
						// The entered total is capped at the value in row 3, column 4. For
						// example, an entry of 5000 against 3000 stores 3000, and an entry of 2000
						// stores 2000.
						withBlock13.Cells[4, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value), Conversion.Val(txtITRDetails.Text));
						dtLTCG_2dDed.Clear();
						var withBlock14 = sprITRDetails_Sheet1;
						var loopTo12 = withBlock14.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo12; i++)
						{
							DataRow dr = dtLTCG_2dDed.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock14.Cells[i, 0].Text;
							dr["Col2"] = Conversion.Val(withBlock14.Cells[i, 1].Value);
							dr["ITRType"] = "ITR-7";
							dtLTCG_2dDed.Rows.Add(dr);
						}
					}

					break;
				}

				case "LTCG_3dDed":
				{
					var withBlock15 = sprLTCG_Sheet1;
					// Same cap pattern: the entered total is limited by row 13 and stored in row
					// 14. This case writes no table rows.
					withBlock15.Cells[14, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value), Conversion.Val(txtITRDetails.Text));
					break;
				}

				case "LTCG_4dDed":
				{
					var withBlock16 = sprLTCG_Sheet1;
					// Capped by row 23 and stored in row 24; no table rows are written.
					withBlock16.Cells[24, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value), Conversion.Val(txtITRDetails.Text));
					break;
				}

				case "LTCG_5eDed":
				{
					var withBlock17 = sprLTCG_Sheet1;
					withBlock17.Cells[39, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[37, 4].Value), Conversion.Val(txtITRDetails.Text));
					break;
				}

				case "LTCG_6bDed":
				{
					var withBlock18 = sprLTCG_Sheet1;
					// Capped by row 42 and stored in row 43; no table rows are written.
					withBlock18.Cells[43, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[42, 4].Value), Conversion.Val(txtITRDetails.Text));
					break;
				}

				case "LTCG_7dDed":
				{
					var withBlock19 = sprLTCG_Sheet1;
					// Capped by row 57 and stored in row 58; no table rows are written.
					withBlock19.Cells[58, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[57, 4].Value), Conversion.Val(txtITRDetails.Text));
					break;
				}

				case "LTCG_8eDed":
				{
					var withBlock20 = sprLTCG_Sheet1;
					withBlock20.Cells[73, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[71, 4].Value), Conversion.Val(txtITRDetails.Text));
					break;
				}

				case "LTCG_10dDed":
				{
					var withBlock21 = sprLTCG_Sheet1;
					withBlock21.Cells[73, 4].Value = Conversion.Val(txtITRDetails.Text);
					// The capped value from this line is what stays in row 73, column 4.
					withBlock21.Cells[73, 4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[72, 4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[72, 4].Value), Conversion.Val(txtITRDetails.Text));
					dtLTCG_10dDed.Clear();
					var withBlock22 = sprITRDetails_Sheet1;
					var loopTo13 = withBlock22.NonEmptyRowCount - 1;
					for (i = 0; i <= loopTo13; i++)
					{
						DataRow dr = dtLTCG_10dDed.NewRow();
						dr["AssesseeNo"] = intAssesseeNo;
						dr["AY"] = strAY;
						dr["Description"] = ITRDetailsTag;
						dr["Col1"] = withBlock22.Cells[i, 0].Text;
						// Col2 is parsed from the displayed Text, not from the cell Value.
						dr["Col2"] = Conversion.Val(withBlock22.Cells[i, 1].Text);
						dr["ITRType"] = "ITR-7";
						dtLTCG_10dDed.Rows.Add(dr);
					}

					// Runs after both the cell and the table are updated.
					sprLTCG_Change(null, null);
					break;
				}

				case "LTCG_DeemedInc":
				{
					{
						var withBlock23 = sprLTCG_Sheet1;
						// This value is replaced by yesTotal at the end of the loop, so the cell
						// ends up holding only the split sums.
						withBlock23.Cells[76, 4].Value = Conversion.Val(txtITRDetails.Text);
						dtLTCG_DeemedInc.Clear();
						double yesTotal = 0d;
						double noTotal = 0d;
						dtLTCG_DeemedInc.Clear();
						var withBlock24 = sprITRDetails_Sheet1;
						var loopTo14 = withBlock24.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo14; i++)
						{
							DataRow dr = dtLTCG_DeemedInc.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock24.Cells[i, 0].Text;
							dr["Col2"] = withBlock24.Cells[i, 1].Text;
							// Columns 2–4 are stored as numbers, and the flag in column 5 is
							// stored as text.
							dr["Col3"] = Conversion.Val(withBlock24.Cells[i, 2].Value);
							dr["Col4"] = Conversion.Val(withBlock24.Cells[i, 3].Value);
							dr["Col5"] = Conversion.Val(withBlock24.Cells[i, 4].Value);
							dr["Col6"] = withBlock24.Cells[i, 5].Text;
							// The match is exact and case-sensitive. Only "Yes" adds to yesTotal;
							// "yes", "No" or a blank add to noTotal. For example, (Yes, 300), (No,
							// 200) and (blank, 100) give 300 and 300.
							if (sprITRDetails_Sheet1.Cells[i, 5].Text == "Yes")
							{
								yesTotal += Conversion.Val(withBlock24.Cells[i, 4].Value);
							}
							else
							{
								noTotal += Conversion.Val(withBlock24.Cells[i, 4].Value);
							}

							dr["ITRType"] = "ITR-7";
							dtLTCG_DeemedInc.Rows.Add(dr);
						}

						// The two sums go to adjacent columns 4 and 5 of row 76.
						withBlock23.Cells[76, 4].Value = yesTotal;
						withBlock23.Cells[76, 5].Value = noTotal;
					}

					break;
				}

				case "LTCG_LandDed":
				{
					DataRow dr;
					var withBlock25 = sprLTCGLand_Sheet1;
					var loopTo15 = (short)(withBlock25.ColumnCount - 1);
					for (short c = 4; c <= loopTo15; c++)
					{
						// A new button cell type is built for each column so that each column's
						// caption is independent.
						var ButtonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
						double colTotal = 0d;
						var withBlock26 = sprITRDetails_Sheet1;
						var loopTo16 = (short)(withBlock26.NonEmptyRowCount - 1);
						for (short r = 0; r <= loopTo16; r++)
						{
							// Column 0 of a detail row chooses the land column as c - 3, and
							// column 2 holds the amount added.
							if (Operators.ConditionalCompareObjectEqual(withBlock26.Cells[r, 0].Value, c - 3, false))
								colTotal += Conversion.Val(withBlock26.Cells[r, 2].Value);
						}

						// A zero total shows the caption "Details" with value 0; otherwise the
						// caption and value are the total. For example, 750 shows as a button
						// reading "750".
						if (colTotal == 0d)
						{
							ButtonCell.Text = "Details";
							withBlock25.Cells[12, c].CellType = ButtonCell;
							withBlock25.Cells[12, c].Value = 0;
						}
						else
						{
							ButtonCell.Text = Conversions.ToString(colTotal);
							withBlock25.Cells[12, c].CellType = ButtonCell;
							withBlock25.Cells[12, c].Value = colTotal;
						}
					}

					dtLTCG_LandDed.Clear();
					var withBlock27 = sprITRDetails_Sheet1;
					var loopTo17 = withBlock27.NonEmptyRowCount - 1;
					for (i = 0; i <= loopTo17; i++)
					{
						dr = dtLTCG_LandDed.NewRow();
						dr["AssesseeNo"] = intAssesseeNo;
						dr["AY"] = strAY;
						dr["Description"] = ITRDetailsTag;
						dr["Col1"] = withBlock27.Cells[i, 0].Text;
						dr["Col2"] = withBlock27.Cells[i, 1].Text;
						dr["Col3"] = Conversion.Val(withBlock27.Cells[i, 2].Value);
						dr["ITRType"] = "ITR-7";
						dtLTCG_LandDed.Rows.Add(dr);
					}

					// The land sheet's handler runs after row 12 and the table are both refreshed.
					sprLTCGLand_Change(null, null);
					break;
				}

				case "STCG_DeemedCG":
				{
					var ButtonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
					var withBlock28 = sprSTCG_Sheet1;
					// The entered total drives row 52, column 4 directly. A zero or non-numeric
					// entry shows the "Details" button.
					if (Conversion.Val(txtITRDetails.Text) == 0d)
					{
						ButtonCell.Text = "Details";
						withBlock28.Cells[52, 4].CellType = ButtonCell;
						withBlock28.Cells[52, 4].Value = 0;
					}
					else
					{
						ButtonCell.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
						withBlock28.Cells[52, 4].CellType = ButtonCell;
						withBlock28.Cells[52, 4].Value = Conversion.Val(txtITRDetails.Text);
					}

					dtSTCG_DeemedCG.Clear();
					var withBlock29 = sprITRDetails_Sheet1;
					var loopTo18 = withBlock29.NonEmptyRowCount - 1;
					for (i = 0; i <= loopTo18; i++)
					{
						DataRow dr = dtSTCG_DeemedCG.NewRow();
						dr["AssesseeNo"] = intAssesseeNo;
						dr["AY"] = strAY;
						dr["Description"] = ITRDetailsTag;
						dr["Col1"] = withBlock29.Cells[i, 0].Text;
						dr["Col2"] = withBlock29.Cells[i, 1].Text;
						dr["Col3"] = withBlock29.Cells[i, 2].Text;
						// Columns 3 and 4 are parsed from Text into numbers, and the first three
						// columns are kept as text.
						dr["Col4"] = Conversion.Val(withBlock29.Cells[i, 3].Text);
						dr["Col5"] = Conversion.Val(withBlock29.Cells[i, 4].Text);
						dr["ITRType"] = "ITR-7";
						dtSTCG_DeemedCG.Rows.Add(dr);
					}

					break;
				}

				case "STCG_6FDed":
				{
					var ButtonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
					var withBlock30 = sprSTCG_Sheet1;
					// Same button pattern as above, applied to row 49, column 4.
					if (Conversion.Val(txtITRDetails.Text) == 0d)
					{
						ButtonCell.Text = "Details";
						withBlock30.Cells[49, 4].CellType = ButtonCell;
						withBlock30.Cells[49, 4].Value = 0;
					}
					else
					{
						ButtonCell.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
						withBlock30.Cells[49, 4].CellType = ButtonCell;
						withBlock30.Cells[49, 4].Value = Conversion.Val(txtITRDetails.Text);
					}

					dtSTCG_6FDed.Clear();
					var withBlock31 = sprITRDetails_Sheet1;
					var loopTo19 = withBlock31.NonEmptyRowCount - 1;
					for (i = 0; i <= loopTo19; i++)
					{
						DataRow dr = dtSTCG_6FDed.NewRow();
						dr["AssesseeNo"] = intAssesseeNo;
						dr["AY"] = strAY;
						dr["Description"] = ITRDetailsTag;
						dr["Col1"] = withBlock31.Cells[i, 0].Text;
						dr["Col2"] = Conversion.Val(withBlock31.Cells[i, 1].Text);
						dr["ITRType"] = "ITR-7";
						dtSTCG_6FDed.Rows.Add(dr);
					}

					break;
				}

				case "STCG_Land":
				{
					{
						// Nine text columns are copied, and no summary cell is written for this
						// tag.
						dtSTCG_Land.Clear();
						var withBlock32 = sprITRDetails_Sheet1;
						var loopTo20 = withBlock32.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo20; i++)
						{
							DataRow dr = dtSTCG_Land.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = withBlock32.Cells[i, 0].Text;
							dr["Col2"] = withBlock32.Cells[i, 1].Text;
							dr["Col3"] = withBlock32.Cells[i, 2].Text;
							dr["Col4"] = withBlock32.Cells[i, 3].Text;
							dr["Col5"] = withBlock32.Cells[i, 4].Text;
							dr["Col6"] = withBlock32.Cells[i, 5].Text;
							dr["Col7"] = withBlock32.Cells[i, 6].Text;
							dr["Col8"] = withBlock32.Cells[i, 7].Text;
							dr["Col9"] = withBlock32.Cells[i, 8].Text;
							dr["ITRType"] = "ITR-7";
							dtSTCG_Land.Rows.Add(dr);
						}
					}

					break;
				}

				case "STCG_LandDed":
				{
					DataRow dr;
					var withBlock33 = sprSTCGLand_Sheet1;
					var loopTo21 = (short)(withBlock33.ColumnCount - 1);
					for (short c = 4; c <= loopTo21; c++)
					{
						var ButtonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
						double colTotal = 0d;
						var withBlock34 = sprITRDetails_Sheet1;
						var loopTo22 = (short)(withBlock34.NonEmptyRowCount - 1);
						for (short r = 0; r <= loopTo22; r++)
						{
							// Here the row selector is compared after Val, so a cell holding the
							// text "2" targets column 5.
							if (Conversion.Val(withBlock34.Cells[r, 0].Value) == c - 3)
								colTotal += Conversion.Val(withBlock34.Cells[r, 2].Value);
						}

						// The totals land in row 11 of the short-term land sheet, one row higher
						// than the long-term land case uses.
						if (colTotal == 0d)
						{
							ButtonCell.Text = "Details";
							withBlock33.Cells[11, c].CellType = ButtonCell;
							withBlock33.Cells[11, c].Value = 0;
						}
						else
						{
							ButtonCell.Text = Conversions.ToString(colTotal);
							withBlock33.Cells[11, c].CellType = ButtonCell;
							withBlock33.Cells[11, c].Value = colTotal;
						}
					}

					dtSTCG_LandDed.Clear();
					var withBlock35 = sprITRDetails_Sheet1;
					var loopTo23 = withBlock35.NonEmptyRowCount - 1;
					for (i = 0; i <= loopTo23; i++)
					{
						dr = dtSTCG_LandDed.NewRow();
						dr["AssesseeNo"] = intAssesseeNo;
						dr["AY"] = strAY;
						dr["Description"] = ITRDetailsTag;
						// Column 0 is stored as the numeric selector and column 2 as the amount.
						dr["Col1"] = Conversion.Val(withBlock35.Cells[i, 0].Value);
						dr["Col2"] = withBlock35.Cells[i, 1].Text;
						dr["Col3"] = Conversion.Val(withBlock35.Cells[i, 2].Value);
						dr["ITRType"] = "ITR-7";
						dtSTCG_LandDed.Rows.Add(dr);
					}

					// The short-term land sheet's handler runs after its cells and the table are
					// refreshed.
					sprSTCGLand_Change(null, null);
					break;
				}

				case "STCG_2a":
				{
					{
						var withBlock36 = sprSTCG_Sheet1;
						// As in the LTCG_2a case, row 1, column 4 receives the larger of the first
						// row's two figures.
						withBlock36.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));
						dtSTCG_2a.Clear();
						var withBlock37 = sprITRDetails_Sheet1;
						var loopTo24 = withBlock37.NonEmptyRowCount - 1;
						for (i = 0; i <= loopTo24; i++)
						{
							DataRow dr = dtSTCG_2a.NewRow();
							dr["AssesseeNo"] = intAssesseeNo;
							dr["AY"] = strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = Conversion.Val(withBlock37.Cells[0, 0].Value);
							dr["Col2"] = withBlock37.Cells[0, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtSTCG_2a.Rows.Add(dr);
						}
					}

					// The short-term sheet's handler runs once both the cell and the table are
					// updated.
					sprSTCG_Change(null, null);
					break;
				}
			}
		}
	}
}
