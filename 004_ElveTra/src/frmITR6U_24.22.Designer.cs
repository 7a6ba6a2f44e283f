using System.Drawing;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread.CellType;
using BriteRex.API21;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;
using FarPoint.Win.Spread;
using System.Windows.Forms;
using System.Drawing.Drawing2D;
using Image = System.Drawing.Image;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {

        private void ImportScheduleMATC(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtTaxUs115JBCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxUs115JBCurrAssYr);
            txtTaxOthProvCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxOthProvCurrAssYr);
            txtAmtOfTaxWithCred.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtOfTaxWithCred);

            i = 0;
            if (!Information.IsNothing(ITR6.ScheduleMATC.UtilMATCredAvl))
            {
                var loopTo = ITR6.ScheduleMATC.UtilMATCredAvl.GetEnumerator();
                while (loopTo.MoveNext())
                {
                    UtilMATCredAvlJSon TG = loopTo.Current;
                    if (Conversions.ToBoolean(Operators.ConditionalCompareObjectEqual(sprMATC_Sheet1.Cells[i, 1].Value, TG.AssYr, false)))
                    {
                        sprMATC_Sheet1.Cells[i, 2].Value = TG.MATCredGross;
                        sprMATC_Sheet1.Cells[i, 3].Value = TG.MATCredSetOff;
                        sprMATC_Sheet1.Cells[i, 4].Value = TG.MATCredBF;
                        sprMATC_Sheet1.Cells[i, 5].Value = TG.MATCredUtilCurrYr;
                        sprMATC_Sheet1.Cells[i, 6].Value = TG.BalMATCredCF ;
                    }
                    i = checked(i + 1);
                }
            }
             
            sprMATC_Sheet1.Cells[15, 2].Value = ITR6.ScheduleMATC.MATCredGrossCurAY ;
            sprMATC_Sheet1.Cells[15, 6].Value = ITR6.ScheduleMATC.BalMATCredCFCurAY ;

            txtAmtTaxCredUs115JAA.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtTaxCredUs115JAA);
            txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtMATLiabAllAssYrAvailSubseqYr);

        }

        private void ImportScheduleUD(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            short yr;
            SheetView withBlock;

            if (!Information.IsNothing(ITR6.ITRScheduleUD))
            {
                sprSchUD_Sheet1.Cells[0, 0].Text = ITR6.ITRScheduleUD.CurrAssYr;
                sprSchUD_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurBalCFNY);
                sprSchUD_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurAllowBalCFNY);

                yr = 1;
                if (!Information.IsNothing(ITR6.ITRScheduleUD) && !Information.IsNothing(ITR6.ITRScheduleUD.ScheduleUD))
                {
                    var loopTo = ITR6.ITRScheduleUD.ScheduleUD.GetEnumerator();
                    while (loopTo.MoveNext())
                    {
                        ScheduleUDJSon TG = loopTo.Current;
                        if (yr >= checked(sprSchUD_Sheet1.RowCount - 1))
                        {
                            withBlock = sprSchUD_Sheet1;
                            withBlock.RowCount = checked(withBlock.RowCount + 1);
                        }

                        sprSchUD_Sheet1.Cells[yr, 0].Text = TG.AssYr;
                        sprSchUD_Sheet1.Cells[yr, 1].Value = TG.AmtBFUD;
                        sprSchUD_Sheet1.Cells[yr, 2].Value = TG.AmtAdjOptTaxUs115BAA ;
                        sprSchUD_Sheet1.Cells[yr, 3].Value = TG.AmtDeprSOCY ;
                        sprSchUD_Sheet1.Cells[yr, 4].Value = Conversion.Val((object)TG.BalCFNY);
                        sprSchUD_Sheet1.Cells[yr, 5].Value = Conversion.Val((object)TG.AmtBFUAllow);
                        sprSchUD_Sheet1.Cells[yr, 6].Value = Conversion.Val((object)TG.AmtAllowSOCY );
                        sprSchUD_Sheet1.Cells[yr, 7].Value = Conversion.Val((object)TG.AllowBalCFNY);
                        yr = checked((short)(yr + 1));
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

            if (!Information.IsNothing(ITR6.ScheduleICDS))
            {
                if (!Information.IsNothing(ITR6.ScheduleICDS.AccPolicyAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Accounting Policies";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);

                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.InventoriesValueDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Valuation of Inventories";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.InventoriesValueDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.ConstContractsAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Construction Contracts";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.RevenueRcgAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Revenue Recognition";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.TangibleFixedAssetDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Tangible Fixed Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.ForeignExgRatesDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Changes in Foreign Exchange Rates";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.GovtGrantsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Government Grants";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.GovtGrantsDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.SecuritiesDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Securities";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.SecuritiesDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.BorrowingCostsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Borrowing Costs";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.ProvAssetsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Provisions, Contingent Liabilities and Contingent Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ProvAssetsDetl.NetEffect;
                    withBlock = sprSchICDS_Sheet1;
                    withBlock.RowCount = checked(withBlock.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.TotalNetAmtDetl))
                {
                    txtSchICDSTotal.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
                    txtSchICDSTotalNegative.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
                }
            }

            if (i >= checked(sprSchICDS_Sheet1.RowCount - 1))
            {
                withBlock = sprSchICDS_Sheet1;
                withBlock.RowCount = checked(withBlock.RowCount + 1);
            }

            sprSchICDS_Change(null, null);
        }
    }
}
