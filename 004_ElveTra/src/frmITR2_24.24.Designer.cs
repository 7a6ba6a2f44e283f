using System;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        private void ImportLTCG23(ref BriteRex.API21.ITR2_24MainJson objJSon)
        {
            short i;
            short intCollnTyp;
            // Import 23 format
            intCollnTyp = 2 + 2;
            if ((objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild != null))
            {
                i = 0;
                foreach (var objLndBld in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    if ((i + (2 + 2)) >= sprLTCGLand_Sheet1.ColumnCount)
                    {
                        sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
                        TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                    }
                    if (Information.IsDate(objLndBld.DateofPurchase))
                    {
                        sprLTCGLand_Sheet1.Cells[15, i + (2 + 2)].Text = Strings.Format(Conversions.ToDate(objLndBld.DateofPurchase), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(objLndBld.DateofSale))
                    {
                        sprLTCGLand_Sheet1.Cells[16, i + (2 + 2)].Text = Strings.Format(Conversions.ToDate(objLndBld.DateofSale), "dd/MM/yyyy");
                    }
                    sprLTCGLand_Sheet1.Cells[2, i + (2 + 2)].Value = objLndBld.FullConsideration;
                    sprLTCGLand_Sheet1.Cells[3, i + (2 + 2)].Value = objLndBld.PropertyValuation;
                    sprLTCGLand_Sheet1.Cells[4, i + (2 + 2)].Value = objLndBld.FullConsideration50C;
                    sprLTCGLand_Sheet1.Cells[6, i + (2 + 2)].Value = objLndBld.AquisitCost;
                    sprLTCGLand_Sheet1.Cells[7, i + (2 + 2)].Value = objLndBld.AquisitCostIndex;
                    sprLTCGLand_Sheet1.Cells[8, i + (2 + 2)].Value = objLndBld.ImproveCost;
                    if (!(objLndBld.CostOfImprovements == null))
                    {
                        if (!(objLndBld.CostOfImprovements.CostOfImprovementsDtls == null))
                        {
                            foreach (var objReq in objLndBld.CostOfImprovements.CostOfImprovementsDtls)
                            {
                                DataRow dtrow = dtLTCG_Improve.NewRow();
                                dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtrow["AY"] = TPITRMod1.strAY;
                                dtrow["Description"] = "LTCG_ImproveIndex";
                                dtrow["Col1"] = objReq.slno;
                                dtrow["Col2"] = objReq.ImproveCost;
                                dtrow["Col3"] = objReq.ImproveDate;
                                dtrow["Col4"] = objReq.CostOfImpIndex;
                                dtrow["ITRType"] = "ITR-2"; //ReturnType
                                dtLTCG_Improve.Rows.Add(dtrow);
                            }
                        }
                    }
                    sprLTCGLand_Sheet1.Cells[11 - 2, i + (2 + 2)].Value = objLndBld.ExpOnTrans;
                    sprLTCGLand_Sheet1.Cells[12 - 2, i + (2 + 2)].Value = objLndBld.TotalDedn;
                    sprLTCGLand_Sheet1.Cells[13 - 2, i + (2 + 2)].Value = Conversion.Val(objLndBld.Balance);

                    var argintI = 0;
                    if (!(objLndBld.ExemptionOrDednUs54 == null))
                    {
                        if (!(objLndBld.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls == null))
                        {
                            foreach (var objCap54 in objLndBld.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                            {
                                argintI = (short)sprLTCGDeduct1_Sheet1.NonEmptyRowCount;
                                if (argintI < 0)
                                {
                                    argintI = 0;
                                }
                                if (argintI >= sprLTCGDeduct1_Sheet1.RowCount - 1)
                                {
                                    sprLTCGDeduct1_Sheet1.RowCount = sprLTCGDeduct1_Sheet1.RowCount + 1;
                                }
                                sprLTCGDeduct1_Sheet1.Cells[argintI, 0].Value = i + 1;
                                sprLTCGDeduct1_Sheet1.Cells[argintI, 1].Value = objCap54.ExemptionSecCode;
                                sprLTCGDeduct1_Sheet1.Cells[argintI, 2].Text = Conversions.ToString(objCap54.ExemptionAmount);
                                argintI = (short)(argintI + 1);
                            }
                        }
                        FarPoint.Win.Spread.CellType.ButtonCellType btn54 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(objLndBld.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
                        {
                            btn54.Text = "Details";
                        }
                        else
                        {
                            btn54.Text = Conversions.ToString(Conversion.Val(objLndBld.ExemptionOrDednUs54.ExemptionGrandTotal));
                        }

                        sprLTCGLand_Sheet1.Cells[12, i + (2 + 2)].Value = Conversion.Val(objLndBld.ExemptionOrDednUs54.ExemptionGrandTotal);
                        sprLTCGLand_Sheet1.Cells[12, i + (2 + 2)].CellType = btn54;
                    }
                    sprLTCGLand_Sheet1.Cells[13, i + (2 + 2)].Value = Conversion.Val(objLndBld.LTCGonImmvblPrprty);

                    argintI = 0;
                    if (!(objLndBld.TrnsfImmblPrprty == null))
                    {
                        argintI = (short)sprLTCGBuyer_Sheet1.NonEmptyRowCount;
                        if (argintI < 0)
                        {
                            argintI = 0;
                        }
                        foreach (var objCap54S in objLndBld.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                        {
                            if (argintI >= sprLTCGBuyer_Sheet1.RowCount - 1)
                            {
                                sprLTCGBuyer_Sheet1.RowCount = sprLTCGBuyer_Sheet1.RowCount + 1;
                            }
                            sprLTCGBuyer_Sheet1.Cells[argintI, 0].Value = i + 1;
                            sprLTCGBuyer_Sheet1.Cells[argintI, 1].Value = objCap54S.NameOfBuyer;
                            sprLTCGBuyer_Sheet1.Cells[argintI, 2].Text = objCap54S.PANofBuyer;
                            sprLTCGBuyer_Sheet1.Cells[argintI, 3].Text = objCap54S.AaadhaarOfBuyer;
                            sprLTCGBuyer_Sheet1.Cells[argintI, 4].Value = objCap54S.PercentageShare;
                            sprLTCGBuyer_Sheet1.Cells[argintI, 5].Value = objCap54S.Amount;
                            sprLTCGBuyer_Sheet1.Cells[argintI, 6].Value = objCap54S.AddressOfProperty;
                            sprLTCGBuyer_Sheet1.Cells[argintI, 7].Value = objCap54S.PinCode;
                            sprLTCGBuyer_Sheet1.Cells[argintI, 8].Value = TPITRMod1.DecodeState(objCap54S.StateCode);
                            argintI = (short)(argintI + 1);
                        }
                    }
                    i = (short)(i + 1);
                }
            }

            sprLTCG_Sheet1.Cells[1, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.FullConsideration);
            sprLTCG_Sheet1.Cells[3, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[4, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[5, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[6, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[7, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.BalanceCG);
            sprLTCG_Sheet1.Cells[8, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductionUs54F);
            sprLTCG_Sheet1.Cells[9, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.CapgainonAssets);
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable == null))
            {
                foreach (var objItr2Prov112 in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable)
                {
                    if (Operators.CompareString(objItr2Prov112.Proviso112SectionCode, "5ACA1b", false) == 0)
                    {
                        sprLTCG_Sheet1.Cells[10, intCollnTyp].Text = "GDR of an Indian company reffered in sec.115ACA";
                    }
                    else if (Operators.CompareString(objItr2Prov112.Proviso112SectionCode, "22", false) == 0)
                    {
                        sprLTCG_Sheet1.Cells[10, intCollnTyp].Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without";
                    }
                    sprLTCG_Sheet1.Cells[11, intCollnTyp].Value = objItr2Prov112.Proviso112Applicabledtls.FullConsideration;
                    sprLTCG_Sheet1.Cells[13, intCollnTyp].Text = Conversions.ToString(objItr2Prov112.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[14, intCollnTyp].Text = Conversions.ToString(objItr2Prov112.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[15, intCollnTyp].Text = Conversions.ToString(objItr2Prov112.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[16, intCollnTyp].Text = Conversions.ToString(objItr2Prov112.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[17, intCollnTyp].Text = Conversions.ToString(objItr2Prov112.Proviso112Applicabledtls.BalanceCG);
                    sprLTCG_Sheet1.Cells[18, intCollnTyp].Text = Conversions.ToString(objItr2Prov112.Proviso112Applicabledtls.DeductionUs54F);
                    sprLTCG_Sheet1.Cells[19, intCollnTyp].Text = Conversions.ToString(objItr2Prov112.Proviso112Applicabledtls.CapgainonAssets);
                }
            }
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A == null))
            {
                sprLTCG_Sheet1.Cells[31, intCollnTyp].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG;
                sprLTCG_Sheet1.Cells[33, intCollnTyp].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F;
                sprLTCG_Sheet1.Cells[34, intCollnTyp].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets;
            }
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48 == null))
            {
                sprLTCG_Sheet1.Cells[36, intCollnTyp].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit;
                sprLTCG_Sheet1.Cells[37, intCollnTyp].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F;
                sprLTCG_Sheet1.Cells[38, intCollnTyp].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG;
            }
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115 == null))
            {
                foreach (var objSec112and115 in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls)
                {
                    sprLTCG_Sheet1.Cells[39, intCollnTyp].Text = objSec112and115.SectionCode;
                    sprLTCG_Sheet1.Cells[41, intCollnTyp].Text = Conversions.ToString(objSec112and115.FullValueConsdRecvUnqshr);
                    sprLTCG_Sheet1.Cells[42, intCollnTyp].Text = Conversions.ToString(objSec112and115.FairMrktValueUnqshr);
                    sprLTCG_Sheet1.Cells[43, intCollnTyp].Text = Conversions.ToString(objSec112and115.FullValueConsdSec50CA);
                    sprLTCG_Sheet1.Cells[44, intCollnTyp].Text = Conversions.ToString(objSec112and115.FullValueConsdOthUnqshr);
                    sprLTCG_Sheet1.Cells[45, intCollnTyp].Text = Conversions.ToString(objSec112and115.FullConsideration);
                    sprLTCG_Sheet1.Cells[47, intCollnTyp].Text = Conversions.ToString(objSec112and115.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[48, intCollnTyp].Text = Conversions.ToString(objSec112and115.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[49, intCollnTyp].Text = Conversions.ToString(objSec112and115.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[50, intCollnTyp].Text = Conversions.ToString(objSec112and115.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[51, intCollnTyp].Value = objSec112and115.BalanceCG;
                    sprLTCG_Sheet1.Cells[52, intCollnTyp].Text = Conversions.ToString(objSec112and115.DeductionUs54F);
                    sprLTCG_Sheet1.Cells[53, intCollnTyp].Text = Conversions.ToString(objSec112and115.CapgainonAssets);
                }
            }
            sprLTCG_Sheet1.Cells[65, intCollnTyp].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG;
            sprLTCG_Sheet1.Cells[67, intCollnTyp].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F;
            sprLTCG_Sheet1.Cells[68, intCollnTyp].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets;
            sprLTCG_Sheet1.Cells[70, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset);
            sprLTCG_Sheet1.Cells[71, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115);
            sprLTCG_Sheet1.Cells[72, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset);
            sprLTCG_Sheet1.Cells[73, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleOtherSpecAsset);
            sprLTCG_Sheet1.Cells[74, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednOtherSpecAssetus115);
            sprLTCG_Sheet1.Cells[75, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalOtherthanSpecAsset);
            sprLTCG_Sheet1.Cells[78, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdRecvUnqshr);
            sprLTCG_Sheet1.Cells[79, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FairMrktValueUnqshr);
            sprLTCG_Sheet1.Cells[80, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdSec50CA);
            sprLTCG_Sheet1.Cells[81, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdOthUnqshr);
            sprLTCG_Sheet1.Cells[82, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullConsideration);
            sprLTCG_Sheet1.Cells[84, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[85, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[86, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[87, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[88, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductionUs54F);
            sprLTCG_Sheet1.Cells[89, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductionUs54F);
            sprLTCG_Sheet1.Cells[90, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.CapgainonAssets);
            sprLTCG_Sheet1.Cells[91, intCollnTyp].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag;
            i = (short)0;
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg == null))
            {
                foreach (var objBfLosesCg in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    if (i >= sprDeduct7_Sheet1.RowCount - 1)
                    {
                        sprDeduct7_Sheet1.RowCount = sprDeduct7_Sheet1.RowCount + 1;
                    }
                    sprDeduct7_Sheet1.Cells[i, 0].Text = objBfLosesCg.PrvYrInWhichAsstTrnsfrd;
                    sprDeduct7_Sheet1.Cells[i, 1].Text = objBfLosesCg.SectionClmd;
                    sprDeduct7_Sheet1.Cells[i, 2].Text = objBfLosesCg.YrInWhichAssetAcq;
                    sprDeduct7_Sheet1.Cells[i, 3].Value = Conversion.Val(objBfLosesCg.AmtUtilized);
                    sprDeduct7_Sheet1.Cells[i, 4].Value = Conversion.Val(objBfLosesCg.AmtUnutilized);
                    i = (short)(i + 1);
                }
            }
            sprLTCG_Sheet1.Cells[93, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[94, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[95, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG);
            sprLTCG_Sheet1.Cells[96, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A);
            sprLTCG_Sheet1.Cells[97, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG10Per);
            sprLTCG_Sheet1.Cells[98, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG20Per);
            i = (short)0;
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA == null))
            {
                foreach (var objDtaa in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls)
                {
                    if (i >= sprDeduct8_Sheet1.RowCount - 1)
                    {
                        sprDeduct8_Sheet1.RowCount = sprDeduct8_Sheet1.RowCount + 1;
                    }
                    sprDeduct8_Sheet1.Cells[i, 0].Value = objDtaa.DTAAamt;
                    sprDeduct8_Sheet1.Cells[i, 1].Text = objDtaa.ItemNoincl;
                    sprDeduct8_Sheet1.Cells[i, 2].Text = objDtaa.CountryName;
                    sprDeduct8_Sheet1.Cells[i, 3].Text = objDtaa.CountryCodeExcludingIndia;
                    sprDeduct8_Sheet1.Cells[i, 4].Text = objDtaa.DTAAarticle;
                    sprDeduct8_Sheet1.Cells[i, 5].Value = Conversion.Val(objDtaa.RateAsPerTreaty);
                    sprDeduct8_Sheet1.Cells[i, 6].Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(objDtaa.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No")));
                    sprDeduct8_Sheet1.Cells[i, 7].Value = Conversion.Val(objDtaa.SecITAct);
                    sprDeduct8_Sheet1.Cells[i, 8].Value = Conversion.Val(objDtaa.RateAsPerITAct);
                    sprDeduct8_Sheet1.Cells[i, 9].Value = Conversion.Val(objDtaa.ApplicableRate);
                    i = (short)(i + 1);
                }
            }
            sprLTCG_Sheet1.Cells[99, intCollnTyp].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg);
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg);
            txtTotalLTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalLTCG);
            btnLTCG7_Click(RuntimeHelpers.GetObjectValue(new object()), new EventArgs());
            btnLTCG8_Click(RuntimeHelpers.GetObjectValue(new object()), new EventArgs());
        }
    }
}
