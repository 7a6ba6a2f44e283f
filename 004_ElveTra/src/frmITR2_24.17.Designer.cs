using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_24
    {
        private void GenerateScheduleCGFor23(ref BriteRex.API21.ITR2_24MainJson.ITRJson.ITR2Json ITR2)
        {
            ITR2.ScheduleCGFor23 = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23 = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json();

            if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, 4].Value) != 0 |
                Conversion.Val(sprSTCGLand_Sheet1.Cells[9, 4].Value) != 0)
            {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                short nCols25 = checked((short)(sprSTCGLand_Sheet1.ColumnCount - 1));
                for (short colCtr25 = 4; colCtr25 <= nCols25; colCtr25 = checked((short)(colCtr25 + 1)))
                {
                    if (Conversions.ToBoolean(
                        Operators.OrObject(
                            Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[4, colCtr25].Value, 0, false),
                            Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[9, colCtr25].Value, 0, false))))
                    {
                        var SaleofLandBuildDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                        var purchaseDateText = sprSTCGLand_Sheet1.Cells[14, colCtr25].Text;
                        if (Information.IsDate(purchaseDateText))
                        {
                            SaleofLandBuildDtls.DateofPurchase = Strings.Format(Conversions.ToDate(purchaseDateText), "yyyy-MM-dd");
                        }

                        var saleDateText = sprSTCGLand_Sheet1.Cells[15, colCtr25].Text;
                        if (Information.IsDate(saleDateText))
                        {
                            SaleofLandBuildDtls.DateofSale = Strings.Format(Conversions.ToDate(saleDateText), "yyyy-MM-dd");
                        }

                        SaleofLandBuildDtls.FullConsideration = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[2, colCtr25].Value)));
                        SaleofLandBuildDtls.PropertyValuation = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[3, colCtr25].Value)));
                        SaleofLandBuildDtls.FullConsideration50C = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[4, colCtr25].Value)));
                        SaleofLandBuildDtls.AquisitCost = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[6, colCtr25].Value)));
                        SaleofLandBuildDtls.ImproveCost = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[7, colCtr25].Value)));
                        SaleofLandBuildDtls.ExpOnTrans = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[8, colCtr25].Value)));
                        SaleofLandBuildDtls.TotalDedn = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[9, colCtr25].Value)));
                        SaleofLandBuildDtls.Balance = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[10, colCtr25].Value)));
                        SaleofLandBuildDtls.DeductionUs54B = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[11, colCtr25].Value)));
                        SaleofLandBuildDtls.STCGonImmvblPrprty = checked((long)System.Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[12, colCtr25].Value)));
                        if (sprSTCGBuyer_Sheet1.NonEmptyRowCount > 0)
                        {
                            var nBuyerRows25 = Conversions.ToInteger(checked(sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1));
                            var TrnsfImmblPrprty = new BriteRex.API21.ITR2_24MainJson.ITRJson.TrnsfImmblPrprtyJson();
                            TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            for (var rowCtr25 = 0; rowCtr25 <= nBuyerRows25; rowCtr25 = checked(rowCtr25 + 1))
                            {
                                if (Operators.ConditionalCompareObjectEqual(sprSTCGBuyer_Sheet1.Cells[rowCtr25, 0].Value, checked(colCtr25 - 3), false))
                                {
                                    var TrnsfImmblPrprtyDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    TrnsfImmblPrprtyDtls.NameOfBuyer = sprSTCGBuyer_Sheet1.Cells[rowCtr25, 1].Text;
                                    if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[rowCtr25, 2].Text) == 10)
                                    {
                                        TrnsfImmblPrprtyDtls.PANofBuyer = sprSTCGBuyer_Sheet1.Cells[rowCtr25, 2].Text;
                                    }

                                    if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[rowCtr25, 3].Text) == 12)
                                    {
                                        TrnsfImmblPrprtyDtls.AaadhaarOfBuyer = sprSTCGBuyer_Sheet1.Cells[rowCtr25, 3].Text;
                                    }

                                    TrnsfImmblPrprtyDtls.PercentageShare = System.Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[rowCtr25, 4].Value), 2);
                                    TrnsfImmblPrprtyDtls.Amount = checked((long)System.Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[rowCtr25, 5].Value)));
                                    TrnsfImmblPrprtyDtls.AddressOfProperty = sprSTCGBuyer_Sheet1.Cells[rowCtr25, 6].Text;
                                    TrnsfImmblPrprtyDtls.PinCode = checked((long)System.Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[rowCtr25, 7].Text)));
                                    TrnsfImmblPrprtyDtls.StateCode = TPITRMod1.EncodeState(sprSTCGBuyer_Sheet1.Cells[rowCtr25, 8].Text);
                                    if (!(Operators.CompareString(sprSTCGBuyer_Sheet1.Cells[rowCtr25, 8].Text, "FOREIGN",
                                            false) ==
                                          0))
                                    {
                                        TrnsfImmblPrprtyDtls.CountryCode = "91";
                                    }

                                    TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtls);
                                }
                            }

                            SaleofLandBuildDtls.TrnsfImmblPrprty = TrnsfImmblPrprty;
                        }

                        ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls.Add(SaleofLandBuildDtls);
                    }
                }
            }

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson>();
            var EquityMFonSTT = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson();
            EquityMFonSTT.EquityMFonSTTDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.EquityOrUnitSec94TypeMFonSTTJson();
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48 = new BriteRex.API21.ITR2_24MainJson.ITRJson.DeductSec48Json();
            var colCtr28 = 4;
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.AquisitCost =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[3, colCtr28].Value)));
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.ImproveCost =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[4, colCtr28].Value)));
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.ExpOnTrans =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, colCtr28].Value)));
            EquityMFonSTT.EquityMFonSTTDtls.DeductSec48.TotalDedn =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[6, colCtr28].Value)));
            EquityMFonSTT.EquityMFonSTTDtls.FullConsideration =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[1, colCtr28].Value)));
            EquityMFonSTT.EquityMFonSTTDtls.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, colCtr28].Value)));
            EquityMFonSTT.EquityMFonSTTDtls.LossSec94of7Or94of8 =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, colCtr28].Value)));
            EquityMFonSTT.EquityMFonSTTDtls.CapgainonAssets =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Add(EquityMFonSTT);
            if (Operators.CompareString(sprSTCG_Sheet1.Cells[0, colCtr28].Text,
                    "115AD(1)(b)(ii) (For foreign Institutional Investor)", false) == 0)
            {
                EquityMFonSTT.MFSectionCode = "5AD1biip";
            }
            else
            {
                EquityMFonSTT.MFSectionCode = "1A";
            }

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.NRITransacSec48DtlJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[11, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[12, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD = new BriteRex.API21.ITR2_24MainJson.ITRJson.EquityOrUnitSec94TypeJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[15, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[16, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[17, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[18, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[19, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48 = new BriteRex.API21.ITR2_24MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[21, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[22, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[23, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[24, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[25, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8 =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[26, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[27, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets = new BriteRex.API21.ITR2_24MainJson.ITRJson.EquityOrUnitSec94TypeJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[30, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[31, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[32, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[33, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[34, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48 = new BriteRex.API21.ITR2_24MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[36, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[37, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[38, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[39, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[40, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8 =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[41, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[42, colCtr28].Value)));
            switch (sprSTCG_Sheet1.Cells[43, colCtr28].Text ?? "")
            {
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

            if (sprSTCG1_Sheet1.NonEmptyRowCount > 0 &&
                Conversion.Val(sprSTCG1_Sheet1.Cells[0, 3].Value) > 0 |
                Conversion.Val(sprSTCG1_Sheet1.Cells[0, 4].Value) > 0)
            {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg = new BriteRex.API21.ITR2_24MainJson.ITRJson.UnutilizedCgPrvYrStcgJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson>();
                var nUnutilizedRows = Conversions.ToInteger(checked(sprSTCG1_Sheet1.NonEmptyRowCount - 1));
                for (var rowCtr28 = 0; rowCtr28 <= nUnutilizedRows; rowCtr28 = checked(rowCtr28 + 1))
                {
                    var UnutilizedCgPrvYrDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson();
                    UnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd = sprSTCG1_Sheet1.Cells[rowCtr28, 0].Text;
                    UnutilizedCgPrvYrDtls.SectionClmd = sprSTCG1_Sheet1.Cells[rowCtr28, 1].Text;
                    UnutilizedCgPrvYrDtls.YrInWhichAssetAcq = Strings.Left(sprSTCG1_Sheet1.Cells[rowCtr28, 2].Text, 4);
                    UnutilizedCgPrvYrDtls.AmtUtilized = checked((long)System.Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[rowCtr28, 3].Value)));
                    UnutilizedCgPrvYrDtls.AmtUnutilized = checked((long)System.Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[rowCtr28, 4].Value)));
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(UnutilizedCgPrvYrDtls);
                }
            }

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[45, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[46, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[47, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[48, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[49, colCtr28].Value)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[50, colCtr28].Value)));

            if (sprSTCG2_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtTotalSTCGDTAA.Text) > 0)
            {
                var nStcgDtaaRows = Conversions.ToInteger(checked(sprSTCG2_Sheet1.NonEmptyRowCount - 1));
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA = new BriteRex.API21.ITR2_24MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson>();
                for (var rowCtr28 = 0; rowCtr28 <= nStcgDtaaRows; rowCtr28 = checked(rowCtr28 + 1))
                {
                    var NRIDTAADtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson();
                    NRIDTAADtls.DTAAamt = checked((long)System.Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[rowCtr28, 0].Value)));
                    NRIDTAADtls.ItemNoincl = sprSTCG2_Sheet1.Cells[rowCtr28, 1].Text;
                    NRIDTAADtls.CountryName = sprSTCG2_Sheet1.Cells[rowCtr28, 2].Text;
                    NRIDTAADtls.CountryCodeExcludingIndia = sprSTCG2_Sheet1.Cells[rowCtr28, 3].Text;
                    NRIDTAADtls.DTAAarticle = sprSTCG2_Sheet1.Cells[rowCtr28, 4].Text;
                    NRIDTAADtls.RateAsPerTreaty = (float)System.Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[rowCtr28, 5].Value), 2);
                    if (!(Operators.CompareString(sprSTCG2_Sheet1.Cells[rowCtr28, 3].Text, "", false) == 0))
                    {
                        NRIDTAADtls.TaxRescertifiedFlag = Strings.Left(sprSTCG2_Sheet1.Cells[rowCtr28, 6].Text, 1);
                    }
                    else
                    {
                        NRIDTAADtls.TaxRescertifiedFlag = "";
                    }

                    NRIDTAADtls.SecITAct = sprSTCG2_Sheet1.Cells[rowCtr28, 7].Text;
                    NRIDTAADtls.RateAsPerITAct = (float)System.Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[rowCtr28, 8].Value), 2);
                    NRIDTAADtls.ApplicableRate = (float)System.Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[rowCtr28, 9].Value), 2);
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Add(NRIDTAADtls);
                }
            }

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg =
                checked((long)System.Math.Round(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg =
                checked((long)System.Math.Round(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text)));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG = checked((long)System.Math.Round(Conversion.Val(txtTotalCGSTCG.Text)));
            ITR2.ScheduleCGFor23.LongTermCapGain23 = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json();
            if (Conversions.ToBoolean(
                Operators.OrObject(
                    Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, 4].Value, 0, false),
                    Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, 4].Value, 0, false))))
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                var nCols31 = checked((short)(sprLTCGLand_Sheet1.ColumnCount - 1));
                for (var colCtr31 = 4; colCtr31 <= nCols31; colCtr31 = checked(colCtr31 + 1))
                {
                    if (Conversions.ToBoolean(
                        Operators.OrObject(
                            Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, colCtr31].Value, 0, false),
                            Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, colCtr31].Value, 0, false))))
                    {
                        var SaleofLandBuildDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                        SaleofLandBuildDtls.FullConsideration =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[2, colCtr31].Value)));
                        SaleofLandBuildDtls.PropertyValuation =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[3, colCtr31].Value)));
                        SaleofLandBuildDtls.FullConsideration50C =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, colCtr31].Value)));
                        SaleofLandBuildDtls.AquisitCost =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, colCtr31].Value)));
                        SaleofLandBuildDtls.AquisitCostIndex =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[7, colCtr31].Value)));
                        SaleofLandBuildDtls.ImproveCost =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[8, colCtr31].Value)));
                        if (Conversion.Val(sprLTCGLand_Sheet1.Cells[8, colCtr31].Value) != 0)
                        {
                            SaleofLandBuildDtls.CostOfImprovements = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson();
                            short ImproveSrNo = 1;
                            SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>();
                            var nImproveRows = checked((short)(dtLTCG_Improve.Rows.Count - 1));
                            for (var rowCtr31 = 0; rowCtr31 <= nImproveRows; rowCtr31 = checked((short)(rowCtr31 + 1)))
                            {
                                if (Conversion.Val(dtLTCG_Improve.Rows[rowCtr31]["col1"].ToString()) ==
                                    checked(colCtr31 - 3))
                                {
                                    var CostOfImprovementsDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson();
                                    CostOfImprovementsDtls.slno = ImproveSrNo;
                                    CostOfImprovementsDtls.ImproveCost =
                                        checked((long)System.Math.Round(Conversion.Val(dtLTCG_Improve.Rows[rowCtr31]["col2"].ToString())));
                                    CostOfImprovementsDtls.ImproveDate = dtLTCG_Improve.Rows[rowCtr31]["col3"].ToString();
                                    CostOfImprovementsDtls.CostOfImpIndex =
                                        checked((long)System.Math.Round(Conversion.Val(dtLTCG_Improve.Rows[rowCtr31]["col4"].ToString())));
                                    SaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls.Add(CostOfImprovementsDtls);
                                    ImproveSrNo = checked((short)(ImproveSrNo + 1));
                                }
                            }
                        }

                        SaleofLandBuildDtls.ExpOnTrans =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[9, colCtr31].Value)));
                        SaleofLandBuildDtls.TotalDedn =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[10, colCtr31].Value)));
                        SaleofLandBuildDtls.Balance =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[11, colCtr31].Value)));
                        SaleofLandBuildDtls.ExemptionOrDednUs54 = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson();
                        SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson>();
                        var nExemptionRows = checked((short)(sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1));
                        for (var rowCtr31 = 0; rowCtr31 <= nExemptionRows; rowCtr31 = checked((short)(rowCtr31 + 1)))
                        {
                            if (Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[rowCtr31, 0].Value) == checked(colCtr31 - 3))
                            {
                                var ExemptionOrDednUs54Dtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson();
                                ExemptionOrDednUs54Dtls.ExemptionSecCode = sprLTCGDeduct1_Sheet1.Cells[rowCtr31, 1].Text;
                                ExemptionOrDednUs54Dtls.ExemptionAmount =
                                    checked((long)System.Math.Round(Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[rowCtr31, 2].Value)));
                                SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(ExemptionOrDednUs54Dtls);
                            }
                        }

                        SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, colCtr31].Value)));
                        SaleofLandBuildDtls.LTCGonImmvblPrprty =
                            checked((long)System.Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[13, colCtr31].Value)));
                        if (sprLTCGBuyer_Sheet1.NonEmptyRowCount > 0)
                        {
                            SaleofLandBuildDtls.TrnsfImmblPrprty = new BriteRex.API21.ITR2_24MainJson.ITRJson.TrnsfImmblPrprtyJson();
                            SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            var nBuyerRows31 = checked((short)(sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1));
                            for (var rowCtr31 = 0; rowCtr31 <= nBuyerRows31; rowCtr31 = checked((short)(rowCtr31 + 1)))
                            {
                                if (Conversion.Val(sprLTCGBuyer_Sheet1.Cells[rowCtr31, 0].Value) == checked(colCtr31 - 3))
                                {
                                    var TrnsfImmblPrprtyDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    TrnsfImmblPrprtyDtls.NameOfBuyer = sprLTCGBuyer_Sheet1.Cells[rowCtr31, 1].Text;
                                    if (Strings.Len(sprLTCGBuyer_Sheet1.Cells[rowCtr31, 2].Text) == 10)
                                    {
                                        TrnsfImmblPrprtyDtls.PANofBuyer = sprLTCGBuyer_Sheet1.Cells[rowCtr31, 2].Text;
                                    }

                                    if (Strings.Len(sprLTCGBuyer_Sheet1.Cells[rowCtr31, 3].Text) == 12)
                                    {
                                        TrnsfImmblPrprtyDtls.AaadhaarOfBuyer = sprLTCGBuyer_Sheet1.Cells[rowCtr31, 3].Text;
                                    }

                                    TrnsfImmblPrprtyDtls.PercentageShare = System.Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[rowCtr31, 4].Value), 2);
                                    TrnsfImmblPrprtyDtls.Amount = checked((long)System.Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[rowCtr31, 5].Value)));
                                    TrnsfImmblPrprtyDtls.AddressOfProperty = sprLTCGBuyer_Sheet1.Cells[rowCtr31, 6].Text;
                                    TrnsfImmblPrprtyDtls.PinCode = checked((long)System.Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[rowCtr31, 7].Text)));
                                    TrnsfImmblPrprtyDtls.StateCode = TPITRMod1.EncodeState(sprLTCGBuyer_Sheet1.Cells[rowCtr31, 8].Text);
                                    if (!(Operators.CompareString(sprLTCGBuyer_Sheet1.Cells[rowCtr31, 8].Text, "FOREIGN",
                                            false) ==
                                          0))
                                    {
                                        TrnsfImmblPrprtyDtls.CountryCode = "91";
                                    }

                                    SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtls);
                                }
                            }
                        }

                        var purchaseDateText31 = sprLTCGLand_Sheet1.Cells[15, colCtr31].Text;
                        if (Information.IsDate(purchaseDateText31))
                        {
                            SaleofLandBuildDtls.DateofPurchase = Strings.Format(Conversions.ToDate(purchaseDateText31), "yyyy-MM-dd");
                        }

                        var saleDateText31 = sprLTCGLand_Sheet1.Cells[16, colCtr31].Text;
                        if (Information.IsDate(saleDateText31))
                        {
                            SaleofLandBuildDtls.DateofSale = Strings.Format(Conversions.ToDate(saleDateText31), "yyyy-MM-dd");
                        }

                        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls.Add(SaleofLandBuildDtls);
                    }
                }
            }

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.FullConsideration =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[1, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48 = new BriteRex.API21.ITR2_24MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.AquisitCost =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[3, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ImproveCost =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[4, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ExpOnTrans =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[5, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.TotalDedn =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[6, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[7, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductionUs54F =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[8, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.CapgainonAssets =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[9, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson>();
            var Proviso112Applicable = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson();
            if (Operators.CompareString(sprLTCG_Sheet1.Cells[10, colCtr28].Text, "GDR Of an Indian company reffered In sec.115ACA", false) == 0)
            {
                Proviso112Applicable.Proviso112SectionCode = "5ACA1b";
            }
            else
            {
                Proviso112Applicable.Proviso112SectionCode = "22";
            }

            Proviso112Applicable.Proviso112Applicabledtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
            Proviso112Applicable.Proviso112Applicabledtls.FullConsideration =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[11, colCtr28].Value)));
            Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 = new BriteRex.API21.ITR2_24MainJson.ITRJson.DeductSec48Json();
            Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[13, colCtr28].Value)));
            Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[14, colCtr28].Value)));
            Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[15, colCtr28].Value)));
            Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[16, colCtr28].Value)));
            Proviso112Applicable.Proviso112Applicabledtls.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, colCtr28].Value)));
            Proviso112Applicable.Proviso112Applicabledtls.DeductionUs54F =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[18, colCtr28].Value)));
            Proviso112Applicable.Proviso112Applicabledtls.CapgainonAssets =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[19, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable.Add(Proviso112Applicable);
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[31, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[33, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[34, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48 = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIProvisoSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[36, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[37, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[38, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115 = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson>();
            var NRIOnSec112and115Dtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson();
            NRIOnSec112and115Dtls.SectionCode = Operators.CompareString(sprLTCG_Sheet1.Cells[39, colCtr28].Text, "", false) == 0 ? "21ciii" : sprLTCG_Sheet1.Cells[39, colCtr28].Text;
            NRIOnSec112and115Dtls.FullValueConsdRecvUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[41, colCtr28].Value)));
            NRIOnSec112and115Dtls.FairMrktValueUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[42, colCtr28].Value)));
            NRIOnSec112and115Dtls.FullValueConsdSec50CA =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[43, colCtr28].Value)));
            NRIOnSec112and115Dtls.FullValueConsdOthUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[44, colCtr28].Value)));
            NRIOnSec112and115Dtls.FullConsideration =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[45, colCtr28].Value)));
            NRIOnSec112and115Dtls.DeductSec48 = new BriteRex.API21.ITR2_24MainJson.ITRJson.DeductSec48Json();
            NRIOnSec112and115Dtls.DeductSec48.AquisitCost =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[47, colCtr28].Value)));
            NRIOnSec112and115Dtls.DeductSec48.ImproveCost =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[48, colCtr28].Value)));
            NRIOnSec112and115Dtls.DeductSec48.ExpOnTrans =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[49, colCtr28].Value)));
            NRIOnSec112and115Dtls.DeductSec48.TotalDedn =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[50, colCtr28].Value)));
            NRIOnSec112and115Dtls.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[51, colCtr28].Value)));
            NRIOnSec112and115Dtls.DeductionUs54F =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[52, colCtr28].Value)));
            NRIOnSec112and115Dtls.CapgainonAssets =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[53, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(NRIOnSec112and115Dtls);
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[65, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[67, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[68, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRISaleofForeignAssetJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[70, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115 =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[71, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[72, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleOtherSpecAsset =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[73, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednOtherSpecAssetus115 =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[74, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalOtherthanSpecAsset =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[75, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdRecvUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[78, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FairMrktValueUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[79, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdSec50CA =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[80, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdOthUnqshr =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[81, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullConsideration =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[82, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48 = new BriteRex.API21.ITR2_24MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.AquisitCost =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[84, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ImproveCost =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[85, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ExpOnTrans =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[86, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.TotalDedn =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[87, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.BalanceCG =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[88, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductionUs54F =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[89, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.CapgainonAssets =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[90, colCtr28].Value)));
            switch (sprLTCG_Sheet1.Cells[91, colCtr28].Text ?? "")
            {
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

            if (Conversion.Val(sprDeduct7_Sheet1.Cells[0, 4].Value) > 0)
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson>();
                var nLtcgUnutilizedRows = checked((short)(sprDeduct7_Sheet1.NonEmptyRowCount - 1));
                for (var rowCtr28 = 0; rowCtr28 <= nLtcgUnutilizedRows; rowCtr28 = checked((short)(rowCtr28 + 1)))
                {
                    var UnutilizedCgPrvYrDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson();
                    UnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd = sprDeduct7_Sheet1.Cells[rowCtr28, 0].Text;
                    UnutilizedCgPrvYrDtls.SectionClmd = sprDeduct7_Sheet1.Cells[rowCtr28, 1].Text;
                    UnutilizedCgPrvYrDtls.YrInWhichAssetAcq = Strings.Left(sprDeduct7_Sheet1.Cells[rowCtr28, 2].Text, 4);
                    UnutilizedCgPrvYrDtls.AmtUtilized = checked((long)System.Math.Round(Conversion.Val(sprDeduct7_Sheet1.Cells[rowCtr28, 3].Value)));
                    UnutilizedCgPrvYrDtls.AmtUnutilized = checked((long)System.Math.Round(Conversion.Val(sprDeduct7_Sheet1.Cells[rowCtr28, 4].Value)));
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(UnutilizedCgPrvYrDtls);
                }
            }

            ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[93, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[94, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[95, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[96, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG10Per =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[97, colCtr28].Value)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG20Per =
                checked((long)System.Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[98, colCtr28].Value)));
            if (sprDeduct8_Sheet1.NonEmptyRowCount > 0 &&
                Conversion.Val(sprDeduct8_Sheet1.Cells[0, 0].Value) != 0)
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson>();
                var nLtcgDtaaRows = Conversions.ToInteger(checked(sprDeduct8_Sheet1.NonEmptyRowCount - 1));
                for (var rowCtr28 = 0; rowCtr28 <= nLtcgDtaaRows; rowCtr28 = checked(rowCtr28 + 1))
                {
                    if (Conversion.Val(sprDeduct8_Sheet1.Cells[rowCtr28, 0].Value) > 0)
                    {
                        var NRIDTAADtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson();
                        NRIDTAADtls.DTAAamt = Conversions.ToLong(sprDeduct8_Sheet1.Cells[rowCtr28, 0].Text);
                        NRIDTAADtls.ItemNoincl = sprDeduct8_Sheet1.Cells[rowCtr28, 1].Text;
                        NRIDTAADtls.CountryName = sprDeduct8_Sheet1.Cells[rowCtr28, 2].Text;
                        NRIDTAADtls.CountryCodeExcludingIndia = sprDeduct8_Sheet1.Cells[rowCtr28, 3].Text;
                        NRIDTAADtls.DTAAarticle = sprDeduct8_Sheet1.Cells[rowCtr28, 4].Text;
                        NRIDTAADtls.RateAsPerTreaty = System.Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[rowCtr28, 5].Value), 2);
                        NRIDTAADtls.TaxRescertifiedFlag = Operators.CompareString(sprDeduct8_Sheet1.Cells[rowCtr28, 6].Text, "Yes", false) == 0 ? "Y" : "N";
                        NRIDTAADtls.SecITAct = sprDeduct8_Sheet1.Cells[rowCtr28, 7].Text;
                        NRIDTAADtls.RateAsPerITAct = System.Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[rowCtr28, 8].Value), 2);
                        NRIDTAADtls.ApplicableRate = System.Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[rowCtr28, 9].Value), 2);
                        ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls.Add(NRIDTAADtls);
                    }
                }
            }

            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg =
                checked((long)System.Math.Round(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg =
                checked((long)System.Math.Round(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text)));
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalLTCG = checked((long)System.Math.Round(Conversion.Val(txtTotalLTCG.Text)));
            ITR2.ScheduleCGFor23.SumOfCGIncm = checked((long)System.Math.Round(Conversion.Val(txtTotalCG.Text)));
            ITR2.ScheduleCGFor23.IncmFromVDATrnsf = checked((long)System.Math.Round(Conversion.Val(txttotVDA.Text)));
            ITR2.ScheduleCGFor23.TotScheduleCGFor23 = checked((long)System.Math.Round(Conversion.Val(txtCGC3.Text)));
            if ((sprCGDeduction54_Sheet1.NonEmptyRowCount > 0) | (sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0) |
                (sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0) |
                (sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0) | (sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0))
            {
                ITR2.ScheduleCGFor23.DeducClaimInfo = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson();
                if (sprCGDeduction54_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54 = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>();
                    var nRows83 = checked(sprCGDeduction54_Sheet1.NonEmptyRowCount - 1);
                    for (var rowCtr83 = 0; rowCtr83 <= nRows83; rowCtr83 = checked(rowCtr83 + 1))
                    {
                        var CGDeduction54 = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                        var transferDateText = sprCGDeduction54_Sheet1.Cells[rowCtr83, 0].Text;
                        if (Information.IsDate(transferDateText))
                        {
                            CGDeduction54.DateofTransfer = Conversions.ToDate(transferDateText).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            CGDeduction54.DateofTransfer = sprCGDeduction54_Sheet1.Cells[rowCtr83, 0].Text;
                        }

                        if (Conversion.Val(sprCGDeduction54_Sheet1.Cells[rowCtr83, 1].Value) != 0)
                        {
                            CGDeduction54.CostofNewResHouse =
                                checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[rowCtr83, 1].Value)));
                        }

                        var purchaseDateText = sprCGDeduction54_Sheet1.Cells[rowCtr83, 2].Text;
                        if (Information.IsDate(purchaseDateText))
                        {
                            CGDeduction54.DateofPurchase = Conversions.ToDate(purchaseDateText).ToString("yyyy-MM-dd");
                        }

                        if (Conversion.Val(sprCGDeduction54_Sheet1.Cells[rowCtr83, 3].Value) != 0)
                        {
                            CGDeduction54.AmtDeposited =
                                checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[rowCtr83, 3].Value)));
                        }

                        CGDeduction54.AmtDeducted =
                            checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[rowCtr83, 4].Value)));
                        var depositDateText = sprCGDeduction54_Sheet1.Cells[rowCtr83, 5].Text;
                        if (Information.IsDate(depositDateText))
                        {
                            CGDeduction54.DepositDate = Conversions.ToDate(depositDateText).ToString("yyyy-MM-dd");
                        }

                        CGDeduction54.AccountNo = sprCGDeduction54_Sheet1.Cells[rowCtr83, 6].Text;
                        CGDeduction54.IFSC = sprCGDeduction54_Sheet1.Cells[rowCtr83, 7].Text;
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Add(CGDeduction54);
                    }
                }

                if (sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson>();
                    var nRows84 = checked(sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1);
                    for (var rowCtr83 = 0; rowCtr83 <= nRows84; rowCtr83 = checked(rowCtr83 + 1))
                    {
                        var CGDeduction54B = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson();
                        var transferDateText = sprCGDeduction54B_Sheet1.Cells[rowCtr83, 0].Text;
                        if (Information.IsDate(transferDateText))
                        {
                            CGDeduction54B.DateofTransfer = Conversions.ToDate(transferDateText).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            CGDeduction54B.DateofTransfer = sprCGDeduction54B_Sheet1.Cells[rowCtr83, 0].Text;
                        }

                        if (Conversion.Val(sprCGDeduction54B_Sheet1.Cells[rowCtr83, 1].Value) != 0)
                        {
                            CGDeduction54B.CostofNewAgriLand =
                                checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[rowCtr83, 1].Value)));
                        }

                        var purchaseDateText = sprCGDeduction54B_Sheet1.Cells[rowCtr83, 2].Text;
                        if (Information.IsDate(purchaseDateText))
                        {
                            CGDeduction54B.DateofPurchase = Conversions.ToDate(purchaseDateText).ToString("yyyy-MM-dd");
                        }

                        if (Conversion.Val(sprCGDeduction54B_Sheet1.Cells[rowCtr83, 3].Value) != 0)
                        {
                            CGDeduction54B.AmtDeposited =
                                checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[rowCtr83, 3].Value)));
                        }

                        CGDeduction54B.AmtDeducted =
                            checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[rowCtr83, 4].Value)));
                        var depositDateText = sprCGDeduction54B_Sheet1.Cells[rowCtr83, 5].Text;
                        if (Information.IsDate(depositDateText))
                        {
                            CGDeduction54B.DepositDate = Conversions.ToDate(depositDateText).ToString("yyyy-MM-dd");
                        }

                        CGDeduction54B.AccountNo = sprCGDeduction54B_Sheet1.Cells[rowCtr83, 6].Text;
                        CGDeduction54B.IFSC = sprCGDeduction54B_Sheet1.Cells[rowCtr83, 7].Text;
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Add(CGDeduction54B);
                    }
                }

                if (sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson>();
                    var nRows85 = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1);
                    for (var rowCtr83 = 0; rowCtr83 <= nRows85; rowCtr83 = checked(rowCtr83 + 1))
                    {
                        var CGDeduction54EC = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson();
                        var transferDateText = sprCGDeduction54EC_Sheet1.Cells[rowCtr83, 0].Text;
                        if (Information.IsDate(transferDateText))
                        {
                            CGDeduction54EC.DateofTransfer = Conversions.ToDate(transferDateText).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            CGDeduction54EC.DateofTransfer = sprCGDeduction54EC_Sheet1.Cells[rowCtr83, 0].Text;
                        }

                        if (Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[rowCtr83, 1].Value) != 0)
                        {
                            CGDeduction54EC.AmtInvested =
                                checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[rowCtr83, 1].Value)));
                        }

                        var investmentDateText = sprCGDeduction54EC_Sheet1.Cells[rowCtr83, 2].Text;
                        if (Information.IsDate(investmentDateText))
                        {
                            CGDeduction54EC.DateofInvestment = Conversions.ToDate(investmentDateText).ToString("yyyy-MM-dd");
                        }

                        CGDeduction54EC.AmtDeducted =
                            checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[rowCtr83, 3].Value)));
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(CGDeduction54EC);
                    }
                }

                if (sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>();
                    var nRows86 = checked(sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1);
                    for (var rowCtr83 = 0; rowCtr83 <= nRows86; rowCtr83 = checked(rowCtr83 + 1))
                    {
                        var CGDeduction54F = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                        var transferDateText = sprCGDeduction54F_Sheet1.Cells[rowCtr83, 0].Text;
                        if (Information.IsDate(transferDateText))
                        {
                            CGDeduction54F.DateofTransfer = Conversions.ToDate(transferDateText).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            CGDeduction54F.DateofTransfer = sprCGDeduction54F_Sheet1.Cells[rowCtr83, 0].Text;
                        }

                        if (Conversion.Val(sprCGDeduction54F_Sheet1.Cells[rowCtr83, 1].Value) != 0)
                        {
                            CGDeduction54F.CostofNewResHouse =
                                checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[rowCtr83, 1].Value)));
                        }

                        var purchaseDateText = sprCGDeduction54F_Sheet1.Cells[rowCtr83, 2].Text;
                        if (Information.IsDate(purchaseDateText))
                        {
                            CGDeduction54F.DateofPurchase = Conversions.ToDate(purchaseDateText).ToString("yyyy-MM-dd");
                        }

                        if (Conversion.Val(sprCGDeduction54F_Sheet1.Cells[rowCtr83, 3].Value) != 0)
                        {
                            CGDeduction54F.AmtDeposited =
                                checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[rowCtr83, 3].Value)));
                        }

                        CGDeduction54F.AmtDeducted =
                            checked((long)System.Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[rowCtr83, 4].Value)));
                        var depositDateText = sprCGDeduction54F_Sheet1.Cells[rowCtr83, 5].Text;
                        if (Information.IsDate(depositDateText))
                        {
                            CGDeduction54F.DepositDate = Conversions.ToDate(depositDateText).ToString("yyyy-MM-dd");
                        }

                        CGDeduction54F.AccountNo = sprCGDeduction54F_Sheet1.Cells[rowCtr83, 6].Text;
                        CGDeduction54F.IFSC = sprCGDeduction54F_Sheet1.Cells[rowCtr83, 7].Text;
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Add(CGDeduction54F);
                    }
                }

                if (sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson>();
                    var nRows89 = checked(sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1);
                    for (var rowCtr83 = 0; rowCtr83 <= nRows89; rowCtr83 = checked(rowCtr83 + 1))
                    {
                        var DeducClaimDtls115F = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson();
                        var transferDateText = sprCGDeduction115F_Sheet1.Cells[rowCtr83, 0].Text;
                        if (Information.IsDate(transferDateText))
                        {
                            DeducClaimDtls115F.DateofTransfer = Conversions.ToDate(transferDateText).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DeducClaimDtls115F.DateofTransfer = sprCGDeduction115F_Sheet1.Cells[rowCtr83, 0].Text;
                        }

                        DeducClaimDtls115F.AmtInvested =
                            checked((long)System.Math.Round(Conversion.Val(sprCGDeduction115F_Sheet1.Cells[rowCtr83, 1].Value)));
                        var investmentDateText = sprCGDeduction115F_Sheet1.Cells[rowCtr83, 2].Text;
                        if (Information.IsDate(investmentDateText))
                        {
                            DeducClaimDtls115F.DateofInvestment = Conversions.ToDate(investmentDateText).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DeducClaimDtls115F.DateofInvestment = sprCGDeduction115F_Sheet1.Cells[rowCtr83, 2].Text;
                        }

                        DeducClaimDtls115F.AmtDeducted =
                            checked((long)System.Math.Round(Conversion.Val(sprCGDeduction115F_Sheet1.Cells[rowCtr83, 3].Value)));
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Add(DeducClaimDtls115F);
                    }
                }

                ITR2.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim =
                    checked((long)System.Math.Round(Conversion.Val(txtTotalDeductClaim.Text)));
            }

            ITR2.ScheduleCGFor23.CurrYrLosses = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLossSetOffJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcg15PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 2].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcg30PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 2].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcgAppRateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 2].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff15Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcgDTAARateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 2].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff15Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcg10PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 2].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcg20PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcgDTAARateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 2].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.TotLossSetOffJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.LossRemainSetOffJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value)));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate =
                checked((long)System.Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG = new BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.AccruOrRecOfCGJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 1].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 2].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 3].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 4].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 5].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 1].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 2].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 3].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 4].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 5].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 1].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 2].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 3].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 4].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 5].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 1].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 2].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 3].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 4].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 5].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 1].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 2].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 3].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 4].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 5].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 1].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 2].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 3].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 4].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 5].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 1].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 2].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 3].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 4].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 5].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange = new BriteRex.API21.ITR2_24MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 1].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 2].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 3].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 4].Value)));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3 =
                checked((long)System.Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 5].Value)));
            if (sprCG112A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule112A = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule112AJson();
                ITR2.Schedule112A.Schedule112ADtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule112A115ADTypeJson>();
                var nRows112 = checked(sprCG112A_Sheet1.NonEmptyRowCount - 1);
                for (var rowCtr112 = 0; rowCtr112 <= nRows112; rowCtr112 = checked(rowCtr112 + 1))
                {
                    var Schedule112ADtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule112A115ADTypeJson();
                    Schedule112ADtls.ShareOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[rowCtr112, 0].Value);
                    Schedule112ADtls.ISINCode = Strings.Trim(sprCG112A_Sheet1.Cells[rowCtr112, 1].Text);
                    Schedule112ADtls.ShareUnitName = Strings.Trim(sprCG112A_Sheet1.Cells[rowCtr112, 2].Text);

                    if (Operators.ConditionalCompareObjectNotEqual(sprCG112A_Sheet1.Cells[rowCtr112, 0].Value, "AE", false))
                    {
                        Schedule112ADtls.NumSharesUnits = Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 3].Value);
                        Schedule112ADtls.SalePricePerShareUnit = Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 4].Value);
                    }

                    Schedule112ADtls.TotSaleValue = checked((long)System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 5].Value)));
                    Schedule112ADtls.CostAcqWithoutIndx =
                        checked((long)System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 6].Value)));
                    Schedule112ADtls.AcquisitionCost = Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 7].Value);
                    Schedule112ADtls.LTCGBeforelowerB1B2 =
                        checked((long)System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 8].Value)));
                    Schedule112ADtls.FairMktValuePerShareunit = Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 9].Value);
                    Schedule112ADtls.TotFairMktValueCapAst =
                        checked((long)System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 10].Value)));
                    Schedule112ADtls.ExpExclCnctTransfer = Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 11].Value);
                    Schedule112ADtls.TotalDeductions =
                        checked((long)System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 12].Value)));
                    Schedule112ADtls.Balance = checked((long)System.Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[rowCtr112, 13].Value)));
                    ITR2.Schedule112A.Schedule112ADtls.Add(Schedule112ADtls);
                }

                ITR2.Schedule112A.SaleValue112A = checked((long)System.Math.Round(Conversion.Val(txtSaleValue112A.Text)));
                ITR2.Schedule112A.CostAcqWithoutIndx112A =
                    checked((long)System.Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)));
                ITR2.Schedule112A.AcquisitionCost112A = checked((long)System.Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)));
                ITR2.Schedule112A.LTCGBeforelowerB1B2112A =
                    checked((long)System.Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)));
                ITR2.Schedule112A.FairMktValueCapAst112A = checked((long)System.Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
                ITR2.Schedule112A.ExpExclCnctTransfer112A =
                    checked((long)System.Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)));
                ITR2.Schedule112A.Deductions112A = checked((long)System.Math.Round(Conversion.Val(txtDeductions112A.Text)));
                ITR2.Schedule112A.Balance112A = checked((long)System.Math.Round(Conversion.Val(txtBalance112A.Text)));
            }

            if (sprCG115AD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule115AD = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule115ADJson();
                ITR2.Schedule115AD.Schedule115ADDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule112A115ADTypeJson>();
                var nRows115 = checked(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
                for (var rowCtr115 = 0; rowCtr115 <= nRows115; rowCtr115 = checked(rowCtr115 + 1))
                {
                    var Schedule115ADDtls = new BriteRex.API21.ITR2_24MainJson.ITRJson.Schedule112A115ADTypeJson();
                    Schedule115ADDtls.ShareOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[rowCtr115, 0].Value);
                    Schedule115ADDtls.ISINCode = Strings.Trim(sprCG115AD_Sheet1.Cells[rowCtr115, 1].Text);
                    Schedule115ADDtls.ShareUnitName = Strings.Trim(sprCG115AD_Sheet1.Cells[rowCtr115, 2].Text);

                    if (Operators.ConditionalCompareObjectNotEqual(sprCG115AD_Sheet1.Cells[rowCtr115, 0].Value, "AE", false))
                    {
                        Schedule115ADDtls.NumSharesUnits = Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 3].Value);
                        Schedule115ADDtls.SalePricePerShareUnit = Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 4].Value);
                    }

                    Schedule115ADDtls.TotSaleValue =
                        checked((long)System.Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 5].Value)));
                    Schedule115ADDtls.CostAcqWithoutIndx =
                        checked((long)System.Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 6].Value)));
                    Schedule115ADDtls.AcquisitionCost = Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 7].Value);
                    Schedule115ADDtls.LTCGBeforelowerB1B2 =
                        checked((long)System.Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 8].Value)));
                    Schedule115ADDtls.FairMktValuePerShareunit = Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 9].Value);
                    Schedule115ADDtls.TotFairMktValueCapAst =
                        checked((long)System.Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 10].Value)));
                    Schedule115ADDtls.ExpExclCnctTransfer = Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 11].Value);
                    Schedule115ADDtls.TotalDeductions =
                        checked((long)System.Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 12].Value)));
                    Schedule115ADDtls.Balance =
                        checked((long)System.Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[rowCtr115, 13].Value)));
                    ITR2.Schedule115AD.Schedule115ADDtls.Add(Schedule115ADDtls);
                }

                ITR2.Schedule115AD.SaleValue115AD = checked((long)System.Math.Round(Conversion.Val(txtSaleValue115AD.Text)));
                ITR2.Schedule115AD.CostAcqWithoutIndx115AD =
                    checked((long)System.Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)));
                ITR2.Schedule115AD.AcquisitionCost115AD = checked((long)System.Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)));
                ITR2.Schedule115AD.LTCGBeforelowerB1B2115AD =
                    checked((long)System.Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)));
                ITR2.Schedule115AD.FairMktValueCapAst115AD =
                    checked((long)System.Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)));
                ITR2.Schedule115AD.ExpExclCnctTransfer115AD =
                    checked((long)System.Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)));
                ITR2.Schedule115AD.Deductions115AD = checked((long)System.Math.Round(Conversion.Val(txtDeductions115AD.Text)));
                ITR2.Schedule115AD.Balance115AD = checked((long)System.Math.Round(Conversion.Val(txtBalance115AD.Text)));
            }
        }
    }
}
