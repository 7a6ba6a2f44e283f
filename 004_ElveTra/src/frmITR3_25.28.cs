/*
 * Loads an assessee's saved set-off, brought-forward-loss and unabsorbed-depreciation records for
 * the current assessment year and writes them into five spreadsheet grids of the form. Four
 * queries run in a fixed order. Each is built into the shared TPITRMod1.strsql and read through
 * Connect.GetTable: CurrSetOff fills sprCurrYearSetoff, BfLossesSetOff fills sprSetoffBfLosses,
 * BfLosses fills sprBfCfLosses and UnabsorbedDepreciation fills sprSchUD. Later steps read cells
 * written by earlier ones, so the sprBfCfLosses row-16 totals depend on sprSetoffBfLosses being
 * filled and recalculated first. After a grid is filled its change handler is invoked directly so
 * dependent totals are refreshed.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Needs TPITRMod1.intAssesseeNo and TPITRMod1.strAY set, and needs sprCGSetOffLOsses
        /// already filled, because the capital-gain rows and the row-17 checks read that grid
        /// rather than the database. Cells are written over, not cleared first, so a row with no
        /// matching record keeps whatever the grid already held.
        /// </summary>
        private void FillScheduleCYLA_BFLA_CFL_UD()
        {
            // The assessee number is quoted here as text; the unabsorbed-depreciation query
            // further down compares it unquoted.
            TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
            var getTable = Connect.GetTable(TPITRMod1.strsql);
            // i is the target row in sprCurrYearSetoff. It is assigned only when a label matches,
            // so a record whose SourceOfIncome matches none of the labels keeps the row index of
            // the record before it, or 0 for the first record.
            int i = 0;
            // These locals collect carried-forward amounts, either from a "SetOffCY" record in
            // BfLosses or from sums of sprSetoffBfLosses columns, and are combined into row 16 of
            // sprBfCfLosses.
            double tmpval = 0, SpLtcgPti = 0, splosse12 = 0, sppos111 = 0, owhloss10 = 0, spspecpt = 0, sppos10 = 0, sppos110 = 0, spspecloss = 0, sppos12 = 0, allowanceLoss = 0, specifiedLoss = 0, hpLoss = 0, spstcgloss = 0;
            // stcgpti records whether BfLosses held a "SetOffCY" record, and so decides which of
            // the two ways row 16 is built.
            bool stcgpti;
            short k;
            if (getTable.Rows.Count > 0)
            {
                // Labels are compared exactly, spaces included, so "STCG Taxable @ 15 %" only
                // matches with the space before the percent sign. No label maps to rows 9, 12 or
                // 15.
                for (int j = 0; j <= getTable.Rows.Count - 1; j += 1)
                {
                    if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Salaries")
                    {
                        i = 1;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "House Property")
                    {
                        i = 2;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Business/Profession")
                    {
                        i = 3;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Speculation Business")
                    {
                        i = 4;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Specified Business")
                    {
                        i = 5;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "STCG Taxable @ 15 %")
                    {
                        i = 6;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "STCG Taxable @ 30%")
                    {
                        i = 7;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "STCG Taxable @ Normal Rates")
                    {
                        i = 8;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "LTCG Taxable @10%")
                    {
                        i = 10;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "LTCG Taxable @20%")
                    {
                        i = 11;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Other Source")
                    {
                        i = 13;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Owning Race Horses")
                    {
                        i = 14;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "STCG Taxable @ 20%")
                    {
                        i = 16;
                    }

                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "LTCG Taxable @12.5%")
                    {
                        i = 17;
                    }



                    // For any capital-gain record, column 1 is not taken from the record. Instead
                    // all nine capital-gain rows (6 to 12, 16, 17) are copied from column 12 of
                    // sprCGSetOffLOsses, including rows 9 and 12, which no label maps to. The copy
                    // repeats for each capital-gain record but gives the same result each time.
                    if (i == 6 | i == 7 | i == 8 | i == 10 | i == 11 | i == 16 | i == 17)
                    {
                        // Source rows map out of order: sheet rows 6 to 12 take CG rows 1, 3, 4,
                        // 5, 6, 8 and 9, while row 16 takes CG row 2 and row 17 takes CG row 7.
                        sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value);
                        sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value);
                        sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value);
                        sprCurrYearSetoff_Sheet1.Cells[9, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value);
                        sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value);
                        sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value);
                        sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value);
                        sprCurrYearSetoff_Sheet1.Cells[16, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value);
                        sprCurrYearSetoff_Sheet1.Cells[17, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value);
                    }
                    else
                    {
                        // Non-capital-gain sources take column 1 straight from the stored
                        // IncomeOfCurIncome text.
                        sprCurrYearSetoff_Sheet1.Cells[i, 1].Text = getTable.Rows[j]["IncomeOfCurIncome"].ToString();
                    }

                    sprCurrYearSetoff_Sheet1.Cells[i, 2].Text = getTable.Rows[j]["HPLossSetOff"].ToString();
                    // Row 4 is the speculation row; its column 3 is never written from BussLoss
                    // here.
                    if (i != 4)
                    {
                        sprCurrYearSetoff_Sheet1.Cells[i, 3].Text = getTable.Rows[j]["BussLoss"].ToString();
                    }

                    sprCurrYearSetoff_Sheet1.Cells[i, 4].Text = getTable.Rows[j]["OSLOss"].ToString();
                    sprCurrYearSetoff_Sheet1.Cells[i, 5].Text = getTable.Rows[j]["CurrYearIncome"].ToString();
                }
            }

            // The handler is called with null sender and event arguments, so it must not rely on
            // them. It runs only after every current-year record is written, so it sees the whole
            // grid.
            sprCurrYearSetoff_Change(null, null);
            TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
            getTable.Clear();
            getTable = new DataTable();
            getTable = Connect.GetTable(TPITRMod1.strsql);
            // Here an unmatched label is skipped with continue below, so i never carries over into
            // a wrong row.
            i = 0;
            if (getTable.Rows.Count > 0)
            {
                for (int j = 0; j <= getTable.Rows.Count - 1; j += 1)
                {
                    // This grid numbers each source one row lower than sprCurrYearSetoff (House
                    // Property is row 1 here, row 2 there). It has no Salaries row, so a Salaries
                    // record falls through to continue.
                    if (getTable.Rows[j]["SourceOfIncome"].ToString() == "House Property")
                    {
                        i = 1;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Business/Profession")
                    {
                        i = 2;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Speculation Business")
                    {
                        i = 3;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Specified Business")
                    {
                        i = 4;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "STCG Taxable @ 15 %")
                    {
                        i = 5;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "STCG Taxable @ 30%")
                    {
                        i = 6;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "STCG Taxable @ Normal Rates")
                    {
                        i = 7;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "LTCG Taxable @10%")
                    {
                        i = 9;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "LTCG Taxable @20%")
                    {
                        i = 10;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Other Source")
                    {
                        i = 12;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "Owning Race Horses")
                    {
                        i = 13;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "STCG Taxable @ 20%")
                    {
                        i = 15;
                    }
                    else if (getTable.Rows[j]["SourceOfIncome"].ToString() == "LTCG Taxable @12.5%")
                    {
                        i = 16;
                    }
                    else
                    {
                        continue;
                    }

                    // Column 1 is left untouched for the capital-gain rows 5, 6, 9, 10, 15 and 16,
                    // while row 7 (normal-rate STCG) still takes IncomeAfterSetOff.
                    if (!(i == 5 | i == 6 | i == 9 | i == 10 | i == 15 | i == 16))
                    {
                        sprSetoffBfLosses_Sheet1.Cells[i, 1].Text = getTable.Rows[j]["IncomeAfterSetOff"].ToString();
                    }

                    sprSetoffBfLosses_Sheet1.Cells[i, 2].Text = getTable.Rows[j]["BFLoss"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[i, 3].Text = getTable.Rows[j]["BFDepriciation"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[i, 4].Text = getTable.Rows[j]["BFAllowance"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[i, 5].Text = getTable.Rows[j]["CurrYearIncome"].ToString();
                }
            }

            // RecalculateBFLALoss and the change handler run before row 16 of sprBfCfLosses is
            // built from this grid's columns 2 to 4 below. Any values they change are therefore in
            // place before those sums are taken.
            RecalculateBFLALoss();
            sprSetoffBfLosses_Change(null, null);
            // The first argument runs over the sprSetoffBfLosses capital-gain rows 5 to 11, 15 and
            // 16. The second counts up from 0 and skips 7, pairing row 15 with 8 and row 16 with
            // 9.
            FillCGQuartlyBreakUp(5, 0);
            FillCGQuartlyBreakUp(6, 1);
            FillCGQuartlyBreakUp(7, 2);
            FillCGQuartlyBreakUp(8, 3);
            FillCGQuartlyBreakUp(9, 4);
            FillCGQuartlyBreakUp(10, 5);
            FillCGQuartlyBreakUp(11, 6);
            FillCGQuartlyBreakUp(15, 8);
            FillCGQuartlyBreakUp(16, 9);
            // Reset to false so row 16 falls back to the grid sums unless a "SetOffCY" record is
            // found.
            stcgpti = default;
            // Ordering by RowID fixes which record wins when several have the same LossAY, since
            // later records overwrite the same cells.
            TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'order by RowID";
            getTable.Clear();
            getTable = new DataTable();
            getTable = Connect.GetTable(TPITRMod1.strsql);
            if (getTable.Rows.Count > 0)
            {
                for (int j = 0; j <= getTable.Rows.Count - 1; j += 1)
                {
                    // k scans sheet rows 3 to 14, twelve rows, for the one whose trimmed column-0
                    // text equals the record's LossAY. k is a short, so k + 1 is converted back
                    // with Convert.ToInt16.
                    k = 3;
                    do
                    {
                        // Only the first matching row is written, because of the break. A LossAY
                        // absent from column 0 of rows 3 to 14 writes nothing in this loop.
                        if (Strings.Trim(sprBfCfLosses_Sheet1.Cells[k, 0].Text) == Strings.Trim(getTable.Rows[j]["LossAY"].ToString()))
                        {
                            sprBfCfLosses_Sheet1.Cells[k, 1].Text = getTable.Rows[j]["RetDate"].ToString();
                            sprBfCfLosses_Sheet1.Cells[k, 2].Text = getTable.Rows[j]["HPLoss"].ToString();
                            // Business loss and depreciation share column 3: BussLoss "4000" and
                            // DepreciationLoss "1500" give 5500. Columns 4 and 5 are not written
                            // here.
                            sprBfCfLosses_Sheet1.Cells[k, 3].Text = Conversions.ToString(Conversion.Val(getTable.Rows[j]["BussLoss"].ToString()) + Conversion.Val(getTable.Rows[j]["DepreciationLoss"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[k, 6].Text = getTable.Rows[j]["SpeculationLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[k, 7].Text = getTable.Rows[j]["SpecifiedLoss"].ToString();
                            // Column 8 totals the four short-term columns without STCGPTI, and
                            // column 9 the three long-term columns without LTCGPTI. The row-17
                            // totals below do add both.
                            sprBfCfLosses_Sheet1.Cells[k, 8].Text = Conversions.ToString(Conversion.Val(getTable.Rows[j]["STCG15"].ToString()) + Conversion.Val(getTable.Rows[j]["STCG30"].ToString()) + Conversion.Val(getTable.Rows[j]["STCGOther"].ToString()) + Conversion.Val(getTable.Rows[j]["STCG20"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[k, 9].Text = Conversions.ToString(Conversion.Val(getTable.Rows[j]["LTCG10"].ToString()) + Conversion.Val(getTable.Rows[j]["LTCG20"].ToString()) + Conversion.Val(getTable.Rows[j]["LTCG125"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[k, 10].Text = getTable.Rows[j]["RaceHorseLoss"].ToString();
                            break;
                        }

                        k = Convert.ToInt16(k + 1);
                    }
                    while (k <= 14);
                    // A record for the current assessment year also fills row 17. This check runs
                    // after the scan, so the same record can also fill a row in 3 to 14 if that
                    // row's column 0 holds the current year.
                    if (getTable.Rows[j]["LossAY"].ToString() == TPITRMod1.strAY)
                    {
                        sprBfCfLosses_Sheet1.Cells[17, 2].Text = getTable.Rows[j]["HPLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(getTable.Rows[j]["BussLoss"].ToString()) + Conversion.Val(getTable.Rows[j]["DepreciationLoss"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[17, 6].Text = getTable.Rows[j]["SpeculationLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[17, 7].Text = getTable.Rows[j]["SpecifiedLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[17, 8].Text = Conversions.ToString(Conversion.Val(getTable.Rows[j]["STCG15"].ToString()) + Conversion.Val(getTable.Rows[j]["STCG20"].ToString()) + Conversion.Val(getTable.Rows[j]["STCG30"].ToString()) + Conversion.Val(getTable.Rows[j]["STCGOther"].ToString()) + Conversion.Val(getTable.Rows[j]["STCGPTI"].ToString()));
                        // The stored short-term total is compared with the sum of
                        // sprCGSetOffLOsses row 11, columns 3 to 7. When Connect.AmtDiff returns a
                        // value above 0 and below 5, the cell takes that grid sum instead. A
                        // result of 0, or of 5 or more, keeps the stored total.
                        var DTDiff = Connect.AmtDiff(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 8].Value), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 7].Value));
                        if (DTDiff < 5 & DTDiff > 0)
                        {
                            sprBfCfLosses_Sheet1.Cells[17, 8].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 7].Value);
                        }

                        // The same rule applies to the long-term total, compared against row 11,
                        // columns 8 to 11 of sprCGSetOffLOsses.
                        sprBfCfLosses_Sheet1.Cells[17, 9].Text = Conversions.ToString(Conversion.Val(getTable.Rows[j]["LTCG10"].ToString()) + Conversion.Val(getTable.Rows[j]["LTCG20"].ToString()) + Conversion.Val(getTable.Rows[j]["LTCG125"].ToString()) + Conversion.Val(getTable.Rows[j]["LTCGPTI"].ToString()));
                        DTDiff = Connect.AmtDiff(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 9].Value), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 11].Value));
                        if (DTDiff < 5 & DTDiff > 0)
                        {
                            sprBfCfLosses_Sheet1.Cells[17, 9].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 11].Value);
                        }

                        sprBfCfLosses_Sheet1.Cells[17, 10].Text = getTable.Rows[j]["RaceHorseLoss"].ToString();
                    }
                    else if (getTable.Rows[j]["LossAY"].ToString() == "SetOffCY")
                    {
                        // A "SetOffCY" record is not shown in the grid; its amounts are kept in
                        // the locals and written to row 16 after the loop. If several such records
                        // exist, the last one read sets the values.
                        stcgpti = true;
                        // The PTI amounts are folded into the 15% short-term and the 10% long-term
                        // figures.
                        tmpval = Conversion.Val(getTable.Rows[j]["STCG15"].ToString()) + Conversion.Val(getTable.Rows[j]["STCGPTI"].ToString());
                        splosse12 = Conversion.Val(getTable.Rows[j]["STCG20"].ToString());
                        spspecpt = Conversion.Val(getTable.Rows[j]["STCG30"].ToString());
                        spspecloss = Conversion.Val(getTable.Rows[j]["STCGOther"].ToString());
                        SpLtcgPti = Conversion.Val(getTable.Rows[j]["LTCG10"].ToString()) + Conversion.Val(getTable.Rows[j]["LTCGPTI"].ToString());
                        sppos111 = Conversion.Val(getTable.Rows[j]["LTCG125"].ToString());
                        sppos12 = Conversion.Val(getTable.Rows[j]["LTCG20"].ToString());
                        sppos10 = Conversion.Val(getTable.Rows[j]["BussLoss"].ToString());
                        sppos110 = Conversion.Val(getTable.Rows[j]["DepreciationLoss"].ToString());
                        allowanceLoss = Conversion.Val(getTable.Rows[j]["BussAllowanceLoss"].ToString());
                        owhloss10 = Conversion.Val(getTable.Rows[j]["SpeculationLoss"].ToString());
                        specifiedLoss = Conversion.Val(getTable.Rows[j]["SpecifiedLoss"].ToString());
                        hpLoss = Conversion.Val(getTable.Rows[j]["HPLoss"].ToString());
                        spstcgloss = Conversion.Val(getTable.Rows[j]["RaceHorseLoss"].ToString());
                    }
                }
            }

            // Without a "SetOffCY" record, each row-16 cell is the sum of columns 2, 3 and 4 of
            // one sprSetoffBfLosses row: row 1 for column 2, row 2 for column 3, row 4 for column
            // 7 and row 13 for column 10.
            if (stcgpti == false)
            {
                sprBfCfLosses_Sheet1.Cells[16, 2].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value);
                sprBfCfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value);
                // Column 6 of row 16 is tested before this method writes it, so the branch depends
                // on the value left from earlier. If that value is above 0, column 6 takes the
                // row-3 sum. Otherwise column 3 is overwritten with row 9's column 3 plus the
                // row-3 sum, replacing the value just written: row 9 column 3 = 200 and row 3
                // columns 2 to 4 = 100, 50, 0 give 350.
                if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 6].Value) > 0)
                {
                    sprBfCfLosses_Sheet1.Cells[16, 6].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
                }
                else
                {
                    sprBfCfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
                }

                sprBfCfLosses_Sheet1.Cells[16, 7].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 4].Value);
                // The short-term figure uses rows 5, 6, 7 and 15, and the long-term figure uses
                // rows 9, 10 and 16; rows 8 and 11 are not included. Row sums of 1000, 0, 250 and
                // 0 give 1250 in column 8.
                tmpval = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 4].Value);
                spspecpt = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 4].Value);
                spspecloss = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 4].Value);
                SpLtcgPti = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 4].Value);
                sppos12 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 4].Value);
                splosse12 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 4].Value);
                sppos111 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 4].Value);
                sprBfCfLosses_Sheet1.Cells[16, 8].Value = tmpval + spspecpt + spspecloss + splosse12;
                sprBfCfLosses_Sheet1.Cells[16, 9].Value = SpLtcgPti + sppos12 + sppos111;
                sprBfCfLosses_Sheet1.Cells[16, 10].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 4].Value);
            }
            else
            {
                // With a "SetOffCY" record the stored amounts are used as they are, and column 3
                // adds business loss, depreciation and allowance loss.
                sprBfCfLosses_Sheet1.Cells[16, 2].Value = hpLoss;
                sprBfCfLosses_Sheet1.Cells[16, 3].Value = sppos10 + sppos110 + allowanceLoss;
                sprBfCfLosses_Sheet1.Cells[16, 6].Value = owhloss10;
                sprBfCfLosses_Sheet1.Cells[16, 7].Value = specifiedLoss;
                sprBfCfLosses_Sheet1.Cells[16, 8].Value = tmpval + spspecpt + spspecloss + splosse12;
                sprBfCfLosses_Sheet1.Cells[16, 9].Value = SpLtcgPti + sppos12 + sppos111;
                sprBfCfLosses_Sheet1.Cells[16, 10].Value = spstcgloss;
                // The sum of row 16 columns 8 and 9 is compared with column 2 of sprSetoffBfLosses
                // rows 5 to 13, 15 and 16. The comparison is exact, with no tolerance, so any
                // difference leads into the adjustment.
                if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 9].Value) != Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 2].Value))
                {
                    // Only one side is rebuilt, and only when the other side is zero and row 15
                    // holds a positive amount in the column being rebuilt. Long-term is rebuilt
                    // from column 2 of rows 9, 10, 11 and 16, short-term from rows 5, 6, 7, 8 and
                    // 15. If neither test holds, both values stay.
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 8].Value) == 0 & Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 9].Value) > 0)
                        sprBfCfLosses_Sheet1.Cells[16, 9].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 2].Value);
                    else if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 9].Value) == 0 & Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 8].Value) > 0)
                        sprBfCfLosses_Sheet1.Cells[16, 8].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 2].Value);
                }
            }

            // k is the next free row in sprSchUD. Row 0 is kept for the current-year record, so
            // earlier years start at row 1.
            k = 1;
            TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            getTable.Clear();
            getTable = new DataTable();
            getTable = Connect.GetTable(TPITRMod1.strsql);
            // k grows at most once per record, so it never exceeds j + 1. Adding a row whenever j
            // reaches RowCount - 1 keeps row k in range: with RowCount 3, record j = 2 grows the
            // grid to 4 and k is at most 3. Rows are never removed, so rows added by earlier calls
            // remain.
            for (short j = 0; j < getTable.Rows.Count; j++)
            {
                if (j >= sprSchUD_Sheet1.RowCount - 1)
                {
                    var udSheet = sprSchUD_Sheet1;
                    udSheet.RowCount = udSheet.RowCount + 1;
                }

                // The current-year record only sets the carried-forward depreciation and allowance
                // in row 0 and does not advance k.
                if (getTable.Rows[j]["DepYear"].ToString() == TPITRMod1.strAY)
                {
                    sprSchUD_Sheet1.Cells[0, 4].Value = Conversion.Val(getTable.Rows[j]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[0, 7].Value = Conversion.Val(getTable.Rows[j]["AllowAmtCarriedForward"].ToString());
                    // Unless the return code text starts with "12", the carried-forward
                    // depreciation is also added to row 17 column 3 of sprBfCfLosses, on top of
                    // the business loss and depreciation already written there from BfLosses.
                    if (!cboReturnCode.Text.StartsWith("12"))
                        sprBfCfLosses_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(getTable.Rows[j]["DepAmtCarriedForward"].ToString()));
                }
                else
                {
                    // Each earlier year fills one row across all eight columns, in the order the
                    // query returns the records; this query has no ORDER BY.
                    sprSchUD_Sheet1.Cells[k, 0].Text = getTable.Rows[j]["DepYear"].ToString();
                    sprSchUD_Sheet1.Cells[k, 1].Value = Conversion.Val(getTable.Rows[j]["DepAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[k, 2].Value = Conversion.Val(getTable.Rows[j]["DepAmt115BAA"].ToString());
                    sprSchUD_Sheet1.Cells[k, 3].Value = Conversion.Val(getTable.Rows[j]["DepAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[k, 4].Value = Conversion.Val(getTable.Rows[j]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[k, 5].Value = Conversion.Val(getTable.Rows[j]["AllowAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[k, 6].Value = Conversion.Val(getTable.Rows[j]["AllowAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[k, 7].Value = Conversion.Val(getTable.Rows[j]["AllowAmtCarriedForward"].ToString());
                    k = Convert.ToInt16(k + 1);
                }
            }

            // A positive amount in column 1 of sprSetOffCY row 8 is moved into column 2, and
            // column 1 is zeroed: 300 and 200 become 0 and 500. The values are compared and added
            // as objects through the Visual Basic runtime operators. A second run finds 0 in
            // column 1, so the amount is not added twice.
            if (Operators.ConditionalCompareObjectGreater(sprSetOffCY_Sheet1.Cells[8, 1].Value, 0, false))
            {
                sprSetOffCY_Sheet1.Cells[8, 2].Value = Operators.AddObject(sprSetOffCY_Sheet1.Cells[8, 2].Value, sprSetOffCY_Sheet1.Cells[8, 1].Value);
                sprSetOffCY_Sheet1.Cells[8, 1].Value = 0;
            }

            // Row 9 gets the same move from column 1 to column 2.
            if (Operators.ConditionalCompareObjectGreater(sprSetOffCY_Sheet1.Cells[9, 1].Value, 0, false))
            {
                sprSetOffCY_Sheet1.Cells[9, 2].Value = Operators.AddObject(sprSetOffCY_Sheet1.Cells[9, 2].Value, sprSetOffCY_Sheet1.Cells[9, 1].Value);
                sprSetOffCY_Sheet1.Cells[9, 1].Value = 0;
            }

            // These handlers run last so they see every cell written above, including the row-16
            // and row-17 totals and the unabsorbed-depreciation rows.
            sprBfCfLosses_Change(null, null);
            sprSchUD_Change(null, null);
        }
    }
}
