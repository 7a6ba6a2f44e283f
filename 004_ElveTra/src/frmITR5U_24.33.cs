/*
 * Fills the form's loss set-off grids for the current assessee and assessment year from four
 * tables read through Connect.GetTable: CurrSetOff into sprCurrYearSetoff, BfLossesSetOff into
 * sprSetoffBfLosses, BfLosses into sprBfCfLosses and UnabsorbedDepreciation into sprSchUD.
 * FillScheduleCYLA_BFLA_CFL_UD drives the whole load. After each grid is filled, it calls that
 * grid's Change handler directly, so later steps read the grid as those handlers leave it. Between
 * the brought-forward load and the carried-forward load, it calls FillCGQuartlyBreakUp five times
 * to cap the cells of capital gains rows in sprSetOffCY by a balance from the brought-forward
 * grid. The assessee number and year come from shared TPITRMod1 fields, and each query overwrites
 * TPITRMod1.strsql.
 */
using System;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using System.Windows.Forms.VisualStyles;
using Microsoft.Office.Interop.Word;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Spreads the balance in column 5 of brought-forward row intBFLARow over columns 5, 4, 3,
        /// 2 and 1 of row intCGRow in sprSetOffCY, in that order. While the balance is larger than
        /// a cell, the cell keeps its value and that value is subtracted from the balance. At the
        /// first cell not smaller than the balance, the cell is set to the balance and the balance
        /// drops to 0, after which every column still to its left is zeroed. Example: balance 100
        /// against columns 5 to 1 holding 40, 30, 20, 10, 5 leaves 40, 30, 20, 10, 0.
        /// </summary>
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            // Conversion.Val gives 0 for an empty or non-numeric cell, so an empty brought-forward
            // cell leads to the whole row of the target grid being zeroed.
            double intBalanceLosses = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[(int)intBFLARow, 5].Value);

            if (intBalanceLosses > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value))
                intBalanceLosses = intBalanceLosses - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value);
            else
            {
                // The balance fits inside column 5, so the cell is cut down to it (balance 50
                // against 80 leaves 50) and nothing remains for the columns to its left.
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value = intBalanceLosses;
                intBalanceLosses = 0;
            }

            if (intBalanceLosses > 0)
            {
                // Same step for column 4, reached only while some balance is left after column 5.
                if (intBalanceLosses > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value))
                    intBalanceLosses = intBalanceLosses - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value);
                else
                {
                    sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = intBalanceLosses;
                    intBalanceLosses = 0;
                }
            }
            else
            {
                // Reached when the balance ran out at column 5; the later else branches clear some
                // of these cells again, which leaves the same zeros.
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = 0;
            }
            if (intBalanceLosses > 0)
            {
                if (intBalanceLosses > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value))
                    intBalanceLosses = intBalanceLosses - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value);
                else
                {
                    sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = intBalanceLosses;
                    intBalanceLosses = 0;
                }
            }
            else
            {
                // Reached when the balance ran out at column 4 or earlier.
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
            }
            if (intBalanceLosses > 0)
            {
                if (intBalanceLosses > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value))
                    intBalanceLosses = intBalanceLosses - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value);
                else
                {
                    sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = intBalanceLosses;
                    intBalanceLosses = 0;
                }
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
            }
            // Column 1 is not compared with the balance; it simply receives the remainder, e.g.
            // balance 500 against columns 5 to 2 of 100 each puts 100 in column 1 whatever it
            // held.
            if (intBalanceLosses > 0)
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = intBalanceLosses;
            else
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
        }

        /// <summary>
        /// Prepares a value for placing inside single quotes in SQL text by doubling each backslash
        /// and each single quote, so a'b becomes a''b and a\b becomes a\\b; null becomes an empty
        /// string.
        /// </summary>
        private static string SqlText(string value)
        {
            return value == null ? "" : value.Replace("\\", "\\\\").Replace("'", "''");
        }

        // changes on 22/08/2018 to fill Set of Current year Income Details To capital Gains Quarterly Breakup Schedule
        private void FillScheduleCYLA_BFLA_CFL_UD()
        {
            // Totals taken from a BfLosses record whose LossAY is SetOffCY; without such a record
            // the capital gains ones are recomputed from sprSetoffBfLosses and the rest stay 0 and
            // unused.
            double stcg15 = 0, stcg30 = 0, stcgOther = 0, ltcg10 = 0, ltcg20 = 0, bussLoss = 0, depLoss = 0, allwLoss = 0, spcltnLoss = 0, spcLoss = 0, hpLoss = 0, rhBus = 0;
            // Set only when a SetOffCY record is read; it chooses which source fills row 15 of
            // sprBfCfLosses.
            bool Setoff = false;

            // The assessee number is concatenated as it stands; only the year passes through
            // SqlText.
            TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + SqlText(TPITRMod1.strAY) + "'";
            System.Data.DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            int i = 0;

            // Each CurrSetOff record is written to the grid row chosen by its SourceOfIncome; no
            // source maps to rows 7 or 10.
            for (int j = 0; j <= dt.Rows.Count - 1; j++)
            {
                switch (dt.Rows[j]["SourceOfIncome"].ToString() ?? "")
                {
                    // continue here moves straight to the next record of the for loop, so Salaries
                    // records write nothing.
                    case "Salaries":
                        {
                            continue;
                        }

                    case "House Property":
                        {
                            i = 0;
                            break;
                        }

                    case "Business/Profession":
                        {
                            i = 1;
                            break;
                        }

                    case "Speculation Business":
                        {
                            i = 2;
                            break;
                        }

                    case "Specified Business":
                        {
                            i = 3;
                            break;
                        }

                    case "STCG Taxable @ 15 %":
                        {
                            i = 4;
                            break;
                        }

                    case "STCG Taxable @ 30%":
                        {
                            i = 5;
                            break;
                        }

                    case "STCG Taxable @ Normal Rates":
                        {
                            i = 6;
                            break;
                        }

                    case "LTCG Taxable @10%":
                        {
                            i = 8;
                            break;
                        }

                    case "LTCG Taxable @20%":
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
                }

                // Cells are written as Text, so a DBNull field shows as an empty cell.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = dt.Rows[j]["IncomeOfCurIncome"].ToString();
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = dt.Rows[j]["HPLossSetOff"].ToString();
                // Row 2, Speculation Business, never gets column 3 from BussLoss; whatever that
                // cell holds stays.
                if (i != 2)
                    sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = dt.Rows[j]["BussLoss"].ToString();
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = dt.Rows[j]["OSLOss"].ToString();
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = dt.Rows[j]["CurrYearIncome"].ToString();
            }

            // Called by hand with null sender and arguments once every record is loaded, so the
            // handler sees the complete grid.
            sprCurrYearSetoff_Change(null, null);

            TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt.Clear();
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            i = 0;
            if (dt.Rows.Count > 0)
            {
                for (int k = 0; k <= dt.Rows.Count - 1; k++)
                {
                    switch (dt.Rows[k]["SourceOfIncome"].ToString())
                    {
                        case "House Property":
                            {
                                i = 0;
                                break;
                            }

                        case "Business/Profession":
                            {
                                i = 1;
                                break;
                            }

                        case "Speculation Business":
                            {
                                i = 2;
                                break;
                            }

                        case "Specified Business":
                            {
                                i = 3;
                                break;
                            }

                        case "STCG Taxable @ 15 %":
                            {
                                i = 4;
                                break;
                            }

                        case "STCG Taxable @ 30%":
                            {
                                i = 5;
                                break;
                            }

                        case "STCG Taxable @ Normal Rates":
                            {
                                i = 6;
                                break;
                            }

                        case "LTCG Taxable @10%":
                            {
                                i = 8;
                                break;
                            }

                        case "LTCG Taxable @20%":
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

                        // Unlike the first switch, any source not listed here, Salaries included,
                        // skips the record.
                        default:
                            {
                                continue;
                            }
                    }

                    // Rows 4, 6, 8 and 9 keep column 1 as it is; every other mapped row gets
                    // IncomeAfterSetOff there.
                    if (!(i == 4 | i == 6 | i == 8 | i == 9))
                        sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = dt.Rows[k]["IncomeAfterSetOff"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = dt.Rows[k]["BFLoss"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = dt.Rows[k]["BFDepriciation"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Text = dt.Rows[k]["BFAllowance"].ToString();
                    // Column 5 is the balance that FillCGQuartlyBreakUp later spreads over the
                    // capital gains rows.
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Text = dt.Rows[k]["CurrYearIncome"].ToString();
                }
            }

            // Must run after this load and before FillCGQuartlyBreakUp, which reads column 5 of
            // this grid as the grid stands at that point.
            sprSetoffBfLosses_Change(null, null);

            // for capital Gains Sheet Set OF, Added on 22 Aug 2018
            FillCGQuartlyBreakUp(4, 0);
            // Together with the call above (row 4 into row 0), brought-forward rows 4, 5, 6, 8 and
            // 9 (STCG at 15%, 30% and normal rates, LTCG at 10% and 20%, as mapped by the switch)
            // feed sprSetOffCY rows 0, 1, 2, 4 and 5.
            FillCGQuartlyBreakUp(5, 1);
            FillCGQuartlyBreakUp(6, 2);
            FillCGQuartlyBreakUp(8, 4);
            FillCGQuartlyBreakUp(9, 5);

            // Records are read in RowId order, so when two share a LossAY the later one overwrites
            // the earlier in the grid.
            TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + SqlText(TPITRMod1.strAY) + "' order by RowId";
            dt.Clear();
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                for (int j = 0; j <= dt.Rows.Count - 1; j++)
                {
                    // Searches grid rows 0 to 13 for the one whose column 0 equals LossAY after
                    // trimming; break stops at the first match, and a record with no match fills
                    // no row here.
                    for (short i1 = 0; i1 <= 13; i1++)
                    {
                        if (Strings.Trim(sprBfCfLosses_Sheet1.Cells[i1, 0].Text) == Strings.Trim(dt.Rows[j]["LossAY"].ToString()))
                        {
                            sprBfCfLosses_Sheet1.Cells[(int)i1, 1].Text = dt.Rows[j]["RetDate"].ToString();
                            sprBfCfLosses_Sheet1.Cells[(int)i1, 2].Text = dt.Rows[j]["HPLoss"].ToString();
                            // Column 3 combines business loss and depreciation loss, e.g. 1000 and
                            // 250 give 1250, with empty fields counted as 0 by Val.
                            sprBfCfLosses_Sheet1.Cells[(int)i1, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["BussLoss"].ToString()) + Conversion.Val(dt.Rows[j]["DepreciationLoss"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[(int)i1, 6].Text = dt.Rows[j]["SpeculationLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[(int)i1, 7].Text = dt.Rows[j]["SpecifiedLoss"].ToString();
                            // Column 9 sums the three short-term gain losses and column 10 the two
                            // long-term ones, so the per-rate split is not kept in this grid.
                            sprBfCfLosses_Sheet1.Cells[(int)i1, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["STCG15"].ToString()) + Conversion.Val(dt.Rows[j]["STCG30"].ToString()) + Conversion.Val(dt.Rows[j]["STCGOther"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[(int)i1, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["LTCG10"].ToString()) + Conversion.Val(dt.Rows[j]["LTCG20"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[(int)i1, 11].Text = dt.Rows[j]["RaceHorseLoss"].ToString();
                            break;
                        }
                    }

                    // The current year's record also fills total row 16; LossAY is compared here
                    // without trimming, unlike the search above.
                    if (dt.Rows[j]["LossAY"].ToString() == TPITRMod1.strAY)
                    {
                        sprBfCfLosses_Sheet1.Cells[16, 2].Text = dt.Rows[j]["HPLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["BussLoss"].ToString()) + Conversion.Val(dt.Rows[j]["DepreciationLoss"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[16, 6].Text = dt.Rows[j]["SpeculationLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 7].Text = dt.Rows[j]["specifiedLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["STCG15"].ToString()) + Conversion.Val(dt.Rows[j]["STCG30"].ToString()) + Conversion.Val(dt.Rows[j]["STCGOther"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[16, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[j]["LTCG10"].ToString()) + Conversion.Val(dt.Rows[j]["LTCG20"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[16, 11].Text = dt.Rows[j]["RaceHorseLoss"].ToString();
                    }
                    else if (dt.Rows[j]["LossAY"].ToString() == "SetOffCY")
                    {
                        // If several SetOffCY records exist, the last one read wins.
                        Setoff = true;

                        stcg15 = Conversion.Val(dt.Rows[j]["STCG15"].ToString());
                        stcg30 = Conversion.Val(dt.Rows[j]["STCG30"].ToString());
                        stcgOther = Conversion.Val(dt.Rows[j]["STCGOther"].ToString());
                        ltcg10 = Conversion.Val(dt.Rows[j]["LTCG10"].ToString());
                        ltcg20 = Conversion.Val(dt.Rows[j]["LTCG20"].ToString());
                        bussLoss = Conversion.Val(dt.Rows[j]["BussLoss"].ToString());
                        depLoss = Conversion.Val(dt.Rows[j]["DepreciationLoss"].ToString());
                        allwLoss = Conversion.Val(dt.Rows[j]["BussAllowanceLoss"].ToString());
                        spcltnLoss = Conversion.Val(dt.Rows[j]["SpeculationLoss"].ToString());
                        spcLoss = Conversion.Val(dt.Rows[j]["SpecifiedLoss"].ToString());
                        hpLoss = Conversion.Val(dt.Rows[j]["HPLoss"].ToString());
                        rhBus = Conversion.Val(dt.Rows[j]["RaceHorseLoss"].ToString());
                    }
                }
            }

            // Without a SetOffCY record, row 15 is built from sprSetoffBfLosses: each cell sums
            // columns 2, 3 and 4 of one brought-forward row (row 0 into column 2, 1 into 3, 2 into
            // 6, 3 into 7, 12 into 11). Column 9 sums rows 4, 5 and 6, and column 10 sums rows 8
            // and 9. Example: row 4 holding 100, 20, 0 and row 5 holding 50, 0, 0 with row 6 empty
            // give 170 in column 9.
            if (Setoff == false)
            {
                sprBfCfLosses_Sheet1.Cells[15, 2].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 3].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 6].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 7].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
                stcg15 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 4].Value);
                stcg30 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 4].Value);
                stcgOther = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 4].Value);
                ltcg10 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 4].Value);
                ltcg20 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 9].Value = stcg15 + stcg30 + stcgOther;
                sprBfCfLosses_Sheet1.Cells[15, 10].Value = ltcg10 + ltcg20;
                sprBfCfLosses_Sheet1.Cells[15, 11].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 4].Value);
            }
            else
            {
                // With a SetOffCY record, its stored amounts are used directly; column 3 here also
                // adds BussAllowanceLoss, which the per-year rows above leave out.
                sprBfCfLosses_Sheet1.Cells[15, 2].Value = hpLoss;
                sprBfCfLosses_Sheet1.Cells[15, 3].Value = bussLoss + depLoss + allwLoss;
                sprBfCfLosses_Sheet1.Cells[15, 6].Value = spcltnLoss;
                sprBfCfLosses_Sheet1.Cells[15, 7].Value = spcLoss;
                sprBfCfLosses_Sheet1.Cells[15, 9].Value = stcg15 + stcg30 + stcgOther;
                sprBfCfLosses_Sheet1.Cells[15, 10].Value = ltcg10 + ltcg20;
                sprBfCfLosses_Sheet1.Cells[15, 11].Value = rhBus;
            }

            // Row 0 of sprSchUD is kept for the current year's carried-forward amounts, so earlier
            // years start at row 1.
            i = 1;

            TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + SqlText(TPITRMod1.strAY) + "'";
            dt.Clear();
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            for (short k = 0; k <= dt.Rows.Count - 1; k++)
            {
                // Grows the grid by one row whenever the record index reaches its last row; since
                // i never exceeds k + 1, this keeps row i inside the grid. Example: RowCount 3 at
                // k = 2 becomes 4, so row 3 exists.
                if (k >= sprSchUD_Sheet1.RowCount - 1)
                    sprSchUD_Sheet1.RowCount += 1;
                if (dt.Rows[k]["DepYear"].ToString() == TPITRMod1.strAY)
                {
                    // The current year's record fills only the carried-forward columns 4 and 7 of
                    // row 0 and does not advance i.
                    sprSchUD_Sheet1.Cells[0, 4].Value = Conversion.Val(dt.Rows[k]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[0, 7].Value = Conversion.Val(dt.Rows[k]["AllowAmtCarriedForward"].ToString());
                    // Adds the current year's depreciation carried forward to row 16 column 3 of
                    // sprBfCfLosses, which the BfLosses pass above set to this year's business
                    // plus depreciation loss, so this block must run after that pass; e.g. 1250
                    // there plus 300 gives 1550.
                    if (!cboReturnCode.Text.StartsWith("12") | !cboReturnCode.Text.StartsWith("21"))
                        sprBfCfLosses_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(dt.Rows[k]["DepAmtCarriedForward"].ToString()));
                }
                else
                {
                    // Each earlier year takes the next free row in record order; column 2 is not
                    // written.
                    sprSchUD_Sheet1.Cells[(int)i, 0].Text = dt.Rows[k]["DepYear"].ToString();
                    sprSchUD_Sheet1.Cells[(int)i, 1].Value = Conversion.Val(dt.Rows[k]["DepAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[(int)i, 3].Value = Conversion.Val(dt.Rows[k]["DepAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[(int)i, 4].Value = Conversion.Val(dt.Rows[k]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[(int)i, 5].Value = Conversion.Val(dt.Rows[k]["AllowAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[(int)i, 6].Value = Conversion.Val(dt.Rows[k]["AllowAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[(int)i, 7].Value = Conversion.Val(dt.Rows[k]["AllowAmtCarriedForward"].ToString());
                    i += 1;
                }
            }

            // Both handlers run last, once every cell of these grids, including total rows 15 and
            // 16, has been loaded.
            sprBfCfLosses_Change(null, null);
            sprSchUD_Change(null, null);
        }
    }
}
