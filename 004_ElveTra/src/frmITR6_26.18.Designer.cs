using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using BriteRex;

namespace ElveTra
{
    [DesignerGenerated]
    public partial class frmITR6_26 : Form
    {
        private void ImportLTCGFor23(ref BriteRex.API21.ITR6_26MainJson.ITRJSon.ITR6JSon ITR6)
        {
         int iCol = 4;
         double LTCG_DeemedInc = 0;
         dtLTCG_Improve.Clear();
         if (!Information.IsNothing(ITR6.ScheduleCG))
         {
            if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain))
            {
               DataRow dr;
               if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild))
               {
                  if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
                  {
                     i = 4;
                     checked
                     {
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson dtl in ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                        {
                           if (i >= sprLTCGLand_Sheet1.ColumnCount)
                           {
                              SheetView sprLTCGLand_Sheet = sprLTCGLand_Sheet1;
                              int columnCount = sprLTCGLand_Sheet1.ColumnCount;
                              sprLTCGLand_Sheet.ColumnCount = columnCount + 1;
                              TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                           }
                           sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(dtl.FullConsideration);
                           sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(dtl.PropertyValuation);
                           sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(dtl.FullConsideration50C);
                           sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(dtl.AquisitCost);
                           sprLTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(dtl.ImproveCost);
                           if (Information.IsDate(dtl.DateofPurchase))
                           {
                              sprLTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(dtl.DateofPurchase), "dd/MM/yyyy");
                           }
                           if (Information.IsDate(dtl.DateofSale))
                           {
                              sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(dtl.DateofSale), "dd/MM/yyyy");
                           }
                           sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(dtl.ExpOnTrans);
                           sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(dtl.TotalDedn);
                           sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(dtl.Balance);
                           if (!Information.IsNothing(dtl.ExemptionOrDednUs54))
                           {
                               if (!Information.IsNothing(dtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                              {
                                  foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson eODD in dtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                  {
                                     dr = dtLTCG_LandDed.NewRow();
                                     dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                     dr["AY"] = TPITRMod1.strAY;
                                     dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[13, i].Tag);
                                     dr["Col1"] = i - 3;
                                     dr["Col2"] = eODD.ExemptionSecCode;
                                     dr["Col3"] = eODD.ExemptionAmount;
                                     dr["ITRType"] = "ITR-6";
                                     dtLTCG_LandDed.Rows.Add(dr);
                                  }
                              }
                              FarPoint.Win.Spread.CellType.ButtonCellType btn = new FarPoint.Win.Spread.CellType.ButtonCellType();
                              if (Conversion.Val(dtl.ExemptionOrDednUs54.ExemptionGrandTotal) == 0.0)
                              {
                                 btn.Text = "Details";
                              }
                              else
                              {
                                 btn.Text = Conversions.ToString(Conversion.Val(dtl.ExemptionOrDednUs54.ExemptionGrandTotal));
                              }
                              sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(dtl.ExemptionOrDednUs54.ExemptionGrandTotal);
                              sprLTCGLand_Sheet1.Cells[12, i].CellType = btn;
                           }
                           sprLTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(dtl.CapgainonAssets);
                           if (!Information.IsNothing(dtl.TrnsfImmblPrprty))
                           {
                               if (!Information.IsNothing(dtl.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls))
                              {
                                  foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson trnsfr in dtl.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                  {
                                     dr = dtLTCG_Land.NewRow();
                                     dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                     dr["AY"] = TPITRMod1.strAY;
                                     dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Tag);
                                     dr["Col1"] = i - 3;
                                     dr["Col2"] = trnsfr.NameOfBuyer;
                                     dr["Col3"] = trnsfr.PANofBuyer;
                                     dr["Col4"] = trnsfr.AaadhaarOfBuyer;
                                     dr["Col5"] = trnsfr.PercentageShare;
                                     dr["Col6"] = trnsfr.Amount;
                                     dr["Col7"] = trnsfr.AddressOfProperty;
                                     dr["Col8"] = trnsfr.PinCode;
                                     dr["Col9"] = TPITRMod1.DecodeState(trnsfr.StateCode);
                                     dr["ITRType"] = "ITR-6";
                                     dtLTCG_Land.Rows.Add(dr);
                                  }
                              }
                           }
                           i++;
                        }
                     }
                  }
                  txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty));
               }
               if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls))
               {
                   if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg))
                  {
                     sprLTCG_Sheet1.Cells[1, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration);
                     sprLTCG_Sheet1.Cells[2, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision);
                     sprLTCG_Sheet1.Cells[3, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance);
                     sprLTCG_Sheet1.Cells[4, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54);
                     sprLTCG_Sheet1.Cells[5, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets);
                     dtLTCG_2a.Clear();
                     if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration))
                     {
                        dr = dtLTCG_2a.NewRow();
                        dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        dr["AY"] = TPITRMod1.strAY;
                        dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[1, 2].Tag);
                        dr["Col1"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii;
                        dr["Col2"] = ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii;
                        dr["ITRType"] = "ITR-6";
                        dtLTCG_2a.Rows.Add(dr);
                     }
                  }
               }
               if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable))
               {
                   if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls))
                  {
                     sprLTCG_Sheet1.Cells[17, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
                     if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48))
                     {
                        sprLTCG_Sheet1.Cells[20, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                        sprLTCG_Sheet1.Cells[22, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                        sprLTCG_Sheet1.Cells[23, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                        sprLTCG_Sheet1.Cells[24, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                     }
                     sprLTCG_Sheet1.Cells[26, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
                  }
               }
               if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A))
               {
                  sprLTCG_Sheet1.Cells[47, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets);
               }
               if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48))
               {
                  sprLTCG_Sheet1.Cells[51, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
               }
               if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115))
               {
                  if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls))
                  {
                     foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson nRIonSec in ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
                     {
                        sprLTCG_Sheet1.Cells[57, iCol].Value = nRIonSec.SectionCode;
                        sprLTCG_Sheet1.Cells[59, iCol].Text = Conversions.ToString(nRIonSec.FullValueConsdRecvUnqshr);
                        sprLTCG_Sheet1.Cells[60, iCol].Text = Conversions.ToString(nRIonSec.FairMrktValueUnqshr);
                        sprLTCG_Sheet1.Cells[61, iCol].Text = Conversions.ToString(nRIonSec.FullValueConsdSec50CA);
                        sprLTCG_Sheet1.Cells[62, iCol].Text = Conversions.ToString(nRIonSec.FullValueConsdOthUnqshr);
                        sprLTCG_Sheet1.Cells[63, iCol].Text = Conversions.ToString(nRIonSec.FullConsideration);
                        if (!Information.IsNothing(nRIonSec.DeductSec48))
                        {
                           sprLTCG_Sheet1.Cells[65, iCol].Text = Conversions.ToString(nRIonSec.DeductSec48.AquisitCost);
                           sprLTCG_Sheet1.Cells[66, iCol].Text = Conversions.ToString(nRIonSec.DeductSec48.ImproveCost);
                           sprLTCG_Sheet1.Cells[67, iCol].Text = Conversions.ToString(nRIonSec.DeductSec48.ExpOnTrans);
                           sprLTCG_Sheet1.Cells[68, iCol].Text = Conversions.ToString(nRIonSec.DeductSec48.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[70, iCol].Value = nRIonSec.BalanceCG;
                     }
                  }
               }
               if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A))
               {
                  sprLTCG_Sheet1.Cells[87, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets);
               }
               if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls))
               {
                   if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA))
                  {
                     sprLTCG_Sheet1.Cells[92, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr);
                     sprLTCG_Sheet1.Cells[93, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr);
                     sprLTCG_Sheet1.Cells[94, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA);
                     sprLTCG_Sheet1.Cells[95, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr);
                     sprLTCG_Sheet1.Cells[96, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration);
                     if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48))
                     {
                        sprLTCG_Sheet1.Cells[98, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost);
                        sprLTCG_Sheet1.Cells[99, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost);
                        sprLTCG_Sheet1.Cells[100, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans);
                        sprLTCG_Sheet1.Cells[101, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn);
                     }
                     sprLTCG_Sheet1.Cells[102, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG);
                     if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54))
                     {
                         if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                        {
                           foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson eODD2 in ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                           {
                              dr = dtLTCG_9dDed.NewRow();
                              dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                              dr["AY"] = TPITRMod1.strAY;
                              dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[103, 3].Tag);
                              dr["Col1"] = eODD2.ExemptionSecCode;
                              dr["Col2"] = eODD2.ExemptionAmount;
                              dr["ITRType"] = "ITR-6";
                              dtLTCG_9dDed.Rows.Add(dr);
                           }
                        }
                        sprLTCG_Sheet1.Cells[103, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
                     }
                     sprLTCG_Sheet1.Cells[104, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets);
                  }
               }
               checked
               {
                  string UnutilizedLtcgFlag = ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag;
                  if (!Operators.CompareString(UnutilizedLtcgFlag, "Y", TextCompare: false).Equals(0))
                  {
                     if (Operators.CompareString(UnutilizedLtcgFlag, "No", TextCompare: false).Equals(0))
                     {
                        sprLTCG_Sheet1.Cells[107, iCol].Text = "No";
                     }
                     else
                     {
                        sprLTCG_Sheet1.Cells[107, iCol].Text = "";
                     }
                  }
                  else
                  {
                     sprLTCG_Sheet1.Cells[107, iCol].Text = "Yes";
                  }
                  if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg))
                  {
                     if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls))
                     {
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson unuti2 in ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                        {
                           dr = dtLTCG_DeemedInc.NewRow();
                           dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                           dr["AY"] = TPITRMod1.strAY;
                           dr["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[108, iCol].Tag);
                           dr["Col1"] = unuti2.PrvYrInWhichAsstTrnsfrd;
                           dr["Col2"] = unuti2.SectionClmd;
                           dr["Col3"] = unuti2.YrInWhichAssetAcq;
                           dr["Col4"] = unuti2.AmtUtilized;
                           dr["Col5"] = unuti2.AmtUnutilized;
                           LTCG_DeemedInc += Conversion.Val(unuti2.AmtUnutilized);
                           dr["ITRType"] = "ITR-6";
                           dtLTCG_DeemedInc.Rows.Add(dr);
                        }
                        sprLTCG_Sheet1.Cells[108, iCol].Value = LTCG_DeemedInc;
                     }
                  }
                  sprLTCG_Sheet1.Cells[109, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
                  sprLTCG_Sheet1.Cells[112, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
                  sprLTCG_Sheet1.Cells[115, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
                  sprLTCG_Sheet1.Cells[117, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per);
                  sprLTCG_Sheet1.Cells[119, iCol].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per);
                   if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA))
                  {
                      if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls))
                     {
                        j = 0;
                        foreach (BriteRex.API21.ITR6_26MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson nRIDTAADtls in ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)
                        {
                           if (ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1)
                           {
                              SheetView sprDeduct9_Sheet2 = sprDeduct9_Sheet1;
                              int rowCount = sprDeduct9_Sheet1.RowCount;
                              sprDeduct9_Sheet2.RowCount = rowCount + 1;
                           }
                           sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(nRIDTAADtls.DTAAamt);
                           sprDeduct9_Sheet1.Cells[j, 1].Text = nRIDTAADtls.ItemNoincl;
                           sprDeduct9_Sheet1.Cells[j, 2].Text = nRIDTAADtls.CountryName + "-" + nRIDTAADtls.CountryCodeExcludingIndia;
                           sprDeduct9_Sheet1.Cells[j, 3].Text = nRIDTAADtls.CountryCodeExcludingIndia;
                           sprDeduct9_Sheet1.Cells[j, 4].Text = nRIDTAADtls.DTAAarticle;
                           sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(nRIDTAADtls.RateAsPerTreaty);
                           sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(nRIDTAADtls.TaxRescertifiedFlag, "Y", TextCompare: false) == 0, "Yes", "No"));
                           sprDeduct9_Sheet1.Cells[j, 7].Text = nRIDTAADtls.SecITAct;
                           sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(nRIDTAADtls.RateAsPerITAct);
                           sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(nRIDTAADtls.ApplicableRate);
                           j++;
                        }
                     }
                     txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
                     txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
                  }
                  if (!Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares))
                  {
                     sprLTCG_Sheet1.Cells[122, iCol].Value = ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
                  }
                  txtTotalLTCG.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalLTCG);
               }
            }
            txtTotalCG.Text = Conversions.ToString(ITR6.ScheduleCG.SumOfCGIncm);
            txtCGC2.Text = Conversions.ToString(ITR6.ScheduleCG.IncmFromVDATrnsf);
            txtCGC3.Text = Conversions.ToString(ITR6.ScheduleCG.IncChargeableHeadCapGain);
            sprDeduct9_Change(null, null);
            btnLTCG9_Click(null, null);
         }
        }
    }
}
