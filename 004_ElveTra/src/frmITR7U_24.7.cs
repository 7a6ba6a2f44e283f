/*
 * Saves the rows of a shared detail grid (sprITRDetails) into the DataTable picked by
 * ITRDetailsTag, then moves the resulting figure onto one of the schedule sheets. A single click
 * handler does this work: it hides the detail group box, runs the detail grid's change handler,
 * and then branches on the tag. Most branches clear their table and add one row per non-empty grid
 * row, each stamped with the assessee number and assessment year from TPITRMod1 and with the tag
 * as Description. The summary figure is taken from txtITRDetails, from column totals of the grid,
 * or from the entered amount capped at a value already on the schedule. Several branches then call
 * the target sheet's own change handler so that it can act on the new cell value.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Data.OleDb;
using System.Drawing.Imaging;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;
using ElveTra.My.Resources;

namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        #region  ITR Details
		
		/// <summary>
		/// Confirms the detail popup. Both the branch to run (ITRDetailsTag) and the loop counter i
		/// are class-level fields rather than locals. After a loop branch, i holds the grid's
		/// NonEmptyRowCount. A tag that matches no case only hides the box and runs the change
		/// handler, and nothing is saved.
		/// </summary>
		private void btnITRDetails_Click(object sender, EventArgs e)
		{
			grbITRDetails.Visible = false;
			// Called with null arguments before the switch, so whatever that handler does to the
			// grid or to txtITRDetails is finished before either is read below.
			sprITRDetails_Change(null, null);

			// A null tag becomes the empty string. No case matches it, so the switch is skipped
			// without an exception.
			switch (ITRDetailsTag ?? "")
			{
				case "BS_OthRes":
					{
						// Clearing first makes each confirm replace the saved rows, so pressing
						// the button twice does not duplicate them.
						dtBS_OthRes.Clear();
						// The loop runs from 0 to NonEmptyRowCount - 1. An empty grid adds no rows
						// and leaves the table cleared, and the summary cell still gets Val of the
						// text box (0 for blank text).
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtBS_OthRes.NewRow();
							// Every record carries the same key columns: assessee number,
							// assessment year and the tag. This lets rows from several tags share
							// one table layout.
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtBS_OthRes.Rows.Add(dr);
						}
						// Conversion.Val reads only the leading number in the text and returns 0
						// when there is none, so for example "2500" gives 2500 and a blank box
						// gives 0.
						sprBalanceSheet_Sheet1.Cells[7,6].Value = Conversion.Val(txtITRDetails.Text);
                        break;
					}

				case "ER_Expenses":
					{
						dtER_Expenses.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtER_Expenses.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtER_Expenses.Rows.Add(dr);
						}
						sprSchER_Sheet1.Cells[15,1].Value = Conversion.Val(txtITRDetails.Text);
                        break;
					}

				case "BP_IncCredited":
					{
						dtBP_IncCredited.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtBP_IncCredited.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtBP_IncCredited.Rows.Add(dr);
						}
						sprSchBP_Sheet1.Cells[4,4].Value = Conversion.Val(txtITRDetails.Text);
                        break;
					}

				case "BP_Exempt":
					{
						dtBP_Exempt.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtBP_Exempt.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtBP_Exempt.Rows.Add(dr);
						}
						sprSchBP_Sheet1.Cells[9,4].Value = Conversion.Val(txtITRDetails.Text);
                        break;
					}

				case "BP_Expendebited":
					{
						dtBP_Expendebited.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtBP_Expendebited.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtBP_Expendebited.Rows.Add(dr);
						}
						sprSchBP_Sheet1.Cells[12,4].Value = Conversion.Val(txtITRDetails.Text);
						// The same entered amount is written to two rows of the business schedule,
						// rows 12 and 13 of column 4.
						sprSchBP_Sheet1.Cells[13,4].Value = Conversion.Val(txtITRDetails.Text);
                        break;
					}

				case "ER_OthInc":
					{
						dtER_OthInc.Clear();
						// These hold running totals of the two amount columns across all saved
						// rows and are written to the schedule after the loop.
						double grandTotalCol1, grandTotalCol2;
						grandTotalCol1 = 0d;
						grandTotalCol2 = 0d;
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtER_OthInc.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							// Unlike the text-only branches, the amounts here are stored as
							// numbers from Val, so a blank cell is stored as 0 rather than as an
							// empty string.
							dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
							dr["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
							dr["ITRType"] = "ITR-7";
							grandTotalCol1 += Conversion.Val(sprITRDetails_Sheet1.Cells[i,1].Value);
							grandTotalCol2 += Conversion.Val(sprITRDetails_Sheet1.Cells[i,2].Value);
							dtER_OthInc.Rows.Add(dr);
						}
						sprSchER_Sheet1.Cells[29,1].Value = grandTotalCol1;
						sprSchER_Sheet1.Cells[29,2].Value = grandTotalCol2;
						// Column 3 holds the sum of the two totals. For example, rows (x, 100, 50)
						// and (y, 200, 0) give 300, 50 and 350 in columns 1, 2 and 3 of row 29.
						sprSchER_Sheet1.Cells[29,3].Value = grandTotalCol1 + grandTotalCol2;
                        break;
					}

				case "AI_OthInc":
					{
						dtAI_OthInc.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtAI_OthInc.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["ITRType"] = "ITR-7";
							dtAI_OthInc.Rows.Add(dr);
						}
						// Going through Val and back to a string stores the number in its plain
						// form, so "0250" becomes "250" and non-numeric text becomes "0".
						txtSchAIOthers.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
                        break;
					}

				case "LTCG_Improve":
					{
						// Each column z of the land sheet, from 4 to the last column, matches item
						// number z - 3 in column 0 of the detail grid. Column 4 matches item 1,
						// and column 5 matches item 2. The short counters are checked, so a count
						// above 32767 throws OverflowException.
						for (short col = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1)), z = 4; z <= col; z = checked((short)(z + 1)))
						{
							double dedTotal = 0d;
							for (short j = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), k = 0; k <= j; k = checked((short)(k + 1)))
							{
								// The object comparison with text-compare off is a binary compare;
								// it matches the cell value against the integer z - 3.
								if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[k, 0].Value, z - 3, false)))
								{
									dedTotal += Conversion.Val(sprITRDetails_Sheet1.Cells[k,3].Value);

								}
							}
							// Row 8 is written for every column, including 0 when no detail row
							// names that item. For example, rows (1, …, …, 500), (2, …, …, 300)
							// and (1, …, …, 200) put 700 in column 4, 300 in column 5 and 0
							// elsewhere.
							sprLTCGLand_Sheet1.Cells[8,z].Value = dedTotal;
						}

						// The per-column totals are worked out before the table is refilled. The
						// table keeps one record per detail row, and Col1 holds the item number as
						// a number.
						dtLTCG_Improve.Clear();
						for (short j = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), k = 0; k <= j; k = checked((short)(k + 1)))
						{
							DataRow dr = dtLTCG_Improve.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[k, 0].Value);
							dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[k, 1].Value);
							dr["Col3"] = sprITRDetails_Sheet1.Cells[k, 2].Text;
							dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[k, 3].Value);
							dr["ITRType"] = "ITR-2";
							dtLTCG_Improve.Rows.Add(dr);
						}
                        break;
					}

				case "LTCG_Land":
					{
						dtLTCG_Land.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtLTCG_Land.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							// All nine columns are copied as display text. This branch writes no
							// figure to any schedule sheet.
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
							dr["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
							dr["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
							dr["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
							dr["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
							dr["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
							dr["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
							dr["ITRType"] = "ITR-5";
							dtLTCG_Land.Rows.Add(dr);
						}
                        break;
					}

				case "LTCG_2a":
					{
						// Cell [1,4] gets the larger of the two amounts in the first detail row.
						// For example, 8000 and 12000 give 12000, and equal values give that
						// shared value.
						sprLTCG_Sheet1.Cells[1,4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));

						dtLTCG_2a.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtLTCG_2a.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0,0].Value);
							dr["Col2"] = sprITRDetails_Sheet1.Cells[0,1].Text;
							dr["ITRType"] = "ITR-7";
							dtLTCG_2a.Rows.Add(dr);
						}
						// The long-term sheet's change handler runs after the table is saved, so
						// it acts on the value just placed in [1,4].
						sprLTCG_Change(null, null);
                        break;
					}

				case "LTCG_2dDed":
					{
						// The deduction is capped at the amount in the row above. If 5000 is
						// entered and [3,4] holds 3000, the result is 3000; if 2000 is entered, it
						// is 2000. Interaction.IIf evaluates both values and returns an object.
						sprLTCG_Sheet1.Cells[4,4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[3,4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[3,4].Value), Conversion.Val(txtITRDetails.Text));

						dtLTCG_2dDed.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtLTCG_2dDed.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i,1].Value);
							dr["ITRType"] = "ITR-7";
							dtLTCG_2dDed.Rows.Add(dr);
						}
                        break;
					}

				case "LTCG_3dDed":
					{
						// This branch and the next few only cap the entered amount against the
						// stated cell of the same column. They save no detail rows to any table.
						sprLTCG_Sheet1.Cells[14,4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[13,4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[13,4].Value), Conversion.Val(txtITRDetails.Text));
                            break;

					}

				case "LTCG_4dDed":
					{
						sprLTCG_Sheet1.Cells[24,4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[23,4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[23,4].Value), Conversion.Val(txtITRDetails.Text));
                            break;

					}

				case "LTCG_5eDed":
					{
						// Here the cap is read from row 37, two rows above the target row 39, not
						// from the row directly above it.
						sprLTCG_Sheet1.Cells[39,4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[37,4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[37,4].Value), Conversion.Val(txtITRDetails.Text));
                            break;

					}

				case "LTCG_6bDed":
					{
						sprLTCG_Sheet1.Cells[43,4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[42,4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[42,4].Value), Conversion.Val(txtITRDetails.Text));
                            break;

					}

				case "LTCG_7dDed":
					{
						sprLTCG_Sheet1.Cells[58,4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[57,4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[57,4].Value), Conversion.Val(txtITRDetails.Text));
                            break;

					}

				case "LTCG_8eDed":
					{
						sprLTCG_Sheet1.Cells[73,4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[71,4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[71,4].Value), Conversion.Val(txtITRDetails.Text));
                            break;

					}

				case "LTCG_10dDed":
					{
						sprLTCG_Sheet1.Cells[95,4].Value = Conversion.Val(txtITRDetails.Text);
						// This write replaces the one before it with the entered amount capped at
						// the value in row 94.
						sprLTCG_Sheet1.Cells[95,4].Value = Interaction.IIf(Conversion.Val(txtITRDetails.Text) > Conversion.Val(sprLTCG_Sheet1.Cells[94,4].Value), Conversion.Val(sprLTCG_Sheet1.Cells[94,4].Value), Conversion.Val(txtITRDetails.Text));

						dtLTCG_10dDed.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtLTCG_10dDed.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i,1].Text);
							dr["ITRType"] = "ITR-7";
							dtLTCG_10dDed.Rows.Add(dr);
						}
						sprLTCG_Change(null, null);
                        break;
					}

				case "LTCG_DeemedInc":
					{
						// This amount is written without a cap. In the records, Col3 keeps the raw
						// cell value and the two amount columns pass through Val.
						sprLTCG_Sheet1.Cells[98,4].Value = Conversion.Val(txtITRDetails.Text);

						dtLTCG_DeemedInc.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtLTCG_DeemedInc.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Value;
							dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
							dr["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
							dr["ITRType"] = "ITR-7";
							dtLTCG_DeemedInc.Rows.Add(dr);
						}
                        break;
					}

				case "LTCG_LandDed":
					{
						for (short col = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1)), z = 4; z <= col; z = checked((short)(z + 1)))
						{
							// A new button cell type is made for each column, so each column's
							// caption can differ.
							ButtonCellType btnDedDetails = new ButtonCellType();
							double dedTotal = 0d;
							for (short j = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), k = 0; k <= j; k = checked((short)(k + 1)))
							{
								if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[k, 0].Value, z - 3, false)))
								{
									dedTotal += Conversion.Val(sprITRDetails_Sheet1.Cells[k,2].Value);

								}
							}
							// A zero total shows the caption "Details" with a value of 0.
							// Otherwise the caption is the total itself, so the button both shows
							// the amount and reopens the details.
							if (dedTotal == 0d)
							{
								btnDedDetails.Text = "Details";
								sprLTCGLand_Sheet1.Cells[12,z].CellType = btnDedDetails;
								sprLTCGLand_Sheet1.Cells[12,z].Value = 0;
							}
							else
							{
								btnDedDetails.Text = Conversions.ToString(dedTotal);
								sprLTCGLand_Sheet1.Cells[12,z].CellType = btnDedDetails;
								sprLTCGLand_Sheet1.Cells[12,z].Value = dedTotal;

							}
						}

						dtLTCG_LandDed.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtLTCG_LandDed.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
							dr["ITRType"] = "ITR-7";
							dtLTCG_LandDed.Rows.Add(dr);
						}
						// The land sheet's change handler runs after row 12 and the table are
						// updated.
						sprLTCGLand_Change(null, null);
                        break;
					}

				case "STCG_DeemedCG":
					{
						ButtonCellType btnDedDetails = new ButtonCellType();
						// A blank or non-numeric entry gives 0 from Val and falls into the
						// "Details" caption branch.
						if (Conversion.Val(txtITRDetails.Text) == 0d)
						{
							btnDedDetails.Text = "Details";
							sprSTCG_Sheet1.Cells[50,4].CellType = btnDedDetails;
							sprSTCG_Sheet1.Cells[50,4].Value = 0;
						}
						else
						{
							btnDedDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
							sprSTCG_Sheet1.Cells[50,4].CellType = btnDedDetails;
							sprSTCG_Sheet1.Cells[50,4].Value = Conversion.Val(txtITRDetails.Text);

						}

						dtSTCG_DeemedCG.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtSTCG_DeemedCG.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
							dr["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
							dr["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
							dr["ITRType"] = "ITR-7";
							dtSTCG_DeemedCG.Rows.Add(dr);
						}
                        break;
					}

				case "STCG_6FDed":
					{
						ButtonCellType btnDedDetails = new ButtonCellType();
						// This has the same button behaviour as the deemed-gain branch, but
						// targets row 47 of the short-term sheet.
						if (Conversion.Val(txtITRDetails.Text) == 0d)
						{
							btnDedDetails.Text = "Details";
							sprSTCG_Sheet1.Cells[47,4].CellType = btnDedDetails;
							sprSTCG_Sheet1.Cells[47,4].Value = 0;
						}
						else
						{
							btnDedDetails.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
							sprSTCG_Sheet1.Cells[47,4].CellType = btnDedDetails;
							sprSTCG_Sheet1.Cells[47,4].Value = Conversion.Val(txtITRDetails.Text);

						}

						dtSTCG_6FDed.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtSTCG_6FDed.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
							dr["ITRType"] = "ITR-7";
							dtSTCG_6FDed.Rows.Add(dr);
						}
                        break;
					}

				case "STCG_Land":
					{
						// As in the long-term land branch, nine columns are saved as text with no
						// schedule cell updated.
						dtSTCG_Land.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtSTCG_Land.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
							dr["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
							dr["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
							dr["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
							dr["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
							dr["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
							dr["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
							dr["ITRType"] = "ITR-7";
							dtSTCG_Land.Rows.Add(dr);
						}
                        break;
					}

				case "STCG_LandDed":
					{
						for (short col = checked((short)(sprSTCGLand_Sheet1.ColumnCount - 1)), z = 4; z <= col; z = checked((short)(z + 1)))
						{
							ButtonCellType btnDedDetails = new ButtonCellType();
							double dedTotal = 0d;
							for (short j = checked((short)(sprITRDetails_Sheet1.NonEmptyRowCount - 1)), k = 0; k <= j; k = checked((short)(k + 1)))
							{
								// This compares numerically through Val. A cell of "2" matches
								// column 5, and an empty cell gives 0, which matches no column
								// because z - 3 is at least 1.
								if (Conversion.Val(sprITRDetails_Sheet1.Cells[k, 0].Value) == z - 3)
								{
									dedTotal += Conversion.Val(sprITRDetails_Sheet1.Cells[k,2].Value);

								}
							}
							if (dedTotal == 0d)
							{
								btnDedDetails.Text = "Details";
								// The short-term land sheet keeps this total in row 11, while the
								// long-term land sheet uses row 12.
								sprSTCGLand_Sheet1.Cells[11,z].CellType = btnDedDetails;
								sprSTCGLand_Sheet1.Cells[11,z].Value = 0;
							}
							else
							{
								btnDedDetails.Text = Conversions.ToString(dedTotal);
								sprSTCGLand_Sheet1.Cells[11,z].CellType = btnDedDetails;
								sprSTCGLand_Sheet1.Cells[11,z].Value = dedTotal;

							}
						}

						dtSTCG_LandDed.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtSTCG_LandDed.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
							dr["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
							dr["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
							dr["ITRType"] = "ITR-7";
							dtSTCG_LandDed.Rows.Add(dr);
						}
						sprSTCGLand_Change(null, null);
                        break;

					}

				case "STCG_2a":
					{
						// This is the short-term form of the first-row maximum, written to [1,4]
						// of the short-term sheet.
						sprSTCG_Sheet1.Cells[1,4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));

						dtSTCG_2a.Clear();
						for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							DataRow dr = dtSTCG_2a.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = ITRDetailsTag;
							dr["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0,0].Value);
							dr["Col2"] = sprITRDetails_Sheet1.Cells[0,1].Text;
							dr["ITRType"] = "ITR-7";
							dtSTCG_2a.Rows.Add(dr);
						}
						// The short-term sheet's change handler runs last, after the table has
						// been refilled.
						sprSTCG_Change(null, null);
                        break;
					}
			}
		}

        #endregion

    }
}
