/*
 * Loads the current assessee's saved loss set-off and unabsorbed depreciation figures for the
 * selected assessment year into five grids on the form. FillScheduleCYLA_BFLA_CFL_UD reads four
 * tables in turn: CurrSetOff, BfLossesSetOff, BfLosses and UnabsorbedDepreciation. Each query is
 * filtered by TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and each record is placed in a grid row
 * chosen by its source-of-income text or its year. After filling a grid, the method calls that
 * grid's Change handler directly with null arguments. The brought-forward grid's total row is
 * built either from a stored "SetOffCY" record or from the set-off grid filled just before it, so
 * the order of the steps matters.
 */
using FarPoint.Win.Spread;
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR5_25
	{
		/// <summary>
		/// Fills the grids from stored data and returns nothing. TPITRMod1.strsql is overwritten by
		/// each query, so after the call it holds the UnabsorbedDepreciation query.
		/// </summary>
		private void FillScheduleCYLA_BFLA_CFL_UD()
		{
			// Totals for the brought-forward grid's row 16, one per loss category. They come from
			// the "SetOffCY" record when it exists, and otherwise are summed from columns 2 to 4
			// of the set-off grid.
			double TotIBR30BFLA = 0, TotIBR30 = 0, TotIBR20BFLA = 0, TotIBR15BFLA = 0, TotIBReg12_5BFLA = 0;
			double TotLI10BFLA = 0, TotLI20BFLA = 0, TotLI12_5BFLA = 0;
			double TotHPBFLA = 0, TotHPBFLAA = 0, TotLG14CFL = 0, TotLG15CFL = 0, TotHD15CFL = 0, TotOS15CFL = 0;

			// Set when BfLosses holds a record whose LossAY is exactly "SetOffCY". It decides
			// which of the two ways row 16 is built.
			bool blnFoundSetoffCY = false;

			// Single quotes in the AY are doubled so they cannot end the SQL literal early. The
			// assessee number is concatenated as it is.
			TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";

			System.Data.DataTable rs = Connect.GetTable(TPITRMod1.strsql);
			// Grid row index derived from the source text. The same variable later becomes the
			// next free row in the unabsorbed depreciation schedule.
			int Source = 0;
			if (rs.Rows.Count > 0)
			{
				for (int i = 0; i <= rs.Rows.Count - 1; i++)
				{
					// Income sources map to fixed grid rows; for example, "LTCG Taxable @10%" goes
					// to row 8. No source maps to rows 7, 10 or 13.
					switch (rs.Rows[i]["SourceOfIncome"].ToString() ?? "")
					{
						case "Salaries":
							{
								// Salary records are skipped, so no row of this grid is written
								// from them.
								continue;
							}

						case "House Property":
							{
								Source = 0;
								break;
							}

						case "Business/Profession":
							{
								Source = 1;
								break;
							}

						case "Speculation Business":
							{
								Source = 2;
								break;
							}

						case "Specified Business":
							{
								Source = 3;
								break;
							}

						case "STCG Taxable @ 15 %":
							{
								Source = 4;
								break;
							}

						case "STCG Taxable @ 30%":
							{
								Source = 5;
								break;
							}

						case "STCG Taxable @ Normal Rates":
							{
								Source = 6;
								break;
							}

						case "LTCG Taxable @10%":
							{
								Source = 8;
								break;
							}

						case "LTCG Taxable @20%":
							{
								Source = 9;
								break;
							}

						case "Other Source":
							{
								Source = 11;
								break;
							}

						case "Owning Race Horses":
							{
								Source = 12;
								break;
							}

						case "STCG Taxable @ 20%":
							{
								Source = 14;
								break;
							}

						case "LTCG Taxable @12.5%":
							{
								Source = 15;
								break;
							}
					}

					sprCurrYearSetoff_Sheet1.Cells[Source, 1].Text = rs.Rows[i]["IncomeOfCurIncome"].ToString();
					sprCurrYearSetoff_Sheet1.Cells[Source, 2].Text = rs.Rows[i]["HPLossSetOff"].ToString();
					// Row 2 (speculation business) never gets its column 3 filled from BussLoss.
					if (Source != 2)
					{
						sprCurrYearSetoff_Sheet1.Cells[Source, 3].Text = rs.Rows[i]["BussLoss"].ToString();
					}

					sprCurrYearSetoff_Sheet1.Cells[Source, 4].Text = rs.Rows[i]["OSLOss"].ToString();
					sprCurrYearSetoff_Sheet1.Cells[Source, 5].Text = rs.Rows[i]["CurrYearIncome"].ToString();
				}
			}

			// The handler is called on the filled grid so that whatever it derives from the cells
			// reflects the loaded values before the next grid is read.
			sprCurrYearSetoff_Change(null, null);

			TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";

			rs.Clear();
			rs = new DataTable();
			rs = Connect.GetTable(TPITRMod1.strsql);
			Source = 0;
			if (rs.Rows.Count > 0)
			{
				for (int i = 0; i <= rs.Rows.Count - 1; i++)
				{
					switch (rs.Rows[i]["SourceOfIncome"].ToString() ?? "")
					{
						case "House Property":
							{
								Source = 0;
								break;
							}

						case "Business/Profession":
							{
								Source = 1;
								break;
							}

						case "Speculation Business":
							{
								Source = 2;
								break;
							}

						case "Specified Business":
							{
								Source = 3;
								break;
							}

						case "STCG Taxable @ 15 %":
							{
								Source = 4;
								break;
							}

						case "STCG Taxable @ 30%":
							{
								Source = 5;
								break;
							}

						case "STCG Taxable @ Normal Rates":
							{
								Source = 6;
								break;
							}

						case "LTCG Taxable @10%":
							{
								Source = 8;
								break;
							}

						case "LTCG Taxable @20%":
							{
								Source = 9;
								break;
							}

						case "Other Source":
							{
								Source = 11;
								break;
							}

						case "Owning Race Horses":
							{
								Source = 12;
								break;
							}

						case "STCG Taxable @ 20%":
							{
								Source = 14;
								break;
							}

						case "LTCG Taxable @12.5%":
							{
								Source = 15;
								break;
							}

						// Unlike the first loop, any unlisted source text is skipped here.
						default:
							{
								continue;
							}
					}

					// Rows 4, 6, 8, 9, 14 and 15 are left without IncomeAfterSetOff in column 1.
					// Only their loss columns and current-year income are loaded.
					if (!(Source == 4 || Source == 6 || Source == 8 || Source == 9 || Source == 14 || Source == 15))
					{
						sprSetoffBfLosses_Sheet1.Cells[Source, 1].Text = rs.Rows[i]["IncomeAfterSetOff"].ToString();
					}

					sprSetoffBfLosses_Sheet1.Cells[Source, 2].Text = rs.Rows[i]["BFLoss"].ToString();
					sprSetoffBfLosses_Sheet1.Cells[Source, 3].Text = rs.Rows[i]["BFDepriciation"].ToString();
					sprSetoffBfLosses_Sheet1.Cells[Source, 4].Text = rs.Rows[i]["BFAllowance"].ToString();
					sprSetoffBfLosses_Sheet1.Cells[Source, 5].Text = rs.Rows[i]["CurrYearIncome"].ToString();
				}
			}

			sprSetoffBfLosses_Change(null, null);
			// The first argument is a row of the set-off grid and the second is a breakdown index.
			// The pairs are 4→0, 14→1, 5→2, 6→3, 8→5, 15→6 and 9→7; index 4 is not used.
			FillCGQuartlyBreakUp(4, 0);
			FillCGQuartlyBreakUp(14, 1);
			FillCGQuartlyBreakUp(5, 2);
			FillCGQuartlyBreakUp(6, 3);
			FillCGQuartlyBreakUp(8, 5);
			FillCGQuartlyBreakUp(15, 6);
			FillCGQuartlyBreakUp(9, 7);

			// Brought Forward Losses and Unabsorbed Dep
			TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' order by RowId";

			rs.Clear();
			rs = new System.Data.DataTable();
			rs = Connect.GetTable(TPITRMod1.strsql);

			if (rs.Rows.Count > 0)
			{
				for (int i = 0; i <= rs.Rows.Count - 1; i++)
				{
					// Rows 0 to 15 are searched for a column 0 label matching LossAY after
					// trimming. Only the first match is filled, because of the break. A year with
					// no matching label fills none of these rows.
					for (short j = 0; j <= 15; j++)
					{
						if (Strings.Trim(sprBfCfLosses_Sheet1.Cells[j, 0].Text) == Strings.Trim(rs.Rows[i]["LossAY"].ToString()))
						{
							sprBfCfLosses_Sheet1.Cells[j, 1].Text = rs.Rows[i]["RetDate"].ToString();
							sprBfCfLosses_Sheet1.Cells[j, 2].Text = rs.Rows[i]["HPLoss"].ToString();
							// Conversion.Val reads the leading number of the text and gives 0 for
							// non-numeric text. For example, BussLoss "1500" and DepreciationLoss
							// "500" show as "2000".
							sprBfCfLosses_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["BussLoss"].ToString()) + Conversion.Val(rs.Rows[i]["DepreciationLoss"].ToString()));
							sprBfCfLosses_Sheet1.Cells[j, 6].Text = rs.Rows[i]["SpeculationLoss"].ToString();
							sprBfCfLosses_Sheet1.Cells[j, 7].Text = rs.Rows[i]["SpecifiedLoss"].ToString();
							// Column 9 combines the four short-term capital gain losses, and
							// column 10 combines the three long-term ones.
							sprBfCfLosses_Sheet1.Cells[j, 9].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["STCG15"].ToString()) + Conversion.Val(rs.Rows[i]["STCG30"].ToString()) + Conversion.Val(rs.Rows[i]["STCGOther"].ToString()) + Conversion.Val(rs.Rows[i]["STCG20"].ToString()));
							sprBfCfLosses_Sheet1.Cells[j, 10].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["LTCG10"].ToString()) + Conversion.Val(rs.Rows[i]["LTCG20"].ToString()) + Conversion.Val(rs.Rows[i]["LTCG125"].ToString()));
							sprBfCfLosses_Sheet1.Cells[j, 11].Text = rs.Rows[i]["RaceHorseLoss"].ToString();
							break;
						}
					}

					// Matching is exact and case-sensitive. A record for the current assessment
					// year fills row 17 as well as any labelled row found above.
					if (Operators.CompareString(rs.Rows[i]["LossAY"].ToString(), TPITRMod1.strAY, false) == 0)
					{
						sprBfCfLosses_Sheet1.Cells[17, 2].Text = rs.Rows[i]["HPLoss"].ToString();
						sprBfCfLosses_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["BussLoss"].ToString()) + Conversion.Val(rs.Rows[i]["DepreciationLoss"].ToString()));
						sprBfCfLosses_Sheet1.Cells[17, 6].Text = rs.Rows[i]["SpeculationLoss"].ToString();
						sprBfCfLosses_Sheet1.Cells[17, 7].Text = rs.Rows[i]["specifiedLoss"].ToString();
						sprBfCfLosses_Sheet1.Cells[17, 9].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["STCG15"].ToString()) + Conversion.Val(rs.Rows[i]["STCG30"].ToString()) + Conversion.Val(rs.Rows[i]["STCGOther"].ToString()) + Conversion.Val(rs.Rows[i]["STCG20"].ToString()));
						sprBfCfLosses_Sheet1.Cells[17, 10].Text = Conversions.ToString(Conversion.Val(rs.Rows[i]["LTCG10"].ToString()) + Conversion.Val(rs.Rows[i]["LTCG20"].ToString()) + Conversion.Val(rs.Rows[i]["LTCG125"].ToString()));
						sprBfCfLosses_Sheet1.Cells[17, 11].Text = rs.Rows[i]["RaceHorseLoss"].ToString();
					}
					else
					{
						if (Operators.CompareString(rs.Rows[i]["LossAY"].ToString(), "SetOffCY", false) == 0)
						{
							// The record's columns are read as category totals rather than as one
							// year's losses. Note that BussAllowanceLoss is read only here.
							blnFoundSetoffCY = true;
							TotIBR15BFLA = Conversion.Val(rs.Rows[i]["STCG15"].ToString());
							TotIBR20BFLA = Conversion.Val(rs.Rows[i]["STCG20"].ToString());
							TotIBR30BFLA = Conversion.Val(rs.Rows[i]["STCG30"].ToString());
							TotIBR30 = Conversion.Val(rs.Rows[i]["STCGOther"].ToString());
							TotLI10BFLA = Conversion.Val(rs.Rows[i]["LTCG10"].ToString());
							TotLI12_5BFLA = Conversion.Val(rs.Rows[i]["LTCG125"].ToString());
							TotLI20BFLA = Conversion.Val(rs.Rows[i]["LTCG20"].ToString());
							TotIBReg12_5BFLA = Conversion.Val(rs.Rows[i]["BussLoss"].ToString());
							TotHPBFLA = Conversion.Val(rs.Rows[i]["DepreciationLoss"].ToString());
							TotHPBFLAA = Conversion.Val(rs.Rows[i]["BussAllowanceLoss"].ToString());
							TotLG14CFL = Conversion.Val(rs.Rows[i]["SpeculationLoss"].ToString());
							TotLG15CFL = Conversion.Val(rs.Rows[i]["SpecifiedLoss"].ToString());
							TotHD15CFL = Conversion.Val(rs.Rows[i]["HPLoss"].ToString());
							TotOS15CFL = Conversion.Val(rs.Rows[i]["RaceHorseLoss"].ToString());
						}
					}
				}
			}

			if (!blnFoundSetoffCY)
			{
				// Without a "SetOffCY" record, each total is the sum of columns 2 to 4 of one
				// set-off grid row. For example, row 0 cells holding 100, 50 and 0 give 150 in row
				// 16, column 2.
				sprBfCfLosses_Sheet1.Cells[16, 2].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 4].Value);

				sprBfCfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value);

				sprBfCfLosses_Sheet1.Cells[16, 6].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value);

				sprBfCfLosses_Sheet1.Cells[16, 7].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);

				TotIBR15BFLA = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 4].Value);

				TotIBR30BFLA = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 4].Value);

				TotIBR30 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 4].Value);

				TotLI10BFLA = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 4].Value);

				TotLI20BFLA = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 4].Value);

				TotIBR20BFLA = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[14, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[14, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[14, 4].Value);

				TotLI12_5BFLA = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 4].Value);

				// The short-term total adds set-off rows 4, 5, 6 and 14. The long-term total adds
				// rows 8, 9 and 15.
				sprBfCfLosses_Sheet1.Cells[16, 9].Value = TotIBR15BFLA + TotIBR30BFLA + TotIBR30 + TotIBR20BFLA;

				sprBfCfLosses_Sheet1.Cells[16, 10].Value = TotLI10BFLA + TotLI20BFLA + TotLI12_5BFLA;

				sprBfCfLosses_Sheet1.Cells[16, 11].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 4].Value);
			}
			else
			{
				sprBfCfLosses_Sheet1.Cells[16, 2].Value = TotHD15CFL;
				// In this branch, business column 3 adds three stored amounts: BussLoss,
				// DepreciationLoss and BussAllowanceLoss.
				sprBfCfLosses_Sheet1.Cells[16, 3].Value = TotIBReg12_5BFLA + TotHPBFLA + TotHPBFLAA;
				sprBfCfLosses_Sheet1.Cells[16, 6].Value = TotLG14CFL;
				sprBfCfLosses_Sheet1.Cells[16, 7].Value = TotLG15CFL;
				sprBfCfLosses_Sheet1.Cells[16, 9].Value = TotIBR15BFLA + TotIBR30BFLA + TotIBR30 + TotIBR20BFLA;
				sprBfCfLosses_Sheet1.Cells[16, 10].Value = TotLI10BFLA + TotLI20BFLA + TotLI12_5BFLA;
				sprBfCfLosses_Sheet1.Cells[16, 11].Value = TotOS15CFL;
			}

			// Row 0 of the schedule is kept for the current year, so earlier years are written
			// from row 1 downward.
			Source = 1;
			// AssesseeNo is compared without quotes here, unlike the other three queries.
			TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
			rs.Clear();
			rs = new System.Data.DataTable();
			rs = Connect.GetTable(TPITRMod1.strsql);

			for (short i = 0; i <= rs.Rows.Count - 1; i++)
			{
				// A row is appended when i reaches the last row index. Source starts at 1 and
				// rises at most once per pass, so it never runs ahead of i + 1.
				if (i >= sprSchUD_Sheet1.RowCount - 1)
				{
					SheetView withVar;
					withVar = sprSchUD_Sheet1;
					withVar.RowCount = (int)(withVar.RowCount + 1); // Insert Row (s)
				}

				// The current year's record fills only the carried-forward columns of row 0 and
				// does not use up a schedule row.
				if (Operators.CompareString(rs.Rows[i]["DepYear"].ToString(), TPITRMod1.strAY, false) == 0)
				{
					sprSchUD_Sheet1.Cells[0, 4].Value = Conversion.Val(rs.Rows[i]["DepAmtCarriedForward"].ToString());
					sprSchUD_Sheet1.Cells[0, 7].Value = Conversion.Val(rs.Rows[i]["AllowAmtCarriedForward"].ToString());
					// Unless the return code text starts with "12", the current year's
					// carried-forward depreciation is added to row 17, column 3. That cell already
					// holds BussLoss plus DepreciationLoss from BfLosses.
					if (!cboReturnCode.Text.StartsWith("12"))
					{
						sprBfCfLosses_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(rs.Rows[i]["DepAmtCarriedForward"].ToString()));
					}
				}
				else
				{
					// Records for other years are written in the order returned, because this
					// query has no ORDER BY.
					sprSchUD_Sheet1.Cells[Source, 0].Text = rs.Rows[i]["DepYear"].ToString();
					sprSchUD_Sheet1.Cells[Source, 1].Value = Conversion.Val(rs.Rows[i]["DepAmtofBroForward"].ToString());
					sprSchUD_Sheet1.Cells[Source, 3].Value = Conversion.Val(rs.Rows[i]["DepAmtofSetoff"].ToString());
					sprSchUD_Sheet1.Cells[Source, 4].Value = Conversion.Val(rs.Rows[i]["DepAmtCarriedForward"].ToString());
					sprSchUD_Sheet1.Cells[Source, 5].Value = Conversion.Val(rs.Rows[i]["AllowAmtofBroForward"].ToString());
					sprSchUD_Sheet1.Cells[Source, 6].Value = Conversion.Val(rs.Rows[i]["AllowAmtofSetoff"].ToString());
					sprSchUD_Sheet1.Cells[Source, 7].Value = Conversion.Val(rs.Rows[i]["AllowAmtCarriedForward"].ToString());
					Source = (short)(Source + 1);
				}
			}

			// Any positive amount in column 1 of rows 1 and 6 is moved into column 2. For example,
			// 300 in column 1 and 200 in column 2 become 0 and 500. The comparison and addition
			// use Visual Basic object semantics on the cell values.
			if (Operators.ConditionalCompareObjectGreater(sprSetOffCY_Sheet1.Cells[1, 1].Value, 0, false))
			{
				sprSetOffCY_Sheet1.Cells[1, 2].Value = Operators.AddObject(sprSetOffCY_Sheet1.Cells[1, 2].Value, sprSetOffCY_Sheet1.Cells[1, 1].Value);
				sprSetOffCY_Sheet1.Cells[1, 1].Value = 0;
			}

			if (Operators.ConditionalCompareObjectGreater(sprSetOffCY_Sheet1.Cells[6, 1].Value, 0, false))
			{
				sprSetOffCY_Sheet1.Cells[6, 2].Value = Operators.AddObject(sprSetOffCY_Sheet1.Cells[6, 2].Value, sprSetOffCY_Sheet1.Cells[6, 1].Value);
				sprSetOffCY_Sheet1.Cells[6, 1].Value = 0;
			}

			// The handlers run last, after row 16, row 17 and the schedule rows have all been
			// written.
			sprBfCfLosses_Change(null, null);
			sprSchUD_Change(null, null);

		}
	}
}
