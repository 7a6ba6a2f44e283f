using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        #region Properties

        #endregion

        #region Methods

        void ImportScheduleMATC(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtTaxUs115JBCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxUs115JBCurrAssYr);
            txtTaxOthProvCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxOthProvCurrAssYr);
            txtAmtOfTaxWithCred.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtOfTaxWithCred);
            i = 0;
            if (!Information.IsNothing(ITR6.ScheduleMATC.UtilMATCredAvl))
            {
                foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.UtilMATCredAvlJSon row in ITR6.ScheduleMATC.UtilMATCredAvl)
                {
                    if (Operators.ConditionalCompareObjectEqual(sprMATC_Sheet1.Cells[i, 1].Value, row.AssYr, false))
                    {
                        sprMATC_Sheet1.Cells[i, 2].Value = row.MATCredGross;
                        sprMATC_Sheet1.Cells[i, 3].Value = row.MATCredSetOff;
                        sprMATC_Sheet1.Cells[i, 4].Value = row.MATCredBF;
                        sprMATC_Sheet1.Cells[i, 5].Value = row.MATCredUtilCurrYr;
                        sprMATC_Sheet1.Cells[i, 6].Value = row.BalMATCredCF;
                    }
                    i += 1;
                }
            }
            sprMATC_Sheet1.Cells[15, 2].Value = ITR6.ScheduleMATC.MATCredGrossCurAY;
            sprMATC_Sheet1.Cells[15, 6].Value = ITR6.ScheduleMATC.BalMATCredCFCurAY;
            txtAmtTaxCredUs115JAA.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtTaxCredUs115JAA);
            txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtMATLiabAllAssYrAvailSubseqYr);
        }

        void ImportScheduleUD(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short Row;

            if (!Information.IsNothing(ITR6.ITRScheduleUD))
            {
                {
                    var withBlock = sprSchUD_Sheet1;
                    withBlock.Cells[0, 0].Text = ITR6.ITRScheduleUD.CurrAssYr;
                    withBlock.Cells[0, 4].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurBalCFNY);
                    withBlock.Cells[0, 7].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurAllowBalCFNY);
                    Row = 1;
                    if (!Information.IsNothing(ITR6.ITRScheduleUD) && !Information.IsNothing(ITR6.ITRScheduleUD.ScheduleUD))
                    {
                        foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleUDJSon Item in ITR6.ITRScheduleUD.ScheduleUD)
                        {
                            if (Row >= withBlock.RowCount - 1)
                            {
                                withBlock.RowCount += 1;
                            }

                            withBlock.Cells[Row, 0].Text = Item.AssYr;
                            withBlock.Cells[Row, 1].Value = Item.AmtBFUD;
                            withBlock.Cells[Row, 2].Value = Item.AmtAdjOptTaxUs115BAA;
                            withBlock.Cells[Row, 3].Value = Item.AmtDeprSOCY;
                            withBlock.Cells[Row, 4].Value = Conversion.Val(Item.BalCFNY);
                            withBlock.Cells[Row, 5].Value = Conversion.Val(Item.AmtBFUAllow);
                            withBlock.Cells[Row, 6].Value = Conversion.Val(Item.AmtAllowSOCY);
                            withBlock.Cells[Row, 7].Value = Conversion.Val(Item.AllowBalCFNY);
                            Row = checked((short)(Row + 1));
                        }
                    }

                    txtUD1.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotBFUDepritAmt);
                    txtUD7.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotAmtAdjOptTaxUs115BAA);
                    txtUD2.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotCurYrdepritSetoffInc);
                    txtUD3.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotDepritBalCFNY);
                    txtUD4.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotBFUAllowAmt);
                    txtUD5.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotCurYrAllowSetoffInc);
                    txtUD6.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotalBalCFNY);
                }
            }

            if (!Information.IsNothing(ITR6.ScheduleICDS))
            {
                if (!Information.IsNothing(ITR6.ScheduleICDS.AccPolicyAmtDetl))
                {
                    {
                        var withBlock1 = sprSchICDS_Sheet1;
                        withBlock1.Cells[i, 0].Text = "Accounting Policies";
                        withBlock1.Cells[i, 1].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
                        withBlock1.Cells[i, 2].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
                        withBlock1.Cells[i, 3].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
                        withBlock1.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.InventoriesValueDetl))
                {
                    {
                        var withBlock2 = sprSchICDS_Sheet1;
                        withBlock2.Cells[i, 0].Text = "Valuation of Inventories";
                        withBlock2.Cells[i, 1].Value = ITR6.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
                        withBlock2.Cells[i, 2].Value = ITR6.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
                        withBlock2.Cells[i, 3].Value = ITR6.ScheduleICDS.InventoriesValueDetl.NetEffect;
                        withBlock2.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.ConstContractsAmtDetl))
                {
                    {
                        var withBlock3 = sprSchICDS_Sheet1;
                        withBlock3.Cells[i, 0].Text = "Construction Contracts";
                        withBlock3.Cells[i, 1].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
                        withBlock3.Cells[i, 2].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
                        withBlock3.Cells[i, 3].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
                        withBlock3.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.RevenueRcgAmtDetl))
                {
                    {
                        var withBlock4 = sprSchICDS_Sheet1;
                        withBlock4.Cells[i, 0].Text = "Revenue Recognition";
                        withBlock4.Cells[i, 1].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
                        withBlock4.Cells[i, 2].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
                        withBlock4.Cells[i, 3].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
                        withBlock4.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.TangibleFixedAssetDetl))
                {
                    {
                        var withBlock5 = sprSchICDS_Sheet1;
                        withBlock5.Cells[i, 0].Text = "Tangible Fixed Assets";
                        withBlock5.Cells[i, 1].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
                        withBlock5.Cells[i, 2].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
                        withBlock5.Cells[i, 3].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
                        withBlock5.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.ForeignExgRatesDetl))
                {
                    {
                        var withBlock6 = sprSchICDS_Sheet1;
                        withBlock6.Cells[i, 0].Text = "Changes in Foreign Exchange Rates";
                        withBlock6.Cells[i, 1].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
                        withBlock6.Cells[i, 2].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
                        withBlock6.Cells[i, 3].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
                        withBlock6.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.GovtGrantsDetl))
                {
                    {
                        var withBlock7 = sprSchICDS_Sheet1;
                        withBlock7.Cells[i, 0].Text = "Government Grants";
                        withBlock7.Cells[i, 1].Value = ITR6.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
                        withBlock7.Cells[i, 2].Value = ITR6.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
                        withBlock7.Cells[i, 3].Value = ITR6.ScheduleICDS.GovtGrantsDetl.NetEffect;
                        withBlock7.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.SecuritiesDetl))
                {
                    {
                        var withBlock8 = sprSchICDS_Sheet1;
                        withBlock8.Cells[i, 0].Text = "Securities";
                        withBlock8.Cells[i, 1].Value = ITR6.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
                        withBlock8.Cells[i, 2].Value = ITR6.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
                        withBlock8.Cells[i, 3].Value = ITR6.ScheduleICDS.SecuritiesDetl.NetEffect;
                        withBlock8.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.BorrowingCostsDetl))
                {
                    {
                        var withBlock9 = sprSchICDS_Sheet1;
                        withBlock9.Cells[i, 0].Text = "Borrowing Costs";
                        withBlock9.Cells[i, 1].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
                        withBlock9.Cells[i, 2].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
                        withBlock9.Cells[i, 3].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.NetEffect;
                        withBlock9.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.ProvAssetsDetl))
                {
                    {
                        var withBlock10 = sprSchICDS_Sheet1;
                        withBlock10.Cells[i, 0].Text = "Provisions, Contingent Liabilities and Contingent Assets";
                        withBlock10.Cells[i, 1].Value = ITR6.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
                        withBlock10.Cells[i, 2].Value = ITR6.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
                        withBlock10.Cells[i, 3].Value = ITR6.ScheduleICDS.ProvAssetsDetl.NetEffect;
                        withBlock10.RowCount += 1;
                        i += 1;
                    }
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.TotalNetAmtDetl))
                {
                    txtSchICDSTotal.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
                    txtSchICDSTotalNegative.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
                }
            }

            if (i >= checked(sprSchICDS_Sheet1.RowCount - 1))
            {
                sprSchICDS_Sheet1.RowCount += 1;
            }

            sprSchICDS_Change(null, null);
        }

        #endregion
    }
}
