namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        private void FillCGQuartlyBreakUp(short intBFLARow, short intCGRow)
        {
            double CurGainUtilized = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[(int)intBFLARow, 5].Value);

            if (Microsoft.VisualBasic.Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value) is var _of && CurGainUtilized > _of)
            {
                CurGainUtilized -= Microsoft.VisualBasic.Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value);
            }
            else
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 5].Value = CurGainUtilized;
                CurGainUtilized = 0d;
            }
            if (CurGainUtilized > 0d)
            {
                if (Microsoft.VisualBasic.Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value) is var _of1 && CurGainUtilized > _of1)
                {
                    CurGainUtilized -= Microsoft.VisualBasic.Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = CurGainUtilized;
                    CurGainUtilized = 0d;
                }
            }
            else
                
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 4].Value = 0;
            }
            if (CurGainUtilized > 0d)
            {
                if (Microsoft.VisualBasic.Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value) is var _of2 && CurGainUtilized > _of2)
                {
                    CurGainUtilized -= Microsoft.VisualBasic.Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = CurGainUtilized;
                    CurGainUtilized = 0d;
                }
            }
            else
                
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 3].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
            }
            if (CurGainUtilized > 0d)
            {
                if (Microsoft.VisualBasic.Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value) is var _of3 && CurGainUtilized > _of3)
                {
                    CurGainUtilized -= Microsoft.VisualBasic.Conversion.Val(sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value);
                }
                else
                {
                    sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = CurGainUtilized;
                    CurGainUtilized = 0d;
                }
            }
            else
                
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 2].Value = 0;
            }
            // the remaining is in Quarter 1
            if (CurGainUtilized > 0d)
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = CurGainUtilized;
                CurGainUtilized = 0d;
            }

            else
            {
                sprSetOffCY_Sheet1.Cells[(int)intCGRow, 1].Value = 0;
            }
        }
        private static string SqlLiteral(string value)
        {
            return (value ?? "").Replace("'", "''");
        }
        private void FillScheduleCYLA_BFLA_CFL_UD()
        {
            bool blnUseWeekQuarter = false;
            double HPLossCurYr;
            double RaceHorseCurYrLoss;
            int RowIdx = 0;
            double LTCG15, LTCG30, LTCGOther, LTCG10, LTCG20;
            double BusLossCurYr, BusDepLossCurYr, BusAllLossCurYr, SpecLossCurYr, SpecifiedLossCurYr;
            LTCG10 = 0;
            LTCG20 = 0;
            LTCG15 = 0;
            LTCG30 = 0;
            LTCGOther = 0;
            BusLossCurYr = 0;
            BusDepLossCurYr = 0;
            BusAllLossCurYr = 0;
            SpecLossCurYr = 0;
            SpecifiedLossCurYr = 0;
            HPLossCurYr = 0;
            RaceHorseCurYrLoss = 0;
            TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + SqlLiteral(TPITRMod1.intAssesseeNo.ToString()) + "' and AY='" + SqlLiteral(TPITRMod1.strAY) + "'";
            System.Data.DataTable tblCurSetOff = Connect.GetTable(TPITRMod1.strsql);

            if (tblCurSetOff.Rows.Count > 0)
            {
                for (int intIdx = 0; intIdx <= (tblCurSetOff.Rows.Count - 1); intIdx++)
                {
                    switch (tblCurSetOff.Rows[intIdx]["SourceOfIncome"].ToString() ?? "")
                    {
                        case "Salaries":
                            {
                                continue;
                            }
                        case "House Property":
                            {
                                RowIdx = 0;
                                break;
                            }
                        case "Business/Profession":
                            {
                                RowIdx = 1;
                                break;
                            }
                        case "Speculation Business":
                            {
                                RowIdx = 2;
                                break;
                            }
                        case "Specified Business":
                            {
                                RowIdx = 3;
                                break;
                            }
                        case "STCG Taxable @ 15 %":
                            {
                                RowIdx = 4;
                                break;
                            }
                        case "STCG Taxable @ 30%":
                            {
                                RowIdx = 5;
                                break;
                            }
                        case "STCG Taxable @ Normal Rates":
                            {
                                RowIdx = 6;
                                break;
                            }
                        case "LTCG Taxable @10%":
                            {
                                RowIdx = 8;
                                break;
                            }
                        case "LTCG Taxable @20%":
                            {
                                RowIdx = 9;
                                break;
                            }
                        case "Other Source":
                            {
                                RowIdx = 11;
                                break;
                            }
                        case "Owning Race Horses":
                            {
                                RowIdx = 12;
                                break;
                            }
                    }

                    sprCurrYearSetoff_Sheet1.Cells[RowIdx, 1].Text = tblCurSetOff.Rows[intIdx]["IncomeOfCurIncome"].ToString();
                    sprCurrYearSetoff_Sheet1.Cells[RowIdx, 2].Text = tblCurSetOff.Rows[intIdx]["HPLossSetOff"].ToString();
                    if (RowIdx != 2)
                    {
                        sprCurrYearSetoff_Sheet1.Cells[RowIdx, 3].Text = tblCurSetOff.Rows[intIdx]["BussLoss"].ToString();
                    }

                    sprCurrYearSetoff_Sheet1.Cells[RowIdx, 4].Text = tblCurSetOff.Rows[intIdx]["OSLOss"].ToString();
                    sprCurrYearSetoff_Sheet1.Cells[RowIdx, 5].Text = tblCurSetOff.Rows[intIdx]["CurrYearIncome"].ToString();
                }
            }
            sprCurrYearSetoff_Change(null, null);


            TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + SqlLiteral(TPITRMod1.intAssesseeNo.ToString()) + "' and AY='" + SqlLiteral(TPITRMod1.strAY) + "'";
            tblCurSetOff.Clear(); tblCurSetOff = new System.Data.DataTable();
            tblCurSetOff = Connect.GetTable(TPITRMod1.strsql);

            if (tblCurSetOff.Rows.Count > 0)
            {
                for (int intIdx = 0; intIdx <= (tblCurSetOff.Rows.Count - 1); intIdx++)
                {
                    switch (tblCurSetOff.Rows[intIdx]["SourceOfIncome"])
                    {
                        case "House Property":
                            {
                                RowIdx = 0;
                                break;
                            }
                        case "Business/Profession":
                            {
                                RowIdx = 1;
                                break;
                            }
                        case "Speculation Business":
                            {
                                RowIdx = 2;
                                break;
                            }
                        case "Specified Business":
                            {
                                RowIdx = 3;
                                break;
                            }
                        case "STCG Taxable @ 15 %":
                            {
                                RowIdx = 4;
                                break;
                            }
                        case "STCG Taxable @ 30%":
                            {
                                RowIdx = 5;
                                break;
                            }
                        case "STCG Taxable @ Normal Rates":
                            {
                                RowIdx = 6;
                                break;
                            }
                        case "LTCG Taxable @10%":
                            {
                                RowIdx = 8;
                                break;
                            }
                        case "LTCG Taxable @20%":
                            {
                                RowIdx = 9;
                                break;
                            }
                        case "Other Source":
                            {
                                RowIdx = 11;
                                break;
                            }
                        case "Owning Race Horses":
                            {
                                RowIdx = 12;
                                break;
                            }
                        default:
                            {
                                continue;
                            }
                    }

                    if (RowIdx != 4 & RowIdx != 6 & RowIdx != 8 & RowIdx != 9)
                    {
                        sprSetoffBfLosses_Sheet1.Cells[RowIdx, 1].Text = tblCurSetOff.Rows[intIdx]["IncomeAfterSetOff"].ToString();
                    }
                    sprSetoffBfLosses_Sheet1.Cells[RowIdx, 2].Text = tblCurSetOff.Rows[intIdx]["BFLoss"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[RowIdx, 3].Text = tblCurSetOff.Rows[intIdx]["BFDepriciation"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[RowIdx, 4].Text = tblCurSetOff.Rows[intIdx]["BFAllowance"].ToString();
                    sprSetoffBfLosses_Sheet1.Cells[RowIdx, 5].Text = tblCurSetOff.Rows[intIdx]["CurrYearIncome"].ToString();
                }
            }
            sprSetoffBfLosses_Change(null, null);



            FillCGQuartlyBreakUp(4, 0);
            FillCGQuartlyBreakUp(5, 1);
            FillCGQuartlyBreakUp(6, 2);
            FillCGQuartlyBreakUp(8, 4);
            FillCGQuartlyBreakUp(9, 5);

            TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + SqlLiteral(TPITRMod1.intAssesseeNo.ToString()) + "' and AY='" + SqlLiteral(TPITRMod1.strAY) + "' order by RowId";
            tblCurSetOff.Clear(); tblCurSetOff = new System.Data.DataTable();
            tblCurSetOff = Connect.GetTable(TPITRMod1.strsql);
            if (tblCurSetOff.Rows.Count > 0)
            {
                for (int intIdx = 0; intIdx <= (tblCurSetOff.Rows.Count - 1); intIdx++)
                {
                    for (short I = 0; I <= 13; I++)
                    {
                        if (Microsoft.VisualBasic.Strings.Trim(sprBfCfLosses_Sheet1.Cells[I, 0].Text) == Microsoft.VisualBasic.Strings.Trim(tblCurSetOff.Rows[intIdx]["LossAY"].ToString()))
                        {
                            sprBfCfLosses_Sheet1.Cells[I, 1].Text = tblCurSetOff.Rows[intIdx]["RetDate"].ToString();
                            sprBfCfLosses_Sheet1.Cells[I, 2].Text = tblCurSetOff.Rows[intIdx]["HPLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[I, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["BussLoss"].ToString()) + Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["DepreciationLoss"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[I, 6].Text = tblCurSetOff.Rows[intIdx]["SpeculationLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[I, 7].Text = tblCurSetOff.Rows[intIdx]["SpecifiedLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[I, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString((Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["STCG15"].ToString()) + Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["STCG30"].ToString()) + Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["STCGOther"].ToString())));
                            sprBfCfLosses_Sheet1.Cells[I, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["LTCG10"].ToString()) + Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["LTCG20"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[I, 11].Text = tblCurSetOff.Rows[intIdx]["RaceHorseLoss"].ToString();
                            break;
                        }
                    }
                    if (tblCurSetOff.Rows[intIdx]["LossAY"].ToString() == TPITRMod1.strAY)
                    {
                        sprBfCfLosses_Sheet1.Cells[16, 2].Text = tblCurSetOff.Rows[intIdx]["HPLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["BussLoss"].ToString()) + Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["DepreciationLoss"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[16, 6].Text = tblCurSetOff.Rows[intIdx]["SpeculationLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 7].Text = tblCurSetOff.Rows[intIdx]["specifiedLoss"].ToString();
                        sprBfCfLosses_Sheet1.Cells[16, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["STCG15"].ToString()) + Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["STCG30"].ToString()) + Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["STCGOther"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[16, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["LTCG10"].ToString()) + Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["LTCG20"].ToString()));
                        sprBfCfLosses_Sheet1.Cells[16, 11].Text = tblCurSetOff.Rows[intIdx]["RaceHorseLoss"].ToString();
                    }

                    else if (tblCurSetOff.Rows[intIdx]["LossAY"].ToString() == "SetOffCY") // SET OFF CURRENT YEAR
                    {
                        blnUseWeekQuarter = true;
                        LTCG15 = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["STCG15"].ToString());
                        LTCG30 = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["STCG30"].ToString());
                        LTCGOther = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["STCGOther"].ToString());
                        LTCG10 = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["LTCG10"].ToString());
                        LTCG20 = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["LTCG20"].ToString());
                        BusLossCurYr = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["BussLoss"].ToString());
                        BusDepLossCurYr = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["DepreciationLoss"].ToString());
                        BusAllLossCurYr = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["BussAllowanceLoss"].ToString());
                        SpecLossCurYr = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["SpeculationLoss"].ToString());
                        SpecifiedLossCurYr = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["SpecifiedLoss"].ToString());
                        HPLossCurYr = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["HPLoss"].ToString());
                        RaceHorseCurYrLoss = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["RaceHorseLoss"].ToString());
                    }
                }
            }

            if (blnUseWeekQuarter == false)
            {
                sprBfCfLosses_Sheet1.Cells[15, 2].Value = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 3].Value = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 6].Value = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 7].Value = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
                LTCG15 = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[4, 4].Value);
                LTCG30 = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[5, 4].Value);
                LTCGOther = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[6, 4].Value);
                LTCG10 = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[8, 4].Value);
                LTCG20 = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 4].Value);
                sprBfCfLosses_Sheet1.Cells[15, 9].Value = LTCG15 + LTCG30 + LTCGOther;
                sprBfCfLosses_Sheet1.Cells[15, 10].Value = LTCG10 + LTCG20;
                sprBfCfLosses_Sheet1.Cells[15, 11].Value = Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 2].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 3].Value) + Microsoft.VisualBasic.Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[12, 4].Value);
            }
            else
            {
                sprBfCfLosses_Sheet1.Cells[15, 2].Value = HPLossCurYr;
                sprBfCfLosses_Sheet1.Cells[15, 3].Value = BusLossCurYr + BusDepLossCurYr + BusAllLossCurYr;
                sprBfCfLosses_Sheet1.Cells[15, 6].Value = SpecLossCurYr;
                sprBfCfLosses_Sheet1.Cells[15, 7].Value = SpecifiedLossCurYr;
                sprBfCfLosses_Sheet1.Cells[15, 9].Value = LTCG15 + LTCG30 + LTCGOther;
                sprBfCfLosses_Sheet1.Cells[15, 10].Value = LTCG10 + LTCG20;
                sprBfCfLosses_Sheet1.Cells[15, 11].Value = RaceHorseCurYrLoss;
            }
            short rwIdx;
            rwIdx = 1;
            TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + SqlLiteral(TPITRMod1.strAY) + "'";
            tblCurSetOff.Clear(); tblCurSetOff = new System.Data.DataTable();
            tblCurSetOff = Connect.GetTable(TPITRMod1.strsql);
            for (short intIdx = 0; intIdx <= Convert.ToInt16(tblCurSetOff.Rows.Count - 1); intIdx++)
            {
                if (intIdx >= sprSchUD_Sheet1.RowCount - 1)
                {
                    var withBlock23 = sprSchUD_Sheet1;
                    withBlock23.RowCount = (withBlock23.RowCount + 1);
                }
                if ((tblCurSetOff.Rows[intIdx]["DepYear"].ToString() ?? "") == TPITRMod1.strAY)
                {
                    sprSchUD_Sheet1.Cells[0, 4].Value = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[0, 7].Value = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["AllowAmtCarriedForward"].ToString());
                    sprBfCfLosses_Sheet1.Cells[16, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(Microsoft.VisualBasic.Conversion.Val(System.Runtime.CompilerServices.RuntimeHelpers.GetObjectValue(sprBfCfLosses_Sheet1.Cells[16, 3].Value)) + Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["DepAmtCarriedForward"].ToString()));
                }
                else
                {
                    sprSchUD_Sheet1.Cells[rwIdx, 0].Text = tblCurSetOff.Rows[intIdx]["DepYear"].ToString();
                    sprSchUD_Sheet1.Cells[rwIdx, 1].Value = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["DepAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[rwIdx, 3].Value = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["DepAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[rwIdx, 4].Value = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["DepAmtCarriedForward"].ToString());
                    sprSchUD_Sheet1.Cells[rwIdx, 5].Value = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["AllowAmtofBroForward"].ToString());
                    sprSchUD_Sheet1.Cells[rwIdx, 6].Value = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["AllowAmtofSetoff"].ToString());
                    sprSchUD_Sheet1.Cells[rwIdx, 7].Value = Microsoft.VisualBasic.Conversion.Val(tblCurSetOff.Rows[intIdx]["AllowAmtCarriedForward"].ToString());
                    rwIdx = Convert.ToInt16(rwIdx + 1);
                }
            }
            sprBfCfLosses_Change(null, null);
            sprSchUD_Change(null, null);


        }
    }
}
