using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
    #region

        private void ImportPartA_OI(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            var argproCol = 4;
            if (!Information.IsNothing(ITR3.PARTA_OI))
            {
                if (ITR3.PARTA_OI.MethodOfAcct == "MERC")
                {
                    sprOI_Sheet1.Cells[0, argproCol].Text = "Mercantile";
                }
                else
                {
                    sprOI_Sheet1.Cells[0, argproCol].Text = "Cash";
                }

                if (ITR3.PARTA_OI.ChangeInAcctMethFlg == "Y")
                {
                    sprOI_Sheet1.Cells[1, argproCol].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[1, argproCol].Text = "No";
                }

                sprOI_Sheet1.Cells[2, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.ProfDeviatDueAcctMeth);
                sprOI_Sheet1.Cells[3, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.DecProOrIncLossUs145_2);
                if (!Information.IsNothing(ITR3.PARTA_OI.MethodOfValClgStk))
                {
                    sprOI_Sheet1.Cells[5, argproCol].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValRawMaterial;
                    sprOI_Sheet1.Cells[6, argproCol].Text = ITR3.PARTA_OI.MethodOfValClgStk.ValFinishedGoods;
                    if (ITR3.PARTA_OI.MethodOfValClgStk.ChngStockValMetFlg == "Y")
                    {
                        sprOI_Sheet1.Cells[7, argproCol].Text = "Yes";
                    }
                    else
                    {
                        sprOI_Sheet1.Cells[7, argproCol].Text = "No";
                    }

                    sprOI_Sheet1.Cells[8, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.EffectOnPL);
                    sprOI_Sheet1.Cells[9, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.MethodOfValClgStk.DecProOrIncLossUs145_A);
                }

                sprOI_Sheet1.Cells[11, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.Section28Items);
                sprOI_Sheet1.Cells[12, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.ProformaCreditsDue);
                sprOI_Sheet1.Cells[13, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.PrevYrEscalClaim);
                sprOI_Sheet1.Cells[14, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.OthItemInc);
                sprOI_Sheet1.Cells[15, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.CapReceipt);
                sprOI_Sheet1.Cells[16, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.NoCredToPLAmt.TotNoCredToPLAmt);
                sprOI_Sheet1.Cells[18, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.StkInsurPrem);
                sprOI_Sheet1.Cells[19, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpHealthInsurPrem);
                sprOI_Sheet1.Cells[20, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpBonusCommSum);
                sprOI_Sheet1.Cells[21, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.IntOnBorrCap);
                sprOI_Sheet1.Cells[22, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.ZeroCoupBondDisc);
                sprOI_Sheet1.Cells[23, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.RecogPFContribAmt);
                sprOI_Sheet1.Cells[24, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppSuperAnnFundAmt);
                sprOI_Sheet1.Cells[25, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.PensionSchemeSec80CCD);
                sprOI_Sheet1.Cells[26, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.AppGratFundAmt);
                sprOI_Sheet1.Cells[27, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthFundAmt);
                sprOI_Sheet1.Cells[28, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.EmpContributionCredits);
                sprOI_Sheet1.Cells[29, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtAmt);
                sprOI_Sheet1.Cells[30, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.BadDebtDoubtProvn);
                sprOI_Sheet1.Cells[31, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SpecResrvTranfr);
                sprOI_Sheet1.Cells[32, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.FamPlanPromoExp);
                sprOI_Sheet1.Cells[33, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.SecuritiesPaidAmt);
                sprOI_Sheet1.Cells[34, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.MrktLossOthExpLossICDS);
                sprOI_Sheet1.Cells[35, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.OthDisallowances);
                sprOI_Sheet1.Cells[36, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs36.TotAmtDisallUs36);
                sprOI_Sheet1.Cells[38, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.CapitalNatureExp);
                sprOI_Sheet1.Cells[39, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PersonalExp);
                sprOI_Sheet1.Cells[40, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.BusOrProfessnExp);
                sprOI_Sheet1.Cells[41, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.PoliticPartyExp);
                sprOI_Sheet1.Cells[42, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.LawVoilatPenalExp);
                sprOI_Sheet1.Cells[43, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthPenalFineExp);
                sprOI_Sheet1.Cells[44, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OffenceExp);
                sprOI_Sheet1.Cells[45, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.ContigentLiability);
                sprOI_Sheet1.Cells[46, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.OthAmtNotAllowUs37);
                sprOI_Sheet1.Cells[47, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs37.TotAmtDisallUs37);
                sprOI_Sheet1.Cells[49, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonCompChapXVIIBAmt);
                sprOI_Sheet1.Cells[50, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiChapXVIIBAmt);
                sprOI_Sheet1.Cells[51, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aibChapXVIIBAmt);
                sprOI_Sheet1.Cells[52, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.NonComp40aiiiChapXVIIBAmt);
                sprOI_Sheet1.Cells[53, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TaxAmtOnProfits);
                sprOI_Sheet1.Cells[54, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.WTAmt);
                sprOI_Sheet1.Cells[55, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.RolyatyOrServiceFee);
                sprOI_Sheet1.Cells[56, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.IntSalBonPartner);
                sprOI_Sheet1.Cells[57, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.OthDisallow);
                sprOI_Sheet1.Cells[58, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.TotAmtDisallUs40);
                sprOI_Sheet1.Cells[59, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40.AmtDisallUs40PyNowAll);
                sprOI_Sheet1.Cells[61, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtPaidUs40A2b);
                sprOI_Sheet1.Cells[62, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.AmtGT20kCash);
                sprOI_Sheet1.Cells[63, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ProvPmtGrat);
                sprOI_Sheet1.Cells[64, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.ContToSetupTrust);
                sprOI_Sheet1.Cells[65, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.OthDisallow);
                sprOI_Sheet1.Cells[66, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs40A.TotAmtDisallUs40A);
                sprOI_Sheet1.Cells[68, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TaxDutyCesAmt);
                sprOI_Sheet1.Cells[69, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.ContToEmpPFSFGF);
                sprOI_Sheet1.Cells[70, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.EmpBonusComm);
                sprOI_Sheet1.Cells[71, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFI);
                sprOI_Sheet1.Cells[72, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.SumPayaleLoanBrToFinComp);
                sprOI_Sheet1.Cells[73, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.IntPayaleToFISchBank);
                sprOI_Sheet1.Cells[74, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.LeaveEncashPayable);
                sprOI_Sheet1.Cells[75, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.RailwayAssetsPayable);
                sprOI_Sheet1.Cells[76, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.MSEPayable);
                sprOI_Sheet1.Cells[77, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisallUs43BPyNowAll.AmtUs43B.TotAmtUs43b);
                sprOI_Sheet1.Cells[79, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TaxDutyCesAmt);
                sprOI_Sheet1.Cells[80, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.ContToEmpPFSFGF);
                sprOI_Sheet1.Cells[81, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.EmpBonusComm);
                sprOI_Sheet1.Cells[82, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFI);
                sprOI_Sheet1.Cells[83, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.SumPayaleLoanBrToFinComp);
                sprOI_Sheet1.Cells[84, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.IntPayaleToFISchBank);
                sprOI_Sheet1.Cells[85, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.LeaveEncashPayable);
                sprOI_Sheet1.Cells[86, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.RailwayAssetsPayable);
                sprOI_Sheet1.Cells[87, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.MSEPayable);
                sprOI_Sheet1.Cells[88, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtDisall43B.AmtUs43B.TotAmtUs43b);
                sprOI_Sheet1.Cells[90, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionExciseDuty);
                sprOI_Sheet1.Cells[91, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.ServiceTax);
                sprOI_Sheet1.Cells[92, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.VATorSaleTax);
                sprOI_Sheet1.Cells[93, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.CentralGoodServiceTax);
                sprOI_Sheet1.Cells[94, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.StateGoodServiceTax);
                sprOI_Sheet1.Cells[95, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.IntegratedGoodServiceTax);
                sprOI_Sheet1.Cells[96, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.UnionTerrGoodServiceTax);
                sprOI_Sheet1.Cells[97, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.OthDutyTaxCess);
                sprOI_Sheet1.Cells[98, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmtExciseCustomsVATOutstanding.ExciseCustomsVAT.TotExciseCustomsVAT);
                sprOI_Sheet1.Cells[99, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABs);
                sprOI_Sheet1.Cells[100, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33AB);
                sprOI_Sheet1.Cells[101, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.DeemedProfUs33ABA);
                sprOI_Sheet1.Cells[102, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.ProfTaxAmtUs41);
                sprOI_Sheet1.Cells[103, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.PriorAmtIncCrDrPL);
                sprOI_Sheet1.Cells[104, argproCol].Text = Conversions.ToString(ITR3.PARTA_OI.AmountOfExpDisAllwUs14A);
                if (ITR3.PARTA_OI.ScheduleTPSAFlg == "Yes")
                {
                    sprOI_Sheet1.Cells[105, argproCol].Text = "Yes";
                }
                else
                {
                    sprOI_Sheet1.Cells[105, argproCol].Text = "No";
                }
            }
        }

        private void ImportPARTA_QD(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {
            BriteRex.API21.ITR3_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson mdataItem;
            if (!Information.IsNothing(ITR3.PARTA_QD))
            {
                if (!Information.IsNothing(ITR3.PARTA_QD.TradingConcern))
                {
                    mdataItem  = new BriteRex.API21.ITR3_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson();
                    i = 0;

                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson mdataItem_loopVariable in ITR3.PARTA_QD.TradingConcern.QuantitDet)
                    {
                        mdataItem = mdataItem_loopVariable;
                       
                        if (i >= (sprGoodsTraded_Sheet1.RowCount - 1))
                            sprGoodsTraded_Sheet1.RowCount++;
                        sprGoodsTraded_Sheet1.Cells[i, 0].Text = mdataItem.ItemName;
                        sprGoodsTraded_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(mdataItem.UnitOfMeasure);
                        sprGoodsTraded_Sheet1.Cells[i, 2].Text = Conversions.ToString(mdataItem.OpeningStock);
                        sprGoodsTraded_Sheet1.Cells[i, 3].Text = Conversions.ToString(mdataItem.PurchaseQty);
                        sprGoodsTraded_Sheet1.Cells[i, 4].Text = Conversions.ToString(mdataItem.SaleQty);
                        sprGoodsTraded_Sheet1.Cells[i, 5].Text = Conversions.ToString(mdataItem.ClgStock);
                        sprGoodsTraded_Sheet1.Cells[i, 6].Text = Conversions.ToString(mdataItem.AnyShortExces);
                        i = i + 1;
                    }
                        
                }

                if (!Information.IsNothing(ITR3.PARTA_QD.ManfactrConcern))
                {
                    if (!Information.IsNothing(ITR3.PARTA_QD.ManfactrConcern.RawMaterial))
                    {
                        i = 0;

                        foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson mdataItem_loopVariable in ITR3.PARTA_QD.ManfactrConcern.RawMaterial.QuantitDet)
                        {
                        mdataItem = mdataItem_loopVariable;

                        if (i >= sprRawmaterial_Sheet1.RowCount - 1)
                                sprRawmaterial_Sheet1.RowCount = sprRawmaterial_Sheet1.RowCount + 1;
                            sprRawmaterial_Sheet1.Cells[i, 0].Text = mdataItem.ItemName;
                            sprRawmaterial_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(mdataItem.UnitOfMeasure);
                            sprRawmaterial_Sheet1.Cells[i, 2].Text = Conversions.ToString(mdataItem.OpeningStock);
                            sprRawmaterial_Sheet1.Cells[i, 3].Text = Conversions.ToString(mdataItem.PurchaseQty);
                            sprRawmaterial_Sheet1.Cells[i, 4].Text = Conversions.ToString(mdataItem.PrevYrConsum);
                            sprRawmaterial_Sheet1.Cells[i, 5].Text = Conversions.ToString(mdataItem.SaleQty);
                            sprRawmaterial_Sheet1.Cells[i, 6].Text = Conversions.ToString(mdataItem.ClgStock);
                            sprRawmaterial_Sheet1.Cells[i, 7].Text = Conversions.ToString(mdataItem.yldFinisProd);
                            sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(mdataItem.PercentYld);
                            sprRawmaterial_Sheet1.Cells[i, 9].Text = Conversions.ToString(mdataItem.AnyShortExces);
                            i = i + 1;
                        }
                            
                    }

                    if (!Information.IsNothing(ITR3.PARTA_QD.ManfactrConcern.FinishrByProd))
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.PARTA_QDJSon.QuantitDetJson mdataItem_loopVariable in ITR3.PARTA_QD.ManfactrConcern.FinishrByProd.QuantitDet)
                        {
                        mdataItem = mdataItem_loopVariable;
                        if (i >= sprFinishedProduct_Sheet1.RowCount - 1)
                                sprFinishedProduct_Sheet1.RowCount = sprFinishedProduct_Sheet1.RowCount + 1;
                            sprFinishedProduct_Sheet1.Cells[i, 0].Text = mdataItem.ItemName;
                            sprFinishedProduct_Sheet1.Cells[i, 1].Text = TPITRMod1.GetSetCode(mdataItem.UnitOfMeasure);
                            sprFinishedProduct_Sheet1.Cells[i, 2].Text = Conversions.ToString(mdataItem.OpeningStock);
                            sprFinishedProduct_Sheet1.Cells[i, 3].Text = Conversions.ToString(mdataItem.PurchaseQty);
                            sprFinishedProduct_Sheet1.Cells[i, 4].Text = Conversions.ToString(mdataItem.PrevyrManfact);
                            sprFinishedProduct_Sheet1.Cells[i, 5].Text = Conversions.ToString(mdataItem.SaleQty);
                            sprFinishedProduct_Sheet1.Cells[i, 6].Text = Conversions.ToString(mdataItem.ClgStock);
                            sprFinishedProduct_Sheet1.Cells[i, 7].Text = Conversions.ToString(mdataItem.AnyShortExces);
                            i = i + 1;
                        }
                            
                    }
                }
            }
        }

    #endregion

    }
}
