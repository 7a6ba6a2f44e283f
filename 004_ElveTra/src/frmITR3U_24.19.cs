/*
 * Loads an assessee's saved loss set-off and unabsorbed-depreciation records for the current
 * assessment year into four spread sheets: sprCurrYearSetoff, sprSetoffBfLosses, sprBfCfLosses and
 * sprSchUD. Each of four queries is keyed on TPITRMod1.intAssesseeNo and TPITRMod1.strAY. Each
 * result row is placed on a fixed sheet row chosen by its source-of-income text or its loss year.
 * Capital-gains figures are also copied from sprCGSetOffLOsses as it stands when the method runs.
 * Between stages the sheets' change handlers and RecalculateBFLALoss are called, and later stages
 * read cells that earlier stages wrote.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO.Rendering;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Graphics;
using Word = Microsoft.Office.Interop.Word;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// Runs in four stages that must stay in order: current-year set-off, brought-forward
        /// set-off, brought-forward and carried-forward losses, then unabsorbed depreciation. Row
        /// 16 column 3 of sprBfCfLosses is written before depreciation is added to it. The
        /// sprSetoffBfLosses rows are complete before row 15 of sprBfCfLosses is derived from them.
        /// </summary>
        private void FillScheduleCYLA_BFLA_CFL_UD()
        {
            // The query text is kept in the shared TPITRMod1.strsql field, which each stage of
            // this method overwrites before calling Connect.GetTable.
            TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
            DataTable tb = Connect.GetTable(TPITRMod1.strsql);
            // inRow holds the target sheet row, set by each recognised SourceOfIncome before any
            // cell of that record is written.
            int inRow = 0;
            // These totals are read only after the BfLosses query. They are filled from a SetOffCY
            // record or, when none exists, the capital-gains ones are filled from
            // sprSetoffBfLosses.
            double STCGNormal = 0, LTCG20Per = 0, HP = 0, STCG30 = 0, STCG15 = 0, LTCGNormal = 0;
            double BussLoss = 0, DepLoss = 0, BussAllowLoss = 0, SpecLoss = 0, SpecifiedLoss = 0, RaceHorseLoss = 0;
            var loopTo = tb.Rows.Count - 1;
            for (int i = 0; i <= loopTo; i++)
            {
                object sourceOfIncome = tb.Rows[i]["SourceOfIncome"];
                // Sources are matched by exact binary comparison, so spacing such as "STCG Taxable
                // @ 15 %" must match the stored text character for character. No source maps to
                // rows 9 or 12 in this pass.
                if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Salaries", false))
                {
                    inRow = 1;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "House Property", false))
                {
                    inRow = 2;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Business/Profession", false))
                {
                    inRow = 3;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Speculation Business", false))
                {
                    inRow = 4;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Specified Business", false))
                {
                    inRow = 5;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "STCG Taxable @ 15 %", false))
                {
                    inRow = 6;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "STCG Taxable @ 30%", false))
                {
                    inRow = 7;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "STCG Taxable @ Normal Rates", false))
                {
                    inRow = 8;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "LTCG Taxable @10%", false))
                {
                    inRow = 10;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "LTCG Taxable @20%", false))
                {
                    inRow = 11;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Other Source", false))
                {
                    inRow = 13;
                }
                else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Owning Race Horses", false))
                {
                    inRow = 14;
                }

                // For any capital-gains source, column 1 of all five capital-gains rows is
                // refreshed from column 10 of sprCGSetOffLOsses. The source row is five lower: row
                // 6 reads row 1, and row 11 reads row 6. The record's IncomeOfCurIncome is not
                // used for these rows.
                if (inRow == 6 | inRow == 7 | inRow == 8 | inRow == 10 | inRow == 11)
                {
                    sprCurrYearSetoff_Sheet1.Cells[6, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value);
                    sprCurrYearSetoff_Sheet1.Cells[7, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value);
                    sprCurrYearSetoff_Sheet1.Cells[8, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value);
                    sprCurrYearSetoff_Sheet1.Cells[10, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value);
                    sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value);
                }
                else
                {
                    // Other sources take income straight from the record as text, without
                    // Conversion.Val, so the cell shows the stored string.
                    sprCurrYearSetoff_Sheet1.Cells[inRow, 1].Text = tb.Rows[i]["IncomeOfCurIncome"].ToString();
                }
                sprCurrYearSetoff_Sheet1.Cells[inRow, 2].Text = tb.Rows[i]["HPLossSetOff"].ToString();
                // Row 4, Speculation Business, never receives the BussLoss column, so that cell
                // keeps whatever the sheet already holds.
                if (inRow != 4)
                {
                    sprCurrYearSetoff_Sheet1.Cells[inRow, 3].Text = tb.Rows[i]["BussLoss"].ToString();
                }

                sprCurrYearSetoff_Sheet1.Cells[inRow, 4].Text = tb.Rows[i]["OSLOss"].ToString();
                sprCurrYearSetoff_Sheet1.Cells[inRow, 5].Text = tb.Rows[i]["CurrYearIncome"].ToString();
            }

            // The handler is called directly with null sender and arguments once every
            // current-year cell is filled, so it must not depend on either argument.
            sprCurrYearSetoff_Change(null, null);
            TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
            tb.Clear();
            tb = new DataTable();
            tb = Connect.GetTable(TPITRMod1.strsql);
            inRow = 0;
            // This pass has no Salaries row, so each mapping is one less than in the first pass:
            // House Property moves from row 2 to row 1, and Owning Race Horses from 14 to 13.
            if (tb.Rows.Count > 0)
            {
                var loopTo1 = tb.Rows.Count - 1;
                for (int i = 0; i <= loopTo1; i++)
                {
                    object sourceOfIncome = tb.Rows[i]["SourceOfIncome"];
                    if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "House Property", false))
                    {
                        inRow = 1;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Business/Profession", false))
                    {
                        inRow = 2;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Speculation Business", false))
                    {
                        inRow = 3;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Specified Business", false))
                    {
                        inRow = 4;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "STCG Taxable @ 15 %", false))
                    {
                        inRow = 5;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "STCG Taxable @ 30%", false))
                    {
                        inRow = 6;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "STCG Taxable @ Normal Rates", false))
                    {
                        inRow = 7;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "LTCG Taxable @10%", false))
                    {
                        inRow = 9;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "LTCG Taxable @20%", false))
                    {
                        inRow = 10;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Other Source", false))
                    {
                        inRow = 12;
                    }
                    else if (Operators.ConditionalCompareObjectEqual(sourceOfIncome, "Owning Race Horses", false))
                    {
                        inRow = 13;
                    }
                    else
                    {
                        // Records with an unrecognised source write nothing on this sheet.
                        continue;
                    }

                    // Column 1 is left untouched for rows 5, 6, 9 and 10 (STCG at 15% and 30%,
                    // LTCG at 10% and 20%). Row 7, STCG at normal rates, still receives
                    // IncomeAfterSetOff.
                    if (!(inRow == 5 | inRow == 6 | inRow == 9 | inRow == 10))
                    {
                        sprSetoffBfLosses_Sheet1.Cells[inRow, 1].Text = tb.Rows[i]["IncomeAfterSetOff"].ToString();
                    }

                    sprSetoffBfLosses_Sheet1.Cells[inRow, 2].Text = tb.Rows[i]["BFLoss"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[inRow, 3].Text = tb.Rows[i]["BFDepriciation"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[inRow, 4].Text = tb.Rows[i]["BFAllowance"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[inRow, 5].Text = tb.Rows[i]["CurrYearIncome"].ToString();
                }
            }

            // These two calls run after all brought-forward set-off cells are loaded and before
            // the code below reads sprSetoffBfLosses rows 1 to 13.
            RecalculateBFLALoss();
            sprSetoffBfLosses_Change(null, null);
            // Each call pairs a capital-gains row of sprSetoffBfLosses (5, 6, 7, 9, 10) with an
            // index five lower (0, 1, 2, 4, 5). Row 8 and index 3 are not passed.
            FillCGQuartlyBreakUp(5, 0);
            FillCGQuartlyBreakUp(6, 1);
            FillCGQuartlyBreakUp(7, 2);
            FillCGQuartlyBreakUp(9, 4);
            FillCGQuartlyBreakUp(10, 5);
            bool dfd = false;
            // Ordering by RowID fixes the sequence in which records are applied. When two records
            // reach the same sheet row, or both are SetOffCY, the later one wins.
            TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'"+ "order by RowID";
            tb.Clear();
            tb = new DataTable();
            tb = Connect.GetTable(TPITRMod1.strsql);
            if (tb.Rows.Count > 0)
            {
                var loopTo2 = tb.Rows.Count - 1;
                for (int i = 0; i <= loopTo2; i++)
                {
                    // j scans sheet rows 3 to 13 for a year label in column 0 equal to the trimmed
                    // LossAY. The scan stops at the first match, and a record whose year is not on
                    // the sheet writes nothing in this part.
                    short j = 3;
                    do
                    {
                        if (Operators.CompareString(Strings.Trim(sprBfCfLosses_Sheet1.Cells[j, 0].Text), Strings.Trim(tb.Rows[i]["LossAY"].ToString()), false) == 0)
                        {
                            sprBfCfLosses_Sheet1.Cells[j, 1].Text = tb.Rows[i]["RetDate"].ToString();
                            sprBfCfLosses_Sheet1.Cells[j, 2].Text = tb.Rows[i]["HPLoss"].ToString();
                            // Business and depreciation losses share column 3 as one sum, so
                            // BussLoss 40000 and DepreciationLoss 10000 give 50000. Conversion.Val
                            // turns empty or non-numeric text into 0.
                            sprBfCfLosses_Sheet1.Cells[j, 3].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["BussLoss"].ToString()) + Conversion.Val(tb.Rows[i]["DepreciationLoss"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[j, 6].Text = tb.Rows[i]["SpeculationLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[j, 7].Text = tb.Rows[i]["SpecifiedLoss"].ToString();
                            // Column 8 totals the three short-term fields and column 9 the two
                            // long-term ones. STCGPTI and LTCGPTI are added only in the
                            // current-year row 16.
                            sprBfCfLosses_Sheet1.Cells[j, 8].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["STCG15"].ToString()) + Conversion.Val(tb.Rows[i]["STCG30"].ToString()) + Conversion.Val(tb.Rows[i]["STCGOther"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[j, 9].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["LTCG10"].ToString()) + Conversion.Val(tb.Rows[i]["LTCG20"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[j, 10].Text = tb.Rows[i]["RaceHorseLoss"].ToString();
                            break;
                        }
                        j = (short)unchecked((j + 1));
                    }
                    while (j <= 13);
                    // A record for the current assessment year fills row 16. This check compares
                    // the untrimmed LossAY, unlike the row search above, so it needs an exact
                    // match with TPITRMod1.strAY.
                    if (Operators.CompareString(tb.Rows[i]["LossAY"].ToString(), TPITRMod1.strAY, false) == 0)
                    {
                        sprBfCfLosses_Sheet1.Cells[16, 2].Text = tb.Rows[i]["HPLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["BussLoss"].ToString()) + Conversion.Val(tb.Rows[i]["DepreciationLoss"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[16, 6].Text = tb.Rows[i]["SpeculationLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 7].Text = tb.Rows[i]["SpecifiedLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 8].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["STCG15"].ToString()) + Conversion.Val(tb.Rows[i]["STCG30"].ToString()) + Conversion.Val(tb.Rows[i]["STCGOther"].ToString()) + Conversion.Val(tb.Rows[i]["STCGPTI"].ToString()));
                        // Amt is Connect.AmtDiff of the stored short-term total and the sum of
                        // sprCGSetOffLOsses row 9 columns 3 to 5. When Amt falls strictly between
                        // 0 and 5, say 3, the cell takes the sheet sum instead. A result of 0, 5
                        // or more, or below 0 keeps the stored figure.
                        double Amt = Connect.AmtDiff(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 8].Value), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value));
                        if (Amt < 5d & Amt > 0d)
                        {
                            sprBfCfLosses_Sheet1.Cells[16, 8].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value);
                        }

                        // Long-term losses get the same treatment, compared with row 9 columns 7
                        // and 8 of sprCGSetOffLOsses.
                        sprBfCfLosses_Sheet1.Cells[16, 9].Text = Conversions.ToString(Conversion.Val(tb.Rows[i]["LTCG10"].ToString()) + Conversion.Val(tb.Rows[i]["LTCG20"].ToString()) + Conversion.Val(tb.Rows[i]["LTCGPTI"].ToString()));
                        Amt = Connect.AmtDiff(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 9].Value), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value));
                        if (Amt < 5d & Amt > 0d)
                        {
                            sprBfCfLosses_Sheet1.Cells[16, 9].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value);
                        }

                        sprBfCfLosses_Sheet1.Cells[16, 10].Text = tb.Rows[i]["RaceHorseLoss"].ToString();
                    }
                    else if (Operators.CompareString(tb.Rows[i]["LossAY"].ToString(), "SetOffCY", false) == 0)
                    {
                        dfd = true;
                        STCG15 = Conversion.Val(tb.Rows[i]["STCG15"].ToString()) + Conversion.Val(tb.Rows[i]["STCGPTI"].ToString());
                        STCG30 = Conversion.Val(tb.Rows[i]["STCG30"].ToString());
                        STCGNormal = Conversion.Val(tb.Rows[i]["STCGOther"].ToString());
                        LTCGNormal = Conversion.Val(tb.Rows[i]["LTCG10"].ToString()) + Conversion.Val(tb.Rows[i]["LTCGPTI"].ToString());
                        LTCG20Per = Conversion.Val(tb.Rows[i]["LTCG20"].ToString());
                        BussLoss = Conversion.Val(tb.Rows[i]["BussLoss"].ToString());
                        DepLoss = Conversion.Val(tb.Rows[i]["DepreciationLoss"].ToString());
                        BussAllowLoss = Conversion.Val(tb.Rows[i]["BussAllowanceLoss"].ToString());
                        SpecLoss = Conversion.Val(tb.Rows[i]["SpeculationLoss"].ToString());
                        SpecifiedLoss = Conversion.Val(tb.Rows[i]["SpecifiedLoss"].ToString());
                        HP = Conversion.Val(tb.Rows[i]["HPLoss"].ToString());
                        RaceHorseLoss = Conversion.Val(tb.Rows[i]["RaceHorseLoss"].ToString());
                    }
                }
            }

            // Without a SetOffCY record, row 15 is rebuilt from sprSetoffBfLosses. Each target
            // cell is the sum of columns 2, 3 and 4 of one source row: for example, values 1000,
            // 200 and 0 in row 1 give 1200 in column 2.
            if (!dfd)
            {
                sprBfCfLosses_Sheet1.Cells[15, 2].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 3].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value);
                // This branch depends on the value that row 15 column 6 already holds before this
                // method writes it.
                if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 6].Value) > 0d)
                {
                    sprBfCfLosses_Sheet1.Cells[15, 6].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
                }
                else
                {
                    sprBfCfLosses_Sheet1.Cells[15, 3].Value = Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
                }

                sprBfCfLosses_Sheet1.Cells[15, 7].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 4].Value);
                // Rows 5 to 7 feed the short-term total in column 8, rows 8 and 9 the long-term
                // total in column 9, and row 10 goes to column 10.
                STCG15 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 4].Value);
                STCG30 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 4].Value);
                STCGNormal = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 4].Value);
                LTCGNormal = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 4].Value);
                LTCG20Per = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 8].Value = STCG15 + STCG30 + STCGNormal;
                sprBfCfLosses_Sheet1.Cells[15, 9].Value = LTCGNormal + LTCG20Per;
                sprBfCfLosses_Sheet1.Cells[15, 10].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 4].Value);
            }
            else
            {
                // With a SetOffCY record, row 15 takes the captured amounts. Business,
                // depreciation and business-allowance losses are summed into column 3.
                sprBfCfLosses_Sheet1.Cells[15, 2].Value = HP;
                sprBfCfLosses_Sheet1.Cells[15, 3].Value = BussLoss + DepLoss + BussAllowLoss;
                sprBfCfLosses_Sheet1.Cells[15, 6].Value = SpecLoss;
                sprBfCfLosses_Sheet1.Cells[15, 7].Value = SpecifiedLoss;
                sprBfCfLosses_Sheet1.Cells[15, 8].Value = STCG15 + STCG30 + STCGNormal;
                sprBfCfLosses_Sheet1.Cells[15, 9].Value = LTCGNormal + LTCG20Per;
                sprBfCfLosses_Sheet1.Cells[15, 10].Value = RaceHorseLoss;
                // The capital-gains cells of row 15 are checked by exact double comparison against
                // column 2 of sprSetoffBfLosses rows 5 to 13. On a mismatch, the whole sum goes to
                // column 9 if row 14 has only a long-term figure, or to column 8 if it has only a
                // short-term one; otherwise nothing changes. Example: columns 8 and 9 hold 100 and
                // 0, the sum is 120, and row 14 has 50 and 0, so column 8 becomes 120.
                if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 9].Value) !=
                    Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value))
                {
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 8].Value) == 0d & Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 9].Value) > 0d)
                    {
                        sprBfCfLosses_Sheet1.Cells[15, 9].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value);
                    }
                    else if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 9].Value) == 0d & Conversion.Val(sprBfCfLosses_Sheet1.Cells[14, 8].Value) > 0d)
                    {
                        sprBfCfLosses_Sheet1.Cells[15, 8].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value);
                    }
                }
            }

            // BfCnt is the next sheet row for earlier years, starting at 1 because row 0 holds the
            // current assessment year.
            short BfCnt = 1;
            TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            tb.Clear();
            tb = new DataTable();
            tb = Connect.GetTable(TPITRMod1.strsql);
            var loopTo3 = (short)(tb.Rows.Count - 1);
            for (short i = 0; i <= loopTo3; i++)
            {
                // Adding a row whenever i reaches RowCount - 1 keeps RowCount at least i + 2, so
                // row BfCnt, never more than i + 1, exists. A one-row sheet grows to 2 rows at i =
                // 0 and to 3 at i = 1.
                if (i >= sprSchUD_Sheet1.RowCount - 1)
                {
                    sprSchUD_Sheet1.RowCount = sprSchUD_Sheet1.RowCount + 1;
                }

                if (Operators.CompareString(tb.Rows[i]["DepYear"].ToString(), TPITRMod1.strAY, false) == 0)
                {
                    sprSchUD_Sheet1.Cells[0, 4].Value = Conversion.Val(tb.Rows[i]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[0, 7].Value = Conversion.Val(tb.Rows[i]["AllowAmtCarriedForward"].ToString());
                    // Except for return codes starting with 12 or 21, the current year's
                    // carried-forward depreciation is added to row 16 column 3. The BfLosses stage
                    // set that cell to business plus depreciation loss, and an empty cell counts
                    // as 0.
                    if (!cboReturnCode.Text.StartsWith("12") & !cboReturnCode.Text.StartsWith("21"))
                    {
                        sprBfCfLosses_Sheet1.Cells[16, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(tb.Rows[i]["DepAmtCarriedForward"].ToString()));
                    }
                }
                else
                {
                    // Earlier years fill consecutive rows from 1 in the order the table returns
                    // them. Depreciation goes in columns 1 to 4 and allowance in columns 5 to 7.
                    sprSchUD_Sheet1.Cells[BfCnt, 0].Text = tb.Rows[i]["DepYear"].ToString();
                    sprSchUD_Sheet1.Cells[BfCnt, 1].Value = Conversion.Val(tb.Rows[i]["DepAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[BfCnt, 2].Value = Conversion.Val(tb.Rows[i]["DepAmt115BAA"].ToString());
                    sprSchUD_Sheet1.Cells[BfCnt, 3].Value = Conversion.Val(tb.Rows[i]["DepAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[BfCnt, 4].Value = Conversion.Val(tb.Rows[i]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[BfCnt, 5].Value = Conversion.Val(tb.Rows[i]["AllowAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[BfCnt, 6].Value = Conversion.Val(tb.Rows[i]["AllowAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[BfCnt, 7].Value = Conversion.Val(tb.Rows[i]["AllowAmtCarriedForward"].ToString());
                    BfCnt = (short)(BfCnt + 1);
                }
            }

            // Both handlers run last, after rows 15 and 16 and the depreciation rows have their
            // final values, again with null arguments.
            sprBfCfLosses_Change(null, null);
            sprSchUD_Change(null, null);
        }
    }
}
