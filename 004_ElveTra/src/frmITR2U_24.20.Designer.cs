using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_24 : Form
    {
        private void ImportSTCGFor23(ref BriteRex.API21.ITR2U_24MainJson objJSon)
        {
            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson objSaleofLand;
            short j = default, k = default;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild))
            {
                try
                {
                    foreach (var currentSaleofLand in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
                    {
                        objSaleofLand = currentSaleofLand;
                        if (checked(j + 4) >= sprSTCGLand_Sheet1.ColumnCount)
                        {
                            var argsheet1 = sprSTCGLand_Sheet1;
                            argsheet1.ColumnCount = checked(argsheet1.ColumnCount + 1);
                            TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                        }

                        sprSTCGLand_Sheet1.Cells[2, checked(j + 4)].Value = Conversion.Val(objSaleofLand.FullConsideration);
                        sprSTCGLand_Sheet1.Cells[3, checked(j + 4)].Value = Conversion.Val(objSaleofLand.PropertyValuation);
                        sprSTCGLand_Sheet1.Cells[4, checked(j + 4)].Value = Conversion.Val(objSaleofLand.FullConsideration50C);
                        sprSTCGLand_Sheet1.Cells[6, checked(j + 4)].Value = Conversion.Val(objSaleofLand.AquisitCost);
                        sprSTCGLand_Sheet1.Cells[7, checked(j + 4)].Value = Conversion.Val(objSaleofLand.ImproveCost);
                        sprSTCGLand_Sheet1.Cells[8, checked(j + 4)].Value = Conversion.Val(objSaleofLand.ExpOnTrans);
                        sprSTCGLand_Sheet1.Cells[9, checked(j + 4)].Value = Conversion.Val(objSaleofLand.TotalDedn);
                        sprSTCGLand_Sheet1.Cells[10, checked(j + 4)].Value = Conversion.Val(objSaleofLand.Balance);
                        sprSTCGLand_Sheet1.Cells[11, checked(j + 4)].Value = Conversion.Val(objSaleofLand.DeductionUs54B);
                        sprSTCGLand_Sheet1.Cells[12, checked(j + 4)].Value = Conversion.Val(objSaleofLand.STCGonImmvblPrprty);
                        k = checked((short)sprSTCGBuyer_Sheet1.NonEmptyRowCount);
                        if (!Information.IsNothing(objSaleofLand.TrnsfImmblPrprty))
                        {
                            k = checked((short)sprSTCGBuyer_Sheet1.NonEmptyRowCount);
                            try
                            {
                                foreach (var objLandBuyer in objSaleofLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                {
                                    if (k < 0)
                                        k = 0;
                                    if (k >= checked(sprSTCGBuyer_Sheet1.RowCount - 1))
                                    {
                                        var argsheet11 = sprSTCGBuyer_Sheet1;
                                        argsheet11.RowCount = checked(argsheet11.RowCount + 1);
                                    }

                                    sprSTCGBuyer_Sheet1.Cells[k, 0].Value = checked(j + 1);
                                    sprSTCGBuyer_Sheet1.Cells[k, 1].Value = objLandBuyer.NameOfBuyer;
                                    sprSTCGBuyer_Sheet1.Cells[k, 2].Text = objLandBuyer.PANofBuyer;
                                    sprSTCGBuyer_Sheet1.Cells[k, 3].Text = objLandBuyer.AaadhaarOfBuyer;
                                    sprSTCGBuyer_Sheet1.Cells[k, 4].Value = objLandBuyer.PercentageShare;
                                    sprSTCGBuyer_Sheet1.Cells[k, 5].Value = objLandBuyer.Amount;
                                    sprSTCGBuyer_Sheet1.Cells[k, 6].Text = objLandBuyer.AddressOfProperty;
                                    sprSTCGBuyer_Sheet1.Cells[k, 7].Value = objLandBuyer.PinCode;
                                    k = (short)Conversion.Int(checked(k + 1));
                                }
                            }
                            finally
                            {
                            }
                        }

                        if (Information.IsDate(objSaleofLand.DateofPurchase))
                            sprSTCGLand_Sheet1.Cells[14, checked(j + 4)].Value = Strings.Format(Conversions.ToDate(objSaleofLand.DateofPurchase), "dd/MM/yyyy");
                        if (Information.IsDate(objSaleofLand.DateofSale))
                            sprSTCGLand_Sheet1.Cells[15, checked(j + 4)].Value = Strings.Format(Conversions.ToDate(objSaleofLand.DateofSale), "dd/MM/yyyy");
                        j = (short)Conversion.Int(checked(j + 1));
                    }
                }
                finally
                {
                }
            }

            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT))
            {
                try
                {
                    foreach (var objEME in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
                    {
                        if (Operators.CompareString(objEME.MFSectionCode, "1A", false) == 0)
                        {
                            sprSTCG_Sheet1.Cells[0, 4].Text = "111A (For Others)";
                        }
                        else if (Operators.CompareString(objEME.MFSectionCode, "5AD1biip", false) == 0)
                        {
                            sprSTCG_Sheet1.Cells[0, 4].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                        }

                        sprSTCG_Sheet1.Cells[1, 4].Text = Conversions.ToString(objEME.EquityMFonSTTDtls.FullConsideration);
                        sprSTCG_Sheet1.Cells[3, 4].Text = Conversions.ToString(objEME.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                        sprSTCG_Sheet1.Cells[4, 4].Text = Conversions.ToString(objEME.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                        sprSTCG_Sheet1.Cells[5, 4].Text = Conversions.ToString(objEME.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                        sprSTCG_Sheet1.Cells[6, 4].Text = Conversions.ToString(objEME.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                        sprSTCG_Sheet1.Cells[7, 4].Text = Conversions.ToString(objEME.EquityMFonSTTDtls.BalanceCG);
                        sprSTCG_Sheet1.Cells[8, 4].Text = Conversions.ToString(objEME.EquityMFonSTTDtls.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[9, 4].Text = Conversions.ToString(objEME.EquityMFonSTTDtls.CapgainonAssets);
                        break;
                    }
                }
                finally
                {
                }
            }

            sprSTCG_Sheet1.Cells[11, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid);
            sprSTCG_Sheet1.Cells[12, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid);
            sprSTCG_Sheet1.Cells[15, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
            sprSTCG_Sheet1.Cells[16, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr);
            sprSTCG_Sheet1.Cells[17, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA);
            sprSTCG_Sheet1.Cells[18, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr);
            sprSTCG_Sheet1.Cells[19, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
            sprSTCG_Sheet1.Cells[21, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost);
            sprSTCG_Sheet1.Cells[22, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost);
            sprSTCG_Sheet1.Cells[23, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans);
            sprSTCG_Sheet1.Cells[24, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn);
            sprSTCG_Sheet1.Cells[25, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG);
            sprSTCG_Sheet1.Cells[26, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8);
            sprSTCG_Sheet1.Cells[27, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets);
            sprSTCG_Sheet1.Cells[30, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
            sprSTCG_Sheet1.Cells[31, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr);
            sprSTCG_Sheet1.Cells[32, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA);
            sprSTCG_Sheet1.Cells[33, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr);
            sprSTCG_Sheet1.Cells[34, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration);
            sprSTCG_Sheet1.Cells[36, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost);
            sprSTCG_Sheet1.Cells[37, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost);
            sprSTCG_Sheet1.Cells[38, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
            sprSTCG_Sheet1.Cells[39, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn);
            sprSTCG_Sheet1.Cells[40, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG);
            sprSTCG_Sheet1.Cells[41, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8);
            sprSTCG_Sheet1.Cells[42, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets);
            sprSTCG_Sheet1.Cells[43, 4].Text = objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag;
            j = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg))
            {
                try
                {
                    foreach (var objUnutilised in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
                    {
                        if (j >= checked(sprSTCG1_Sheet1.RowCount - 1))
                        {
                            var argsheet12 = sprSTCG1_Sheet1;
                            argsheet12.RowCount = checked(argsheet12.RowCount + 1);
                        }

                        sprSTCG1_Sheet1.Cells[j, 0].Text = objUnutilised.PrvYrInWhichAsstTrnsfrd;
                        sprSTCG1_Sheet1.Cells[j, 1].Text = objUnutilised.SectionClmd;
                        sprSTCG1_Sheet1.Cells[j, 2].Text = objUnutilised.YrInWhichAssetAcq;
                        sprSTCG1_Sheet1.Cells[j, 3].Value = Conversion.Val(objUnutilised.AmtUtilized);
                        sprSTCG1_Sheet1.Cells[j, 4].Value = Conversion.Val(objUnutilised.AmtUnutilized);
                        j = (short)Conversion.Int(checked(j + 1));
                    }
                }
                finally
                {
                }
            }

            sprSTCG_Sheet1.Cells[45, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
            sprSTCG_Sheet1.Cells[46, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
            sprSTCG_Sheet1.Cells[47, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
            sprSTCG_Sheet1.Cells[48, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per);
            sprSTCG_Sheet1.Cells[49, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
            sprSTCG_Sheet1.Cells[50, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
            j = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA))
            {
                try
                {
                    foreach (var objTradeSec in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
                    {
                        sprSTCG2_Sheet1.Cells[j, 0].Text = Conversions.ToString(objTradeSec.DTAAamt);
                        sprSTCG2_Sheet1.Cells[j, 1].Text = objTradeSec.ItemNoincl;
                        sprSTCG2_Sheet1.Cells[j, 2].Text = objTradeSec.CountryName;
                        sprSTCG2_Sheet1.Cells[j, 3].Text = objTradeSec.CountryCodeExcludingIndia;
                        sprSTCG2_Sheet1.Cells[j, 4].Text = objTradeSec.DTAAarticle;
                        sprSTCG2_Sheet1.Cells[j, 5].Text = Conversions.ToString(objTradeSec.RateAsPerTreaty);
                        sprSTCG2_Sheet1.Cells[j, 6].Text = Conversions.ToString((Operators.CompareString(objTradeSec.TaxRescertifiedFlag, "Y", false) == 0) ? "Yes" : "N");
                        sprSTCG2_Sheet1.Cells[j, 7].Text = objTradeSec.SecITAct;
                        sprSTCG2_Sheet1.Cells[j, 8].Text = Conversions.ToString(objTradeSec.RateAsPerITAct);
                        sprSTCG2_Sheet1.Cells[j, 9].Text = Conversions.ToString(objTradeSec.ApplicableRate);
                        j = (short)Conversion.Int(checked(j + 1));
                    }
                }
                finally
                {
                }
            }

            sprSTCG_Sheet1.Cells[51, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
            txtTotalCGSTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);
            sprSTCG1_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSTCG1), 0, 0));
            sprSTCG2_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSTCG2), 0, 0));
            btnSTCG2_Click((object)null, (EventArgs)null);
        }

        private void ImportScheduleAMT(ref BriteRex.API21.ITR2U_24MainJson objJson)
        {
            if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMT))
            {
                txtAMTTotInc.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TotalIncItemPartBTI);
                txtAMTAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.DeductionClaimUndrAnySec);
                txtAMTTotAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.AdjustedUnderSec115JC);
                txtAMTJC.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TaxPayableUnderSec115JC);
                if (Conversion.Val(txtAMTJC.Text) > 0d)
                {
                    txtAMTTotInc_TextChanged((object)null, (EventArgs)null);
                }
            }

            short j;
            if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC))
            {
                sprSchAMTC_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxSection115JC);
                sprSchAMTC_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxOthProvisions);
                sprSchAMTC_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.AmtTaxCreditAvailable);
                if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls))
                {
                    j = 7;
                    try
                    {
                        foreach (var objAMTCDtl in objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls)
                        {
                            sprSchAMTC_Sheet1.Cells[j, 1].Text = Conversions.ToString(objAMTCDtl.Gross);
                            sprSchAMTC_Sheet1.Cells[j, 2].Text = Conversions.ToString(objAMTCDtl.AmtCreditSetOfEy);
                            sprSchAMTC_Sheet1.Cells[j, 3].Text = Conversions.ToString(objAMTCDtl.AmtCreditBalBroughtFwd);
                            sprSchAMTC_Sheet1.Cells[j, 4].Text = Conversions.ToString(objAMTCDtl.AmtCreditUtilized);
                            sprSchAMTC_Sheet1.Cells[j, 5].Text = Conversions.ToString(objAMTCDtl.BalAmtCreditCarryFwd);
                            j = checked((short)Conversion.Int(checked(j + 1)));
                        }
                    }
                    finally
                    {
                    }
                }

                sprSchAMTC_Sheet1.Cells[18, 1].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.CurrYrAmtCreditFwd);
                sprSchAMTC_Sheet1.Cells[18, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.CurrYrCreditCarryFwd);
                sprSchAMTC_Sheet1.Cells[19, 1].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotAMTGross);
                sprSchAMTC_Sheet1.Cells[19, 2].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotSetOffEys);
                sprSchAMTC_Sheet1.Cells[19, 3].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotBalBF);
                sprSchAMTC_Sheet1.Cells[19, 4].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotAmtCreditUtilisedCY);
                sprSchAMTC_Sheet1.Cells[19, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TotBalAMTCreditCF);
                sprSchAMTC_Sheet1.Cells[20, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxSection115JD);
                sprSchAMTC_Sheet1.Cells[21, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.AmtLiabilityAvailable);
            }
        }
    }
}
