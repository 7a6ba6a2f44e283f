/*
 * Loads saved loss set-off and carry-forward data for one assessee and assessment year from four
 * database tables into the form's spreadsheet grids. Each query is built from
 * TPITRMod1.intAssesseeNo and TPITRMod1.strAY. The rows are copied into sprCurrYearSetoff,
 * sprSetoffBfLosses, sprBfCfLosses and sprSchUD, and each of those grids' change handlers is
 * invoked directly once its data is in place. After the set-off grid is loaded,
 * FillCGQuartlyBreakUp spreads each capital-gains row's column 5 amount across columns 5 down to 1
 * of a paired sprSetOffCY row. The stages depend on order: carry-forward row 17 can be derived
 * from the set-off grid, and the unabsorbed depreciation stage adds onto a cell that the
 * carry-forward stage writes.
 */
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5_26 : Form
{
    
    /// <summary>
    /// Distributes the amount in column 5 of sprSetoffBfLosses row intBFLARow over columns 5, 4, 3,
    /// 2 and 1 of sprSetOffCY row intCGRow, in that order. A column whose value is at least the
    /// remaining amount is overwritten with that amount, and every column after it is zeroed. A
    /// column smaller than the remainder keeps its value and is subtracted from it. Example: amount
    /// 1000 with columns 5 to 1 holding 600, 300, 200, 50, 50 ends as 600, 300, 100, 0, 0.
    /// </summary>
    private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
    {
        // Running remainder; once it reaches zero, each later block takes its else branch and
        // clears the columns still to come.
        double dblBfAmt;


        // Conversion.Val reads the cell as a number, so text that does not begin with digits
        // yields 0.
        dblBfAmt = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[(int)intBFLARow, 5].Value);

        // The comparison is strictly greater, so an amount equal to the column's value takes the
        // else branch: the column keeps that value and the remainder becomes zero.
        if (dblBfAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value))
        {
            dblBfAmt = dblBfAmt - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value);
        }
        else
        {
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value = dblBfAmt;
            dblBfAmt = 0;
        }

        if (dblBfAmt > 0)
        {
            if (dblBfAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value))
            {
                dblBfAmt = dblBfAmt - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = dblBfAmt;
                dblBfAmt = 0;
            }
        }
        else
        {
            // Reached when column 5 absorbed the whole amount; columns 1 to 4 are cleared here,
            // and the later else branches clear them again.
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = 0;
        }

        if (dblBfAmt > 0)
        {
            if (dblBfAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value))
            {
                dblBfAmt = dblBfAmt - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = dblBfAmt;
                dblBfAmt = 0;
            }
        }
        else
        {
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
        }

        if (dblBfAmt > 0)
        {
            if (dblBfAmt > Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value))
            {
                dblBfAmt = dblBfAmt - Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = dblBfAmt;
                dblBfAmt = 0;
            }
        }
        else
        {
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
        }

        // Column 1 is not compared with the remainder; it receives the remainder outright, so it
        // can end larger than its value before the call.
        if (dblBfAmt > 0)
        {
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = dblBfAmt;
            dblBfAmt = 0;
        }
        else
        {
            sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
        }

    }

    private void FillScheduleCYLA_BFLA_CFL_UD()// For ITR5,ITR6
    {
        // Holds the fields of the BfLosses row marked SetOffCY. When no such row exists, some are
        // instead summed from the set-off grid and the rest stay 0.
        double dblcurbusloss = 0, dblStcg = 0, dblStlosscurr = 0, dblCurStcg30 = 0, dblstcgoth = 0, dblLtcgloss = 0, dbllosscurr = 0, dblcurLTCG20 = 0, dblcurbusdepriloss = 0,
               dblcurspecilo = 0, dblcursplbusalllo = 0, dblcurspecilosss = 0, dblcurhpsetoff = 0, dblcurracehorseloss = 0;

        // Set only when the BfLosses query returns a row whose LossAY is exactly "SetOffCY"; it
        // picks which source fills carry-forward row 17.
        bool blnLossCF = false;


        //Fill Current Year Setoff
        //---------------------------
        TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
        // The assessee number is concatenated as it is, while the AY has its single quotes doubled
        // before it goes inside the quoted literal.
        var dtCY = Connect.GetTable(TPITRMod1.strsql);

        // Target grid row; rows 7 and 9 are never chosen by either source mapping in this method.
        int intrNo = 0;

        if (dtCY.Rows.Count > 0)
        {
            {
                var loopTo = dtCY.Rows.Count - 1;
                for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
                {
                    // Rows whose SourceOfIncome exactly matches one of these three labels are
                    // skipped. CompareString with false compares case-sensitively, so a label
                    // differing only in case or spacing is not excluded.
                    if (!(Operators.CompareString(dtCY.Rows[i]["SourceOfIncome"].ToString(), "STCG Taxable @ 15 %", false) == 0 | Operators.CompareString(dtCY.Rows[i]["SourceOfIncome"].ToString(), "LTCG Taxable @10%", false) == 0 | Operators.CompareString(dtCY.Rows[i]["SourceOfIncome"].ToString(), "LTCG Taxable @20%", false) == 0))
                    {
                        switch (dtCY.Rows[i]["SourceOfIncome"].ToString() ?? "")
                        {

                            // In C#, continue inside this switch moves to the next data row, so
                            // Salaries rows write nothing.
                            case "Salaries":
                                {
                                    continue;
                                }

                            case "House Property":
                                {
                                    intrNo = 0;
                                    break;
                                }

                            case "Business/Profession":
                                {
                                    intrNo = 1;
                                    break;
                                }

                            case "Speculation Business":
                                {
                                    intrNo = 2;
                                    break;
                                }

                            case "Specified Business":
                                {
                                    intrNo = 3;
                                    break;
                                }

                            case "STCG Taxable @ 20%":
                                {
                                    intrNo = 4;
                                    break;
                                }

                            case "STCG Taxable @ 30%":
                                {
                                    intrNo = 5;
                                    break;
                                }

                            case "STCG Taxable @ Normal Rates":
                                {
                                    intrNo = 6;
                                    break;
                                }

                            // Row 8 is later paired with sprSetOffCY row 4 by
                            // FillCGQuartlyBreakUp.
                            case "LTCG Taxable @12.5%":
                                {
                                    intrNo = 8;
                                    break;
                                }

                            case "Other Source":
                                {
                                    intrNo = 10;
                                    break;
                                }

                            case "Owning Race Horses":
                                {
                                    intrNo = 11;
                                    break;
                                }
                        }

                        // A later data row with the same source overwrites these cells.
                        sprCurrYearSetoff_Sheet1.Cells[intrNo, 1].Text = dtCY.Rows[i]["IncomeOfCurIncome"].ToString();
                        sprCurrYearSetoff_Sheet1.Cells[intrNo, 2].Text = dtCY.Rows[i]["HPLossSetOff"].ToString();

                        // Row 2, Speculation Business, never receives the BussLoss column in this
                        // grid.
                        if (intrNo != 2)
                        {
                            sprCurrYearSetoff_Sheet1.Cells[intrNo, 3].Text = dtCY.Rows[i]["BussLoss"].ToString();
                        }

                        sprCurrYearSetoff_Sheet1.Cells[intrNo, 4].Text = dtCY.Rows[i]["OSLOss"].ToString();
                        sprCurrYearSetoff_Sheet1.Cells[intrNo, 5].Text = dtCY.Rows[i]["CurrYearIncome"].ToString();
                    }
                }
            }
        }

        // Invoked directly with null sender and arguments, so the handler runs only after every
        // current-year row is in place.
        sprCurrYearSetoff_Change(null, null);

        //Fill Setoff of b/f Loss or Current Year Losses Column
        //---------------------------

        TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";

        // The previous result is emptied before the variable is pointed at a fresh table, which
        // the query result then replaces.
        dtCY.Clear();

        dtCY = new DataTable();

        dtCY = Connect.GetTable(TPITRMod1.strsql);

        intrNo = 0;
        if (dtCY.Rows.Count > 0)
        {
            {
                var loopTo2 = dtCY.Rows.Count - 1;
                for (int i = 0, loopTo3 = loopTo2; i <= loopTo3; i++)
                {
                    if (!(Operators.CompareString(dtCY.Rows[i]["SourceOfIncome"].ToString(), "STCG Taxable @ 15 %", false) == 0 | Operators.CompareString(dtCY.Rows[i]["SourceOfIncome"].ToString(), "LTCG Taxable @10%", false) == 0 | Operators.CompareString(dtCY.Rows[i]["SourceOfIncome"].ToString(), "LTCG Taxable @20%", false) == 0))
                    {
                        // Unlike the current-year switch, any source not listed here, Salaries
                        // included, falls to default and is skipped.
                        switch (dtCY.Rows[i]["SourceOfIncome"].ToString() ?? "")
                        {

                            case "House Property":
                                {
                                    intrNo = 0;
                                    break;
                                }

                            case "Business/Profession":
                                {
                                    intrNo = 1;
                                    break;
                                }

                            case "Speculation Business":
                                {
                                    intrNo = 2;
                                    break;
                                }

                            case "Specified Business":
                                {
                                    intrNo = 3;
                                    break;
                                }

                            case "STCG Taxable @ 20%":
                                {
                                    intrNo = 4;
                                    break;
                                }

                            case "STCG Taxable @ 30%":
                                {
                                    intrNo = 5;
                                    break;
                                }

                            case "STCG Taxable @ Normal Rates":
                                {
                                    intrNo = 6;
                                    break;
                                }

                            case "LTCG Taxable @12.5%":
                                {
                                    intrNo = 8;
                                    break;
                                }

                            case "Other Source":
                                {
                                    intrNo = 10;
                                    break;
                                }

                            case "Owning Race Horses":
                                {
                                    intrNo = 11;
                                    break;
                                }

                            default:
                                {
                                    continue;
                                }
                        }
                        // Capital-gains rows 4, 5, 6 and 8 keep their column 1 untouched; only
                        // columns 2 to 5 are loaded for them.
                        if (!(intrNo == 4 | intrNo == 5 | intrNo == 6 | intrNo == 8))
                        {
                            sprSetoffBfLosses_Sheet1.Cells[intrNo, 1].Text = dtCY.Rows[i]["IncomeAfterSetOff"].ToString();
                        }

                        sprSetoffBfLosses_Sheet1.Cells[intrNo, 2].Text = dtCY.Rows[i]["BFLoss"].ToString();
                        sprSetoffBfLosses_Sheet1.Cells[intrNo, 3].Text = dtCY.Rows[i]["BFDepriciation"].ToString();
                        sprSetoffBfLosses_Sheet1.Cells[intrNo, 4].Text = dtCY.Rows[i]["BFAllowance"].ToString();
                        sprSetoffBfLosses_Sheet1.Cells[intrNo, 5].Text = dtCY.Rows[i]["CurrYearIncome"].ToString();
                    }
                }
            }
        }


        // This must come before the FillCGQuartlyBreakUp calls, because they read column 5 of this
        // grid.
        sprSetoffBfLosses_Change(null, null);
        // Pairs each capital-gains row of the set-off grid with a sprSetOffCY row: 4 with 0, 5
        // with 1, 6 with 2, and 8 with 4.
        FillCGQuartlyBreakUp(4, 0);
        FillCGQuartlyBreakUp(5, 1);
        FillCGQuartlyBreakUp(6, 2);
        FillCGQuartlyBreakUp(8, 4);

        //Fill Schedule BFLA
        //------------------
        TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "' order by RowId";
        // Ordering by RowId fixes the order in which rows are applied, so if two rows share a
        // LossAY, the later one's values win in the grid.
        dtCY.Clear();
        dtCY = new DataTable();
        dtCY = Connect.GetTable(TPITRMod1.strsql);

        if (dtCY.Rows.Count > 0)
        {
            {
                var loopTo4 = dtCY.Rows.Count - 1;
                for (int i = 0, loopTo5 = loopTo4; i <= loopTo5; i++)
                {
                    // Only grid rows 0 to 15 are searched for the loss-year label; rows 17 and 18
                    // are written separately below.
                    var loopTo6 = (short)15;
                    for (short K = 0, loopTo7 = loopTo6; K <= loopTo7; K = (short)unchecked((short)(K + 1)))
                    {
                        // The match is on trimmed column 0 text and is case-sensitive. The loop
                        // stops at the first matching grid row, and a LossAY matching none leaves
                        // rows 0 to 15 unchanged.
                        if (Operators.CompareString(Strings.Trim(sprBfCfLosses_Sheet1.Cells[K, 0].Text), Strings.Trim(dtCY.Rows[i]["LossAY"].ToString()), false) == 0)
                        {
                            sprBfCfLosses_Sheet1.Cells[K, 1].Text = dtCY.Rows[i]["RetDate"].ToString();
                            sprBfCfLosses_Sheet1.Cells[K, 2].Text = dtCY.Rows[i]["HPLoss"].ToString();
                            // Column 3 combines business loss and depreciation loss; for example,
                            // 5000 and 1200 give 6200.
                            sprBfCfLosses_Sheet1.Cells[K, 3].Text = Conversions.ToString(Conversion.Val(dtCY.Rows[i]["BussLoss"].ToString()) + Conversion.Val(dtCY.Rows[i]["DepreciationLoss"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[K, 6].Text = dtCY.Rows[i]["SpeculationLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[K, 7].Text = dtCY.Rows[i]["SpecifiedLoss"].ToString();
                            // Column 9 is the sum of the four short-term fields, and column 10 the
                            // sum of the three long-term fields.
                            sprBfCfLosses_Sheet1.Cells[K, 9].Text = Conversions.ToString(Conversion.Val(dtCY.Rows[i]["STCG15"].ToString()) + Conversion.Val(dtCY.Rows[i]["STCG30"].ToString()) + Conversion.Val(dtCY.Rows[i]["STCGOther"].ToString()) + Conversion.Val(dtCY.Rows[i]["STCG20"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[K, 10].Text = Conversions.ToString(Conversion.Val(dtCY.Rows[i]["LTCG10"].ToString()) + Conversion.Val(dtCY.Rows[i]["LTCG20"].ToString()) + Conversion.Val(dtCY.Rows[i]["LTCG125"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[K, 11].Text = dtCY.Rows[i]["RaceHorseLoss"].ToString();
                            break;
                        }
                    }

                    // This is an exact, untrimmed comparison with the current AY. Such a row fills
                    // row 18, and it is also written to rows 0 to 15 if a grid row there carries
                    // the same label.
                    if (Operators.CompareString(dtCY.Rows[i]["LossAY"].ToString(), (TPITRMod1.strAY ?? ""), false) == 0)
                    {
                        sprBfCfLosses_Sheet1.Cells[18, 2].Text = dtCY.Rows[i]["HPLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[18, 3].Text = Conversions.ToString(Conversion.Val(dtCY.Rows[i]["BussLoss"].ToString()) + Conversion.Val(dtCY.Rows[i]["DepreciationLoss"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[18, 6].Text = dtCY.Rows[i]["SpeculationLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[18, 7].Text = dtCY.Rows[i]["specifiedLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[18, 9].Text = Conversions.ToString(Conversion.Val(dtCY.Rows[i]["STCG15"].ToString()) + Conversion.Val(dtCY.Rows[i]["STCG30"].ToString()) + Conversion.Val(dtCY.Rows[i]["STCGOther"].ToString()) + Conversion.Val(dtCY.Rows[i]["STCG20"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[18, 10].Text = Conversions.ToString(Conversion.Val(dtCY.Rows[i]["LTCG10"].ToString()) + Conversion.Val(dtCY.Rows[i]["LTCG20"].ToString()) + Conversion.Val(dtCY.Rows[i]["LTCG125"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[18, 11].Text = dtCY.Rows[i]["RaceHorseLoss"].ToString();
                    }
                    else if (Operators.CompareString(dtCY.Rows[i]["LossAY"].ToString(), "SetOffCY", false) == 0)
                    {
                        // The SetOffCY row's fields are kept in locals rather than written at
                        // once; they become row 17 after the loop.
                        blnLossCF = true;
                        // Mapping used here: dbllosscurr takes STCG15, dblStcg STCG20, dblLtcgloss
                        // LTCG10, dblStlosscurr LTCG20, and dblcurLTCG20 LTCG125. Only their sums
                        // reach the grid.
                        dbllosscurr = Conversion.Val(dtCY.Rows[i]["STCG15"].ToString());
                        dblStcg = Conversion.Val(dtCY.Rows[i]["STCG20"].ToString());
                        dblCurStcg30 = Conversion.Val(dtCY.Rows[i]["STCG30"].ToString());
                        dblstcgoth = Conversion.Val(dtCY.Rows[i]["STCGOther"].ToString());

                        dblLtcgloss = Conversion.Val(dtCY.Rows[i]["LTCG10"].ToString());
                        dblcurLTCG20 = Conversion.Val(dtCY.Rows[i]["LTCG125"].ToString());
                        dblStlosscurr = Conversion.Val(dtCY.Rows[i]["LTCG20"].ToString());

                        dblcurbusloss = Conversion.Val(dtCY.Rows[i]["BussLoss"].ToString());
                        dblcurbusdepriloss = Conversion.Val(dtCY.Rows[i]["DepreciationLoss"].ToString());
                        dblcursplbusalllo = Conversion.Val(dtCY.Rows[i]["BussAllowanceLoss"].ToString());
                        dblcurspecilo = Conversion.Val(dtCY.Rows[i]["SpeculationLoss"].ToString());
                        dblcurspecilosss = Conversion.Val(dtCY.Rows[i]["SpecifiedLoss"].ToString());
                        dblcurhpsetoff = Conversion.Val(dtCY.Rows[i]["HPLoss"].ToString());
                        dblcurracehorseloss = Conversion.Val(dtCY.Rows[i]["RaceHorseLoss"].ToString());
                    }
                }
            }

        }

        // Without a SetOffCY row, row 17 is derived from the set-off grid by adding columns 2, 3
        // and 4 of each source row.
        if (!blnLossCF)
        {
            sprBfCfLosses_Sheet1.Cells[17, 2].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 4].Value);
            sprBfCfLosses_Sheet1.Cells[17, 3].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value);
            sprBfCfLosses_Sheet1.Cells[17, 6].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value);
            sprBfCfLosses_Sheet1.Cells[17, 7].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
            dblStcg = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 4].Value);
            dblCurStcg30 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 4].Value);
            dblstcgoth = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 4].Value);
            dblcurLTCG20 = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 4].Value);
            // In this branch dbllosscurr, dblLtcgloss and dblStlosscurr stay 0, so column 9 sums
            // set-off rows 4, 5 and 6, and column 10 is set-off row 8 alone. Example: rows 4, 5
            // and 6 giving 150, 0 and 20 make column 9 equal 170.
            sprBfCfLosses_Sheet1.Cells[17, 9].Value = dbllosscurr + dblCurStcg30 + dblstcgoth + dblStcg;
            sprBfCfLosses_Sheet1.Cells[17, 10].Value = dblLtcgloss + dblStlosscurr + dblcurLTCG20;
            sprBfCfLosses_Sheet1.Cells[17, 11].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[11, 4].Value);
        }
        else
        {
            sprBfCfLosses_Sheet1.Cells[17, 2].Value = dblcurhpsetoff;
            // Here column 3 also adds the allowance loss, three fields against the two used for
            // rows 0 to 15 and row 18.
            sprBfCfLosses_Sheet1.Cells[17, 3].Value = dblcurbusloss + dblcurbusdepriloss + dblcursplbusalllo;
            sprBfCfLosses_Sheet1.Cells[17, 6].Value = dblcurspecilo;
            sprBfCfLosses_Sheet1.Cells[17, 7].Value = dblcurspecilosss;
            sprBfCfLosses_Sheet1.Cells[17, 9].Value = dbllosscurr + dblCurStcg30 + dblstcgoth + dblStcg;
            sprBfCfLosses_Sheet1.Cells[17, 10].Value = dblLtcgloss + dblStlosscurr + dblcurLTCG20;
            sprBfCfLosses_Sheet1.Cells[17, 11].Value = dblcurracehorseloss;
        }



        //===============Schedule UD============
        short scharowno = 1;

        // Row 0 of sprSchUD is reserved for the current year's figures; other years are written
        // from row 1 onward in query order, tracked by scharowno.
        TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + (TPITRMod1.strAY ?? "").Replace("'", "''") + "'";
        dtCY.Clear();
        dtCY = new DataTable();
        dtCY = Connect.GetTable(TPITRMod1.strsql);

        for (short i = 0, loopTo8 = (short)unchecked((short)(dtCY.Rows.Count - 1)); i <= loopTo8; i = (short)unchecked((short)(i + 1)))
        {
            // Grows the grid by one whenever i reaches its last row, so RowCount stays at least i
            // + 2 and scharowno, which never exceeds i + 1, always points at an existing row.
            // Example: RowCount 3 and i 2 make RowCount 4, leaving row 3 available.
            if (i >= checked(sprSchUD_Sheet1.RowCount - 1))
            {
                sprSchUD_Sheet1.RowCount += 1;
            }

            // The current year's row fills only the carried-forward columns 4 and 7 of row 0, and
            // it does not advance scharowno.
            if (Operators.CompareString(dtCY.Rows[i]["DepYear"].ToString(), TPITRMod1.strAY, false) == 0)
            {
                sprSchUD_Sheet1.Cells[0, 4].Value = Conversion.Val(dtCY.Rows[i]["DepAmtCarriedForward"].ToString());
                sprSchUD_Sheet1.Cells[0, 7].Value = Conversion.Val(dtCY.Rows[i]["AllowAmtCarriedForward"].ToString());

                // When the return code text does not start with "12", the current year's
                // carried-forward depreciation is added onto row 18, column 3. The BfLosses stage
                // may already have set that cell to business plus depreciation loss, so this stage
                // must run after it.
                if (!cboReturnCode.Text.StartsWith("12"))
                {
                    sprBfCfLosses_Sheet1.Cells[18, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[18, 3].Value) + Conversion.Val(dtCY.Rows[i]["DepAmtCarriedForward"].ToString()));
                }

            }
            else
            {
                // Column 2 is not written for earlier years.
                sprSchUD_Sheet1.Cells[(int)scharowno, 0].Text = dtCY.Rows[i]["DepYear"].ToString();
                sprSchUD_Sheet1.Cells[(int)scharowno, 1].Value = Conversion.Val(dtCY.Rows[i]["DepAmtofBroForward"].ToString());
                sprSchUD_Sheet1.Cells[(int)scharowno, 3].Value = Conversion.Val(dtCY.Rows[i]["DepAmtofSetoff"].ToString());
                sprSchUD_Sheet1.Cells[(int)scharowno, 4].Value = Conversion.Val(dtCY.Rows[i]["DepAmtCarriedForward"].ToString());
                sprSchUD_Sheet1.Cells[(int)scharowno, 5].Value = Conversion.Val(dtCY.Rows[i]["AllowAmtofBroForward"].ToString());
                sprSchUD_Sheet1.Cells[(int)scharowno, 6].Value = Conversion.Val(dtCY.Rows[i]["AllowAmtofSetoff"].ToString());
                sprSchUD_Sheet1.Cells[(int)scharowno, 7].Value = Conversion.Val(dtCY.Rows[i]["AllowAmtCarriedForward"].ToString());
                scharowno = (short)(scharowno + 1);
            }
        }
        // Both handlers run only once their grids are fully loaded, and sprBfCfLosses_Change runs
        // after the row 18 addition above.
        sprBfCfLosses_Change(null, null);
        sprSchUD_Change(null, null);
    }
}
