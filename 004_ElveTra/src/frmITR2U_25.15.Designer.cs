using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections.Generic;
using BriteRex.API21;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
        void GenerateScheduleCGFor23(ref ITR2U_25MainJson.ITRJson.ITR2Json ITR2) {
            ITR2.ScheduleCGFor23 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json();
            int ColIndex = 4;
            if (!((Conversion.Val(sprSTCGLand_Sheet1.Cells[4, 4].Value) == 0) & (Conversion.Val(sprSTCGLand_Sheet1.Cells[9, 4].Value) == 0))) {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                for (short cnt = 4; cnt <= sprSTCGLand_Sheet1.ColumnCount - 1; cnt++) {
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[4, cnt].Value, 0, false), Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[9, cnt].Value, 0, false)))) {
                        ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson SaleofLandBuildDtls = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                        if (Information.IsDate(sprSTCGLand_Sheet1.Cells[14, cnt].Text)) {
                            SaleofLandBuildDtls.DateofPurchase = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[14, cnt].Text), "yyyy-MM-dd");
                        }
                        if (Information.IsDate(sprSTCGLand_Sheet1.Cells[15, cnt].Text)) {
                            SaleofLandBuildDtls.DateofSale = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[15, cnt].Text), "yyyy-MM-dd");
                        }
                        SaleofLandBuildDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[2, cnt].Value));
                        SaleofLandBuildDtls.PropertyValuation = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[3, cnt].Value));
                        SaleofLandBuildDtls.FullConsideration50C = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[4, cnt].Value));
                        SaleofLandBuildDtls.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[6, cnt].Value));
                        SaleofLandBuildDtls.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[7, cnt].Value));
                        SaleofLandBuildDtls.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[8, cnt].Value));
                        SaleofLandBuildDtls.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[9, cnt].Value));
                        SaleofLandBuildDtls.Balance = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[10, cnt].Value));
                        SaleofLandBuildDtls.DeductionUs54B = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[11, cnt].Value));
                        SaleofLandBuildDtls.STCGonImmvblPrprty = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[12, cnt].Value));
                        if (sprSTCGBuyer_Sheet1.NonEmptyRowCount > 0) {
                            SaleofLandBuildDtls.TrnsfImmblPrprty = new ITR2U_25MainJson.ITRJson.TrnsfImmblPrprtyJson();
                            SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<ITR2U_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            for (short j = 0; j <= sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1; j++) {
                                if (Operators.ConditionalCompareObjectEqual(sprSTCGBuyer_Sheet1.Cells[(int)j, 0].Value, cnt - 3, false)) {
                                    ITR2U_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TrnsfImmblPrprtyDtls = new ITR2U_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    TrnsfImmblPrprtyDtls.NameOfBuyer = sprSTCGBuyer_Sheet1.Cells[(int)j, 1].Text;
                                    if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[(int)j, 2].Text) == 10) {
                                        TrnsfImmblPrprtyDtls.PANofBuyer = sprSTCGBuyer_Sheet1.Cells[(int)j, 2].Text;
                                    }
                                    if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[(int)j, 3].Text) == 12) {
                                        TrnsfImmblPrprtyDtls.AaadhaarOfBuyer = sprSTCGBuyer_Sheet1.Cells[(int)j, 3].Text;
                                    }
                                    TrnsfImmblPrprtyDtls.PercentageShare = Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[(int)j, 4].Value), 2);
                                    TrnsfImmblPrprtyDtls.Amount = (long)Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[(int)j, 5].Value));
                                    TrnsfImmblPrprtyDtls.AddressOfProperty = sprSTCGBuyer_Sheet1.Cells[(int)j, 6].Text;
                                    TrnsfImmblPrprtyDtls.PinCode = (long)Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[(int)j, 7].Text));
                                    TrnsfImmblPrprtyDtls.StateCode = TPITRMod1.EncodeState(sprSTCGBuyer_Sheet1.Cells[(int)j, 8].Text);
                                    if (Operators.CompareString(sprSTCGBuyer_Sheet1.Cells[(int)j, 8].Text, "FOREIGN", false) != 0) {
                                        TrnsfImmblPrprtyDtls.CountryCode = "91";
                                    }
                                    SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtls);
                                }
                            }
                        }
                        ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls.Add(SaleofLandBuildDtls);
                    }
                }
            }
            //Equity MF on STT
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson>();
            ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson EquityMFonSTT = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson();
            EquityMFonSTT.EquityMFonSTTDtls_BE = new ITR2U_25MainJson.ITRJson.EquityOrUnitSec94TypeMFonSTTJson();
            EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
            EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[4, ColIndex].Value));
            EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, ColIndex].Value));
            EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[6, ColIndex].Value));
            EquityMFonSTT.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, ColIndex].Value));
            EquityMFonSTT.EquityMFonSTTDtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[2, ColIndex].Value));
            EquityMFonSTT.EquityMFonSTTDtls_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, ColIndex].Value));
            EquityMFonSTT.EquityMFonSTTDtls_BE.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, ColIndex].Value));
            EquityMFonSTT.EquityMFonSTTDtls_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[10, ColIndex].Value));
            EquityMFonSTT.EquityMFonSTTDtls = new ITR2U_25MainJson.ITRJson.EquityOrUnitSec94TypeMFonSTTJson();
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[4, 5].Value));
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, 5].Value));
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[6, 5].Value));
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, 5].Value));
            EquityMFonSTT.EquityMFonSTTDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[2, 5].Value));
            EquityMFonSTT.EquityMFonSTTDtls.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, 5].Value));
            EquityMFonSTT.EquityMFonSTTDtls.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, 5].Value));
            EquityMFonSTT.EquityMFonSTTDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[10, 5].Value));
            EquityMFonSTT.TotalCapGainonassets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[10, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[10, 5].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Add(EquityMFonSTT);
            if (Operators.CompareString(sprSTCG_Sheet1.Cells[1, ColIndex].Text, "115AD(1)(b)(ii) (For foreign Institutional Investor)", false) == 0) {
                EquityMFonSTT.MFSectionCode = "5AD1biip";
            }
            else {
                EquityMFonSTT.MFSectionCode = "1A";
            }
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.NRITransacSec48DtlJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[12, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[13, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[14, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[15, ColIndex].Value));
            //Sales of Specified Securities excluding Bonus Etc Sec 115AD
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD = new ITR2U_25MainJson.ITRJson.EquityOrUnitSec94TypeJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[18, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[19, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[20, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[21, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[22, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[24, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[25, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[26, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[27, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[28, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[29, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[30, ColIndex].Value));
            //Sales of Other Assets
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets = new ITR2U_25MainJson.ITRJson.EquityOrUnitSec94TypeJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[33, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[34, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[35, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[36, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[37, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[39, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[40, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[41, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[42, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[43, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[44, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[47, ColIndex].Value));
            //Unutilized Flag
            string clmFlg = sprSTCG_Sheet1.Cells[48, ColIndex].Text;
            switch (clmFlg) {
                case "Yes":
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "Y";
                    break;
                case "NO":
                case "No":
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "N";
                    break;
                case "NA":
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "X";
                    break;
                default:
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "X";
                    break;
            }
            if (sprSTCG1_Sheet1.NonEmptyRowCount > 0 && Conversion.Val(sprSTCG1_Sheet1.Cells[0, 3].Value) > 0 | Conversion.Val(sprSTCG1_Sheet1.Cells[0, 4].Value) > 0) {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg = new ITR2U_25MainJson.ITRJson.UnutilizedCgPrvYrStcgJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<ITR2U_25MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson>();
                for (short j = 0; j <= sprSTCG1_Sheet1.NonEmptyRowCount - 1; j++) {
                    ITR2U_25MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson UnutilizedCgPrvYrDtlsJson = new ITR2U_25MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson();
                    UnutilizedCgPrvYrDtlsJson.PrvYrInWhichAsstTrnsfrd = sprSTCG1_Sheet1.Cells[(int)j, 0].Text;
                    UnutilizedCgPrvYrDtlsJson.SectionClmd = sprSTCG1_Sheet1.Cells[(int)j, 1].Text;
                    UnutilizedCgPrvYrDtlsJson.YrInWhichAssetAcq = Strings.Left(sprSTCG1_Sheet1.Cells[(int)j, 2].Text, 4);
                    UnutilizedCgPrvYrDtlsJson.AmtUtilized = (long)Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[(int)j, 3].Value));
                    UnutilizedCgPrvYrDtlsJson.AmtUnutilized = (long)Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[(int)j, 4].Value));
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(UnutilizedCgPrvYrDtlsJson);
                }
            }
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[50, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[51, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[52, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[53, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG20Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[54, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[55, ColIndex].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[56, ColIndex].Value));
            //NRI Chapter XII.A DTAA
            if (sprSTCG2_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtTotalSTCGDTAA.Text) > 0) {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA = new ITR2U_25MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls = new List<ITR2U_25MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson>();
                for (short j = 0; j <= sprSTCG2_Sheet1.NonEmptyRowCount - 1; j++) {
                    ITR2U_25MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson NRIDTAADtlsJson = new ITR2U_25MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson();
                    NRIDTAADtlsJson.DTAAamt = (long)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[(int)j, 0].Value));
                    NRIDTAADtlsJson.ItemNoincl = sprSTCG2_Sheet1.Cells[(int)j, 1].Text;
                    NRIDTAADtlsJson.CountryName = sprSTCG2_Sheet1.Cells[(int)j, 2].Text;
                    NRIDTAADtlsJson.CountryCodeExcludingIndia = sprSTCG2_Sheet1.Cells[(int)j, 3].Text;
                    NRIDTAADtlsJson.DTAAarticle = sprSTCG2_Sheet1.Cells[(int)j, 4].Text;
                    NRIDTAADtlsJson.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[(int)j, 5].Value), 2);
                    if (Operators.CompareString(sprSTCG2_Sheet1.Cells[(int)j, 3].Text, "", false) != 0) {
                        NRIDTAADtlsJson.TaxRescertifiedFlag = Strings.Left(sprSTCG2_Sheet1.Cells[(int)j, 6].Text, 1);
                    }
                    else {
                        NRIDTAADtlsJson.TaxRescertifiedFlag = "";
                    }
                    NRIDTAADtlsJson.SecITAct = sprSTCG2_Sheet1.Cells[(int)j, 7].Text;
                    NRIDTAADtlsJson.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[(int)j, 8].Value), 2);
                    NRIDTAADtlsJson.ApplicableRate = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[(int)j, 9].Value), 2);
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Add(NRIDTAADtlsJson);
                }
            }
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg = (long)Math.Round(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg = (long)Math.Round(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
            //Capital Loss - Buyback of equity Share - Resident
            if (Conversion.Val(txtDividend22f.Text) > 0) {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[58, ColIndex].Value));
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson>();
                int RtCnt = 59;
                do {
                    ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson CapitalLossBuyBackSharesDtlsDtlsJson = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson();
                    if (RtCnt == 59 && Conversion.Val(sprSTCG_Sheet1.Cells[59, ColIndex].Value) <= 0) {
                        {
                            CapitalLossBuyBackSharesDtlsDtlsJson.Rate = "STL20";
                            CapitalLossBuyBackSharesDtlsDtlsJson.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[RtCnt, ColIndex].Value));
                        }
                    }
                    if (RtCnt == 60 && Conversion.Val(sprSTCG_Sheet1.Cells[60, ColIndex].Value) <= 0) {
                        {
                            CapitalLossBuyBackSharesDtlsDtlsJson.Rate = "STL30";
                            CapitalLossBuyBackSharesDtlsDtlsJson.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[RtCnt, ColIndex].Value));
                        }
                    }
                    if (RtCnt == 61 && Conversion.Val(sprSTCG_Sheet1.Cells[61, ColIndex].Value) <= 0) {
                        {
                            CapitalLossBuyBackSharesDtlsDtlsJson.Rate = "STLAR";
                            CapitalLossBuyBackSharesDtlsDtlsJson.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[RtCnt, ColIndex].Value));
                        }
                    }
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(CapitalLossBuyBackSharesDtlsDtlsJson);
                    RtCnt = (int)(RtCnt + 1);
                } while (RtCnt <= 61);
            }
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG = (long)Math.Round(Conversion.Val(txtTotalCGSTCG.Text));
            //Long Term capital Gains
            ITR2.ScheduleCGFor23.LongTermCapGain23 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json();
            //LongTerm Sale of Immovable Property
            if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, 4].Value, 0, false), Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, 4].Value, 0, false)))) {
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                double ImproveTotal = 0;
                double ImproveExcessTotal = 0;
                for (short cnt = 4; cnt <= sprLTCGLand_Sheet1.ColumnCount - 1; cnt++) {
                    ImproveTotal = 0;
                    ImproveExcessTotal = 0;
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, cnt].Value, 0, false), Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, cnt].Value, 0, false)))) {
                        ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson SaleofLandBuildDtls = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                        SaleofLandBuildDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[2, cnt].Value));
                        SaleofLandBuildDtls.PropertyValuation = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[3, cnt].Value));
                        SaleofLandBuildDtls.FullConsideration50C = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, cnt].Value));
                        SaleofLandBuildDtls.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, cnt].Value));
                        SaleofLandBuildDtls.AquisitCostIndex = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[7, cnt].Value));
                        SaleofLandBuildDtls.CostOfImprovements = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson();
                        short ImpRowCnt = 1;
                        SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>();
                        for (int impCnt = 0; impCnt <= dtLTCG_Improve.Rows.Count - 1; impCnt++) {
                            if (Conversion.Val(dtLTCG_Improve.Rows[impCnt]["col1"].ToString()) == cnt - 3) {
                                ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson CostOfImprovementsDtlsJson = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson();
                                CostOfImprovementsDtlsJson.slno = (int)ImpRowCnt;
                                CostOfImprovementsDtlsJson.ImproveCost = (long)Math.Round(Conversion.Val(dtLTCG_Improve.Rows[impCnt]["col2"].ToString()));
                                ImproveTotal = ImproveTotal + Conversion.Val(dtLTCG_Improve.Rows[impCnt]["col2"].ToString());
                                ImproveExcessTotal = ImproveExcessTotal + Conversion.Val(dtLTCG_Improve.Rows[impCnt]["col4"].ToString());
                                CostOfImprovementsDtlsJson.ImproveDate = dtLTCG_Improve.Rows[impCnt]["col3"].ToString();
                                CostOfImprovementsDtlsJson.CostOfImpIndex = (long)Math.Round(Conversion.Val(dtLTCG_Improve.Rows[impCnt]["col4"].ToString()));
                                SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls.Add(CostOfImprovementsDtlsJson);
                                ImpRowCnt = (short)(ImpRowCnt + 1);
                            }
                        }
                        SaleofLandBuildDtls.CostOfImprovements.TotalImprovecost = (long)Math.Round(ImproveTotal);
                        SaleofLandBuildDtls.CostOfImprovements.TotalindexImprovecost = (long)Math.Round(ImproveExcessTotal);
                        SaleofLandBuildDtls.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[9, cnt].Value));
                        SaleofLandBuildDtls.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[10, cnt].Value));
                        SaleofLandBuildDtls.TotalDednForEiB = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[11, cnt].Value));
                        SaleofLandBuildDtls.Balance = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, cnt].Value));
                        SaleofLandBuildDtls.BalanceForEiB = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[13, cnt].Value));
                        SaleofLandBuildDtls.ExemptionOrDednUs54 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson();
                        SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson>();
                        for (short j = 0; j <= sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1; j++) {
                            if (Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[(int)j, 0].Value) == cnt - 3) {
                                ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson ExemptionOrDednUs54DtlsJson = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson();
                                ExemptionOrDednUs54DtlsJson.ExemptionSecCode = sprLTCGDeduct1_Sheet1.Cells[(int)j, 1].Text;
                                ExemptionOrDednUs54DtlsJson.ExemptionAmount = (long)Math.Round(Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[(int)j, 2].Value));
                                SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(ExemptionOrDednUs54DtlsJson);
                            }
                        }
                        SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[14, cnt].Value));
                        SaleofLandBuildDtls.LTCGonImmvblPrprty = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[15, cnt].Value));
                        if (sprLTCGBuyer_Sheet1.NonEmptyRowCount > 0) {
                            SaleofLandBuildDtls.TrnsfImmblPrprty = new ITR2U_25MainJson.ITRJson.TrnsfImmblPrprtyJson();
                            SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<ITR2U_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            for (short j = 0; j <= sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1; j++) {
                                if (Conversion.Val(sprLTCGBuyer_Sheet1.Cells[(int)j, 0].Value) == cnt - 3) {
                                    ITR2U_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TrnsfImmblPrprtyDtls = new ITR2U_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    TrnsfImmblPrprtyDtls.NameOfBuyer = sprLTCGBuyer_Sheet1.Cells[(int)j, 1].Text;
                                    if (Strings.Len(sprLTCGBuyer_Sheet1.Cells[(int)j, 2].Text) == 10) {
                                        TrnsfImmblPrprtyDtls.PANofBuyer = sprLTCGBuyer_Sheet1.Cells[(int)j, 2].Text;
                                    }
                                    if (Strings.Len(sprLTCGBuyer_Sheet1.Cells[(int)j, 3].Text) == 12) {
                                        TrnsfImmblPrprtyDtls.AaadhaarOfBuyer = sprLTCGBuyer_Sheet1.Cells[(int)j, 3].Text;
                                    }
                                    TrnsfImmblPrprtyDtls.PercentageShare = Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[(int)j, 4].Value), 2);
                                    TrnsfImmblPrprtyDtls.Amount = (long)Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[(int)j, 5].Value));
                                    TrnsfImmblPrprtyDtls.AddressOfProperty = sprLTCGBuyer_Sheet1.Cells[(int)j, 6].Text;
                                    TrnsfImmblPrprtyDtls.PinCode = (long)Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[(int)j, 7].Text));
                                    TrnsfImmblPrprtyDtls.StateCode = TPITRMod1.EncodeState(sprLTCGBuyer_Sheet1.Cells[(int)j, 8].Text);
                                    if (Operators.CompareString(sprLTCGBuyer_Sheet1.Cells[(int)j, 8].Text, "FOREIGN", false) != 0) {
                                        TrnsfImmblPrprtyDtls.CountryCode = "91";
                                    }
                                    SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtls);
                                }
                            }
                        }
                        SaleofLandBuildDtls.LTCGonImmvblPrprtyBE = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[16, cnt].Value));
                        SaleofLandBuildDtls.TaxSec1121aiiB = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[18, cnt].Value));
                        SaleofLandBuildDtls.TaxSec1121a = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[19, cnt].Value));
                        SaleofLandBuildDtls.ExcessAmtSec1121a = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[20, cnt].Value));
                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, cnt].Text)) {
                            SaleofLandBuildDtls.DateofPurchase = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, cnt].Text), "yyyy-MM-dd");
                        }
                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[23, cnt].Text)) {
                            SaleofLandBuildDtls.DateofSale = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, cnt].Text), "yyyy-MM-dd");
                        }
                        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls.Add(SaleofLandBuildDtls);
                    }
                }
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalLTCGImmblPrprty = (long)Math.Round(Conversion.Val(txtTotalLTCGImmblPrprty.Text));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalLTCGImmblPrprtyBE = (long)Math.Round(Conversion.Val(txtTotalBefore23July.Text));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalLTCGImmblPrprtyAE = (long)Math.Round(Conversion.Val(txtTotalAfter23July.Text));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalExcessTax = (long)Math.Round(Conversion.Val(txtTotalExcessTax.Text));
            }
            //LongTerm Sale of Bonds and Debenture
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[1, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[3, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[4, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[5, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[6, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[7, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[8, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[9, ColIndex].Value));
                //112 Exception Proviso Applicable
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson>();
                ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson Proviso112Applicable = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson();
                Proviso112Applicable.Proviso112SectionCode = "22";
                Proviso112Applicable.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[23, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112_BEJson();
                Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[11, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48_1121_BEJson();
                Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[13, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[14, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[15, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[16, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[18, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[19, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[20, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.BalanceCGForExcess = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[21, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[22, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[24, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[26, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[27, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[28, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[29, ColIndex].Value));
                Proviso112Applicable.Proviso112Applicabledtls = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
                Proviso112Applicable.Proviso112Applicabledtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[11, 5].Value));
                Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
                Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[14, 5].Value));
                Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[16, 5].Value));
                Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, 5].Value));
                Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[18, 5].Value));
                Proviso112Applicable.Proviso112Applicabledtls.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[20, 5].Value));
                Proviso112Applicable.Proviso112Applicabledtls.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[22, 5].Value));
                Proviso112Applicable.Proviso112Applicabledtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[25, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable.Add(Proviso112Applicable);
                //115AC(1)(a) Bonds, GDR, foreign currency bonds purchased in foreign currency
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112Applicable_115ACAJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112SectionCode = "5ACA1b";
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[39, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[31, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[33, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[34, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[35, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[36, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[37, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[38, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[40, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[31, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[33, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[34, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[35, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[36, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[37, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[38, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[41, ColIndex].Value));
                //LongTerm Sale of Equity Shares u/s 112A
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[53, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCGTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[55, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCGTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[56, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[57, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54FBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[58 , ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54FAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[59, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[60, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[61, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[62, ColIndex].Value));
                //Sale of foreign Equity Shares, by NRI to which Fourth Proviso to Section 48 is available.
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIProvisoSec48Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[64, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[65, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefitTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[66, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefitTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[67, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[68, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54FTransferBEListDb = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[69, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54FTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[70, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54FTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[71, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[72, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCGTransferBEListDb = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[73, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCGTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[74, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCGTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[75, ColIndex].Value));
                //NRI Transaction Specific Securities
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson>();
                ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson NRIOnSec112and115Dtls = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson();
                NRIOnSec112and115Dtls.SectionCode = Operators.CompareString(sprLTCG_Sheet1.Cells[76, ColIndex].Text, "5AC1c", false) == 0 ? "5AC1c" : "21ciii";
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Dtls_BEJson();
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[78, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[79, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[80, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[81, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[82, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Dtls_BEJson.DeductSec48BEJson();
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[84, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[85, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[86, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[87, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[88, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[89, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[91, ColIndex].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Dtls_AEJson();
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[78, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[79, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[80, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[81, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[82, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Dtls_AEJson.DeductSec48AEJson();
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[84, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[85, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[86, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[87, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[88, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[89, 5].Value));
                NRIOnSec112and115Dtls.NRIOnSec112and115Dtls_AE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[92, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(NRIOnSec112and115Dtls);
                //NRI - Capital Gain on Transactions - 115AD
                if (Operators.CompareString(sprLTCG_Sheet1.Cells[76, ColIndex].Text, "5ADiii", false) == 0) {
                    ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec115ADDtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson>();
                    ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson NRIOnSec115Dtls = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson();
                    NRIOnSec115Dtls.SectionCode = "5ADiii";
                    NRIOnSec115Dtls.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[78, ColIndex].Value));
                    NRIOnSec115Dtls.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[79, ColIndex].Value));
                    NRIOnSec115Dtls.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[80, ColIndex].Value));
                    NRIOnSec115Dtls.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[81, ColIndex].Value));
                    NRIOnSec115Dtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[82, ColIndex].Value));
                    NRIOnSec115Dtls.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
                    NRIOnSec115Dtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[84, ColIndex].Value));
                    NRIOnSec115Dtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[85, ColIndex].Value));
                    NRIOnSec115Dtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[86, ColIndex].Value));
                    NRIOnSec115Dtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[87, ColIndex].Value));
                    NRIOnSec115Dtls.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[88, ColIndex].Value));
                    NRIOnSec115Dtls.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[89, ColIndex].Value));
                    NRIOnSec115Dtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[93, ColIndex].Value));
                    ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec115ADDtls.Add(NRIOnSec115Dtls);
                }
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.TotalNRIOnSec112and115 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[90, ColIndex].Value));
                //Sales of Listed Securities - NRI
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[105, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCGTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[107, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCGTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[108, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[109, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54FBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[110, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54FAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[111, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[112, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[113, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[114, ColIndex].Value));
                //Sales of Specific Securities - NRI
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRISaleofForeignAssetJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[116, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAssetTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[117, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAssetTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[118, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[119, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115BE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[120, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115AE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[121, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[122, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAssetTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[123, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAssetTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[124, ColIndex].Value));
                //Sale of Non-Agricultural Land, being a Capital Asset not being Land or Buildings or Both, where stamp duty value exceeds 120% 
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofAssetNADtlsJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[127, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[128, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[129, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[130, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[131, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[133, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[134, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[135, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[136, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[137, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[138, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[140, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[127, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[128, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[129, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[130, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[131, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48 = new ITR2U_25MainJson.ITRJson.DeductSec48Json();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[133, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[134, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[135, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[136, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[137, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[138, 5].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[141, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.TotalCapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[139, ColIndex].Value));
                string clmFlg1 = sprLTCG_Sheet1.Cells[142, ColIndex].Text;
                switch (clmFlg1) {
                    case "Yes":
                        ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "Y";
                        break;
                    case "NO":
                    case "No":
                        ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "N";
                        break;
                    case "NA":
                        ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "X";
                        break;
                    default:
                        ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "X";
                        break;
                }
                if (Operators.CompareString(sprLTCG_Sheet1.Cells[142, ColIndex].Text, "Yes", false) == 0) {
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson();
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson>();
                    for (short j = 0; j <= sprDeduct7_Sheet1.NonEmptyRowCount - 1; j++) {
                        ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson UnutilizedCgPrvYrDtls = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson();
                        UnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd = sprDeduct7_Sheet1.Cells[(int)j, 0].Text;
                        UnutilizedCgPrvYrDtls.SectionClmd = sprDeduct7_Sheet1.Cells[(int)j, 1].Text;
                        UnutilizedCgPrvYrDtls.YrInWhichAssetAcq = Strings.Left(sprDeduct7_Sheet1.Cells[(int)j, 2].Text, 4);
                        UnutilizedCgPrvYrDtls.AmtUtilized = (long)Math.Round(Conversion.Val(sprDeduct7_Sheet1.Cells[(int)j, 3].Value));
                        UnutilizedCgPrvYrDtls.AmtUnutilized = (long)Math.Round(Conversion.Val(sprDeduct7_Sheet1.Cells[(int)j, 4].Value));
                        UnutilizedCgPrvYrDtls.DateofWithdrawalBE = Conversions.ToString(sprDeduct7_Sheet1.Cells[(int)j, 5].Value);
                        ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(UnutilizedCgPrvYrDtls);
                    }
                }
                ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[144, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcgTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[145, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcgTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[146, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[147, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcgTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[148, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcgTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[149, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[150, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[151, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[152, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG10Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[153, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[154, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG20Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[155, ColIndex].Value));
            }
            //NRI Chapter XII.A DTAA
            if (sprDeduct8_Sheet1.NonEmptyRowCount > 0 && Conversion.Val(sprDeduct8_Sheet1.Cells[0, 0].Value) != 0) {
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson>();
                for (short j = 0; j <= sprDeduct8_Sheet1.NonEmptyRowCount - 1; j++) {
                    if (Conversion.Val(sprDeduct8_Sheet1.Cells[(int)j, 0].Value) > 0) {
                        ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson NRIDTAADtlsJson1 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson();
                        NRIDTAADtlsJson1.DTAAamt = Conversions.ToLong(sprDeduct8_Sheet1.Cells[(int)j, 0].Text);
                        NRIDTAADtlsJson1.ItemNoincl = sprDeduct8_Sheet1.Cells[(int)j, 1].Text;
                        NRIDTAADtlsJson1.CountryName = sprDeduct8_Sheet1.Cells[(int)j, 2].Text;
                        NRIDTAADtlsJson1.CountryCodeExcludingIndia = sprDeduct8_Sheet1.Cells[(int)j, 3].Text;
                        NRIDTAADtlsJson1.DTAAarticle = sprDeduct8_Sheet1.Cells[(int)j, 4].Text;
                        NRIDTAADtlsJson1.RateAsPerTreaty = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[(int)j, 5].Value), 2);
                        NRIDTAADtlsJson1.TaxRescertifiedFlag = Operators.CompareString(sprDeduct8_Sheet1.Cells[(int)j, 6].Text, "Yes", false) == 0 ? "Y" : "N";
                        NRIDTAADtlsJson1.SecITAct = sprDeduct8_Sheet1.Cells[(int)j, 7].Text;
                        NRIDTAADtlsJson1.RateAsPerITAct = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[(int)j, 8].Value), 2);
                        NRIDTAADtlsJson1.ApplicableRate = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[(int)j, 9].Value), 2);
                        ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls.Add(NRIDTAADtlsJson1);
                    }
                }
            }
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text));
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
            //Capital Loss - Buyback of equity Share - Resident
            if (Conversion.Val(txtDividend22f.Text) > 0) {
                ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[157, ColIndex].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson>();
                int RtCnt = 158;
                do {
                    ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson CapitalLossBuyBackSharesDtlsDtlsJson = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson();
                    if (RtCnt == 158 && Conversion.Val(sprLTCG_Sheet1.Cells[158, ColIndex].Value) <= 0) {
                        {
                            CapitalLossBuyBackSharesDtlsDtlsJson.Rate = "LTL10";
                            CapitalLossBuyBackSharesDtlsDtlsJson.Amount = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[RtCnt, ColIndex].Value));
                        }
                    }
                    if (RtCnt == 159 && Conversion.Val(sprLTCG_Sheet1.Cells[159, ColIndex].Value) <= 0) {
                        {
                            CapitalLossBuyBackSharesDtlsDtlsJson.Rate = "LTL12_5";
                            CapitalLossBuyBackSharesDtlsDtlsJson.Amount = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[RtCnt, ColIndex].Value));
                        }
                    }
                    ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(CapitalLossBuyBackSharesDtlsDtlsJson);
                    RtCnt = (int)(RtCnt + 1);
                } while (RtCnt <= 159);
            }
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalLTCG = (long)Math.Round(Conversion.Val(txtTotalLTCG.Text));
            ITR2.ScheduleCGFor23.SumOfCGIncm = (long)Math.Round(Conversion.Val(txtTotalCG.Text));
            ITR2.ScheduleCGFor23.IncmFromVDATrnsf = (long)Math.Round(Conversion.Val(txttotVDA.Text));
            ITR2.ScheduleCGFor23.TotScheduleCGFor23 = (long)Math.Round(Conversion.Val(txtCGC3.Text));
            //Deductions CG
            if (sprCGDeduction54_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0) {
                ITR2.ScheduleCGFor23.DeducClaimInfo = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson();
                if (sprCGDeduction54_Sheet1.NonEmptyRowCount > 0) {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54 = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>();
                    for (int j = 0; j <= sprCGDeduction54_Sheet1.NonEmptyRowCount - 1; j++) {
                        ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson DeducClaimDtls54_1 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                        if (Information.IsDate(sprCGDeduction54_Sheet1.Cells[j, 0].Text)) {
                            DeducClaimDtls54_1.DateofTransfer = Conversions.ToDate(sprCGDeduction54_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            DeducClaimDtls54_1.DateofTransfer = sprCGDeduction54_Sheet1.Cells[j, 0].Text;
                        }
                        if (Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 1].Value) != 0) {
                            DeducClaimDtls54_1.CostofNewResHouse = (long)Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 1].Value));
                        }
                        if (Information.IsDate(sprCGDeduction54_Sheet1.Cells[j, 2].Text)) {
                            DeducClaimDtls54_1.DateofPurchase = Conversions.ToDate(sprCGDeduction54_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                        }
                        if (Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 3].Value) != 0) {
                            DeducClaimDtls54_1.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 3].Value));
                        }
                        DeducClaimDtls54_1.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 4].Value));
                        if (Information.IsDate(sprCGDeduction54_Sheet1.Cells[j, 5].Text)) {
                            DeducClaimDtls54_1.DepositDate = Conversions.ToDate(sprCGDeduction54_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");
                        }
                        DeducClaimDtls54_1.AccountNo = sprCGDeduction54_Sheet1.Cells[j, 6].Text;
                        DeducClaimDtls54_1.IFSC = sprCGDeduction54_Sheet1.Cells[j, 7].Text;
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Add(DeducClaimDtls54_1);
                    }
                }
                if (sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0) {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson>();
                    for (int j = 0; j <= sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; j++) {
                        ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson DeducClaimDtls54B1 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson();
                        if (Information.IsDate(sprCGDeduction54B_Sheet1.Cells[j, 0].Text)) {
                            DeducClaimDtls54B1.DateofTransfer = Conversions.ToDate(sprCGDeduction54B_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            DeducClaimDtls54B1.DateofTransfer = sprCGDeduction54B_Sheet1.Cells[j, 0].Text;
                        }
                        if (Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 1].Value) != 0) {
                            DeducClaimDtls54B1.CostofNewAgriLand = (long)Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 1].Value));
                        }
                        if (Information.IsDate(sprCGDeduction54B_Sheet1.Cells[j, 2].Text)) {
                            DeducClaimDtls54B1.DateofPurchase = Conversions.ToDate(sprCGDeduction54B_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                        }
                        if (Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 3].Value) != 0) {
                            DeducClaimDtls54B1.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 3].Value));
                        }
                        DeducClaimDtls54B1.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 4].Value));
                        if (Information.IsDate(sprCGDeduction54B_Sheet1.Cells[j, 5].Text)) {
                            DeducClaimDtls54B1.DepositDate = Conversions.ToDate(sprCGDeduction54B_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");
                        }
                        DeducClaimDtls54B1.AccountNo = sprCGDeduction54B_Sheet1.Cells[j, 6].Text;
                        DeducClaimDtls54B1.IFSC = sprCGDeduction54B_Sheet1.Cells[j, 7].Text;
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Add(DeducClaimDtls54B1);
                    }
                }
                if (sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0) {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson>();
                    for (int j = 0; j <= sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1; j++) {
                        ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson DeducClaimDtls54ECJson = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson();
                        if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[j, 0].Text)) {
                            DeducClaimDtls54ECJson.DateofTransfer = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            DeducClaimDtls54ECJson.DateofTransfer = sprCGDeduction54EC_Sheet1.Cells[j, 0].Text;
                        }
                        if (Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[j, 1].Value) != 0) {
                            DeducClaimDtls54ECJson.AmtInvested = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[j, 1].Value));
                        }
                        if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[j, 2].Text)) {
                            DeducClaimDtls54ECJson.DateofInvestment = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                        }
                        DeducClaimDtls54ECJson.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[j, 3].Value));
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(DeducClaimDtls54ECJson);
                    }
                }
                if (sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0) {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>();
                    for (int j = 0; j <= sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1; j++) {
                        ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson DeducClaimDtls54_01 = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                        if (Information.IsDate(sprCGDeduction54F_Sheet1.Cells[j, 0].Text)) {
                            DeducClaimDtls54_01.DateofTransfer = Conversions.ToDate(sprCGDeduction54F_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            DeducClaimDtls54_01.DateofTransfer = sprCGDeduction54F_Sheet1.Cells[j, 0].Text;
                        }
                        if (Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 1].Value) != 0) {
                            DeducClaimDtls54_01.CostofNewResHouse = (long)Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 1].Value));
                        }
                        if (Information.IsDate(sprCGDeduction54F_Sheet1.Cells[j, 2].Text)) {
                            DeducClaimDtls54_01.DateofPurchase = Conversions.ToDate(sprCGDeduction54F_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                        }
                        if (Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 3].Value) != 0) {
                            DeducClaimDtls54_01.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 3].Value));
                        }
                        DeducClaimDtls54_01.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 4].Value));
                        if (Information.IsDate(sprCGDeduction54F_Sheet1.Cells[j, 5].Text)) {
                            DeducClaimDtls54_01.DepositDate = Conversions.ToDate(sprCGDeduction54F_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");
                        }
                        DeducClaimDtls54_01.AccountNo = sprCGDeduction54F_Sheet1.Cells[j, 6].Text;
                        DeducClaimDtls54_01.IFSC = sprCGDeduction54F_Sheet1.Cells[j, 7].Text;
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Add(DeducClaimDtls54_01);
                    }
                }
                if (sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0) {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F = new List<ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson>();
                    for (int j = 0; j <= sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1; j++) {
                        ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson DeducClaimDtls115FCGJson = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson();
                        if (Information.IsDate(sprCGDeduction115F_Sheet1.Cells[j, 0].Text)) {
                            DeducClaimDtls115FCGJson.DateofTransfer = Conversions.ToDate(sprCGDeduction115F_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            DeducClaimDtls115FCGJson.DateofTransfer = sprCGDeduction115F_Sheet1.Cells[j, 0].Text;
                        }
                        DeducClaimDtls115FCGJson.AmtInvested = (long)Math.Round(Conversion.Val(sprCGDeduction115F_Sheet1.Cells[j, 1].Value));
                        if (Information.IsDate(sprCGDeduction115F_Sheet1.Cells[j, 2].Text)) {
                            DeducClaimDtls115FCGJson.DateofInvestment = Conversions.ToDate(sprCGDeduction115F_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                        }
                        else {
                            DeducClaimDtls115FCGJson.DateofInvestment = sprCGDeduction115F_Sheet1.Cells[j, 2].Text;
                        }
                        DeducClaimDtls115FCGJson.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction115F_Sheet1.Cells[j, 3].Value));
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Add(DeducClaimDtls115FCGJson);
                    }
                }
                ITR2.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim = (long)Math.Round(Conversion.Val(txtTotalDeductClaim.Text));
            }
            //Current Year Losses
            ITR2.ScheduleCGFor23.CurrYrLosses = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLossSetOffJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcg15PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcg20PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcg30PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcgAppRateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcgDTAARateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcg10PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcg12_5PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcg20PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcgDTAARateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.TotLossSetOffJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 11].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.LossRemainSetOffJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 11].Value));
            //Set off under claim
            ITR2.ScheduleCGFor23.AccruOrRecOfCG = new ITR2U_25MainJson.ITRJson.ScheduleCGFor23Json.AccruOrRecOfCGJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 5].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 5].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
			
			ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 5].Value));
            //Virtual Digital Assets
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange = new ITR2U_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 5].Value));
            //Schedule 112A - auto Fill
            if (sprCG112A_Sheet1.NonEmptyRowCount > 0) {
                ITR2.Schedule112A = new ITR2U_25MainJson.ITRJson.Schedule112AJson();
                ITR2.Schedule112A.Schedule112ADtls = new List<ITR2U_25MainJson.ITRJson.Schedule112A115ADTypeJson>();
                for (short cnt = 0; cnt <= sprCG112A_Sheet1.NonEmptyRowCount - 1; cnt++) {
                    ITR2U_25MainJson.ITRJson.Schedule112A115ADTypeJson _112Dtls = new ITR2U_25MainJson.ITRJson.Schedule112A115ADTypeJson();
                    _112Dtls.ShareOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[(int)cnt, 0].Value);
                    _112Dtls.ShareTransferredOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[(int)cnt, 1].Value);
                    _112Dtls.ISINCode = Strings.Trim(sprCG112A_Sheet1.Cells[(int)cnt, 2].Text);
                    _112Dtls.ShareUnitName = Strings.Trim(sprCG112A_Sheet1.Cells[(int)cnt, 3].Text);
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG112A_Sheet1.Cells[(int)cnt, 0].Value, "AE", false)) {
                        _112Dtls.NumSharesUnits = Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 4].Value);
                        _112Dtls.SalePricePerShareUnit = Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 5].Value);
                    }
                    _112Dtls.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 6].Value));
                    _112Dtls.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 7].Value));
                    _112Dtls.AcquisitionCost = Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 8].Value);
                    _112Dtls.LTCGBeforelowerB1B2 = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 9].Value));
                    _112Dtls.FairMktValuePerShareunit = Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 10].Value);
                    _112Dtls.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 11].Value));
                    _112Dtls.ExpExclCnctTransfer = Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 12].Value);
                    _112Dtls.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 13].Value));
                    _112Dtls.Balance = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[(int)cnt, 14].Value));
                    ITR2.Schedule112A.Schedule112ADtls.Add(_112Dtls);
                }
                ITR2.Schedule112A.SaleValue112A = (long)Math.Round(Conversion.Val(txtSaleValue112A.Text));
                ITR2.Schedule112A.CostAcqWithoutIndx112A = (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text));
                ITR2.Schedule112A.AcquisitionCost112A = (long)Math.Round(Conversion.Val(txtAcquisitionCost112A.Text));
                ITR2.Schedule112A.LTCGBeforelowerB1B2112A = (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text));
                ITR2.Schedule112A.FairMktValueCapAst112A = (long)Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text));
                ITR2.Schedule112A.ExpExclCnctTransfer112A = (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text));
                ITR2.Schedule112A.Deductions112A = (long)Math.Round(Conversion.Val(txtDeductions112A.Text));
                ITR2.Schedule112A.Balance112A = (long)Math.Round(Conversion.Val(txtBalance112A.Text));
                ITR2.Schedule112A.Balance112ABE = (long)Math.Round(Conversion.Val(txtTot112ABef23July.Text));
                ITR2.Schedule112A.Balance112AAE = (long)Math.Round(Conversion.Val(txtTot112AAft23July.Text));
                ITR2.Schedule112A.TotalBalance112A = (long)Math.Round(Conversion.Val(txtTot112A.Text));
            }
            //Schedule 115AD - auto Fill
            if (sprCG115AD_Sheet1.NonEmptyRowCount > 0){
                ITR2.Schedule115AD = new ITR2U_25MainJson.ITRJson.Schedule115ADJson();
                ITR2.Schedule115AD.Schedule115ADDtls = new List<ITR2U_25MainJson.ITRJson.Schedule112A115ADTypeJson>();
                for (short cnt = 0; cnt <= sprCG115AD_Sheet1.NonEmptyRowCount - 1; cnt++) {
                    ITR2U_25MainJson.ITRJson.Schedule112A115ADTypeJson _115ADDtls = new ITR2U_25MainJson.ITRJson.Schedule112A115ADTypeJson();
                    _115ADDtls.ShareOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[(int)cnt, 0].Value);
                    _115ADDtls.ShareTransferredOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[(int)cnt, 1].Value);
                    _115ADDtls.ISINCode = Strings.Trim(sprCG115AD_Sheet1.Cells[(int)cnt, 2].Text);
                    _115ADDtls.ShareUnitName = Strings.Trim(sprCG115AD_Sheet1.Cells[(int)cnt, 3].Text);
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG115AD_Sheet1.Cells[(int)cnt, 0].Value, "AE", false)) {
                        _115ADDtls.NumSharesUnits = Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 4].Value);
                        _115ADDtls.SalePricePerShareUnit = Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 5].Value);
                    }
                    _115ADDtls.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 6].Value));
                    _115ADDtls.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 7].Value));
                    _115ADDtls.AcquisitionCost = Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 8].Value);
                    _115ADDtls.LTCGBeforelowerB1B2 = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 9].Value));
                    _115ADDtls.FairMktValuePerShareunit = Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 10].Value);
                    _115ADDtls.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 11].Value));
                    _115ADDtls.ExpExclCnctTransfer = Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 12].Value);
                    _115ADDtls.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 13].Value));
                    _115ADDtls.Balance = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[(int)cnt, 14].Value));
                    ITR2.Schedule115AD.Schedule115ADDtls.Add(_115ADDtls);
                }
                ITR2.Schedule115AD.SaleValue115AD = (long)Math.Round(Conversion.Val(txtSaleValue115AD.Text));
                ITR2.Schedule115AD.CostAcqWithoutIndx115AD = (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text));
                ITR2.Schedule115AD.AcquisitionCost115AD = (long)Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text));
                ITR2.Schedule115AD.LTCGBeforelowerB1B2115AD = (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text));
                ITR2.Schedule115AD.FairMktValueCapAst115AD = (long)Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text));
                ITR2.Schedule115AD.ExpExclCnctTransfer115AD = (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text));
                ITR2.Schedule115AD.Deductions115AD = (long)Math.Round(Conversion.Val(txtDeductions115AD.Text));
                ITR2.Schedule115AD.Balance115AD = (long)Math.Round(Conversion.Val(txtBalance115AD.Text));
                ITR2.Schedule115AD.Balance115ADBE = (long)Math.Round(Conversion.Val(txtTot115ADBef23July.Text));
                ITR2.Schedule115AD.Balance115ADAE = (long)Math.Round(Conversion.Val(txtTot115ADAft23July.Text));
                ITR2.Schedule115AD.TotalBalance115AD = (long)Math.Round(Conversion.Val(txtTot115AD.Text));
            }
        }
    }

}
