/*
 * Loads one assessee's loss set-off records for the year in TPITRMod1.strAY from four tables:
 * CurrSetOff, BfLossesSetOff, BfLosses and UnabsorbedDepreciation. It writes them into the form's
 * spread sheets, reusing TPITRMod1.strsql and one DataTable variable for every query. Each
 * source-of-income or loss-year value is turned into a fixed sheet row and fixed columns. Capital
 * gain cells are partly taken from sprCGSetOffLOsses_Sheet1 rather than from the database. Change
 * handlers and RecalculateBFLALoss run after sheets are filled, and later steps read cells that
 * earlier steps wrote, so the order of the sections matters.
 */
using System;
using System.Windows.Forms;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Data;
using MySql.Data.MySqlClient;
using MySql.Data;
using System.Linq;
using System.Security.Cryptography;
using ElvaTec;
using Microsoft.Office.Interop.Word;
using System.Xml.Serialization;
using System.IO.Compression;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the current-year set-off, brought-forward set-off, carried-forward loss and
        /// unabsorbed depreciation sheets. Only cells for records that are found get written;
        /// nothing here clears a sheet first, so cells with no matching record keep their previous
        /// contents.
        /// </summary>
        private void FillScheduleCYLA_BFLA_CFL_UD()
        {
            // x is the target sheet row for the current record; in the last section it instead
            // counts the next free row of the depreciation schedule.
            int x;
            // d1 holds the Connect.AmtDiff result for the row 17 capital gain checks. The other d
            // variables carry loss amounts into row 16 of sprBfCfLosses_Sheet1, taken either from
            // a SetOffCY record or from sums over sprSetoffBfLosses_Sheet1.
            Double d1 = 0, d2 = 0, d3 = 0, d4 = 0, d5 = 0, d7 = 0, d8 = 0, d9 = 0, d10 = 0, d11 = 0, d12 = 0, d13 = 0, d14 = 0, d15 = 0, d16 = 0, d17 = 0;
            // Set once any BfLosses record has LossAY "SetOffCY"; it decides whether row 16 is
            // built from that record's amounts or from the brought-forward set-off sheet.
            bool blnCGLosses;
            // Row cursor for the search through rows 3 to 14 of sprBfCfLosses_Sheet1.
            short intRowCount;
            // Selects this assessee's current-year set-off rows; the assessee number and AY are
            // spliced into the SQL text as quoted strings.
            TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
            System.Data.DataTable RSCurrSetOff = Connect.GetTable(TPITRMod1.strsql);
            x = 0;
            // With no records this section writes nothing, but the change handler below still
            // runs.
            if (RSCurrSetOff.Rows.Count > 0)
            {
                for (int i = 0, loopTo = RSCurrSetOff.Rows.Count - 1; i <= loopTo; i++)
                {
                    // Maps the source name to a row of sprCurrYearSetoff_Sheet1. Names must match
                    // exactly, including spacing: "STCG Taxable @ 15 %" has a space before the
                    // percent sign while "LTCG Taxable @10%" has none. No source name maps to rows
                    // 9, 12 or 15.
                    switch (RSCurrSetOff.Rows[i]["SourceOfIncome"])
                    {
                        case "Salaries":
                            {
                                x = 1;
                                break;
                            }
                        case "House Property":
                            {
                                x = 2;
                                break;
                            }

                        case "Business/Profession":
                            {
                                x = 3;
                                break;
                            }

                        case "Speculation Business":
                            {
                                x = 4;
                                break;
                            }

                        case "Specified Business":
                            {
                                x = 5;
                                break;
                            }

                        case "STCG Taxable @ 15 %":
                            {
                                x = 6;
                                break;
                            }

                        case "STCG Taxable @ 30%":
                            {
                                x = 7;
                                break;
                            }

                        case "STCG Taxable @ Normal Rates":
                            {
                                x = 8;
                                break;
                            }

                        case "LTCG Taxable @10%":
                            {
                                x = 10;
                                break;
                            }

                        case "LTCG Taxable @20%":
                            {
                                x = 11;
                                break;
                            }

                        case "Other Source":
                            {
                                x = 13;
                                break;
                            }

                        case "Owning Race Horses":
                            {
                                x = 14;
                                break;
                            }

                        case "STCG Taxable @ 20%":
                            {
                                x = 16;
                                break;
                            }

                        case "LTCG Taxable @12.5%":
                            {
                                x = 17;
                                break;
                            }
                    }

                    // Income Of the Current Year
                    if (x == 6 | x == 7 | x == 8 | x == 10 | x == 11 | x == 16 | x == 17)
                    {
                        // For any capital gain record, column 1 of every capital gain row is
                        // copied from column 12 of sprCGSetOffLOsses_Sheet1, not from the record's
                        // IncomeOfCurIncome. Source rows 1, 3, 4, 5, 6, 8, 9, 2 and 7 go to rows 6
                        // to 12, 16 and 17. For example, an "LTCG Taxable @10%" record (x = 10)
                        // refreshes all nine cells, and only columns 2 to 5 of row 10 then come
                        // from the record.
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
                        // Rows that are not capital gains take their current-year income straight
                        // from the record as text; a DBNull field becomes empty text.
                        sprCurrYearSetoff_Sheet1.Cells[x, 1].Text = RSCurrSetOff.Rows[i]["IncomeOfCurIncome"].ToString();
                    }

                    // Columns 2 to 5 are loaded from HPLossSetOff, BussLoss, OSLOss and
                    // CurrYearIncome for each mapped row, with the one exception below.
                    sprCurrYearSetoff_Sheet1.Cells[x, 2].Text = RSCurrSetOff.Rows[i]["HPLossSetOff"].ToString();
                    // Row 4, reached by "Speculation Business", keeps whatever column 3 already
                    // holds; the record's BussLoss is ignored for it.
                    if (x != 4)
                    {
                        sprCurrYearSetoff_Sheet1.Cells[x, 3].Text = RSCurrSetOff.Rows[i]["BussLoss"].ToString();
                    }

                    sprCurrYearSetoff_Sheet1.Cells[x, 4].Text = RSCurrSetOff.Rows[i]["OSLOss"].ToString();
                    sprCurrYearSetoff_Sheet1.Cells[x, 5].Text = RSCurrSetOff.Rows[i]["CurrYearIncome"].ToString();
                }
            }

            // Calls the sheet's change handler directly with null sender and arguments, after all
            // records are written, so it works on the loaded values.
            sprCurrYearSetoff_Change(null, null);

            // SET OFF BF
            TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'";
            // The same DataTable variable is cleared and replaced with the brought-forward set-off
            // rows for the same assessee and AY.
            RSCurrSetOff?.Clear();
            RSCurrSetOff = new System.Data.DataTable();
            RSCurrSetOff = Connect.GetTable(TPITRMod1.strsql);

            // BF Losses
            x = 0;
            if (RSCurrSetOff.Rows.Count > 0)
            {
                for (int i = 0, loopTo1 = RSCurrSetOff.Rows.Count - 1; i <= loopTo1; i++)
                {
                    // Rows here sit one lower than in the current-year sheet because there is no
                    // Salaries row, e.g. "House Property" is row 1 here but row 2 above. A source
                    // name not in the list skips the record through the continue in default.
                    switch (RSCurrSetOff.Rows[i]["SourceOfIncome"])
                    {
                        case "House Property":
                            {
                                x = 1;
                                break;
                            }

                        case "Business/Profession":
                            {
                                x = 2;
                                break;
                            }

                        case "Speculation Business":
                            {
                                x = 3;
                                break;
                            }

                        case "Specified Business":
                            {
                                x = 4;
                                break;
                            }

                        case "STCG Taxable @ 15 %":
                            {
                                x = 5;
                                break;
                            }

                        case "STCG Taxable @ 30%":
                            {
                                x = 6;
                                break;
                            }

                        case "STCG Taxable @ Normal Rates":
                            {
                                x = 7;
                                break;
                            }

                        case "LTCG Taxable @10%":
                            {
                                x = 9;
                                break;
                            }

                        case "LTCG Taxable @20%":
                            {
                                x = 10;
                                break;
                            }

                        case "Other Source":
                            {
                                x = 12;
                                break;
                            }

                        case "Owning Race Horses":
                            {
                                x = 13;
                                break;
                            }

                        case "STCG Taxable @ 20%":
                            {
                                x = 15;
                                break;
                            }

                        case "LTCG Taxable @12.5%":
                            {
                                x = 16;
                                break;
                            }

                        default:
                            {
                                continue;
                            }
                    }

                    // Column 1 (IncomeAfterSetOff) is loaded for the non-capital-gain rows and for
                    // row 7, "STCG Taxable @ Normal Rates"; rows 5, 6, 9, 10, 15 and 16 keep their
                    // existing column 1.
                    if (!(x == 5 | x == 6 | x == 9 | x == 10 | x == 15 | x == 16))
                    {
                        sprSetoffBfLosses_Sheet1.Cells[x, 1].Text = RSCurrSetOff.Rows[i]["IncomeAfterSetOff"].ToString();
                    }

                    // BFLoss, BFDepriciation, BFAllowance and CurrYearIncome go to columns 2 to 5
                    // for every mapped source.
                    sprSetoffBfLosses_Sheet1.Cells[x, 2].Text = RSCurrSetOff.Rows[i]["BFLoss"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[x, 3].Text = RSCurrSetOff.Rows[i]["BFDepriciation"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[x, 4].Text = RSCurrSetOff.Rows[i]["BFAllowance"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[x, 5].Text = RSCurrSetOff.Rows[i]["CurrYearIncome"].ToString();
                }
            }

            // RecalculateBFLALoss and the change handler must run before the row 16 totals below,
            // which read columns 2 to 4 of this sheet.
            RecalculateBFLALoss();
            sprSetoffBfLosses_Change(null, null);

            // CG QUARTERLY BREAKUP
            FillCGQuartlyBreakUp(5, 0);
            // Across these calls the first argument runs over 5 to 11 and then 15 and 16, while
            // the second runs over 0 to 6 and then 8 and 9, so a second argument of 7 is never
            // passed.
            FillCGQuartlyBreakUp(6, 1);
            FillCGQuartlyBreakUp(7, 2);
            FillCGQuartlyBreakUp(8, 3);
            FillCGQuartlyBreakUp(9, 4);
            FillCGQuartlyBreakUp(10, 5);
            FillCGQuartlyBreakUp(11, 6);
            FillCGQuartlyBreakUp(15, 8);
            FillCGQuartlyBreakUp(16, 9);
            // Reset before the BfLosses scan so that only records from this query can set it.
            blnCGLosses = false;
            // FILL SCHEDULE BFLA & CFL
            TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' and AY='" + TPITRMod1.strAY + "'order by RowID";
            // Loads this assessee's brought-forward loss rows ordered by RowID. When several
            // records share a LossAY, the later one overwrites the earlier one's cells.
            RSCurrSetOff?.Clear();
            RSCurrSetOff = new System.Data.DataTable();
            RSCurrSetOff = Connect.GetTable(TPITRMod1.strsql);
            // With no records, rows 3 to 17 keep their contents and blnCGLosses stays false, so
            // row 16 is built from the set-off sheet.
            if (RSCurrSetOff.Rows.Count > 0)
            {
                for (int i = 0, loopTo2 = RSCurrSetOff.Rows.Count - 1; i <= loopTo2; i++)
                {
                    // Each record restarts the search at row 3 and stops at the first row whose
                    // trimmed column 0 text equals the trimmed LossAY. If none of rows 3 to 14
                    // match, the record adds nothing to those rows.
                    intRowCount = 3;
                    do
                    {
                        if (Strings.Trim(sprBfCfLosses_Sheet1.Cells[intRowCount, 0].Text) == Strings.Trim(RSCurrSetOff.Rows[i]["LossAY"].ToString()))
                        {
                            sprBfCfLosses_Sheet1.Cells[intRowCount, 1].Text = RSCurrSetOff.Rows[i]["RetDate"].ToString();
                            sprBfCfLosses_Sheet1.Cells[intRowCount, 2].Text = RSCurrSetOff.Rows[i]["HPLoss"].ToString();
                            // Column 3 merges business loss and depreciation loss; e.g. BussLoss
                            // "1000" and DepreciationLoss "250" give "1250". Conversion.Val reads
                            // blank text as 0.
                            sprBfCfLosses_Sheet1.Cells[intRowCount, 3].Text = Conversions.ToString(Conversion.Val(RSCurrSetOff.Rows[i]["BussLoss"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["DepreciationLoss"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[intRowCount, 6].Text = RSCurrSetOff.Rows[i]["SpeculationLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[intRowCount, 7].Text = RSCurrSetOff.Rows[i]["SpecifiedLoss"].ToString();
                            // Columns 8 and 9 total the short-term and long-term capital gain
                            // losses; the PTI fields are not included for rows 3 to 14.
                            sprBfCfLosses_Sheet1.Cells[intRowCount, 8].Text = Conversions.ToString(Conversion.Val(RSCurrSetOff.Rows[i]["STCG15"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["STCG30"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["STCGOther"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["STCG20"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[intRowCount, 9].Text = Conversions.ToString(Conversion.Val(RSCurrSetOff.Rows[i]["LTCG10"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["LTCG20"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["LTCG125"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[intRowCount, 10].Text = RSCurrSetOff.Rows[i]["RaceHorseLoss"].ToString();
                            // Leaves the do-while once the year's row is filled.
                            break;
                        }

                        intRowCount = (short)(intRowCount + 1);
                    }
                    while (intRowCount <= 14);

                    // A record for the assessment year itself also fills row 17; this check runs
                    // for every record, whether or not it matched a row above.
                    if (RSCurrSetOff.Rows[i]["LossAY"].ToString() == TPITRMod1.strAY)
                    {
                        sprBfCfLosses_Sheet1.Cells[17, 2].Text = RSCurrSetOff.Rows[i]["HPLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(RSCurrSetOff.Rows[i]["BussLoss"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["DepreciationLoss"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[17, 6].Text = RSCurrSetOff.Rows[i]["SpeculationLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[17, 7].Text = RSCurrSetOff.Rows[i]["SpecifiedLoss"].ToString();
                        // Unlike rows 3 to 14, row 17 also adds STCGPTI here and LTCGPTI in column
                        // 9.
                        sprBfCfLosses_Sheet1.Cells[17, 8].Text = Conversions.ToString(Conversion.Val(RSCurrSetOff.Rows[i]["STCG15"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["STCG20"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["STCG30"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["STCGOther"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["STCGPTI"].ToString()));
                        // Compares the stored short-term total with the sum of columns 3 to 7 of
                        // row 11 in sprCGSetOffLOsses_Sheet1. When Connect.AmtDiff returns a value
                        // strictly between 0 and 5, the cell takes the sheet sum; e.g. a result of
                        // 2 replaces the stored total, while 0, negatives or 5 and above leave it.
                        d1 = Connect.AmtDiff(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 8].Value), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 7].Value));
                        if (d1 < 5d & d1 > 0d)
                        {
                            sprBfCfLosses_Sheet1.Cells[17, 8].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 7].Value);
                        }

                        sprBfCfLosses_Sheet1.Cells[17, 9].Text = Conversions.ToString(Conversion.Val(RSCurrSetOff.Rows[i]["LTCG10"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["LTCG20"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["LTCG125"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["LTCGPTI"].ToString()));
                        // The long-term total gets the same check, against columns 8 to 11 of row
                        // 11.
                        d1 = Connect.AmtDiff(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 9].Value), Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 11].Value));
                        if (d1 < 5d & d1 > 0d)
                        {
                            sprBfCfLosses_Sheet1.Cells[17, 9].Value = Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value) + Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 11].Value);
                        }

                        sprBfCfLosses_Sheet1.Cells[17, 10].Text = RSCurrSetOff.Rows[i]["RaceHorseLoss"].ToString();
                    }

                    else if (RSCurrSetOff.Rows[i]["LossAY"].ToString() == "SetOffCY")
                    {
                        // A "SetOffCY" record supplies the row 16 amounts, with STCGPTI folded
                        // into d7 and LTCGPTI into d11. Each assignment overwrites, so if several
                        // such records exist the last one wins.
                        blnCGLosses = true;
                        d7 = Conversion.Val(RSCurrSetOff.Rows[i]["STCG15"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["STCGPTI"].ToString());
                        d8 = Conversion.Val(RSCurrSetOff.Rows[i]["STCG20"].ToString());
                        d14 = Conversion.Val(RSCurrSetOff.Rows[i]["STCG30"].ToString());
                        d13 = Conversion.Val(RSCurrSetOff.Rows[i]["STCGOther"].ToString());
                        d11 = Conversion.Val(RSCurrSetOff.Rows[i]["LTCG10"].ToString()) + Conversion.Val(RSCurrSetOff.Rows[i]["LTCGPTI"].ToString());
                        d9 = Conversion.Val(RSCurrSetOff.Rows[i]["LTCG125"].ToString());
                        d15 = Conversion.Val(RSCurrSetOff.Rows[i]["LTCG20"].ToString());
                        d17 = Conversion.Val(RSCurrSetOff.Rows[i]["BussLoss"].ToString());
                        d16 = Conversion.Val(RSCurrSetOff.Rows[i]["DepreciationLoss"].ToString());
                        d10 = Conversion.Val(RSCurrSetOff.Rows[i]["BussAllowanceLoss"].ToString());
                        d12 = Conversion.Val(RSCurrSetOff.Rows[i]["SpeculationLoss"].ToString());
                        d5 = Conversion.Val(RSCurrSetOff.Rows[i]["SpecifiedLoss"].ToString());
                        d2 = Conversion.Val(RSCurrSetOff.Rows[i]["HPLoss"].ToString());
                        d3 = Conversion.Val(RSCurrSetOff.Rows[i]["RaceHorseLoss"].ToString());
                    }
                }
            }

            // Without a SetOffCY record, each row 16 cell sums columns 2 to 4 (BFLoss,
            // BFDepriciation, BFAllowance) of one row of the brought-forward set-off sheet; e.g.
            // row 1 holding 500, 0 and 0 puts 500 in column 2.
            if (blnCGLosses == false)
            {
                sprBfCfLosses_Sheet1.Cells[16, 2].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value);
                sprBfCfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value);
                if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 6].Value) > 0d)
                {
                    sprBfCfLosses_Sheet1.Cells[16, 6].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
                }
                else
                {
                    sprBfCfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
                }

                sprBfCfLosses_Sheet1.Cells[16, 7].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 4].Value);
                // Capital gain rows are gathered one sheet row at a time and then combined:
                // short-term rows 5, 6, 7 and 15 go into column 8 and long-term rows 9, 10 and 16
                // into column 9. For example, 100 in row 5 and 50 in row 6 with nothing else give
                // 150 in column 8.
                d7 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 4].Value);
                d14 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 4].Value);
                d13 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 4].Value);
                d11 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 4].Value);
                d15 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 4].Value);
                d8 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 4].Value);
                d9 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 4].Value);
                sprBfCfLosses_Sheet1.Cells[16, 8].Value = d7 + d14 + d13 + d8;
                sprBfCfLosses_Sheet1.Cells[16, 9].Value = d11 + d15 + d9;
                // Row 13 of the set-off sheet feeds column 10.
                sprBfCfLosses_Sheet1.Cells[16, 10].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 4].Value);
            }
            else
            {
                // With a SetOffCY record, row 16 takes that record's amounts; business,
                // depreciation and allowance losses are added together in column 3.
                sprBfCfLosses_Sheet1.Cells[16, 2].Value = d2;
                sprBfCfLosses_Sheet1.Cells[16, 3].Value = d17 + d16 + d10;
                sprBfCfLosses_Sheet1.Cells[16, 6].Value = d12;
                sprBfCfLosses_Sheet1.Cells[16, 7].Value = d5;
                sprBfCfLosses_Sheet1.Cells[16, 8].Value = d7 + d14 + d13 + d8;
                sprBfCfLosses_Sheet1.Cells[16, 9].Value = d11 + d15 + d9;
                sprBfCfLosses_Sheet1.Cells[16, 10].Value = d3;
                // The comparison is exact on doubles, so any difference from the sum of column 2
                // over set-off rows 5 to 13, 15 and 16 leads to the checks below. When the totals
                // match, the record's figures stand.
                if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 8].Value) + Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 9].Value) != Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[13, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 2].Value))
                {
                    // If the short-term total is 0 and row 15 column 9 is positive, column 9 is
                    // rebuilt from column 2 of set-off rows 9, 10, 11 and 16. The else-if does the
                    // reverse for column 8 using rows 5, 6, 7, 8 and 15. If neither condition
                    // holds, nothing changes.
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 8].Value) == 0d & Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 9].Value) > 0d)
                    {
                        sprBfCfLosses_Sheet1.Cells[16, 9].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[10, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[16, 2].Value);
                    }
                    else if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[16, 9].Value) == 0d & Conversion.Val(sprBfCfLosses_Sheet1.Cells[15, 8].Value) > 0d)
                    {
                        sprBfCfLosses_Sheet1.Cells[16, 8].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[7, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[15, 2].Value);
                    }
                }
            }

            // x now counts the next schedule row for earlier depreciation years; it starts at 1
            // because row 0 is kept for the current year.
            x = 1;
            TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strAY + "'";
            RSCurrSetOff?.Clear();
            RSCurrSetOff = new System.Data.DataTable();
            RSCurrSetOff = Connect.GetTable(TPITRMod1.strsql);
            // The loop bound is cast to short; with no records it is -1 and the loop does not run.
            for (int i = 0, loopTo3 = (short)(RSCurrSetOff.Rows.Count - 1); i <= loopTo3; i++)
            {
                // Adds a row each time the record index reaches the last row; e.g. with 3 rows, i
                // = 2 grows the sheet to 4. Growth follows i, not x.
                if (i >= (sprSchUD_Sheet1.RowCount - 1))
                {
                    sprSchUD_Sheet1.RowCount += 1;
                }

                // Operators.CompareString with false compares case-sensitively. The current year's
                // record goes to row 0 and sets only the carried-forward depreciation (column 4)
                // and allowance (column 7).
                if (Operators.CompareString(RSCurrSetOff.Rows[i]["DepYear"].ToString(), TPITRMod1.strAY, false) == 0)
                {
                    sprSchUD_Sheet1.Cells[0, 4].Value = Conversion.Val(RSCurrSetOff.Rows[i]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[0, 7].Value = Conversion.Val(RSCurrSetOff.Rows[i]["AllowAmtCarriedForward"].ToString());
                    // Unless the return code text starts with "12", the carried-forward
                    // depreciation is also added to row 17 column 3, which the BfLosses step
                    // already set; e.g. 1250 there plus 300 gives 1550. This step must therefore
                    // stay after that one.
                    if (!cboReturnCode.Text.StartsWith("12"))
                    {
                        sprBfCfLosses_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(RSCurrSetOff.Rows[i]["DepAmtCarriedForward"].ToString()));
                    }
                }
                else
                {
                    // Each earlier depreciation year fills the next row from 1 downward, in the
                    // order the query returns them. Columns 1 to 4 take the brought-forward,
                    // 115BAA, set-off and carried-forward depreciation, and columns 5 to 7 the
                    // allowance amounts.
                    sprSchUD_Sheet1.Cells[x, 0].Text = RSCurrSetOff.Rows[i]["DepYear"].ToString();
                    sprSchUD_Sheet1.Cells[x, 1].Value = Conversion.Val(RSCurrSetOff.Rows[i]["DepAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[x, 2].Value = Conversion.Val(RSCurrSetOff.Rows[i]["DepAmt115BAA"].ToString());
                    sprSchUD_Sheet1.Cells[x, 3].Value = Conversion.Val(RSCurrSetOff.Rows[i]["DepAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[x, 4].Value = Conversion.Val(RSCurrSetOff.Rows[i]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[x, 5].Value = Conversion.Val(RSCurrSetOff.Rows[i]["AllowAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[x, 6].Value = Conversion.Val(RSCurrSetOff.Rows[i]["AllowAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[x, 7].Value = Conversion.Val(RSCurrSetOff.Rows[i]["AllowAmtCarriedForward"].ToString());
                    x = (short)(x + 1);
                }
            }

            // For rows 8 and 9 of sprSetOffCY_Sheet1, a positive column 1 is moved into column 2
            // using VB late-bound object comparison and addition; e.g. 400 in column 1 and 100 in
            // column 2 give 0 and 500. Zero or negative values stay where they are.
            if (Operators.ConditionalCompareObjectGreater(sprSetOffCY_Sheet1.Cells[8, 1].Value, 0, false))
            {
                sprSetOffCY_Sheet1.Cells[8, 2].Value = Operators.AddObject(sprSetOffCY_Sheet1.Cells[8, 2].Value, sprSetOffCY_Sheet1.Cells[8, 1].Value);
                sprSetOffCY_Sheet1.Cells[8, 1].Value = 0;
            }
            if (Operators.ConditionalCompareObjectGreater(sprSetOffCY_Sheet1.Cells[9, 1].Value, 0, false))
            {
                sprSetOffCY_Sheet1.Cells[9, 2].Value = Operators.AddObject(sprSetOffCY_Sheet1.Cells[9, 2].Value, sprSetOffCY_Sheet1.Cells[9, 1].Value);
                sprSetOffCY_Sheet1.Cells[9, 1].Value = 0;
            }

            // Both change handlers run last, once every cell of the carried-forward and
            // depreciation sheets has been set.
            sprBfCfLosses_Change(null, null);
            sprSchUD_Change(null, null);
        }
    }
}
