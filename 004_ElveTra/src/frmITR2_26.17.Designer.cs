using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        private void ImportLTCG23(ref BriteRex.API21.ITR2_26MainJson objJSon)
        {
            short i = 0;
            short j = 4;
            if (!global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild))
            {
                try
                {
                    foreach (var objSaleOfLandJSon in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls)
                    {
                        if (Conversion.Val(i) + 4 >= sprLTCGLand_Sheet1.ColumnCount)
                        {
                            sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
                            TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                        }
                        if (Information.IsDate(objSaleOfLandJSon.DateofPurchase))
                        {
                            sprLTCGLand_Sheet1.Cells[22, ((int)Conversion.Val(i) + 4)].Text = Strings.Format(Conversions.ToDate(objSaleOfLandJSon.DateofPurchase), "dd/MM/yyyy");
                        }

                        if (Information.IsDate(objSaleOfLandJSon.DateofSale))
                        {
                            sprLTCGLand_Sheet1.Cells[23, ((int)Conversion.Val(i) + 4)].Text = Strings.Format(Conversions.ToDate(objSaleOfLandJSon.DateofSale), "dd/MM/yyyy");
                        }

                        sprLTCGLand_Sheet1.Cells[2, ((int)Conversion.Val(i) + 4)].Value = objSaleOfLandJSon.FullConsideration;
                        sprLTCGLand_Sheet1.Cells[3, ((int)Conversion.Val(i) + 4)].Value = objSaleOfLandJSon.PropertyValuation;
                        sprLTCGLand_Sheet1.Cells[4, ((int)Conversion.Val(i) + 4)].Value = objSaleOfLandJSon.FullConsideration50C;
                        sprLTCGLand_Sheet1.Cells[6, ((int)Conversion.Val(i) + 4)].Value = objSaleOfLandJSon.AquisitCost;
                        sprLTCGLand_Sheet1.Cells[7, ((int)Conversion.Val(i) + 4)].Value = objSaleOfLandJSon.AquisitCostIndex;

                        var dblImproveCost = 0.0d;
                        var dblImproveIndex = 0.0d;
                        if (!global::Microsoft.VisualBasic.Information.IsNothing(objSaleOfLandJSon.CostOfImprovements) && !global::Microsoft.VisualBasic.Information.IsNothing(objSaleOfLandJSon.CostOfImprovements.CostOfImprovementsDtls))
                        {
                            try
                            {
                                foreach (var objLandLng in objSaleOfLandJSon.CostOfImprovements.CostOfImprovementsDtls)
                                {
                                    var dtrow = dtLTCG_Improve.NewRow();
                                    dtrow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtrow["AY"] = TPITRMod1.strAY;
                                    dtrow["Description"] = "LTCG_ImproveIndex";
                                    dtrow["Col1"] = Conversion.Val(i) + 1;
                                    dtrow["Col2"] = objLandLng.ImproveCost;
                                    dblImproveCost = dblImproveCost + objLandLng.ImproveCost;
                                    dtrow["Col3"] = objLandLng.ImproveDate;
                                    dtrow["Col4"] = objLandLng.CostOfImpIndex;
                                    dblImproveIndex = dblImproveIndex + objLandLng.CostOfImpIndex;
                                    dtrow["ITRType"] = "ITR-2";
                                    dtLTCG_Improve.Rows.Add(dtrow);
                                }
                            }
                            finally
                            {
                            }
                        }

                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[23, ((int)Conversion.Val(i) + 4)].Text))
                        {
                            if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, ((int)Conversion.Val(i) + 4)].Text), Conversions.ToDate("23/07/2024")) >= 0)
                            {
                                sprLTCGLand_Sheet1.Cells[8, ((int)Conversion.Val(i) + 4)].Value = dblImproveCost;
                                sprLTCGLand_Sheet1.Cells[24, ((int)Conversion.Val(i) + 4)].Value = dblImproveIndex;
                            }
                            else
                            {
                                sprLTCGLand_Sheet1.Cells[8, ((int)Conversion.Val(i) + 4)].Value = dblImproveIndex;
                            }
                        }

                        sprLTCGLand_Sheet1.Cells[9, ((int)Conversion.Val(i) + 4)].Value = objSaleOfLandJSon.ExpOnTrans;
                        sprLTCGLand_Sheet1.Cells[10, ((int)Conversion.Val(i) + 4)].Value = objSaleOfLandJSon.TotalDedn;
                        sprLTCGLand_Sheet1.Cells[11, ((int)Conversion.Val(i) + 4)].Value = objSaleOfLandJSon.TotalDednForEiB;
                        sprLTCGLand_Sheet1.Cells[12, ((int)Conversion.Val(i) + 4)].Value = Conversion.Val(objSaleOfLandJSon.Balance);

                        var intDeductRow = 0;
                        if (!global::Microsoft.VisualBasic.Information.IsNothing(objSaleOfLandJSon.ExemptionOrDednUs54))
                        {
                            if (!global::Microsoft.VisualBasic.Information.IsNothing(objSaleOfLandJSon.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                            {
                                try
                                {
                                    foreach (var objDeduct in objSaleOfLandJSon.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                    {
                                        intDeductRow = Convert.ToInt16(sprLTCGDeduct1_Sheet1.NonEmptyRowCount);
                                        if (intDeductRow < 0)
                                        {
                                            intDeductRow = 0;
                                        }

                                        if (intDeductRow >= sprLTCGDeduct1_Sheet1.RowCount - 1)
                                        {
                                            sprLTCGDeduct1_Sheet1.RowCount = sprLTCGDeduct1_Sheet1.RowCount + 1;
                                        }

                                        sprLTCGDeduct1_Sheet1.Cells[intDeductRow, 0].Value = Conversion.Val(i) + 1;
                                        sprLTCGDeduct1_Sheet1.Cells[intDeductRow, 1].Value = objDeduct.ExemptionSecCode;
                                        sprLTCGDeduct1_Sheet1.Cells[intDeductRow, 2].Text = Conversions.ToString(objDeduct.ExemptionAmount);
                                        intDeductRow = Convert.ToInt16(intDeductRow + 1);
                                    }
                                }
                                finally
                                {
                                }
                            }

                            var btnDetails = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            if (Conversion.Val(objSaleOfLandJSon.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
                            {
                                btnDetails.Text = "Details";
                            }
                            else
                            {
                                btnDetails.Text = Conversions.ToString(Conversion.Val(objSaleOfLandJSon.ExemptionOrDednUs54.ExemptionGrandTotal));
                            }

                            sprLTCGLand_Sheet1.Cells[14, ((int)Conversion.Val(i) + 4)].Value = Conversion.Val(objSaleOfLandJSon.ExemptionOrDednUs54.ExemptionGrandTotal);
                            sprLTCGLand_Sheet1.Cells[14, ((int)Conversion.Val(i) + 4)].CellType = btnDetails;
                        }

                        sprLTCGLand_Sheet1.Cells[15, ((int)Conversion.Val(i) + 4)].Value = Conversion.Val(objSaleOfLandJSon.LTCGonImmvblPrprty);
                        sprLTCGLand_Sheet1.Cells[16, ((int)Conversion.Val(i) + 4)].Value = Conversion.Val(objSaleOfLandJSon.LTCGonImmvblPrprtyBE);
                        sprLTCGLand_Sheet1.Cells[18, ((int)Conversion.Val(i) + 4)].Value = Conversion.Val(objSaleOfLandJSon.TaxSec1121aiiB);
                        sprLTCGLand_Sheet1.Cells[19, ((int)Conversion.Val(i) + 4)].Value = Conversion.Val(objSaleOfLandJSon.TaxSec1121a);
                        sprLTCGLand_Sheet1.Cells[20, ((int)Conversion.Val(i) + 4)].Value = Conversion.Val(objSaleOfLandJSon.ExcessAmtSec1121a);

                        var intBuyerRow = 0;
                        if (!global::Microsoft.VisualBasic.Information.IsNothing(objSaleOfLandJSon.TrnsfImmblPrprty))
                        {
                            intBuyerRow = Convert.ToInt16(sprLTCGBuyer_Sheet1.NonEmptyRowCount);
                            if (intBuyerRow < 0)
                            {
                                intBuyerRow = 0;
                            }

                            try
                            {
                                foreach (var objTrnsfImmblPrprtyDtls in objSaleOfLandJSon.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                {
                                    if (intBuyerRow >= sprLTCGBuyer_Sheet1.RowCount - 1)
                                    {
                                        sprLTCGBuyer_Sheet1.RowCount = sprLTCGBuyer_Sheet1.RowCount + 1;
                                    }

                                    sprLTCGBuyer_Sheet1.Cells[intBuyerRow, 0].Value = Conversion.Val(i) + 1;
                                    sprLTCGBuyer_Sheet1.Cells[intBuyerRow, 1].Value = objTrnsfImmblPrprtyDtls.NameOfBuyer;
                                    sprLTCGBuyer_Sheet1.Cells[intBuyerRow, 2].Text = objTrnsfImmblPrprtyDtls.PANofBuyer;
                                    sprLTCGBuyer_Sheet1.Cells[intBuyerRow, 3].Text = objTrnsfImmblPrprtyDtls.AaadhaarOfBuyer;
                                    sprLTCGBuyer_Sheet1.Cells[intBuyerRow, 4].Value = objTrnsfImmblPrprtyDtls.PercentageShare;
                                    sprLTCGBuyer_Sheet1.Cells[intBuyerRow, 5].Value = objTrnsfImmblPrprtyDtls.Amount;
                                    sprLTCGBuyer_Sheet1.Cells[intBuyerRow, 6].Value = objTrnsfImmblPrprtyDtls.AddressOfProperty;
                                    sprLTCGBuyer_Sheet1.Cells[intBuyerRow, 7].Value = objTrnsfImmblPrprtyDtls.PinCode;
                                    sprLTCGBuyer_Sheet1.Cells[intBuyerRow, 8].Value = TPITRMod1.DecodeState(objTrnsfImmblPrprtyDtls.StateCode);
                                    intBuyerRow = Convert.ToInt16(intBuyerRow + 1);
                                }
                            }
                            finally
                            {
                            }
                        }

                        i = Convert.ToInt16(i + 1);
                    }
                }
                finally
                {
                }

                sprLTCGLand_Change(null, null);
            }

            if (!global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable))
            {
                try
                {
                    foreach (var objProviso12 in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable)
                    {
                        sprLTCG_Sheet1.Cells[1, j].Value = objProviso12.Proviso112Applicabledtls.FullConsideration;
                        sprLTCG_Sheet1.Cells[3, j].Text = Conversions.ToString(objProviso12.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                        sprLTCG_Sheet1.Cells[4, j].Text = Conversions.ToString(objProviso12.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                        sprLTCG_Sheet1.Cells[5, j].Text = Conversions.ToString(objProviso12.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                        sprLTCG_Sheet1.Cells[6, j].Text = Conversions.ToString(objProviso12.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                        sprLTCG_Sheet1.Cells[7, j].Text = Conversions.ToString(objProviso12.Proviso112Applicabledtls.BalanceCG);
                        sprLTCG_Sheet1.Cells[8, j].Text = Conversions.ToString(objProviso12.Proviso112Applicabledtls.DeductionUs54F);
                        sprLTCG_Sheet1.Cells[9, j].Text = Conversions.ToString(objProviso12.Proviso112Applicabledtls.CapgainonAssets);
                    }
                }
                finally
                {
                }
            }

            if (!global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A))
            {
                sprLTCG_Sheet1.Cells[11, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG;
                sprLTCG_Sheet1.Cells[12, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F;
                sprLTCG_Sheet1.Cells[13, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets;
            }

            if (!global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48))
            {
                sprLTCG_Sheet1.Cells[15, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit;
                sprLTCG_Sheet1.Cells[16, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F;
                sprLTCG_Sheet1.Cells[17, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG;
            }

            if (!global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115))
            {
                try
                {
                    foreach (var objNRI12115 in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls)
                    {
                        sprLTCG_Sheet1.Cells[18, j].Text = objNRI12115.SectionCode;
                        sprLTCG_Sheet1.Cells[20, j].Text = Conversions.ToString(objNRI12115.FullValueConsdRecvUnqshr);
                        sprLTCG_Sheet1.Cells[21, j].Text = Conversions.ToString(objNRI12115.FairMrktValueUnqshr);
                        sprLTCG_Sheet1.Cells[22, j].Text = Conversions.ToString(objNRI12115.FullValueConsdSec50CA);
                        sprLTCG_Sheet1.Cells[23, j].Text = Conversions.ToString(objNRI12115.FullValueConsdOthUnqshr);
                        sprLTCG_Sheet1.Cells[24, j].Text = Conversions.ToString(objNRI12115.FullConsideration);
                        sprLTCG_Sheet1.Cells[26, j].Text = Conversions.ToString(objNRI12115.DeductSec48.AquisitCost);
                        sprLTCG_Sheet1.Cells[27, j].Text = Conversions.ToString(objNRI12115.DeductSec48.ImproveCost);
                        sprLTCG_Sheet1.Cells[28, j].Text = Conversions.ToString(objNRI12115.DeductSec48.ExpOnTrans);
                        sprLTCG_Sheet1.Cells[29, j].Text = Conversions.ToString(objNRI12115.DeductSec48.TotalDedn);
                        sprLTCG_Sheet1.Cells[30, j].Value = objNRI12115.BalanceCG;
                        sprLTCG_Sheet1.Cells[31, j].Text = Conversions.ToString(objNRI12115.DeductionUs54F);
                        sprLTCG_Sheet1.Cells[32, j].Text = Conversions.ToString(objNRI12115.CapgainonAssets);
                    }
                }
                finally
                {
                }
            }

            sprLTCG_Sheet1.Cells[34, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG;
            sprLTCG_Sheet1.Cells[35, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F;
            sprLTCG_Sheet1.Cells[36, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets;
            sprLTCG_Sheet1.Cells[38, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset);
            sprLTCG_Sheet1.Cells[39, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115);
            sprLTCG_Sheet1.Cells[40, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset);

            if (!global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls) && !global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA))
            {
                sprLTCG_Sheet1.Cells[43, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr);
                sprLTCG_Sheet1.Cells[44, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr);
                sprLTCG_Sheet1.Cells[45, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA);
                sprLTCG_Sheet1.Cells[46, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr);
                sprLTCG_Sheet1.Cells[47, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullConsideration);
                sprLTCG_Sheet1.Cells[49, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost);
                sprLTCG_Sheet1.Cells[50, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost);
                sprLTCG_Sheet1.Cells[51, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans);
                sprLTCG_Sheet1.Cells[52, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn);
                sprLTCG_Sheet1.Cells[53, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductionUs54F);
                sprLTCG_Sheet1.Cells[54, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductionUs54F);
                sprLTCG_Sheet1.Cells[55, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets);
            }

            sprLTCG_Sheet1.Cells[56, j].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag, "Y", false) == 0, "Yes", "No"));
            i = 0;
            if (!global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg))
            {
                try
                {
                    foreach (var objUnutilizedCgPrvYrDtls in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls)
                    {
                        if (i >= Convert.ToInt16(sprDeduct7_Sheet1.RowCount - 1))
                        {
                            sprDeduct7_Sheet1.RowCount = sprDeduct7_Sheet1.RowCount + 1;
                        }

                        sprDeduct7_Sheet1.Cells[i, 0].Text = objUnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd;
                        sprDeduct7_Sheet1.Cells[i, 1].Text = objUnutilizedCgPrvYrDtls.SectionClmd;
                        sprDeduct7_Sheet1.Cells[i, 2].Text = objUnutilizedCgPrvYrDtls.YrInWhichAssetAcq;
                        sprDeduct7_Sheet1.Cells[i, 3].Value = Conversion.Val(objUnutilizedCgPrvYrDtls.AmtUtilized);
                        sprDeduct7_Sheet1.Cells[i, 4].Value = Conversion.Val(objUnutilizedCgPrvYrDtls.AmtUnutilized);
                        i = Convert.ToInt16(i + 1);
                    }
                }
                finally
                {
                }
            }

            sprLTCG_Sheet1.Cells[58, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[59, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[60, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG);
            sprLTCG_Sheet1.Cells[61, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A12_5Per);
            sprLTCG_Sheet1.Cells[62, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG12_5Per);

            i = 0;
            if (!global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA))
            {
                try
                {
                    foreach (var objNRIDTAADtls in objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls)
                    {
                        if (objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls.Count >= Convert.ToInt16(sprDeduct8_Sheet1.RowCount - 1))
                        {
                            sprDeduct8_Sheet1.RowCount = sprDeduct8_Sheet1.RowCount + 1;
                        }

                        sprDeduct8_Sheet1.Cells[i, 0].Value = objNRIDTAADtls.DTAAamt;
                        sprDeduct8_Sheet1.Cells[i, 1].Text = objNRIDTAADtls.ItemNoincl;
                        sprDeduct8_Sheet1.Cells[i, 2].Text = objNRIDTAADtls.CountryName;
                        sprDeduct8_Sheet1.Cells[i, 3].Text = objNRIDTAADtls.CountryCodeExcludingIndia;
                        sprDeduct8_Sheet1.Cells[i, 4].Text = objNRIDTAADtls.DTAAarticle;
                        sprDeduct8_Sheet1.Cells[i, 5].Value = Conversion.Val(objNRIDTAADtls.RateAsPerTreaty);
                        sprDeduct8_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objNRIDTAADtls.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                        sprDeduct8_Sheet1.Cells[i, 7].Value = Conversion.Val(objNRIDTAADtls.SecITAct);
                        sprDeduct8_Sheet1.Cells[i, 8].Value = Conversion.Val(objNRIDTAADtls.RateAsPerITAct);
                        sprDeduct8_Sheet1.Cells[i, 9].Value = Conversion.Val(objNRIDTAADtls.ApplicableRate);
                        i = Convert.ToInt16(i + 1);
                    }
                }
                finally
                {
                }
            }

            sprLTCG_Sheet1.Cells[63, j].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg);
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg);
            if (!global::Microsoft.VisualBasic.Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares))
            {
                sprLTCG_Sheet1.Cells[64, j].Value = objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
            }

            txtTotalLTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.LongTermCapGain23.TotalLTCG);

            btnLTCG7_Click(RuntimeHelpers.GetObjectValue(new object()), new EventArgs());
            btnLTCG8_Click(RuntimeHelpers.GetObjectValue(new object()), new EventArgs());
        }
    }
}
