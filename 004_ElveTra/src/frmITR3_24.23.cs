/*
 * Loads an assessee's saved loss figures for the current assessment year from four tables and
 * writes them into four spreadsheet grids in a fixed order: current-year set-off, set-off of
 * brought-forward losses, brought-forward and carried-forward losses, and unabsorbed depreciation.
 * Each query filters on TPITRMod1.intAssesseeNo and TPITRMod1.strAY, and each result reuses the
 * one DataTable variable. After a grid is filled, its change handler is called directly, so later
 * steps read cells that those handlers and RecalculateBFLALoss may have updated. The
 * carried-forward grid also takes totals from sprCGSetOffLOsses and sprSetoffBfLosses, so whatever
 * those grids hold at call time flows into these schedules.
 */
using System;
using System.Data;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json.Linq;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Returns nothing and depends on each grid's fixed row layout, because sources and years
        /// are placed by row index or by matching the label text in column 0.
        /// </summary>
        private void FillScheduleCYLA_BFLA_CFL_UD()
        {
            // Current-year set-off records, one per source of income; the source name picks the
            // grid row below.
            TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // Row of sprCurrYearSetoff for the record being loaded; the mapping below never picks
            // rows 9 or 12.
            int intIndex = 0;
            // dblpto1 to dblpto5 hold the capital-gain loss parts for row 15 of the
            // carried-forward grid: pto1, pto5 and pto2 add up to column 8, and pto3 and pto4 add
            // up to column 9.
            double dblpto5 = 0;
            double dblpto4 = 0;
            double dblpto3 = 0;
            double dblpto2 = 0;
            double dblpto1 = 0;
            // dblBLoss, dblBDep and dblBAL add up to row 15 column 3; each of the remaining locals
            // feeds one column of row 15 when a SetOffCY record exists.
            double dblBLoss = 0;
            double dblBDep = 0;
            double dblBAL = 0;
            double dblSpecLoss = 0;
            double dblSepec30 = 0;
            double dblLTml2 = 0;
            double dblLTCG20CG = 0;
            // intSrlo is the next unabsorbed-depreciation row for an earlier year; blLG records
            // whether a SetOffCY record was found.
            int intSrlo;
            bool blLG;

            // With no records this block is skipped and the grid keeps what it already showed.
            if (dt.Rows.Count > 0)
            {
                for (int i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    // Matching is exact on the stored text, including the space before "%" in the
                    // 15 % label.
                    switch (Conversions.ToString(dt.Rows[i]["SourceOfIncome"]))
                    {
                        case "Salaries":
                            {
                                intIndex = 1;
                                break;
                            }

                        case "House Property":
                            {
                                intIndex = 2;
                                break;
                            }

                        case "Business/Profession":
                            {
                                intIndex = 3;
                                break;
                            }

                        case "Speculation Business":
                            {
                                intIndex = 4;
                                break;
                            }

                        case "Specified Business":
                            {
                                intIndex = 5;
                                break;
                            }

                        case "STCG Taxable @ 15 %":
                            {
                                intIndex = 6;
                                break;
                            }

                        case "STCG Taxable @ 30%":
                            {
                                intIndex = 7;
                                break;
                            }

                        case "STCG Taxable @ Normal Rates":
                            {
                                intIndex = 8;
                                break;
                            }

                        case "LTCG Taxable @10%":
                            {
                                intIndex = 10;
                                break;
                            }

                        case "LTCG Taxable @20%":
                            {
                                intIndex = 11;
                                break;
                            }

                        case "Other Source":
                            {
                                intIndex = 13;
                                break;
                            }

                        case "Owning Race Horses":
                            {
                                intIndex = 14;
                                break;
                            }

                        default:
                            {
                                break;
                            }
                    }

                    // For any capital-gains record, column 1 of all five capital-gains rows is
                    // refreshed from column 10 of sprCGSetOffLOsses, and the stored
                    // IncomeOfCurIncome is not used for these rows.
                    if (intIndex == 6 | intIndex == 7 | intIndex == 8 | intIndex == 10 | intIndex == 11)
                    {
                        // Source rows are offset by five: sprCGSetOffLOsses rows 1, 2, 3, 5 and 6
                        // feed rows 6, 7, 8, 10 and 11 here. Conversion.Val turns blank or
                        // non-numeric text into 0.
                        sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
                        sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
                        sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
                        sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
                        sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
                    }
                    else
                    {
                        // Other sources show their stored income text unchanged.
                        sprCurrYearSetoff_Sheet1.Cells[intIndex, 1].Text = dt.Rows[i]["IncomeOfCurIncome"].ToString();
                    }

                    // Columns 2 to 5 take the stored text for house property loss set off,
                    // business loss, other source loss and current-year income.
                    sprCurrYearSetoff_Sheet1.Cells[intIndex, 2].Text = dt.Rows[i]["HPLossSetOff"].ToString();
                    // Row 4, the speculation business row, never receives a business-loss value
                    // here, so its column 3 keeps what it had.
                    if (intIndex != 4)
                    {
                        sprCurrYearSetoff_Sheet1.Cells[intIndex, 3].Text = dt.Rows[i]["BussLoss"].ToString();
                    }

                    sprCurrYearSetoff_Sheet1.Cells[intIndex, 4].Text = dt.Rows[i]["OSLOss"].ToString();
                    sprCurrYearSetoff_Sheet1.Cells[intIndex, 5].Text = dt.Rows[i]["CurrYearIncome"].ToString();
                }
            }

            // Called with null sender and arguments right after loading, so the handler runs on
            // the loaded values before the brought-forward tables are read.
            sprCurrYearSetoff_Change(null, null);
            // Brought-forward set-off records use the same source names, but each row is one lower
            // because this grid has no salary row. For example, "Business/Profession" goes to row
            // 2 instead of row 3.
            TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
            // Clear empties the previous table before the variable is pointed at the new result.
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            intIndex = 0;
            if (dt.Rows.Count > 0)
            {
                for (int i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    switch (Conversions.ToString(dt.Rows[i]["SourceOfIncome"]))
                    {
                        case "House Property":
                            {
                                intIndex = 1;
                                break;
                            }

                        case "Business/Profession":
                            {
                                intIndex = 2;
                                break;
                            }

                        case "Speculation Business":
                            {
                                intIndex = 3;
                                break;
                            }

                        case "Specified Business":
                            {
                                intIndex = 4;
                                break;
                            }

                        case "STCG Taxable @ 15 %":
                            {
                                intIndex = 5;
                                break;
                            }

                        case "STCG Taxable @ 30%":
                            {
                                intIndex = 6;
                                break;
                            }

                        case "STCG Taxable @ Normal Rates":
                            {
                                intIndex = 7;
                                break;
                            }

                        case "LTCG Taxable @10%":
                            {
                                intIndex = 9;
                                break;
                            }

                        case "LTCG Taxable @20%":
                            {
                                intIndex = 10;
                                break;
                            }

                        case "Other Source":
                            {
                                intIndex = 12;
                                break;
                            }

                        case "Owning Race Horses":
                            {
                                intIndex = 13;
                                break;
                            }

                        // An unknown source skips the record entirely, so no cell is written for
                        // it.
                        default:
                            {
                                continue;
                            }
                    }

                    // Column 1 is left alone for rows 5, 6, 9 and 10 (STCG 15 %, STCG 30% and both
                    // LTCG rows); row 7, STCG at normal rates, still takes its stored value.
                    if (!(intIndex == 5 | intIndex == 6 | intIndex == 9 | intIndex == 10))
                    {
                        sprSetoffBfLosses_Sheet1.Cells[intIndex, 1].Text = dt.Rows[i]["IncomeAfterSetOff"].ToString();
                    }

                    // Columns 2 to 4 hold brought-forward loss, depreciation and allowance set
                    // off; column 5 holds current-year income.
                    sprSetoffBfLosses_Sheet1.Cells[intIndex, 2].Text = dt.Rows[i]["BFLoss"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[intIndex, 3].Text = dt.Rows[i]["BFDepriciation"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[intIndex, 4].Text = dt.Rows[i]["BFAllowance"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[intIndex, 5].Text = dt.Rows[i]["CurrYearIncome"].ToString();
                }
            }

            // RecalculateBFLALoss, the change handler and the quarterly breakdown run in that
            // order, each after all brought-forward rows are in the grid.
            RecalculateBFLALoss();
            sprSetoffBfLosses_Change(null, null);
            // Each call pairs a capital-gains row of the brought-forward grid with a second
            // argument five lower (5→0, 6→1, 7→2, 9→4, 10→5). Row 8, which no source maps to, is
            // passed over along with index 3.
            FillCGQuartlyBreakUp(5, 0);
            FillCGQuartlyBreakUp(6, 1);
            FillCGQuartlyBreakUp(7, 2);
            FillCGQuartlyBreakUp(9, 4);
            FillCGQuartlyBreakUp(10, 5);
            // blLG becomes true only when a record with LossAY "SetOffCY" is read below.
            blLG = false;
            // Ordered by RowID, so when several records share a year label, later ones overwrite
            // earlier ones in the grid.
            TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'order by RowID";
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            // When no records exist nothing is written here, and blLG stays false, so row 15 is
            // then built from the set-off grid.
            if (dt.Rows.Count > 0)
            {
                for (int i = 0; i <= dt.Rows.Count - 1; i++)
                {
                    // Rows 3 to 13 of column 0 hold earlier assessment-year labels. The first row
                    // whose trimmed label equals the trimmed LossAY, compared case-sensitively, is
                    // filled and the search stops. A year with no matching label is shown nowhere
                    // in this range.
                    for (int j = 3; j <= 13; j++)
                    {
                        if (Operators.CompareString(Strings.Trim(sprBfCfLosses_Sheet1.Cells[j, 0].Text), Strings.Trim(dt.Rows[i]["LossAY"].ToString()), false) == 0)
                        {
                            // Columns 4 and 5 are not written; column 3 combines business and
                            // depreciation loss.
                            sprBfCfLosses_Sheet1.Cells[j, 1].Text = dt.Rows[i]["RetDate"].ToString();
                            sprBfCfLosses_Sheet1.Cells[j, 2].Text = dt.Rows[i]["HPLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["BussLoss"].ToString()) + Conversion.Val(dt.Rows[i]["DepreciationLoss"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[j, 6].Text = dt.Rows[i]["SpeculationLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[j, 7].Text = dt.Rows[i]["SpecifiedLoss"].ToString();
                            // Column 8 adds the three short-term parts; for example, STCG15 "200",
                            // STCG30 "" and STCGOther "50" give 250. Column 9 adds both long-term
                            // parts.
                            sprBfCfLosses_Sheet1.Cells[j, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["STCG15"].ToString()) + Conversion.Val(dt.Rows[i]["STCG30"].ToString()) + Conversion.Val(dt.Rows[i]["STCGOther"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[j, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["LTCG10"].ToString()) + Conversion.Val(dt.Rows[i]["LTCG20"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[j, 10].Text = dt.Rows[i]["RaceHorseLoss"].ToString();
                            break;
                        }
                    }

                    // The current-year record fills row 16 and, unlike the earlier-year rows, also
                    // adds the STCGPTI and LTCGPTI parts. This test is untrimmed and runs even
                    // when the record also matched a labelled row above.
                    if (Operators.CompareString(dt.Rows[i]["LossAY"].ToString(), TPITRMod1.strAY, false) == 0)
                    {
                        sprBfCfLosses_Sheet1.Cells[16, 2].Text = dt.Rows[i]["HPLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["BussLoss"].ToString()) + Conversion.Val(dt.Rows[i]["DepreciationLoss"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[16, 6].Text = dt.Rows[i]["SpeculationLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 7].Text = dt.Rows[i]["SpecifiedLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 8].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["STCG15"].ToString()) + Conversion.Val(dt.Rows[i]["STCG30"].ToString()) + Conversion.Val(dt.Rows[i]["STCGOther"].ToString()) + Conversion.Val(dt.Rows[i]["STCGPTI"].ToString()));
                        // The stored short-term total is compared with row 9, columns 3 to 5, of
                        // sprCGSetOffLOsses. If AmtDiff returns more than 0 and less than 5, the
                        // cell takes the grid's sum. For example, stored 1000 against a grid sum
                        // of 1003 becomes 1003 if AmtDiff yields 3, while a result of 0, or of 5
                        // and above, keeps the stored figure.
                        double dblDiff = Connect.AmtDiff(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 8].Value), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value));
                        if (dblDiff < (double)5 & dblDiff > (double)0)
                        {
                            sprBfCfLosses_Sheet1.Cells[16, 8].Value = (double)(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value));
                        }

                        sprBfCfLosses_Sheet1.Cells[16, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[i]["LTCG10"].ToString()) + Conversion.Val(dt.Rows[i]["LTCG20"].ToString()) + Conversion.Val(dt.Rows[i]["LTCGPTI"].ToString()));
                        // The same check applies to the long-term total, against row 9, columns 7
                        // and 8.
                        dblDiff = Connect.AmtDiff(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 9].Value), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value));
                        if (dblDiff < (double)5 & dblDiff > (double)0)
                        {
                            sprBfCfLosses_Sheet1.Cells[16, 9].Value = (double)(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value));
                        }

                        sprBfCfLosses_Sheet1.Cells[16, 10].Text = dt.Rows[i]["RaceHorseLoss"].ToString();
                    }
                    else if (Operators.CompareString(dt.Rows[i]["LossAY"].ToString(), "SetOffCY", false) == 0)
                    {
                        // A SetOffCY record is only kept in locals here and written to row 15
                        // after the loop; a later SetOffCY record replaces an earlier one, and the
                        // PTI parts join STCG15 and LTCG10.
                        blLG = true;
                        dblpto1 = Conversion.Val(dt.Rows[i]["STCG15"].ToString()) + Conversion.Val(dt.Rows[i]["STCGPTI"].ToString());
                        dblpto5 = Conversion.Val(dt.Rows[i]["STCG30"].ToString());
                        dblpto2 = Conversion.Val(dt.Rows[i]["STCGOther"].ToString());
                        dblpto3 = Conversion.Val(dt.Rows[i]["LTCG10"].ToString()) + Conversion.Val(dt.Rows[i]["LTCGPTI"].ToString());
                        dblpto4 = Conversion.Val(dt.Rows[i]["LTCG20"].ToString());
                        dblBLoss = Conversion.Val(dt.Rows[i]["BussLoss"].ToString());
                        dblBDep = Conversion.Val(dt.Rows[i]["DepreciationLoss"].ToString());
                        dblBAL = Conversion.Val(dt.Rows[i]["BussAllowanceLoss"].ToString());
                        dblSpecLoss = Conversion.Val(dt.Rows[i]["SpeculationLoss"].ToString());
                        dblSepec30 = Conversion.Val(dt.Rows[i]["SpecifiedLoss"].ToString());
                        dblLTml2 = Conversion.Val(dt.Rows[i]["HPLoss"].ToString());
                        dblLTCG20CG = Conversion.Val(dt.Rows[i]["RaceHorseLoss"].ToString());
                    }
                }
            }

            // Without a SetOffCY record, row 15 is rebuilt from the brought-forward set-off grid,
            // each column being the sum of columns 2, 3 and 4 of one of its rows; for example,
            // 100, 20 and 0 in row 1 give 120 in column 2.
            if (!blLG)
            {
                sprBfCfLosses_Sheet1.Cells[15, 2].Value = (double)(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value));
                sprBfCfLosses_Sheet1.Cells[15, 3].Value = (double)(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value));
                // This reads row 15 column 6 as it stands before this method writes it, so the
                // branch depends on what the grid and its handlers already hold. When it is not
                // positive, the speculation sums, together with row 9 column 3 of this grid,
                // become column 3's value.
                if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 6].Value) > (double)0)
                {
                    sprBfCfLosses_Sheet1.Cells[15, 6].Value = (double)(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value));
                }
                else
                {
                    sprBfCfLosses_Sheet1.Cells[15, 3].Value = (double)(Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value));
                }

                // Row 4 of the set-off grid, specified business, feeds column 7.
                sprBfCfLosses_Sheet1.Cells[15, 7].Value = (double)(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 4].Value));
                // Rows 5 to 9 of the set-off grid give pto1, pto5, pto2, pto3 and pto4 in that
                // order; for example, 100, 50 and 0 in rows 5 to 7 make column 8 equal 150.
                dblpto1 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 4].Value);
                dblpto5 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 4].Value);
                dblpto2 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 4].Value);
                dblpto3 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 4].Value);
                dblpto4 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 8].Value = (double)(dblpto1 + dblpto5 + dblpto2);
                sprBfCfLosses_Sheet1.Cells[15, 9].Value = (double)(dblpto3 + dblpto4);
                // Column 10 adds up row 10; the cast covers only the first term, which changes
                // nothing since every term is double.
                sprBfCfLosses_Sheet1.Cells[15, 10].Value = (double)Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 4].Value);
            }
            else
            {
                // With a SetOffCY record, its stored amounts go to row 15 directly, and the
                // business column adds loss, depreciation and allowance.
                sprBfCfLosses_Sheet1.Cells[15, 2].Value = (double)dblLTml2;
                sprBfCfLosses_Sheet1.Cells[15, 3].Value = (double)(dblBLoss + dblBDep + dblBAL);
                sprBfCfLosses_Sheet1.Cells[15, 6].Value = (double)dblSpecLoss;
                sprBfCfLosses_Sheet1.Cells[15, 7].Value = (double)dblSepec30;
                sprBfCfLosses_Sheet1.Cells[15, 8].Value = (double)(dblpto1 + dblpto5 + dblpto2);
                sprBfCfLosses_Sheet1.Cells[15, 9].Value = (double)(dblpto3 + dblpto4);
                sprBfCfLosses_Sheet1.Cells[15, 10].Value = (double)dblLTCG20CG;
                // The comparison is exact on doubles: any gap between columns 8 plus 9 and the
                // column 2 total over rows 5 to 13 of the set-off grid triggers the adjustment
                // below.
                if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 9].Value) != Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value))
                {
                    // The whole total goes to column 9 when row 14 has only a long-term amount, or
                    // to column 8 in the mirror case; the other column keeps its value. For
                    // example, with 300 and 200 against a total of 450, and row 14 holding 0 and
                    // 700, column 9 becomes 450. When both row 14 columns are zero or both
                    // positive, nothing changes.
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 8].Value) == (double)0 & Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 9].Value) > (double)0)
                    {
                        sprBfCfLosses_Sheet1.Cells[15, 9].Value = (double)(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value));
                    }
                    else if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 9].Value) == (double)0 & Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 8].Value) > (double)0)
                    {
                        sprBfCfLosses_Sheet1.Cells[15, 8].Value = (double)(Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value));
                    }
                }
            }

            // Row 0 of the depreciation grid is kept for the current year, so earlier years start
            // at row 1.
            intSrlo = 1;
            TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            dt.Clear();
            dt = Connect.GetTable(TPITRMod1.strsql);
            // For zero records the loop does not run and only the final handlers act.
            for (int i = 0; i <= dt.Rows.Count - 1; i++)
            {
                // Growing by one when i reaches the last row index keeps row i + 1 available, and
                // intSrlo never exceeds i + 1. For example, with RowCount 3, at i = 2 the grid
                // grows to 4 rows so row 3 exists.
                if (i >= sprSchUD_Sheet1.RowCount - 1)
                {
                    sprSchUD_Sheet1.RowCount = sprSchUD_Sheet1.RowCount + 1;
                }

                // The current-year record fills only row 0's carried-forward columns 4 and 7. It
                // also adds its depreciation carried forward to row 16 column 3 of the
                // carried-forward grid, on top of the loss written there earlier; for example,
                // 5000 plus 1200 gives 6200.
                if (Operators.CompareString(dt.Rows[i]["DepYear"].ToString(), TPITRMod1.strAY, false) == 0)
                {
                    sprSchUD_Sheet1.Cells[0, 4].Value = (double)Conversion.Val(dt.Rows[i]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[0, 7].Value = (double)Conversion.Val(dt.Rows[i]["AllowAmtCarriedForward"].ToString());
                    sprBfCfLosses_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(dt.Rows[i]["DepAmtCarriedForward"].ToString()));
                }
                else
                {
                    // Each earlier year takes the next free row in query order. Columns 1 to 4
                    // hold depreciation brought forward, under 115BAA, set off and carried
                    // forward; columns 5 to 7 hold allowance brought forward, set off and carried
                    // forward.
                    sprSchUD_Sheet1.Cells[intSrlo, 0].Text = dt.Rows[i]["DepYear"].ToString();
                    sprSchUD_Sheet1.Cells[intSrlo, 1].Value = (double)Conversion.Val(dt.Rows[i]["DepAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[intSrlo, 2].Value = (double)Conversion.Val(dt.Rows[i]["DepAmt115BAA"].ToString());
                    sprSchUD_Sheet1.Cells[intSrlo, 3].Value = (double)Conversion.Val(dt.Rows[i]["DepAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[intSrlo, 4].Value = (double)Conversion.Val(dt.Rows[i]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[intSrlo, 5].Value = (double)Conversion.Val(dt.Rows[i]["AllowAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[intSrlo, 6].Value = (double)Conversion.Val(dt.Rows[i]["AllowAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[intSrlo, 7].Value = (double)Conversion.Val(dt.Rows[i]["AllowAmtCarriedForward"].ToString());
                    // The checked cast to short throws OverflowException if the counter passes
                    // 32767.
                    intSrlo = checked((short)(intSrlo + 1));
                }
            }

            // Both handlers run last, after every row is written, again with null arguments.
            sprBfCfLosses_Change(null, null);
            sprSchUD_Change(null, null);
        }
    }
}
