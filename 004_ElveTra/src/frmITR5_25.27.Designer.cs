using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        private void ImportShortTermCapGain(ref ITR5Json ITR5)
        {
            if (Information.IsNothing(ITR5.ScheduleCG))
            {
                return;
            }

            if (Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain))
            {
                sprSTCG4_Change(null, null);
                btnSTCG4_Click(null, null);
                return;
            }

            if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild) && !Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
            {
                i = 4;
                foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleCGJson.ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson SaleofLandBuild in ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    if (i >= sprSTCGLand_Sheet1.ColumnCount)
                    {
                        var withBlock = sprSTCGLand_Sheet1;
                        withBlock.ColumnCount = checked(withBlock.ColumnCount + 1);
                        TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                    }

                    sprSTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(SaleofLandBuild.FullConsideration);
                    sprSTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(SaleofLandBuild.PropertyValuation);
                    sprSTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(SaleofLandBuild.FullConsideration50C);
                    sprSTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(SaleofLandBuild.Reduction48iii);
                    sprSTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(SaleofLandBuild.AquisitCost);
                    sprSTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(SaleofLandBuild.ImproveCost);
                    sprSTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(SaleofLandBuild.ExpOnTrans);
                    sprSTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(SaleofLandBuild.TotalDedn);
                    sprSTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(SaleofLandBuild.Balance);
                    if (Information.IsDate(SaleofLandBuild.DateofPurchase))
                        sprSTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(SaleofLandBuild.DateofPurchase), "dd/MM/yyyy");
                    if (Information.IsDate(SaleofLandBuild.DateofSale))
                        sprSTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(SaleofLandBuild.DateofSale), "dd/MM/yyyy");
                    if (!Information.IsNothing(SaleofLandBuild.ExemptionOrDednUs54))
                    {
                        if (!Information.IsNothing(SaleofLandBuild.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                        {
                            foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson ExemptionOrDednUs54 in SaleofLandBuild.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                            {
                                DataRow dr = dtSTCG_LandDed.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[12, i].Tag);
                                dr["Col1"] = checked(i - 3);
                                dr["Col2"] = ExemptionOrDednUs54.ExemptionSecCode;
                                dr["Col3"] = ExemptionOrDednUs54.ExemptionAmount;
                                dr["ITRType"] = "ITR-5";
                                dtSTCG_LandDed.Rows.Add(dr);
                            }
                        }

                        var buttonCellType4 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(SaleofLandBuild.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
                        {
                            buttonCellType4.Text = "Details";
                        }
                        else
                        {
                            buttonCellType4.Text = Conversions.ToString(Conversion.Val(SaleofLandBuild.ExemptionOrDednUs54.ExemptionGrandTotal));
                        }

                        sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(SaleofLandBuild.ExemptionOrDednUs54.ExemptionGrandTotal);
                        sprSTCGLand_Sheet1.Cells[12, i].CellType = buttonCellType4;
                    }

                    sprSTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(SaleofLandBuild.CapgainonAssets);
                    if (!Information.IsNothing(SaleofLandBuild.TrnsfImmblPrprty) && !Information.IsNothing(SaleofLandBuild.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
                    {
                        foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TrnsfImmblPrprtyDtls in SaleofLandBuild.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                        {
                            DataRow dr = dtSTCG_Land.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[14, i].Tag);
                            dr["Col1"] = checked(i - 3);
                            dr["Col2"] = TrnsfImmblPrprtyDtls.NameOfBuyer;
                            dr["Col3"] = TrnsfImmblPrprtyDtls.PANofBuyer;
                            dr["Col4"] = TPITRMod1.TrimSpaces(TrnsfImmblPrprtyDtls.AaadhaarOfBuyer);
                            dr["Col5"] = TrnsfImmblPrprtyDtls.PercentageShare;
                            dr["Col6"] = TrnsfImmblPrprtyDtls.Amount;
                            dr["Col7"] = TrnsfImmblPrprtyDtls.AddressOfProperty;
                            dr["Col8"] = TPITRMod1.TrimSpaces(Conversions.ToString(TrnsfImmblPrprtyDtls.PinCode));
                            dr["Col9"] = TPITRMod1.DecodeState(TrnsfImmblPrprtyDtls.StateCode);
                            dr["ITRType"] = "ITR-5";
                            dtSTCG_Land.Rows.Add(dr);
                        }
                    }

                    checked { i += 1; }
                }
            }

            int col1 = 4;
            sprSTCG_Sheet1.Cells[1, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
            sprSTCG_Sheet1.Cells[2, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
            sprSTCG_Sheet1.Cells[3, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);
            if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT))
            {
                foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleCGJson.ShortTermCapGainJSon.EquityMFonSTTJson EquityMFonSTT in ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                {
                    string SectionCode = EquityMFonSTT.MFSectionCode;
                    switch (SectionCode)
                    {
                        case "1A":
                            {
                                sprSTCG_Sheet1.Cells[4, col1].Text = "111A (For Others)";
                                break;
                            }

                        case "5AD1biip":
                            {
                                sprSTCG_Sheet1.Cells[4, col1].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                                break;
                            }

                        default:
                            {
                                sprSTCG_Sheet1.Cells[4, col1].Text = "";
                                break;
                            }
                    }

                    if (!Information.IsNothing(EquityMFonSTT.EquityMFonSTTDtls_BE))
                    {
                        sprSTCG_Sheet1.Cells[5, col1].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls_BE.FullConsideration);
                        if (!Information.IsNothing(EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48))
                        {
                            sprSTCG_Sheet1.Cells[7, col1].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48.Reduction48iii);
                            sprSTCG_Sheet1.Cells[8, col1].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[9, col1].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[10, col1].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[11, col1].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[12, col1].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls_BE.BalanceCG);
                        sprSTCG_Sheet1.Cells[13, col1].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls_BE.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[14, col1].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls_BE.CapgainonAssets);
                    }

                    if (!Information.IsNothing(EquityMFonSTT.EquityMFonSTTDtls))
                    {
                        sprSTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.FullConsideration);
                        if (!Information.IsNothing(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48))
                        {
                            sprSTCG_Sheet1.Cells[7, 5].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.Reduction48iii);
                            sprSTCG_Sheet1.Cells[8, 5].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[9, 5].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[10, 5].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[11, 5].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[12, 5].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.BalanceCG);
                        sprSTCG_Sheet1.Cells[13, 5].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[14, 5].Text = Conversions.ToString(EquityMFonSTT.EquityMFonSTTDtls.CapgainonAssets);
                    }
                }
            }

            if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl))
            {
                sprSTCG_Sheet1.Cells[16, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
                sprSTCG_Sheet1.Cells[17, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE);
                sprSTCG_Sheet1.Cells[18, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE);
                sprSTCG_Sheet1.Cells[19, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
            }

            if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD))
            {
                sprSTCG_Sheet1.Cells[22, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                sprSTCG_Sheet1.Cells[23, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                sprSTCG_Sheet1.Cells[24, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
                sprSTCG_Sheet1.Cells[25, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                sprSTCG_Sheet1.Cells[26, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
                if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48))
                {
                    sprSTCG_Sheet1.Cells[28, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.Reduction48iii);
                    sprSTCG_Sheet1.Cells[29, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                    sprSTCG_Sheet1.Cells[30, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                    sprSTCG_Sheet1.Cells[31, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                    sprSTCG_Sheet1.Cells[32, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                }

                sprSTCG_Sheet1.Cells[33, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                sprSTCG_Sheet1.Cells[34, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                sprSTCG_Sheet1.Cells[35, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
            }

            if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets))
            {
                sprSTCG_Sheet1.Cells[38, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                sprSTCG_Sheet1.Cells[39, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                sprSTCG_Sheet1.Cells[40, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                sprSTCG_Sheet1.Cells[41, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                sprSTCG_Sheet1.Cells[42, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
                if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48))
                {
                    sprSTCG_Sheet1.Cells[44, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.Reduction48iii);
                    sprSTCG_Sheet1.Cells[45, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                    sprSTCG_Sheet1.Cells[46, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                    sprSTCG_Sheet1.Cells[47, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                    sprSTCG_Sheet1.Cells[48, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                }

                sprSTCG_Sheet1.Cells[49, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                sprSTCG_Sheet1.Cells[50, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                sprSTCG_Sheet1.Cells[51, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
                if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54))
                {
                    if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                    {
                        i = 0;
                        foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson ExemptionDetail in ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                        {
                            DataRow dr = dtSTCG_6FDed.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[52, col1].Tag);
                            dr["Col1"] = ExemptionDetail.ExemptionSecCode;
                            dr["Col2"] = ExemptionDetail.ExemptionAmount;
                            dr["ITRType"] = "ITR-5";
                            dtSTCG_6FDed.Rows.Add(dr);
                            checked { i += 1; }
                        }
                    }

                    sprSTCG_Sheet1.Cells[52, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                    var buttonCellType2 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                    if (Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
                    {
                        buttonCellType2.Text = "Details";
                    }
                    else
                    {
                        buttonCellType2.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
                    }

                    sprSTCG_Sheet1.Cells[52, col1].Value = Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                    sprSTCG_Sheet1.Cells[52, col1].CellType = buttonCellType2;
                }

                sprSTCG_Sheet1.Cells[53, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
                string UnutilizedStcgFlag = ITR5.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag;
                switch (UnutilizedStcgFlag ?? "")
                {
                    case "Y":
                        {
                            sprSTCG_Sheet1.Cells[54, col1].Text = "Yes";
                            break;
                        }

                    case "N":
                        {
                            sprSTCG_Sheet1.Cells[54, col1].Text = "No";
                            break;
                        }

                    default:
                        {
                            sprSTCG_Sheet1.Cells[54, col1].Text = "";
                            break;
                        }
                }
            }

            if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg))
            {
                double AmtUnutilized = 0.0;
                if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls))
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson UnutilizedCgPrvYrDtl in ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                    {
                        DataRow dr = dtSTCG_DeemedCG.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[55, col1].Tag);
                        dr["Col1"] = UnutilizedCgPrvYrDtl.PrvYrInWhichAsstTrnsfrd;
                        dr["Col2"] = UnutilizedCgPrvYrDtl.SectionClmd;
                        dr["Col3"] = UnutilizedCgPrvYrDtl.YrInWhichAssetAcq;
                        dr["Col4"] = UnutilizedCgPrvYrDtl.AmtUtilized;
                        dr["Col5"] = UnutilizedCgPrvYrDtl.AmtUnutilized;
                        AmtUnutilized += Conversion.Val(UnutilizedCgPrvYrDtl.AmtUnutilized);
                        dr["ITRType"] = "ITR-5";
                        dtSTCG_DeemedCG.Rows.Add(dr);
                    }
                }

                var buttonCellType3 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                if (AmtUnutilized == 0.0)
                {
                    buttonCellType3.Text = "Details";
                }
                else
                {
                    buttonCellType3.Text = Conversions.ToString(AmtUnutilized);
                }

                sprSTCG_Sheet1.Cells[55, col1].Value = AmtUnutilized;
                sprSTCG_Sheet1.Cells[55, col1].CellType = buttonCellType3;
            }

            sprSTCG_Sheet1.Cells[56, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
            sprSTCG_Sheet1.Cells[57, col1].Value = ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg45iv;
            sprSTCG_Sheet1.Cells[58, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
            sprSTCG_Sheet1.Cells[59, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
            sprSTCG_Sheet1.Cells[60, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
            sprSTCG_Sheet1.Cells[61, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per);
            sprSTCG_Sheet1.Cells[62, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
            sprSTCG_Sheet1.Cells[63, col1].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);
            if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA) && !Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls))
            {
                i = 0;
                foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.NRICgDTAAJson.NRIDTAADtlsJson NRIDTAA in ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                {
                    if (ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= checked(sprSTCG4_Sheet1.RowCount - 1))
                    {
                        var withBlock1 = sprSTCG4_Sheet1;
                        withBlock1.RowCount = checked(withBlock1.RowCount + 1);
                    }

                    if (i >= checked(sprSTCG4_Sheet1.RowCount - 1))
                    {
                        var withBlock2 = sprSTCG4_Sheet1;
                        withBlock2.RowCount = checked(withBlock2.RowCount + 1);
                    }

                    sprSTCG4_Sheet1.Cells[i, 0].Text = Conversions.ToString(NRIDTAA.DTAAamt);
                    sprSTCG4_Sheet1.Cells[i, 1].Text = NRIDTAA.ItemNoincl;
                    sprSTCG4_Sheet1.Cells[i, 2].Text = NRIDTAA.CountryName + "-" + NRIDTAA.CountryCode;
                    sprSTCG4_Sheet1.Cells[i, 3].Text = NRIDTAA.CountryCode;
                    sprSTCG4_Sheet1.Cells[i, 4].Text = NRIDTAA.DTAAarticle;
                    sprSTCG4_Sheet1.Cells[i, 5].Text = Conversions.ToString(NRIDTAA.RateAsPerTreaty);
                    sprSTCG4_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(NRIDTAA.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                    sprSTCG4_Sheet1.Cells[i, 7].Text = NRIDTAA.SecITAct;
                    sprSTCG4_Sheet1.Cells[i, 8].Text = Conversions.ToString(NRIDTAA.RateAsPerITAct);
                    sprSTCG4_Sheet1.Cells[i, 9].Text = Conversions.ToString(NRIDTAA.ApplicableRate);
                    checked { i += 1; }
                }
            }

            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
            txtTotalCGSTCG.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalSTCG);
            if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares))
            {
                if (!Information.IsNothing(ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls))
                {
                    foreach (BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json.ScheduleCGJson.ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson CapitalLossBuyBackSharesDtls in ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                    {
                        string Rate = CapitalLossBuyBackSharesDtls.Rate;
                        if (Operators.CompareString(Rate, "STL20", false) == 0)
                        {
                            sprSTCG_Sheet1.Cells[66, col1].Value = CapitalLossBuyBackSharesDtls.Amount;
                        }

                        if (Operators.CompareString(Rate, "STL30", false) == 0)
                        {
                            sprSTCG_Sheet1.Cells[67, col1].Value = CapitalLossBuyBackSharesDtls.Amount;
                        }

                        if (Operators.CompareString(Rate, "STLAR", false) == 0)
                        {
                            sprSTCG_Sheet1.Cells[68, col1].Value = CapitalLossBuyBackSharesDtls.Amount;
                        }
                    }
                }

                sprSTCG_Sheet1.Cells[65, col1].Value = ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
            }

            sprSTCG4_Change(null, null);
            btnSTCG4_Click(null, null);
        }
    }
}
