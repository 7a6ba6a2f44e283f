/*
 * Takes the rows typed into the detail grid sprITRDetails and applies them to the main form,
 * choosing what to do by the string in ITRDetailsTag. Most cases follow the same three steps.
 * First, a total is written into a fixed cell of a schedule grid, either from txtITRDetails or
 * summed per column from the detail rows. Next, the DataTable for that tag is cleared and refilled
 * with one row per detail-grid row. Last, the schedule grid's own Change handler is called so it
 * can recompute. Every refilled row is stamped with TPITRMod1.intAssesseeNo, TPITRMod1.strAY and
 * the tag itself as Description.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Most cases use a loop counter written without a declaration, so they share the
		/// form-level i and leave it changed after the click; only LTCG_Improve declares its own
		/// local counter.
		/// </summary>
		private void btnITRDetails_Click(object sender, System.EventArgs e)
		{
			// The details group box is hidden before any data is moved, so it closes whichever
			// case runs, including a tag that matches no case.
			grbITRDetails.Visible = false;
			// The grid's change handler is called directly with null sender and args, so it must
			// not depend on either. It runs before any case reads the grid or txtITRDetails.
			sprITRDetails_Change(null, null);

			// A null tag is treated as an empty string, which matches no case, so nothing is
			// saved.
			switch (ITRDetailsTag ?? "")
			{
				case "LTCG_Improve":
				{
					int j;
					// Each schedule column from index 4 onward is paired with a detail-row key
					// equal to j - 3. Column 4 collects rows whose first cell is 1, column 5
					// collects key 2, and so on up to the last column.
					for (j = 4; j <= sprLTCGLand_Sheet1.ColumnCount - 1; j++)
					{
						double Col3a = 0;
						double Col4 = 0;
						for (int i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
						{
							// This is a late-bound VB comparison of the cell's object value
							// against the integer key, so a numeric cell value and a numeric
							// string can both match.
							if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[i, 0].Value, j - 3, false))
							{
								Col3a += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
								Col4 += Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
							}
						}

						// The non-short-circuit & tests both cells. If either row 16 or row 17
						// does not parse as a date, row 9 of that column keeps whatever value it
						// had.
						if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, j].Text) & Information.IsDate(sprLTCGLand_Sheet1.Cells[17, j].Text))
						{
							// The split is on a fixed cutoff date. If row 16 is before the cutoff
							// and row 17 is on or after it, row 9 gets the sum of detail column 1.
							// Otherwise it gets the sum of detail column 3. For example, detail
							// rows keyed 1 with values (300, 0, _, 200) and (100, 0, _, 50) give
							// column 4 either 400 or 250.
							if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, j].Text), Conversions.ToDate("23/07/2024")) < 0 & DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[17, j].Text), Conversions.ToDate("23/07/2024")) >= 0)
							{
								sprLTCGLand_Sheet1.Cells[9, j].Value = Col3a;
							}
							else
							{
								sprLTCGLand_Sheet1.Cells[9, j].Value = Col4;
							}
						}
					}

					// The table is emptied and rebuilt from the grid on every click, so rows
					// removed from the grid disappear from the table too.
					dtLTCG_Improve.Clear();
					for (int i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtLTCG_Improve.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Value);
						row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
						row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
						row["ITRType"] = "ITR-3";
						dtLTCG_Improve.Rows.Add(row);
					}
					// Runs after the row 9 values above are written, so the land grid recomputes
					// from the new sums.
					sprLTCGLand_Change(null, null);
					break;
				}

				case "LTCG_Land":
				{
					// Land details keep all nine grid columns as display text, with no total and
					// no recalculation call.
					dtLTCG_Land.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtLTCG_Land.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
						row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
						row["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
						row["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
						row["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
						row["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
						row["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
						row["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
						row["ITRType"] = "ITR-5";
						dtLTCG_Land.Rows.Add(row);
					}

					break;
				}

				case "LTCG_9dDed":
				{
					// Val returns 0 for blank or non-numeric text, so an empty total box writes 0
					// into row 92 rather than failing.
					sprLTCG_Sheet1.Cells[92, 4].Value = Conversion.Val(txtITRDetails.Text);
					dtLTCG_9dDed.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtLTCG_9dDed.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						// Only the amount column is converted to a number; the first column is
						// kept as text.
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
						row["ITRType"] = "ITR-5";
						dtLTCG_9dDed.Rows.Add(row);
					}

					sprLTCG_Change(null, null);
					break;
				}

				case "LTCG_DeemedInc":
				{
					// The total lands in row 111 of the same grid, and the three middle columns
					// are stored as numbers. Unlike the 9dDed case, sprLTCG_Change is not called
					// here.
					sprLTCG_Sheet1.Cells[111, 4].Value = Conversion.Val(txtITRDetails.Text);
					dtLTCG_DeemedInc.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtLTCG_DeemedInc.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
						row["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
						row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Value);
						row["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Value);
						row["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
						row["ITRType"] = "ITR-5";
						dtLTCG_DeemedInc.Rows.Add(row);
					}

					break;
				}

				case "LTCG_DTAA":
				{
					// This tag stores nothing, so only the hide and the change call at the top
					// take effect.
					break;
				}

				case "LTCG_LandDed":
				{
					for (int j = 4; j <= sprLTCGLand_Sheet1.ColumnCount - 1; j++)
					{
						// A new button cell type is created for each column, so each column's
						// caption stays independent of the others.
						var btn = new ButtonCellType();
						double col3 = 0;
						for (int k = 0; k <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; k++)
						{
							// Rows are matched by key j - 3 as in LTCG_Improve, but here the
							// amount is summed from detail column 2 into row 13.
							if (Operators.ConditionalCompareObjectEqual(sprITRDetails_Sheet1.Cells[k, 0].Value, j - 3, false))
							{
								col3 += Conversion.Val(sprITRDetails_Sheet1.Cells[k, 2].Value);
							}
						}

						// A zero sum shows a button captioned "Details" with value 0. A non-zero
						// sum, such as 500 + 250 for key 1, shows a button captioned "750" holding
						// 750.
						if (col3 == 0d)
						{
							btn.Text = "Details";
							sprLTCGLand_Sheet1.Cells[13, j].CellType = btn;
							sprLTCGLand_Sheet1.Cells[13, j].Value = 0;
						}
						else
						{
							btn.Text = Conversions.ToString(col3);
							sprLTCGLand_Sheet1.Cells[13, j].CellType = btn;
							sprLTCGLand_Sheet1.Cells[13, j].Value = col3;
						}
					}

					// Column 1 of each detail row is stored as text and column 2 as a number.
					dtLTCG_LandDed.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtLTCG_LandDed.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
						row["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
						row["ITRType"] = "ITR-5";
						dtLTCG_LandDed.Rows.Add(row);
					}

					sprLTCGLand_Change(null, null);
					break;
				}

				case "LTCG_2a":
				{
					// The schedule cell gets the larger of the two values in the first detail row;
					// for 100 and 150 it gets 150. IIf evaluates both branches before choosing.
					sprLTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));

					dtLTCG_2a.Clear();
					// Each pass reads row 0, not row i. Every added row therefore carries the same
					// pair of values, and the two form fields end up holding that pair.
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtLTCG_2a.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
						dblLTCGFMV11UAE2 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
						dblLTCGFMV11UAE3 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
						row["ITRType"] = "ITR-5";
						dtLTCG_2a.Rows.Add(row);
					}

					sprLTCG_Change(null, null);
					break;
				}

				case "STCG_2a":
				{
					// This is the short-term counterpart of LTCG_2a. The larger of row 0's two
					// values goes into row 1 of the STCG grid, and the pair is also kept in the
					// STCG fields.
					sprSTCG_Sheet1.Cells[1, 4].Value = Interaction.IIf(Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value) > Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value), Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value));

					dtSTCG_2a.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtSTCG_2a.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
						dblSTCGFMV11UAE2 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 0].Value);
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
						dblSTCGFMV11UAE3 = Conversion.Val(sprITRDetails_Sheet1.Cells[0, 1].Value);
						row["ITRType"] = "ITR-5";
						dtSTCG_2a.Rows.Add(row);
					}

					sprSTCG_Change(null, null);
					break;
				}

				case "STCG_DeemedCG":
				{
					var btn = new ButtonCellType();
					// The caption of button cell row 53 follows the total in txtITRDetails. A zero
					// or non-numeric total shows "Details" with value 0; otherwise it shows the
					// number itself.
					if (Conversion.Val(txtITRDetails.Text) == 0d)
					{
						btn.Text = "Details";
						sprSTCG_Sheet1.Cells[53, 4].CellType = btn;
						sprSTCG_Sheet1.Cells[53, 4].Value = 0;
					}
					else
					{
						btn.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
						sprSTCG_Sheet1.Cells[53, 4].CellType = btn;
						sprSTCG_Sheet1.Cells[53, 4].Value = Conversion.Val(txtITRDetails.Text);
					}

					// Only the last two detail columns are converted to numbers; the first three
					// are kept as text.
					dtSTCG_DeemedCG.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtSTCG_DeemedCG.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
						row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
						row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
						row["Col5"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 4].Text);
						row["ITRType"] = "ITR-5";
						dtSTCG_DeemedCG.Rows.Add(row);
					}

					break;
				}

				case "STCG_6FDed":
				{
					var btn = new ButtonCellType();
					// Same button rule as STCG_DeemedCG, applied to row 50 of the STCG grid.
					if (Conversion.Val(txtITRDetails.Text) == 0d)
					{
						btn.Text = "Details";
						sprSTCG_Sheet1.Cells[50, 4].CellType = btn;
						sprSTCG_Sheet1.Cells[50, 4].Value = 0;
					}
					else
					{
						btn.Text = Conversions.ToString(Conversion.Val(txtITRDetails.Text));
						sprSTCG_Sheet1.Cells[50, 4].CellType = btn;
						sprSTCG_Sheet1.Cells[50, 4].Value = Conversion.Val(txtITRDetails.Text);
					}

					dtSTCG_6FDed.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtSTCG_6FDed.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
						row["ITRType"] = "ITR-5";
						dtSTCG_6FDed.Rows.Add(row);
					}

					break;
				}

				case "STCG_Land":
				{
					// Short-term land details are stored as nine text columns with no total
					// written and no recalculation, like LTCG_Land.
					dtSTCG_Land.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtSTCG_Land.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
						row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
						row["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
						row["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
						row["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
						row["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
						row["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
						row["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
						row["ITRType"] = "ITR-5";
						dtSTCG_Land.Rows.Add(row);
					}

					break;
				}

				case "STCG_LandDed":
				{
					int j;
					for (j = 4; j <= sprSTCGLand_Sheet1.ColumnCount - 1; j++)
					{
						var btn = new ButtonCellType();
						double col3a = 0;
						for (int k = 0; k <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; k++)
						{
							// Matching here goes through Val, so a key stored as text "2" and a
							// key stored as the number 2 both equal 2. Sums go to row 12 of the
							// STCG land grid.
							if (Conversion.Val(sprITRDetails_Sheet1.Cells[k, 0].Value) == (j - 3))
							{
								col3a += Conversion.Val(sprITRDetails_Sheet1.Cells[k, 2].Value);
							}
						}

						if (col3a == 0d)
						{
							btn.Text = "Details";
							sprSTCGLand_Sheet1.Cells[12, j].CellType = btn;
							sprSTCGLand_Sheet1.Cells[12, j].Value = 0;
						}
						else
						{
							btn.Text = Conversions.ToString(col3a);
							sprSTCGLand_Sheet1.Cells[12, j].CellType = btn;
							sprSTCGLand_Sheet1.Cells[12, j].Value = col3a;
						}
					}

					dtSTCG_LandDed.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtSTCG_LandDed.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						// The key column is stored as a number here, whereas LTCG_LandDed stores
						// it as text.
						row["Col1"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 0].Value);
						row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
						row["Col3"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 2].Value);
						row["ITRType"] = "ITR-5";
						dtSTCG_LandDed.Rows.Add(row);
					}

					sprSTCGLand_Change(null, null);
					break;
				}

				case "PL_TR_OOR":
				{
					// The trading grid takes the total in column 6. This case writes row 4 and
					// PL_TR_ODE writes row 25; each then stores description-and-amount pairs.
					sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(txtITRDetails.Text);
					dtPL_TR_OOR.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtPL_TR_OOR.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
						row["ITRType"] = "ITR-5";
						dtPL_TR_OOR.Rows.Add(row);
					}

					// Recalculation runs only after the table is rebuilt, so any handler reading
					// the table sees the new rows.
					sprTrading_Change(null, null);
					break;
				}

				case "PL_TR_ODE":
				{
					sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(txtITRDetails.Text);
					dtPL_TR_ODE.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtPL_TR_ODE.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
						row["ITRType"] = "ITR-5";
						dtPL_TR_ODE.Rows.Add(row);
					}

					sprTrading_Change(null, null);
					break;
				}

				case "PL_AOI":
				{
					// The profit and loss cases write their totals into column 6 of sprPLAccount:
					// row 12 here, and rows 83, 84, 85 and 123 in the cases that follow.
					sprPLAccount_Sheet1.Cells[12, 6].Value = Conversion.Val(txtITRDetails.Text);
					dtPL_AOI.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtPL_AOI.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
						row["ITRType"] = "ITR-5";
						dtPL_AOI.Rows.Add(row);
					}

					sprPLAccount_Change(null, null);
					break;
				}

				case "PL_OthEx":
				{
					// The stored shape matches PL_AOI, a text description and a numeric amount;
					// only the target row 83 differs.
					sprPLAccount_Sheet1.Cells[83, 6].Value = Conversion.Val(txtITRDetails.Text);
					dtPL_OthEx.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtPL_OthEx.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
						row["ITRType"] = "ITR-5";
						dtPL_OthEx.Rows.Add(row);
					}

					sprPLAccount_Change(null, null);
					break;
				}

				case "PL_BadD":
				{
					// The stored shape again matches PL_AOI; only the target row 84 differs.
					sprPLAccount_Sheet1.Cells[84, 6].Value = Conversion.Val(txtITRDetails.Text);
					dtPL_BadD.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtPL_BadD.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
						row["ITRType"] = "ITR-5";
						dtPL_BadD.Rows.Add(row);
					}

					sprPLAccount_Change(null, null);
					break;
				}

				case "PL_OthBadD":
				{
					// Bad-debt details in this case have ten columns, and only the tenth is
					// converted to a number.
					sprPLAccount_Sheet1.Cells[85, 6].Value = Conversion.Val(txtITRDetails.Text);
					dtPL_OthBadD.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtPL_OthBadD.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
						row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
						row["Col4"] = sprITRDetails_Sheet1.Cells[i, 3].Text;
						row["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
						row["Col6"] = sprITRDetails_Sheet1.Cells[i, 5].Text;
						row["Col7"] = sprITRDetails_Sheet1.Cells[i, 6].Text;
						row["Col8"] = sprITRDetails_Sheet1.Cells[i, 7].Text;
						row["Col9"] = sprITRDetails_Sheet1.Cells[i, 8].Text;
						row["Col10"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 9].Text);
						row["ITRType"] = "ITR-5";
						dtPL_OthBadD.Rows.Add(row);
					}

					sprPLAccount_Change(null, null);
					break;
				}

				case "PL_44AE":
				{
					// Row 123 receives the total less the amount in txtSalRemrtnToPartnerFirm; a
					// total of 120000 with 20000 there writes 100000. Either box blank counts as
					// 0.
					sprPLAccount_Sheet1.Cells[123, 6].Value = Conversion.Val(txtITRDetails.Text) - Conversion.Val(txtSalRemrtnToPartnerFirm.Text);
					dtPL_44AE.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtPL_44AE.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = sprITRDetails_Sheet1.Cells[i, 1].Text;
						row["Col3"] = sprITRDetails_Sheet1.Cells[i, 2].Text;
						// Of the five detail columns, only the fourth is stored as a number.
						row["Col4"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 3].Text);
						row["Col5"] = sprITRDetails_Sheet1.Cells[i, 4].Text;
						row["ITRType"] = "ITR-5";
						dtPL_44AE.Rows.Add(row);
					}

					sprPLAccount_Change(null, null);
					break;
				}

				case "BP_Exempt":
				{
					// The business schedule total goes into column 5 of sprSchBP. This case writes
					// row 32 and BP_IncCredited writes row 6.
					sprSchBP_Sheet1.Cells[32, 5].Value = Conversion.Val(txtITRDetails.Text);
					dtBP_Exempt.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtBP_Exempt.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
						row["ITRType"] = "ITR-5";
						dtBP_Exempt.Rows.Add(row);
					}

					sprSchBP_Change(null, null);
					break;
				}

				case "BP_IncCredited":
				{
					// Column 0 of the detail grid is unlocked before the save, so descriptions
					// stay editable the next time the grid is shown.
					sprITRDetails_Sheet1.Columns[0].Locked = false;
					sprSchBP_Sheet1.Cells[6, 5].Value = Conversion.Val(txtITRDetails.Text);
					dtBP_IncCredited.Clear();
					for (i = 0; i <= sprITRDetails_Sheet1.NonEmptyRowCount - 1; i++)
					{
						var row = dtBP_IncCredited.NewRow();
						row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						row["AY"] = TPITRMod1.strAY;
						row["Description"] = ITRDetailsTag;
						row["Col1"] = sprITRDetails_Sheet1.Cells[i, 0].Text;
						row["Col2"] = Conversion.Val(sprITRDetails_Sheet1.Cells[i, 1].Text);
						row["ITRType"] = "ITR-5";
						dtBP_IncCredited.Rows.Add(row);
					}

					// Recalculates the business schedule after both the cell value and the table
					// are updated.
					sprSchBP_Change(null, null);
					break;
				}
			}
		}
	}
}
