using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        System.Data.DataTable dtLTCG_2dDed;
        System.Data.DataTable dtLTCG_10dDed;
        int i;

        private void ImportCGDeduction(string strTag, ref object ITR3)
        {
            {
                var withBlock = ITR3;
                System.Data.DataRow dr = null;
                foreach (var item in ((System.Collections.IEnumerable)withBlock))
                {
                    object obj = RuntimeHelpers.GetObjectValue(item);
                    switch (strTag)
                    {
                        case "LTCG_2dDed":
                            {
                                dr = dtLTCG_2dDed.NewRow();
                                break;
                            }

                        case "LTCG_10dDed":
                            {
                                dr = dtLTCG_10dDed.NewRow();
                                break;
                            }
                    }

                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = strTag;
                    dr["Col1"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(obj, null, "ExemptionSecCode", new object[0], null, null, null));
                    dr["Col2"] = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(obj, null, "ExemptionAmount", new object[0], null, null, null));
                    dr["ITRType"] = "ITR-3";
                    switch (strTag)
                    {
                        case "LTCG_2dDed":
                            {
                                dtLTCG_2dDed.Rows.Add(dr);
                                break;
                            }

                        case "LTCG_10dDed":
                            {
                                dtLTCG_10dDed.Rows.Add(dr);
                                break;
                            }
                    }
                }
            }
        }

        private void ImportSchedule112A(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            if (!Information.IsNothing(ITR3.Schedule112A))
            {
                i = 0;
                if (!Information.IsNothing(ITR3.Schedule112A.Schedule112ADtls))
                {
                    foreach (var item in ITR3.Schedule112A.Schedule112ADtls)
                    {
                        FarPoint.Win.Spread.SheetView sprCG112A_Sheet1Temp = default;
                        if (i >= sprCG112A_Sheet1.RowCount - 1)
                        {
                            sprCG112A_Sheet1Temp = sprCG112A_Sheet1;
                            sprCG112A_Sheet1Temp.RowCount += 1;
                        }

                        sprCG112A_Sheet1.Cells[i, 0].Value = item.ShareOnOrBefore;
                        sprCG112A_Sheet1.Cells[i, 1].Text = item.ISINCode;
                        sprCG112A_Sheet1.Cells[i, 2].Text = item.ShareUnitName;
                        sprCG112A_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.NumSharesUnits);
                        sprCG112A_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.SalePricePerShareUnit);
                        sprCG112A_Sheet1.Cells[i, 5].Text = Conversions.ToString(item.TotSaleValue);
                        sprCG112A_Sheet1.Cells[i, 6].Text = Conversions.ToString(item.CostAcqWithoutIndx);
                        sprCG112A_Sheet1.Cells[i, 7].Text = Conversions.ToString(item.AcquisitionCost);
                        sprCG112A_Sheet1.Cells[i, 8].Text = Conversions.ToString(item.LTCGBeforelower6and11);
                        sprCG112A_Sheet1.Cells[i, 9].Text = Conversions.ToString(item.FairMktValuePerShareunit);
                        sprCG112A_Sheet1.Cells[i, 10].Text = Conversions.ToString(item.TotFairMktValueCapAst);
                        sprCG112A_Sheet1.Cells[i, 11].Text = Conversions.ToString(item.ExpExclCnctTransfer);
                        sprCG112A_Sheet1.Cells[i, 12].Text = Conversions.ToString(item.TotalDeductions);
                        sprCG112A_Sheet1.Cells[i, 13].Text = Conversions.ToString(item.Balance);
                        i = checked(i + 1);
                    }
                }

                txtSaleValue112A.Text = Conversions.ToString(ITR3.Schedule112A.SaleValue112A);
                txtCostAcqWithoutIndx112A.Text = Conversions.ToString(ITR3.Schedule112A.CostAcqWithoutIndx112A);
                txtAcquisitionCost112A.Text = Conversions.ToString(ITR3.Schedule112A.AcquisitionCost112A);
                txtLTCGBeforelowerB1B2112A.Text = Conversions.ToString(ITR3.Schedule112A.LTCGBeforelowerB1B2112A);
                txtFairMktValueCapAst112A.Text = Conversions.ToString(ITR3.Schedule112A.FairMktValueCapAst112A);
                txtExpExclCnctTransfer112A.Text = Conversions.ToString(ITR3.Schedule112A.ExpExclCnctTransfer112A);
                txtDeductions112A.Text = Conversions.ToString(ITR3.Schedule112A.Deductions112A);
                txtBalance112A.Text = Conversions.ToString(ITR3.Schedule112A.Balance112A);
            }

            i = 0;
            if (!Information.IsNothing(ITR3.Schedule115AD))
            {
                if (!Information.IsNothing(ITR3.Schedule115AD.Schedule115ADDtls))
                {
                    foreach (var item in ITR3.Schedule115AD.Schedule115ADDtls)
                    {
                        FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1Temp = default;
                        if (i >= sprCG115AD_Sheet1.RowCount - 1)
                        {
                            sprCG115AD_Sheet1Temp = sprCG115AD_Sheet1;
                            sprCG115AD_Sheet1Temp.RowCount += 1;
                        }

                        sprCG115AD_Sheet1.Cells[i, 0].Value = item.ShareOnOrBefore;
                        sprCG115AD_Sheet1.Cells[i, 1].Text = item.ISINCode;
                        sprCG115AD_Sheet1.Cells[i, 2].Text = item.ShareUnitName;
                        sprCG115AD_Sheet1.Cells[i, 3].Text = Conversions.ToString(item.NumSharesUnits);
                        sprCG115AD_Sheet1.Cells[i, 4].Text = Conversions.ToString(item.SalePricePerShareUnit);
                        sprCG115AD_Sheet1.Cells[i, 5].Text = Conversions.ToString(item.TotSaleValue);
                        sprCG115AD_Sheet1.Cells[i, 6].Text = Conversions.ToString(item.CostAcqWithoutIndx);
                        sprCG115AD_Sheet1.Cells[i, 7].Text = Conversions.ToString(item.AcquisitionCost);
                        sprCG115AD_Sheet1.Cells[i, 8].Text = Conversions.ToString(item.LTCGBeforelower6and11);
                        sprCG115AD_Sheet1.Cells[i, 9].Text = Conversions.ToString(item.FairMktValuePerShareunit);
                        sprCG115AD_Sheet1.Cells[i, 10].Text = Conversions.ToString(item.TotFairMktValueCapAst);
                        sprCG115AD_Sheet1.Cells[i, 11].Text = Conversions.ToString(item.ExpExclCnctTransfer);
                        sprCG115AD_Sheet1.Cells[i, 12].Text = Conversions.ToString(item.TotalDeductions);
                        sprCG115AD_Sheet1.Cells[i, 13].Text = Conversions.ToString(item.Balance);
                        i = checked(i + 1);
                    }
                }

                txtSaleValue115AD.Text = Conversions.ToString(ITR3.Schedule115AD.SaleValue115AD);
                txtCostAcqWithoutIndx115AD.Text = Conversions.ToString(ITR3.Schedule115AD.CostAcqWithoutIndx115AD);
                txtAcquisitionCost115AD.Text = Conversions.ToString(ITR3.Schedule115AD.AcquisitionCost115AD);
                txtLTCGBeforelowerB1B2115AD.Text = Conversions.ToString(ITR3.Schedule115AD.LTCGBeforelowerB1B2115AD);
                txtFairMktValueCapAst115AD.Text = Conversions.ToString(ITR3.Schedule115AD.FairMktValueCapAst115AD);
                txtExpExclCnctTransfer115AD.Text = Conversions.ToString(ITR3.Schedule115AD.ExpExclCnctTransfer115AD);
                txtDeductions115AD.Text = Conversions.ToString(ITR3.Schedule115AD.Deductions115AD);
                txtBalance115AD.Text = Conversions.ToString(ITR3.Schedule115AD.Balance115AD);
            }
        }

        private void ImportScheduleVDA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            short i = 0;
            if (!Information.IsNothing(ITR3.ScheduleVDA) && !Information.IsNothing(ITR3.ScheduleVDA.ScheduleVDADtls))
            {
                foreach (var item in ITR3.ScheduleVDA.ScheduleVDADtls)
                {
                    FarPoint.Win.Spread.SheetView sprVDA_Sheet1Temp = default;
                    if (i >= sprVDA_Sheet1.RowCount)
                    {
                        sprVDA_Sheet1Temp = sprVDA_Sheet1;
                        sprVDA_Sheet1Temp.RowCount = sprVDA_Sheet1Temp.RowCount + 1;
                    }

                    if (Information.IsDate(item.DateofAcquisition))
                    {
                        sprVDA_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(item.DateofAcquisition), "dd/MM/yyyy");
                    }

                    if (Information.IsDate(item.DateofTransfer))
                    {
                        sprVDA_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(item.DateofTransfer), "dd/MM/yyyy");
                    }

                    if (Operators.CompareString(item.HeadUndIncTaxed, "BI", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[i, 2].Text = "BI:Business Income";
                    }
                    else if (Operators.CompareString(item.HeadUndIncTaxed, "CG", false) == 0)
                    {
                        sprVDA_Sheet1.Cells[i, 2].Text = "CG:Capital Gain";
                    }

                    sprVDA_Sheet1.Cells[i, 3].Value = item.AcquisitionCost;
                    sprVDA_Sheet1.Cells[i, 4].Value = item.ConsidReceived;
                    sprVDA_Sheet1.Cells[i, 5].Value = item.IncomeFromVDA;
                    i = checked((short)(i + 1));
                }

                txtTotalVDABP.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncBusiness);
                txtTotalVDACG.Text = Conversions.ToString(ITR3.ScheduleVDA.TotIncCapGain);
            }

            sprVDA_Change(null, null);
        }

        private void txtDividendOthThan22e_TextChanged(object sender, EventArgs e)
        {
            txtDividendsIncome.Text = Conversions.ToString(Conversion.Val(txtDividendOthThan22e.Text) + Conversion.Val(txtDividend22e.Text));
        }

        private void sprBankForeign_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1Temp = sprBankForeign_Sheet1;
                sprBankForeign_Sheet1Temp.RowCount++;
            }
        }

        private void sprclauseiv7provisio139iType_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1Temp = sprclauseiv7provisio139iType_Sheet1;
                sprclauseiv7provisio139iType_Sheet1Temp.RowCount++;
            }
        }

        private void Label384_Click(object sender, EventArgs e)
        {
        }

    }
}
