using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic; 
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using BriteRex.API21;
using Newtonsoft.Json;

namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        private void ImportLTCG23(ref ITR2U_24MainJson objJSon)
        {
            short intColSaleLand = 0;
            short intJ;
            short intPos = 4;
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild == null))
            {
                foreach (ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson _SaleofLandBuildDtls in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    if ((intColSaleLand + 4) >= sprLTCGLand_Sheet1.ColumnCount)
                    {
                        sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
                        TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                    }
                    if (Information.IsDate(_SaleofLandBuildDtls.DateofPurchase))
                        sprLTCGLand_Sheet1.Cells[15, intColSaleLand + 4].Text = Strings.Format(Conversions.ToDate(_SaleofLandBuildDtls.DateofPurchase), "dd/MM/yyyy");
                    if (Information.IsDate(_SaleofLandBuildDtls.DateofSale))
                        sprLTCGLand_Sheet1.Cells[16, intColSaleLand + 4].Text = Strings.Format(Conversions.ToDate(_SaleofLandBuildDtls.DateofSale), "dd/MM/yyyy");
                    sprLTCGLand_Sheet1.Cells[2, intColSaleLand + 4].Value = _SaleofLandBuildDtls.FullConsideration;
                    sprLTCGLand_Sheet1.Cells[3, intColSaleLand + 4].Value = _SaleofLandBuildDtls.PropertyValuation;
                    sprLTCGLand_Sheet1.Cells[4, intColSaleLand + 4].Value = _SaleofLandBuildDtls.FullConsideration50C;
                    sprLTCGLand_Sheet1.Cells[6, intColSaleLand + 4].Value = _SaleofLandBuildDtls.AquisitCost;
                    sprLTCGLand_Sheet1.Cells[7, intColSaleLand + 4].Value = _SaleofLandBuildDtls.AquisitCostIndex;
                    sprLTCGLand_Sheet1.Cells[8, intColSaleLand + 4].Value = _SaleofLandBuildDtls.ImproveCost;
                    if (!(_SaleofLandBuildDtls.CostOfImprovements == null))
                    {
                        if (!(_SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls == null))
                        {
                            foreach (ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson _CostOfImprovements in _SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls)
                            {
                                DataRow dtrow = dtLTCG_Improve.NewRow();
                                dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtrow["AY"] = TPITRMod1.strAY;
                                dtrow["Description"] = "LTCG_ImproveIndex";
                                dtrow["Col1"] = _CostOfImprovements.slno;
                                dtrow["Col2"] = _CostOfImprovements.ImproveCost;
                                dtrow["Col3"] = _CostOfImprovements.ImproveDate;
                                dtrow["Col4"] = _CostOfImprovements.CostOfImpIndex;
                                dtrow["ITRType"] = "ITR-2";
                                dtLTCG_Improve.Rows.Add(dtrow);
                            }
                        }
                    }
                    sprLTCGLand_Sheet1.Cells[9, intColSaleLand + 4].Value = _SaleofLandBuildDtls.ExpOnTrans;
                    sprLTCGLand_Sheet1.Cells[10, intColSaleLand + 4].Value = _SaleofLandBuildDtls.TotalDedn;
                    sprLTCGLand_Sheet1.Cells[11, intColSaleLand + 4].Value = Conversion.Val(_SaleofLandBuildDtls.Balance);
                    intJ = 0;
                    if (!(_SaleofLandBuildDtls.ExemptionOrDednUs54 == null))
                    {
                        if (!(_SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls == null))
                        {
                            foreach (ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson _ExemptionOrDednUs54 in _SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                            {
                                intJ = (short)sprLTCGDeduct1_Sheet1.NonEmptyRowCount;
                                if (intJ < 0)
                                    intJ = 0;
                                if (intJ >= (sprLTCGDeduct1_Sheet1.RowCount - 1))
                                    sprLTCGDeduct1_Sheet1.RowCount = sprLTCGDeduct1_Sheet1.RowCount + 1;
                                sprLTCGDeduct1_Sheet1.Cells[intJ, 0].Value = intColSaleLand + 1;
                                sprLTCGDeduct1_Sheet1.Cells[intJ, 1].Value = _ExemptionOrDednUs54.ExemptionSecCode;
                                sprLTCGDeduct1_Sheet1.Cells[intJ, 2].Text = Conversions.ToString(_ExemptionOrDednUs54.ExemptionAmount);
                                intJ = (short)(intJ + 1);
                            }
                        }
                        var cellbutton = new ButtonCellType();
                        if (Conversion.Val(_SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                            cellbutton.Text = "Details";
                        else
                            cellbutton.Text = Conversions.ToString(Conversion.Val(_SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal));
                        sprLTCGLand_Sheet1.Cells[12, intColSaleLand + 4].Value = Conversion.Val(_SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal);
                        sprLTCGLand_Sheet1.Cells[12, intColSaleLand + 4].CellType = cellbutton;
                    }
                    sprLTCGLand_Sheet1.Cells[13, intColSaleLand + 4].Value = Conversion.Val(_SaleofLandBuildDtls.LTCGonImmvblPrprty);
                    // TRANSFER OF SPECIFIED ASSET
                    intJ = 0;
                    if (!(_SaleofLandBuildDtls.TrnsfImmblPrprty == null))
                    {
                        intJ = (short)sprLTCGBuyer_Sheet1.NonEmptyRowCount;
                        if (intJ < 0)
                            intJ = 0;
                        foreach (ITR2U_24MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson _TrnsfImmblPrprtyDtls in _SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                        {
                            if (intJ >= (sprLTCGBuyer_Sheet1.RowCount - 1))
                                sprLTCGBuyer_Sheet1.RowCount = sprLTCGBuyer_Sheet1.RowCount + 1;

                            sprLTCGBuyer_Sheet1.Cells[intJ, 0].Value = intColSaleLand + 1;
                            sprLTCGBuyer_Sheet1.Cells[intJ, 1].Value = _TrnsfImmblPrprtyDtls.NameOfBuyer;
                            sprLTCGBuyer_Sheet1.Cells[intJ, 2].Text = _TrnsfImmblPrprtyDtls.PANofBuyer;
                            sprLTCGBuyer_Sheet1.Cells[intJ, 3].Text = _TrnsfImmblPrprtyDtls.AaadhaarOfBuyer;
                            sprLTCGBuyer_Sheet1.Cells[intJ, 4].Value = _TrnsfImmblPrprtyDtls.PercentageShare;
                            sprLTCGBuyer_Sheet1.Cells[intJ, 5].Value = _TrnsfImmblPrprtyDtls.Amount;
                            sprLTCGBuyer_Sheet1.Cells[intJ, 6].Value = _TrnsfImmblPrprtyDtls.AddressOfProperty;
                            sprLTCGBuyer_Sheet1.Cells[intJ, 7].Value = _TrnsfImmblPrprtyDtls.PinCode;
                            sprLTCGBuyer_Sheet1.Cells[intJ, 8].Value = TPITRMod1.DecodeState(_TrnsfImmblPrprtyDtls.StateCode);
                            intJ = (short)(intJ + 1);
                        }
                    }
                    intColSaleLand = (short)(intColSaleLand + 1);
                }
            }
            sprLTCG_Sheet1.Cells[1, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.FullConsideration);
            sprLTCG_Sheet1.Cells[3, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[4, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[5, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[6, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[7, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.BalanceCG);
            sprLTCG_Sheet1.Cells[8, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductionUs54F);
            sprLTCG_Sheet1.Cells[9, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.CapgainonAssets);

            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable == null))
            {
                foreach (ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson _Proviso112Applicable in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable)
                {
                    if (_Proviso112Applicable.Proviso112SectionCode == "5ACA1b")
                    {
                        sprLTCG_Sheet1.Cells[10, intPos].Text = "GDR of an Indian company reffered in sec.115ACA";
                    }
                    else if (_Proviso112Applicable.Proviso112SectionCode == "22")
                    {
                        sprLTCG_Sheet1.Cells[10, intPos].Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without";
                    }
                    sprLTCG_Sheet1.Cells[11, intPos].Value = _Proviso112Applicable.Proviso112Applicabledtls.FullConsideration;
                    sprLTCG_Sheet1.Cells[13, intPos].Text = Conversions.ToString(_Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[14, intPos].Text = Conversions.ToString(_Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[15, intPos].Text = Conversions.ToString(_Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[16, intPos].Text = Conversions.ToString(_Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[17, intPos].Text = Conversions.ToString(_Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
                    sprLTCG_Sheet1.Cells[18, intPos].Text = Conversions.ToString(_Proviso112Applicable.Proviso112Applicabledtls.DeductionUs54F);
                    sprLTCG_Sheet1.Cells[19, intPos].Text = Conversions.ToString(_Proviso112Applicable.Proviso112Applicabledtls.CapgainonAssets);
                }
            }
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A == null))
            {
                sprLTCG_Sheet1.Cells[31, intPos].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG;
                sprLTCG_Sheet1.Cells[33, intPos].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F;
                sprLTCG_Sheet1.Cells[34, intPos].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets;
            }
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48 == null))
            {
                sprLTCG_Sheet1.Cells[36, intPos].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit;
                sprLTCG_Sheet1.Cells[37, intPos].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F;
                sprLTCG_Sheet1.Cells[38, intPos].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG;
            }
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115 == null))
            {
                foreach (ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson _NRIOnSec112and115Dtls in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls)
                {
                    sprLTCG_Sheet1.Cells[39, intPos].Text = _NRIOnSec112and115Dtls.SectionCode;
                    sprLTCG_Sheet1.Cells[41, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FullValueConsdRecvUnqshr);
                    sprLTCG_Sheet1.Cells[42, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FairMrktValueUnqshr);
                    sprLTCG_Sheet1.Cells[43, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FullValueConsdSec50CA);
                    sprLTCG_Sheet1.Cells[44, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FullValueConsdOthUnqshr);
                    sprLTCG_Sheet1.Cells[45, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.FullConsideration);
                    sprLTCG_Sheet1.Cells[47, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[48, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[49, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[50, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[51, intPos].Value = _NRIOnSec112and115Dtls.BalanceCG;
                    sprLTCG_Sheet1.Cells[52, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.DeductionUs54F);
                    sprLTCG_Sheet1.Cells[53, intPos].Text = Conversions.ToString(_NRIOnSec112and115Dtls.CapgainonAssets);
                }
            }
            sprLTCG_Sheet1.Cells[65, intPos].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG;
            sprLTCG_Sheet1.Cells[67, intPos].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F;
            sprLTCG_Sheet1.Cells[68, intPos].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets;
            sprLTCG_Sheet1.Cells[70, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset);
            sprLTCG_Sheet1.Cells[71, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115);
            sprLTCG_Sheet1.Cells[72, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset);
            sprLTCG_Sheet1.Cells[73, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleOtherSpecAsset);
            sprLTCG_Sheet1.Cells[74, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednOtherSpecAssetus115);
            sprLTCG_Sheet1.Cells[75, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalOtherthanSpecAsset);
            sprLTCG_Sheet1.Cells[78, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdRecvUnqshr);
            sprLTCG_Sheet1.Cells[79, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FairMrktValueUnqshr);
            sprLTCG_Sheet1.Cells[80, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdSec50CA);
            sprLTCG_Sheet1.Cells[81, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdOthUnqshr);
            sprLTCG_Sheet1.Cells[82, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullConsideration);
            sprLTCG_Sheet1.Cells[84, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[85, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[86, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[87, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[88, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductionUs54F);
            sprLTCG_Sheet1.Cells[89, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductionUs54F);
            sprLTCG_Sheet1.Cells[90, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.CapgainonAssets);

            sprLTCG_Sheet1.Cells[91, intPos].Text = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag;
            intJ = 0;
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg == null))
            {
                foreach (ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson _UnutilizedCgPrvYrDtls in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    if (intJ >= (sprDeduct7_Sheet1.RowCount - 1))
                        sprDeduct7_Sheet1.RowCount = sprDeduct7_Sheet1.RowCount + 1;
                    sprDeduct7_Sheet1.Cells[intJ, 0].Text = _UnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd;
                    sprDeduct7_Sheet1.Cells[intJ, 1].Text = _UnutilizedCgPrvYrDtls.SectionClmd;
                    sprDeduct7_Sheet1.Cells[intJ, 2].Text = _UnutilizedCgPrvYrDtls.YrInWhichAssetAcq;
                    sprDeduct7_Sheet1.Cells[intJ, 3].Value = Conversion.Val(_UnutilizedCgPrvYrDtls.AmtUtilized);
                    sprDeduct7_Sheet1.Cells[intJ, 4].Value = Conversion.Val(_UnutilizedCgPrvYrDtls.AmtUnutilized);
                    intJ = (short)(intJ + 1);
                }
            }
            sprLTCG_Sheet1.Cells[93, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[94, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[95, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG);
            sprLTCG_Sheet1.Cells[96, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A);
            sprLTCG_Sheet1.Cells[97, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG10Per);
            sprLTCG_Sheet1.Cells[98, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG20Per);

            intJ = 0;
            var DeductionType = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA;
            if (!(DeductionType == null))
            {
                foreach (ITR2U_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson eachdt in DeductionType.NRIDTAADtls)
                {
                    if (intJ >= (sprDeduct8_Sheet1.RowCount - 1))
                        sprDeduct8_Sheet1.RowCount = sprDeduct8_Sheet1.RowCount + 1;
                    sprDeduct8_Sheet1.Cells[intJ, 0].Value = eachdt.DTAAamt;
                    sprDeduct8_Sheet1.Cells[intJ, 1].Text = eachdt.ItemNoincl;
                    sprDeduct8_Sheet1.Cells[intJ, 2].Text = eachdt.CountryName;
                    sprDeduct8_Sheet1.Cells[intJ, 3].Text = eachdt.CountryCodeExcludingIndia;
                    sprDeduct8_Sheet1.Cells[intJ, 4].Text = eachdt.DTAAarticle;
                    sprDeduct8_Sheet1.Cells[intJ, 5].Value = Conversion.Val(eachdt.RateAsPerTreaty);
                    sprDeduct8_Sheet1.Cells[intJ, 6].Text = Conversions.ToString(Interaction.IIf(eachdt.TaxRescertifiedFlag == "Y", "Yes", "No"));
                    sprDeduct8_Sheet1.Cells[intJ, 7].Value = Conversion.Val(eachdt.SecITAct);
                    sprDeduct8_Sheet1.Cells[intJ, 8].Value = Conversion.Val(eachdt.RateAsPerITAct );
                    sprDeduct8_Sheet1.Cells[intJ, 9].Value = Conversion.Val(eachdt.ApplicableRate);
                    intJ = (short)(intJ + 1);
                }
            }
            sprLTCG_Sheet1.Cells[99, intPos].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg);
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg);
            txtTotalLTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalLTCG);

            btnLTCG7_Click(RuntimeHelpers.GetObjectValue(new object() ), new EventArgs());
            btnLTCG8_Click(RuntimeHelpers.GetObjectValue( new object()), new EventArgs());
        }
    }
}
