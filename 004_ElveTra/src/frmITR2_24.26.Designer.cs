using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		private void ImportSTCGFor23(ref BriteRex.API21.ITR2_24MainJson objJSon)
		{
			short index = 0;
			checked
			{
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild))
				{
					foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson landSale in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
					{
						if (index + 4 >= sprSTCGLand_Sheet1.ColumnCount)
						{
							sprSTCGLand_Sheet1.ColumnCount++;
							TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
						}
						sprSTCGLand_Sheet1.Cells[2, index + 4].Value = Conversion.Val(landSale.FullConsideration);
						sprSTCGLand_Sheet1.Cells[3, index + 4].Value = Conversion.Val(landSale.PropertyValuation);
						sprSTCGLand_Sheet1.Cells[4, index + 4].Value = Conversion.Val(landSale.FullConsideration50C);
						sprSTCGLand_Sheet1.Cells[6, index + 4].Value = Conversion.Val(landSale.AquisitCost);
						sprSTCGLand_Sheet1.Cells[7, index + 4].Value = Conversion.Val(landSale.ImproveCost);
						sprSTCGLand_Sheet1.Cells[8, index + 4].Value = Conversion.Val(landSale.ExpOnTrans);
						sprSTCGLand_Sheet1.Cells[9, index + 4].Value = Conversion.Val(landSale.TotalDedn);
						sprSTCGLand_Sheet1.Cells[10, index + 4].Value = Conversion.Val(landSale.Balance);
						sprSTCGLand_Sheet1.Cells[11, index + 4].Value = Conversion.Val(landSale.DeductionUs54B);
						sprSTCGLand_Sheet1.Cells[12, index + 4].Value = Conversion.Val(landSale.STCGonImmvblPrprty);
						short buyerRow = (short)sprSTCGBuyer_Sheet1.NonEmptyRowCount;
						if (!Information.IsNothing(landSale.TrnsfImmblPrprty))
						{
							buyerRow = (short)sprSTCGBuyer_Sheet1.NonEmptyRowCount;
							foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson buyer in landSale.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
							{
								if (buyerRow < 0)
								{
									buyerRow = 0;
								}
								if (buyerRow >= sprSTCGBuyer_Sheet1.RowCount - 1)
								{
									FarPoint.Win.Spread.SheetView buyerSheet = sprSTCGBuyer_Sheet1;
									buyerSheet.RowCount++;
								}
								sprSTCGBuyer_Sheet1.Cells[buyerRow, 0].Value = index + 1;
								sprSTCGBuyer_Sheet1.Cells[buyerRow, 1].Value = buyer.NameOfBuyer;
								sprSTCGBuyer_Sheet1.Cells[buyerRow, 2].Text = buyer.PANofBuyer;
								sprSTCGBuyer_Sheet1.Cells[buyerRow, 3].Text = buyer.AaadhaarOfBuyer;
								sprSTCGBuyer_Sheet1.Cells[buyerRow, 4].Value = buyer.PercentageShare;
								sprSTCGBuyer_Sheet1.Cells[buyerRow, 5].Value = buyer.Amount;
								sprSTCGBuyer_Sheet1.Cells[buyerRow, 6].Text = buyer.AddressOfProperty;
								sprSTCGBuyer_Sheet1.Cells[buyerRow, 7].Value = buyer.PinCode;
								buyerRow = (short)(buyerRow + 1);
							}
						}
						if (Information.IsDate(landSale.DateofPurchase))
						{
							sprSTCGLand_Sheet1.Cells[14, index + 4].Value = Strings.Format(Conversions.ToDate(landSale.DateofPurchase), "dd/MM/yyyy");
						}
						if (Information.IsDate(landSale.DateofSale))
						{
							sprSTCGLand_Sheet1.Cells[15, index + 4].Value = Strings.Format(Conversions.ToDate(landSale.DateofSale), "dd/MM/yyyy");
						}
						index = (short)(index + 1);
					}
				}
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT))
				{
					foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson equitySale in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
					{
						if (Operators.CompareString(equitySale.MFSectionCode, "1A", TextCompare: false) == 0)
						{
							sprSTCG_Sheet1.Cells[0, 4].Text = "111A (For Others)";
						}
						else if (Operators.CompareString(equitySale.MFSectionCode, "5AD1biip", TextCompare: false) == 0)
						{
							sprSTCG_Sheet1.Cells[0, 4].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
						}
						sprSTCG_Sheet1.Cells[1, 4].Text = Conversions.ToString(equitySale.EquityMFonSTTDtls.FullConsideration);
						sprSTCG_Sheet1.Cells[3, 4].Text = Conversions.ToString(equitySale.EquityMFonSTTDtls.DeductSec48.AquisitCost);
						sprSTCG_Sheet1.Cells[4, 4].Text = Conversions.ToString(equitySale.EquityMFonSTTDtls.DeductSec48.ImproveCost);
						sprSTCG_Sheet1.Cells[5, 4].Text = Conversions.ToString(equitySale.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
						sprSTCG_Sheet1.Cells[6, 4].Text = Conversions.ToString(equitySale.EquityMFonSTTDtls.DeductSec48.TotalDedn);
						sprSTCG_Sheet1.Cells[7, 4].Text = Conversions.ToString(equitySale.EquityMFonSTTDtls.BalanceCG);
						sprSTCG_Sheet1.Cells[8, 4].Text = Conversions.ToString(equitySale.EquityMFonSTTDtls.LossSec94of7Or94of8);
						sprSTCG_Sheet1.Cells[9, 4].Text = Conversions.ToString(equitySale.EquityMFonSTTDtls.CapgainonAssets);
						break;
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
				index = 0;
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg))
				{
					foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson unutilized in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
					{
						if (index >= sprSTCG1_Sheet1.RowCount - 1)
						{
							FarPoint.Win.Spread.SheetView unutilizedSheet = sprSTCG1_Sheet1;
							unutilizedSheet.RowCount++;
						}
						sprSTCG1_Sheet1.Cells[index, 0].Text = unutilized.PrvYrInWhichAsstTrnsfrd;
						sprSTCG1_Sheet1.Cells[index, 1].Text = unutilized.SectionClmd;
						sprSTCG1_Sheet1.Cells[index, 2].Text = unutilized.YrInWhichAssetAcq;
						sprSTCG1_Sheet1.Cells[index, 3].Value = Conversion.Val(unutilized.AmtUtilized);
						sprSTCG1_Sheet1.Cells[index, 4].Value = Conversion.Val(unutilized.AmtUnutilized);
						index = (short)(index + 1);
					}
				}
				sprSTCG_Sheet1.Cells[45, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
				sprSTCG_Sheet1.Cells[46, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
				sprSTCG_Sheet1.Cells[47, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
				sprSTCG_Sheet1.Cells[48, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per);
				sprSTCG_Sheet1.Cells[49, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
				sprSTCG_Sheet1.Cells[50, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
				index = 0;
				if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA))
				{
					foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson dtaaDetail in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
					{
						sprSTCG2_Sheet1.Cells[index, 0].Text = Conversions.ToString(dtaaDetail.DTAAamt);
						sprSTCG2_Sheet1.Cells[index, 1].Text = dtaaDetail.ItemNoincl;
						sprSTCG2_Sheet1.Cells[index, 2].Text = dtaaDetail.CountryName;
						sprSTCG2_Sheet1.Cells[index, 3].Text = dtaaDetail.CountryCodeExcludingIndia;
						sprSTCG2_Sheet1.Cells[index, 4].Text = dtaaDetail.DTAAarticle;
						sprSTCG2_Sheet1.Cells[index, 5].Text = Conversions.ToString(dtaaDetail.RateAsPerTreaty);
						sprSTCG2_Sheet1.Cells[index, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtaaDetail.TaxRescertifiedFlag, "Y", TextCompare: false) == 0, "Yes", "N"));
						sprSTCG2_Sheet1.Cells[index, 7].Text = dtaaDetail.SecITAct;
						sprSTCG2_Sheet1.Cells[index, 8].Text = Conversions.ToString(dtaaDetail.RateAsPerITAct);
						sprSTCG2_Sheet1.Cells[index, 9].Text = Conversions.ToString(dtaaDetail.ApplicableRate);
						index = (short)(index + 1);
					}
				}
				sprSTCG_Sheet1.Cells[51, 4].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
				txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
				txtTotalCGSTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);
				sprSTCG1_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSTCG1), 0, 0));
				sprSTCG2_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprSTCG2), 0, 0));
				btnSTCG2_Click(null, null);
			}
		}

		private void ImportScheduleAMT(ref BriteRex.API21.ITR2_24MainJson objJson)
		{
			checked
			{
				if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMT))
				{
					txtAMTTotInc.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TotalIncItemPartBTI);
					txtAMTAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.DeductionClaimUndrAnySec);
					txtAMTTotAdj.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.AdjustedUnderSec115JC);
					txtAMTJC.Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMT.TaxPayableUnderSec115JC);
					if (Conversion.Val(txtAMTJC.Text) > 0.0)
					{
						txtAMTTotInc_TextChanged(null, null);
					}
				}
				if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC))
				{
					sprSchAMTC_Sheet1.Cells[0, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxSection115JC);
					sprSchAMTC_Sheet1.Cells[1, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.TaxOthProvisions);
					sprSchAMTC_Sheet1.Cells[2, 5].Text = Conversions.ToString(objJson.ITR.ITR2.ScheduleAMTC.AmtTaxCreditAvailable);
					if (!Information.IsNothing(objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls))
					{
						short row = 7;
						foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleAMTCJson.ScheduleAMTCDtlsJson creditDetail in objJson.ITR.ITR2.ScheduleAMTC.ScheduleAMTCDtls)
						{
							sprSchAMTC_Sheet1.Cells[row, 1].Text = Conversions.ToString(creditDetail.Gross);
							sprSchAMTC_Sheet1.Cells[row, 2].Text = Conversions.ToString(creditDetail.AmtCreditSetOfEy);
							sprSchAMTC_Sheet1.Cells[row, 3].Text = Conversions.ToString(creditDetail.AmtCreditBalBroughtFwd);
							sprSchAMTC_Sheet1.Cells[row, 4].Text = Conversions.ToString(creditDetail.AmtCreditUtilized);
							sprSchAMTC_Sheet1.Cells[row, 5].Text = Conversions.ToString(creditDetail.BalAmtCreditCarryFwd);
							row = (short)(row + 1);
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
}
