using System;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_26 : System.Windows.Forms.Form
	{
		#region "Import from JSON"

		private void ImportSchedulePTI(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			short intRowNumForSchPTI;
			string getPrtnrshpBusName;
			string getPrtnrshpBusPAN;
			if (!Information.IsNothing(ITR7.SchedulePTI))
			{
				intRowNumForSchPTI = 0;
				foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson rowSchPTI in ITR7.SchedulePTI.SchedulePTIDtls)
				{
					if ((intRowNumForSchPTI >= sprPTI_Sheet1.RowCount))
					{
						sprPTI_Sheet1.RowCount += 1;
					}
					getPrtnrshpBusName = Conversions.ToString(rowSchPTI.BusinessName);
					getPrtnrshpBusPAN = rowSchPTI.BusinessPAN;
					if ((intRowNumForSchPTI >= sprPTI_Sheet1.RowCount - 1))
					{
						sprPTI_Sheet1.RowCount += 1;
					}
					if (!Information.IsNothing(rowSchPTI.IncFromHP) && Conversion.Val(rowSchPTI.IncFromHP.AmountOfInc) != 0d)
					{
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 0].Value = rowSchPTI.InvstmntCvrdUs115UA115UB;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 1].Text = getPrtnrshpBusName;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 2].Text = getPrtnrshpBusPAN;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 3].Text = "House Property";
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 5].Text = Conversions.ToString(rowSchPTI.IncFromHP.AmountOfInc);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 6].Text = Conversions.ToString(rowSchPTI.IncFromHP.CurrYrLossShareByInvstFund);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 7].Text = Conversions.ToString(rowSchPTI.IncFromHP.NetIncomeLoss);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 8].Text = Conversions.ToString(rowSchPTI.IncFromHP.TDSAmount);
						intRowNumForSchPTI = (short)(intRowNumForSchPTI + 1);
					}
					if (!Information.IsNothing(rowSchPTI.CapitalGainsPTI.STCG_Sec111A) && Conversion.Val(rowSchPTI.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0d)
					{
						if ((intRowNumForSchPTI >= sprPTI_Sheet1.RowCount - 1))
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 0].Value = rowSchPTI.InvstmntCvrdUs115UA115UB;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 1].Text = getPrtnrshpBusName;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 2].Text = getPrtnrshpBusPAN;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 3].Text = "STCG_Sec111A";
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 5].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 6].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 7].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 8].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
						intRowNumForSchPTI = (short)(intRowNumForSchPTI + 1);
					}
					if (!Information.IsNothing(rowSchPTI.CapitalGainsPTI.STCG_Others) && Conversion.Val(rowSchPTI.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0d)
					{
						if ((intRowNumForSchPTI >= sprPTI_Sheet1.RowCount - 1))
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 0].Value = rowSchPTI.InvstmntCvrdUs115UA115UB;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 1].Text = getPrtnrshpBusName;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 2].Text = getPrtnrshpBusPAN;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 3].Text = "STCG_Others";
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 5].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.STCG_Others.AmountOfInc);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 6].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 7].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 8].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.STCG_Others.TDSAmount);
						intRowNumForSchPTI = (short)(intRowNumForSchPTI + 1);
					}
					if (!Information.IsNothing(rowSchPTI.CapitalGainsPTI.LTCG_Sec112A))
					{
						if ((intRowNumForSchPTI >= sprPTI_Sheet1.RowCount - 1))
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						if (Conversion.Val(rowSchPTI.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0d)
						{
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 0].Value = rowSchPTI.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 1].Text = getPrtnrshpBusName;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 2].Text = getPrtnrshpBusPAN;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 3].Text = "LTCG_Sec112A";
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 5].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 6].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 7].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 8].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
							intRowNumForSchPTI = (short)(intRowNumForSchPTI + 1);
						}
					}
					if (!Information.IsNothing(rowSchPTI.CapitalGainsPTI.LTCG_Others))
					{
						if ((intRowNumForSchPTI >= sprPTI_Sheet1.RowCount - 1))
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						if (Conversion.Val(rowSchPTI.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0d)
						{
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 0].Value = rowSchPTI.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 1].Text = getPrtnrshpBusName;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 2].Text = getPrtnrshpBusPAN;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 3].Text = "LTCG_Sec112A";
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 5].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.LTCG_Others.AmountOfInc);
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 6].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 7].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 8].Text = Conversions.ToString(rowSchPTI.CapitalGainsPTI.LTCG_Others.TDSAmount);
							intRowNumForSchPTI = (short)(intRowNumForSchPTI + 1);
						}
					}
					if (!Information.IsNothing(rowSchPTI.IncClmdPTI.IncClmdExmptDtls))
					{
						foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson rowExmptDtls in rowSchPTI.IncClmdPTI.IncClmdExmptDtls)
						{
							if ((intRowNumForSchPTI >= sprPTI_Sheet1.RowCount - 1))
							{
								sprPTI_Sheet1.RowCount += 1;
							}
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 0].Value = rowSchPTI.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 1].Text = getPrtnrshpBusName;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 2].Text = getPrtnrshpBusPAN;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 3].Text = "SectionBIncomeExmptDetails";
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 4].Text = rowExmptDtls.SectionCode;
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 5].Text = Conversions.ToString(rowExmptDtls.SecBCIncExmptDtl.AmountOfInc);
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 7].Text = Conversions.ToString(rowExmptDtls.SecBCIncExmptDtl.NetIncomeLoss);
							sprPTI_Sheet1.Cells[intRowNumForSchPTI, 8].Text = Conversions.ToString(rowExmptDtls.SecBCIncExmptDtl.TDSAmount);
							intRowNumForSchPTI = (short)(intRowNumForSchPTI + 1);
						}
					}
					if (!Information.IsNothing(rowSchPTI.OS_Dividend) && Conversion.Val(rowSchPTI.OS_Dividend.AmountOfInc) != 0d)
					{
						if ((intRowNumForSchPTI >= sprPTI_Sheet1.RowCount - 1))
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 0].Value = rowSchPTI.InvstmntCvrdUs115UA115UB;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 1].Text = getPrtnrshpBusName;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 2].Text = getPrtnrshpBusPAN;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 3].Text = "Dividend";
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 5].Text = Conversions.ToString(rowSchPTI.OS_Dividend.AmountOfInc);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 7].Text = Conversions.ToString(rowSchPTI.OS_Dividend.NetIncomeLoss);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 8].Text = Conversions.ToString(rowSchPTI.OS_Dividend.TDSAmount);
						intRowNumForSchPTI = (short)(intRowNumForSchPTI + 1);
					}
					if (!Information.IsNothing(rowSchPTI.OS_Others) && Conversion.Val(rowSchPTI.OS_Others.AmountOfInc) != 0d)
					{
						if ((intRowNumForSchPTI >= sprPTI_Sheet1.RowCount - 1))
						{
							sprPTI_Sheet1.RowCount += 1;
						}
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 0].Value = rowSchPTI.InvstmntCvrdUs115UA115UB;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 1].Text = getPrtnrshpBusName;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 2].Text = getPrtnrshpBusPAN;
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 3].Text = "Others";
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 5].Text = Conversions.ToString(rowSchPTI.OS_Others.AmountOfInc);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 7].Text = Conversions.ToString(rowSchPTI.OS_Others.NetIncomeLoss);
						sprPTI_Sheet1.Cells[intRowNumForSchPTI, 8].Text = Conversions.ToString(rowSchPTI.OS_Others.TDSAmount);
						intRowNumForSchPTI = (short)(intRowNumForSchPTI + 1);
					}
				}
			}
			sprPTI_Change(null, null);
		}
		private void ImportSchedule115TD(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			if (!Information.IsNothing(ITR7.Schedule115TD))
			{
				txtFMVTotTrustInst.Text = Conversions.ToString(ITR7.Schedule115TD.FMVTotTrustInst);
				txtLessTotLiaTrustInst.Text = Conversions.ToString(ITR7.Schedule115TD.LessTotLiaTrustInst);
				txtNetValAsst.Text = Conversions.ToString(ITR7.Schedule115TD.NetValAsst);
				txtFMVAsstAcqrdRfrdSec101.Text = Conversions.ToString(ITR7.Schedule115TD.FMVAsstAcqrdRfrdSec101);
				txtFMVAsstAcqPeriodFromDateCrtn.Text = Conversions.ToString(ITR7.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn);
				txtFMVAsstTrnfsrdSec115TD2.Text = Conversions.ToString(ITR7.Schedule115TD.FMVAsstTrnfsrdSec115TD2);
				txtFMVTotal.Text = Conversions.ToString(ITR7.Schedule115TD.FMVTotal);
				txtLiabilityRespectofAsset4Above.Text = Conversions.ToString(ITR7.Schedule115TD.LiabilityRespectofAsset4Above);
				txtAccretedIncomeSection115TD.Text = Conversions.ToString(ITR7.Schedule115TD.AccretedIncomeSection115TD);
				ITR7.Schedule115TD.AddIncPay115TDMarginalRate = ((long)Math.Round(Conversion.Val(txtAddIncPay115TDMarginalRate.Text)));
				ITR7.Schedule115TD.InterestPayable115TE = ((long)Math.Round(Conversion.Val(txtInterestPayable115TE.Text)));
				if (Information.IsDate(ITR7.Schedule115TD.SpecifiedDateUs115TD))
				{
					mskSpecifiedDateUs115TD.Text = Strings.Format(Conversions.ToDate(ITR7.Schedule115TD.SpecifiedDateUs115TD), "dd/MM/yyyy");
				}
				txtAddIncIntstPayb.Text = Conversions.ToString(ITR7.Schedule115TD.AddIncIntstPayb);
				txtTaxIntstPaid.Text = Conversions.ToString(ITR7.Schedule115TD.TaxIntstPaid);
				txtNetPaybleRefble.Text = Conversions.ToString(ITR7.Schedule115TD.NetPaybleRefble);
				if (!Information.IsNothing(ITR7.Schedule115TD.DepositofTaxAccInc) && !Information.IsNothing(ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls))
				{
					i = 0;
					foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson rowSch115TDDepositofTaxAccIncDtls in ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls)
					{
						if ((ITR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Count >= (sprSch115TDetail_Sheet1.RowCount - 1)))
						{
							sprSch115TDetail_Sheet1.RowCount += 1;
						}
						if (Information.IsDate(rowSch115TDDepositofTaxAccIncDtls.DateDep))
						{
							sprSch115TDetail_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(rowSch115TDDepositofTaxAccIncDtls.DateDep), "dd/MM/yyyy");
						}
						sprSch115TDetail_Sheet1.Cells[i, 1].Text = rowSch115TDDepositofTaxAccIncDtls.NameBankBranch;
						sprSch115TDetail_Sheet1.Cells[i, 2].Text = Conversions.ToString(rowSch115TDDepositofTaxAccIncDtls.BSRCode);
						sprSch115TDetail_Sheet1.Cells[i, 3].Text = rowSch115TDDepositofTaxAccIncDtls.SrlNoOfChaln;
						sprSch115TDetail_Sheet1.Cells[i, 4].Value = rowSch115TDDepositofTaxAccIncDtls.Amount;
						i += 1;
					}
				}
			}
		}
		private void ImportScheduleFSI(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
		{
			short intRowNumForSchFSI;
			string getCountryName;
			string getCountryCode;
			string getResidenceTaxPayerIdentificationNo;
			if (!Information.IsNothing(ITR7.ScheduleFSI))
			{
				intRowNumForSchFSI = 0;
				foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson rowSchFSI in ITR7.ScheduleFSI.ScheduleFSIDtls)
				{
					if ((intRowNumForSchFSI >= sprITR2SchdFSI_Sheet1.RowCount))
					{
						sprITR2SchdFSI_Sheet1.RowCount += 1;
					}
					getCountryName = rowSchFSI.CountryName;
					getCountryCode = rowSchFSI.CountryCode;
					getResidenceTaxPayerIdentificationNo = rowSchFSI.TaxIdentificationNo;
					if (!Information.IsNothing(rowSchFSI.IncFromHP))
					{
						if ((intRowNumForSchFSI >= sprITR2SchdFSI_Sheet1.RowCount - 1))
						{
							sprITR2SchdFSI_Sheet1.RowCount += 1;
						}
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 0].Text = getCountryName;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 1].Text = getCountryCode;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 2].Text = getResidenceTaxPayerIdentificationNo;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 3].Text = "House Property";
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 4].Text = Conversions.ToString(rowSchFSI.IncFromHP.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 5].Text = Conversions.ToString(rowSchFSI.IncFromHP.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 6].Text = Conversions.ToString(rowSchFSI.IncFromHP.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 7].Text = Conversions.ToString(rowSchFSI.IncFromHP.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 8].Text = rowSchFSI.IncFromHP.DTAAReliefUs90or90A;
						intRowNumForSchFSI = (short)(intRowNumForSchFSI + 1);
					}
					if (!Information.IsNothing(rowSchFSI.IncFromBusiness))
					{
						if ((intRowNumForSchFSI >= sprITR2SchdFSI_Sheet1.RowCount - 1))
						{
							sprITR2SchdFSI_Sheet1.RowCount += 1;
						}
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 0].Text = getCountryName;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 1].Text = getCountryCode;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 2].Text = getResidenceTaxPayerIdentificationNo;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 3].Text = "Business or Profession";
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 4].Text = Conversions.ToString(rowSchFSI.IncFromBusiness.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 5].Text = Conversions.ToString(rowSchFSI.IncFromBusiness.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 6].Text = Conversions.ToString(rowSchFSI.IncFromBusiness.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 7].Text = Conversions.ToString(rowSchFSI.IncFromBusiness.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 8].Text = rowSchFSI.IncFromBusiness.DTAAReliefUs90or90A;
						intRowNumForSchFSI = (short)(intRowNumForSchFSI + 1);
					}
					if (!Information.IsNothing(rowSchFSI.IncCapGain))
					{
						if ((intRowNumForSchFSI >= sprITR2SchdFSI_Sheet1.RowCount - 1))
						{
							sprITR2SchdFSI_Sheet1.RowCount += 1;
						}
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 0].Text = getCountryName;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 1].Text = getCountryCode;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 2].Text = getResidenceTaxPayerIdentificationNo;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 3].Text = "Capital Gain";
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 4].Text = Conversions.ToString(rowSchFSI.IncCapGain.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 5].Text = Conversions.ToString(rowSchFSI.IncCapGain.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 6].Text = Conversions.ToString(rowSchFSI.IncCapGain.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 7].Text = Conversions.ToString(rowSchFSI.IncCapGain.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 8].Text = rowSchFSI.IncCapGain.DTAAReliefUs90or90A;
						intRowNumForSchFSI = (short)(intRowNumForSchFSI + 1);
					}
					if (!Information.IsNothing(rowSchFSI.IncOthSrc))
					{
						if ((intRowNumForSchFSI >= sprITR2SchdFSI_Sheet1.RowCount - 1))
						{
							sprITR2SchdFSI_Sheet1.RowCount += 1;
						}
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 0].Text = getCountryName;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 1].Text = getCountryCode;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 2].Text = getResidenceTaxPayerIdentificationNo;
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 3].Text = "Other Sources";
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 4].Text = Conversions.ToString(rowSchFSI.IncOthSrc.IncFrmOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 5].Text = Conversions.ToString(rowSchFSI.IncOthSrc.TaxPaidOutsideInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 6].Text = Conversions.ToString(rowSchFSI.IncOthSrc.TaxPayableinInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 7].Text = Conversions.ToString(rowSchFSI.IncOthSrc.TaxReliefinInd);
						sprITR2SchdFSI_Sheet1.Cells[intRowNumForSchFSI, 8].Text = rowSchFSI.IncOthSrc.DTAAReliefUs90or90A;
						intRowNumForSchFSI = (short)(intRowNumForSchFSI + 1);
					}
				}
			}
		}
		#endregion
	}
}
