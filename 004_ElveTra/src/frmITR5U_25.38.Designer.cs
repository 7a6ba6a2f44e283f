using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        private void FillScheduleCYLA_BFLA_CFL_UD()
        {
            double BussLossOS = 0;
            double STCG15OS = 0;
            double STCG20OS = 0;
            double LTCG125OS = 0;
            double LTCG20OS = 0;
            double STCGOtherOS = 0;
            double BussAllowanceOS = 0;
            double STCG30OS = 0;
            double LTCG10OS = 0;
            double RaceHorseOS = 0;
            double DepLossOS = 0;
            double SpeculationOS = 0;
            double specifcOS = 0;
            double HPOS = 0;
            bool SourceOfIncomeSetOff = false;
            TPITRMod1.strsql = "select * from CurrSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            int iColNo = 0;
            if (dt.Rows.Count > 0)
            {
                {
                    for (int i = 0, i_nTerminate = dt.Rows.Count - 1; i <= i_nTerminate; i++)
                    {
                        switch (dt.Rows[(int)i]["SourceOfIncome"].ToString())
                        {
                            case "Salaries":
                                {
                                    continue;
                                }

                            case "House Property":
                                {
                                    iColNo = 0;
                                    break;
                                }

                            case "Business/Profession":
                                {
                                    iColNo = 1;
                                    break;
                                }

                            case "Speculation Business":
                                {
                                    iColNo = 2;
                                    break;
                                }

                            case "Specified Business":
                                {
                                    iColNo = 3;
                                    break;
                                }

                            case "STCG Taxable @ 15 %":
                                {
                                    iColNo = 4;
                                    break;
                                }

                            case "STCG Taxable @ 30%":
                                {
                                    iColNo = 5;
                                    break;
                                }

                            case "STCG Taxable @ Normal Rates":
                                {
                                    iColNo = 6;
                                    break;
                                }

                            case "LTCG Taxable @10%":
                                {
                                    iColNo = 8;
                                    break;
                                }

                            case "LTCG Taxable @20%":
                                {
                                    iColNo = 9;
                                    break;
                                }

                            case "Other Source":
                                {
                                    iColNo = 11;
                                    break;
                                }

                            case "Owning Race Horses":
                                {
                                    iColNo = 12;
                                    break;
                                }

                            case "STCG Taxable @ 20%":
                                {
                                    iColNo = 14;
                                    break;
                                }

                            case "LTCG Taxable @12.5%":
                                {
                                    iColNo = 15;
                                    break;
                                }
                        }

                        sprCurrYearSetoff_Sheet1.Cells[iColNo, 1].Text = dt.Rows[(int)i]["IncomeOfCurIncome"].ToString();
                        sprCurrYearSetoff_Sheet1.Cells[iColNo, 2].Text = dt.Rows[(int)i]["HPLossSetOff"].ToString();
                        if (iColNo != 2)
                            sprCurrYearSetoff_Sheet1.Cells[iColNo, 3].Text = dt.Rows[(int)i]["BussLoss"].ToString();
                        sprCurrYearSetoff_Sheet1.Cells[iColNo, 4].Text = dt.Rows[(int)i]["OSLOss"].ToString();
                        sprCurrYearSetoff_Sheet1.Cells[iColNo, 5].Text = dt.Rows[(int)i]["CurrYearIncome"].ToString();
                    }
                }
            }

            sprCurrYearSetoff_Change(null, null);
            // Set off b/f Losses
            TPITRMod1.strsql = "select * from BfLossesSetOff where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "'";
            dt.Clear();
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            iColNo = 0;
            if (dt.Rows.Count > 0)
            {
                {
                    for (int i = 0, i_nTerminate = dt.Rows.Count - 1; i <= i_nTerminate; i++)
                    {
                        switch (dt.Rows[(int)i]["SourceOfIncome"].ToString())
                        {
                            case "House Property":
                                {
                                    iColNo = 0;
                                    break;
                                }

                            case "Business/Profession":
                                {
                                    iColNo = 1;
                                    break;
                                }

                            case "Speculation Business":
                                {
                                    iColNo = 2;
                                    break;
                                }

                            case "Specified Business":
                                {
                                    iColNo = 3;
                                    break;
                                }

                            case "STCG Taxable @ 15 %":
                                {
                                    iColNo = 4;
                                    break;
                                }

                            case "STCG Taxable @ 30%":
                                {
                                    iColNo = 5;
                                    break;
                                }

                            case "STCG Taxable @ Normal Rates":
                                {
                                    iColNo = 6;
                                    break;
                                }

                            case "LTCG Taxable @10%":
                                {
                                    iColNo = 8;
                                    break;
                                }

                            case "LTCG Taxable @20%":
                                {
                                    iColNo = 9;
                                    break;
                                }

                            case "Other Source":
                                {
                                    iColNo = 11;
                                    break;
                                }

                            case "Owning Race Horses":
                                {
                                    iColNo = 12;
                                    break;
                                }

                            case "STCG Taxable @ 20%":
                                {
                                    iColNo = 14;
                                    break;
                                }

                            case "LTCG Taxable @12.5%":
                                {
                                    iColNo = 15;
                                    break;
                                }

                            default:
                                {
                                    continue;
                                }
                        }

                        if (!(iColNo == 4 | iColNo == 6 | iColNo == 8 | iColNo == 9 | iColNo == 14 | iColNo == 15))
                            sprSetoffBfLosses_Sheet1.Cells[iColNo, 1].Text = dt.Rows[(int)i]["IncomeAfterSetOff"].ToString();
                        sprSetoffBfLosses_Sheet1.Cells[iColNo, 2].Text = dt.Rows[(int)i]["BFLoss"].ToString();
                        sprSetoffBfLosses_Sheet1.Cells[iColNo, 3].Text = dt.Rows[(int)i]["BFDepriciation"].ToString();
                        sprSetoffBfLosses_Sheet1.Cells[iColNo, 4].Text = dt.Rows[(int)i]["BFAllowance"].ToString();
                        sprSetoffBfLosses_Sheet1.Cells[iColNo, 5].Text = dt.Rows[(int)i]["CurrYearIncome"].ToString();
                    }
                }
            }

            sprSetoffBfLosses_Change(null, null);
            FillCGQuartlyBreakUp(4, 0);
            FillCGQuartlyBreakUp(14, 1);
            FillCGQuartlyBreakUp(5, 2);
            FillCGQuartlyBreakUp(6, 3);
            FillCGQuartlyBreakUp(8, 5);
            FillCGQuartlyBreakUp(15, 6);
            FillCGQuartlyBreakUp(9, 7);

            // c/f Losses
            TPITRMod1.strsql = "select * from BfLosses where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and AY='" + TPITRMod1.strAY + "' order by RowId";
            dt.Clear();
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            if (dt.Rows.Count > 0)
            {
                {
                    for (int i = 0, i_nTerminate = dt.Rows.Count - 1; i <= i_nTerminate; i++)
                    {
                        for (int j = 0, j_nTerminate = 15; j <= j_nTerminate; j++)
                        {
                            if ((Strings.Trim(sprBfCfLosses_Sheet1.Cells[(int)j, 0].Text) ?? "") == (Strings.Trim(dt.Rows[(int)i]["LossAY"].ToString()) ?? ""))
                            {
                                sprBfCfLosses_Sheet1.Cells[(int)j, 1].Text = dt.Rows[(int)i]["RetDate"].ToString();
                                sprBfCfLosses_Sheet1.Cells[(int)j, 2].Text = dt.Rows[(int)i]["HPLoss"].ToString();
                                sprBfCfLosses_Sheet1.Cells[(int)j, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[(int)i]["BussLoss"].ToString()) + Conversion.Val(dt.Rows[(int)i]["DepreciationLoss"].ToString()));
                                sprBfCfLosses_Sheet1.Cells[(int)j, 6].Text = dt.Rows[(int)i]["SpeculationLoss"].ToString();
                                sprBfCfLosses_Sheet1.Cells[(int)j, 7].Text = dt.Rows[(int)i]["SpecifiedLoss"].ToString();
                                sprBfCfLosses_Sheet1.Cells[(int)j, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[(int)i]["STCG15"].ToString()) + Conversion.Val(dt.Rows[(int)i]["STCG30"].ToString()) + Conversion.Val(dt.Rows[(int)i]["STCGOther"].ToString()) + Conversion.Val(dt.Rows[(int)i]["STCG20"].ToString()));
                                sprBfCfLosses_Sheet1.Cells[(int)j, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[(int)i]["LTCG10"].ToString()) + Conversion.Val(dt.Rows[(int)i]["LTCG20"].ToString()) + Conversion.Val(dt.Rows[(int)i]["LTCG125"].ToString()));
                                sprBfCfLosses_Sheet1.Cells[(int)j, 11].Text = dt.Rows[(int)i]["RaceHorseLoss"].ToString();
                                break;
                            }
                        }

                        if ((dt.Rows[(int)i]["LossAY"].ToString() ?? "") == (TPITRMod1.strAY ?? ""))
                        {
                            sprBfCfLosses_Sheet1.Cells[17, 2].Text = dt.Rows[(int)i]["HPLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(dt.Rows[(int)i]["BussLoss"].ToString()) + Conversion.Val(dt.Rows[(int)i]["DepreciationLoss"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[17, 6].Text = dt.Rows[(int)i]["SpeculationLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[17, 7].Text = dt.Rows[(int)i]["specifiedLoss"].ToString();
                            sprBfCfLosses_Sheet1.Cells[17, 9].Text = Conversions.ToString(Conversion.Val(dt.Rows[(int)i]["STCG15"].ToString()) + Conversion.Val(dt.Rows[(int)i]["STCG30"].ToString()) + Conversion.Val(dt.Rows[(int)i]["STCGOther"].ToString()) + Conversion.Val(dt.Rows[(int)i]["STCG20"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[17, 10].Text = Conversions.ToString(Conversion.Val(dt.Rows[(int)i]["LTCG10"].ToString()) + Conversion.Val(dt.Rows[(int)i]["LTCG20"].ToString()) + Conversion.Val(dt.Rows[(int)i]["LTCG125"].ToString()));
                            sprBfCfLosses_Sheet1.Cells[17, 11].Text = dt.Rows[(int)i]["RaceHorseLoss"].ToString();
                        }
                        else if ((dt.Rows[(int)i]["LossAY"].ToString() ?? "") == ("SetOffCY" ?? ""))
                        {
                            SourceOfIncomeSetOff = true;
                            STCG15OS = Conversion.Val(dt.Rows[(int)i]["STCG15"].ToString());
                            STCG20OS = Conversion.Val(dt.Rows[(int)i]["STCG20"].ToString());
                            STCG30OS = Conversion.Val(dt.Rows[(int)i]["STCG30"].ToString());
                            STCGOtherOS = Conversion.Val(dt.Rows[(int)i]["STCGOther"].ToString());
                            LTCG10OS = Conversion.Val(dt.Rows[(int)i]["LTCG10"].ToString());
                            LTCG125OS = Conversion.Val(dt.Rows[(int)i]["LTCG125"].ToString());
                            LTCG20OS = Conversion.Val(dt.Rows[(int)i]["LTCG20"].ToString());
                            BussLossOS = Conversion.Val(dt.Rows[(int)i]["BussLoss"].ToString());
                            DepLossOS = Conversion.Val(dt.Rows[(int)i]["DepreciationLoss"].ToString());
                            BussAllowanceOS = Conversion.Val(dt.Rows[(int)i]["BussAllowanceLoss"].ToString());
                            SpeculationOS = Conversion.Val(dt.Rows[(int)i]["SpeculationLoss"].ToString());
                            specifcOS = Conversion.Val(dt.Rows[(int)i]["SpecifiedLoss"].ToString());
                            HPOS = Conversion.Val(dt.Rows[(int)i]["HPLoss"].ToString());
                            RaceHorseOS = Conversion.Val(dt.Rows[(int)i]["RaceHorseLoss"].ToString());
                        }
                    }
                }
            }

            if (!SourceOfIncomeSetOff)
            {
                sprBfCfLosses_Sheet1.Cells[16, 2].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[0, 4].Value);
                sprBfCfLosses_Sheet1.Cells[16, 3].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[1, 4].Value);
                sprBfCfLosses_Sheet1.Cells[16, 6].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[2, 4].Value);
                sprBfCfLosses_Sheet1.Cells[16, 7].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[3, 4].Value);
                {
                    var withBlock = sprSetoffBfLosses_Sheet1;

                    STCG15OS = Conversion.Val(withBlock.Cells[4, 2].Value) + Conversion.Val(withBlock.Cells[4, 3].Value) + Conversion.Val(withBlock.Cells[4, 4].Value);
                    STCG30OS = Conversion.Val(withBlock.Cells[5, 2].Value) + Conversion.Val(withBlock.Cells[5, 3].Value) + Conversion.Val(withBlock.Cells[5, 4].Value);
                    STCGOtherOS = Conversion.Val(withBlock.Cells[6, 2].Value) + Conversion.Val(withBlock.Cells[6, 3].Value) + Conversion.Val(withBlock.Cells[6, 4].Value);
                    LTCG10OS = Conversion.Val(withBlock.Cells[8, 2].Value) + Conversion.Val(withBlock.Cells[8, 3].Value) + Conversion.Val(withBlock.Cells[8, 4].Value);
                    LTCG20OS = Conversion.Val(withBlock.Cells[9, 2].Value) + Conversion.Val(withBlock.Cells[9, 3].Value) + Conversion.Val(withBlock.Cells[9, 4].Value);
                }

                {
                    var withBlock1 = sprSetoffBfLosses_Sheet1;
                    STCG20OS = Conversion.Val(withBlock1.Cells[14, 2].Value) + Conversion.Val(withBlock1.Cells[14, 3].Value) + Conversion.Val(withBlock1.Cells[14, 4].Value);
                    LTCG125OS = Conversion.Val(withBlock1.Cells[15, 2].Value) + Conversion.Val(withBlock1.Cells[15, 3].Value) + Conversion.Val(withBlock1.Cells[15, 4].Value);
                }

                sprBfCfLosses_Sheet1.Cells[16, 9].Value = STCG15OS + STCG30OS + STCGOtherOS + STCG20OS;
                sprBfCfLosses_Sheet1.Cells[16, 10].Value = LTCG10OS + LTCG20OS + LTCG125OS;
                sprBfCfLosses_Sheet1.Cells[16, 11].Value = Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 2].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 3].Value) + Conversion.Val(sprSetoffBfLosses_Sheet1.Cells[9, 4].Value);
            }
            else
            {
                sprBfCfLosses_Sheet1.Cells[16, 2].Value = HPOS;
                sprBfCfLosses_Sheet1.Cells[16, 3].Value = BussLossOS + DepLossOS + BussAllowanceOS;
                sprBfCfLosses_Sheet1.Cells[16, 6].Value = SpeculationOS;
                sprBfCfLosses_Sheet1.Cells[16, 7].Value = specifcOS;
                sprBfCfLosses_Sheet1.Cells[16, 9].Value = STCG15OS + STCG30OS + STCGOtherOS + STCG20OS;
                sprBfCfLosses_Sheet1.Cells[16, 10].Value = LTCG10OS + LTCG20OS + LTCG125OS;
                sprBfCfLosses_Sheet1.Cells[16, 11].Value = RaceHorseOS;
            }


            // Depriciation
            short iRowNo = 1;
            TPITRMod1.strsql = "Select * from UnabsorbedDepreciation where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strAY + "'";
            dt.Clear();
            dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);
            {
                for (short i = 0, i_nTerminate = (short)(dt.Rows.Count - 1); i <= i_nTerminate; i++)
                {
                    if ((int)i >= sprSchUD_Sheet1.RowCount - 1)
                    {
                        var withBlock2 = sprSchUD_Sheet1;
                        withBlock2.RowCount = withBlock2.RowCount + 1;
                    }

                    if ((dt.Rows[(int)i]["DepYear"].ToString() ?? "") == (TPITRMod1.strAY ?? ""))
                    {
                        sprSchUD_Sheet1.Cells[0, 4].Value = Conversion.Val(dt.Rows[(int)i]["DepAmtCarriedForward"].ToString());
                        sprSchUD_Sheet1.Cells[0, 7].Value = Conversion.Val(dt.Rows[(int)i]["AllowAmtCarriedForward"].ToString());
                        if (!cboReturnCode.Text.StartsWith("12"))
                            sprBfCfLosses_Sheet1.Cells[17, 3].Text = Conversions.ToString(Conversion.Val(sprBfCfLosses_Sheet1.Cells[17, 3].Value) + Conversion.Val(dt.Rows[(int)i]["DepAmtCarriedForward"].ToString()));
                    }
                    else
                    {
                        sprSchUD_Sheet1.Cells[(int)iRowNo, 0].Text = dt.Rows[(int)i]["DepYear"].ToString();
                        sprSchUD_Sheet1.Cells[(int)iRowNo, 1].Value = Conversion.Val(dt.Rows[(int)i]["DepAmtofBroForward"].ToString());
                        sprSchUD_Sheet1.Cells[(int)iRowNo, 3].Value = Conversion.Val(dt.Rows[(int)i]["DepAmtofSetoff"].ToString());
                        sprSchUD_Sheet1.Cells[(int)iRowNo, 4].Value = Conversion.Val(dt.Rows[(int)i]["DepAmtCarriedForward"].ToString());
                        sprSchUD_Sheet1.Cells[(int)iRowNo, 5].Value = Conversion.Val(dt.Rows[(int)i]["AllowAmtofBroForward"].ToString());
                        sprSchUD_Sheet1.Cells[(int)iRowNo, 6].Value = Conversion.Val(dt.Rows[(int)i]["AllowAmtofSetoff"].ToString());
                        sprSchUD_Sheet1.Cells[(int)iRowNo, 7].Value = Conversion.Val(dt.Rows[(int)i]["AllowAmtCarriedForward"].ToString());
                        iRowNo = (short)(iRowNo + 1);
                    }
                }
            }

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

            sprBfCfLosses_Change(null, null);
            sprSchUD_Change(null, null);
        }
    }
}
