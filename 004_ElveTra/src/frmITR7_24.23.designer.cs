#pragma warning disable
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7_24 : global::System.Windows.Forms.Form
	{
		private void ImportSchedulePTI(ref global::BriteRex.API21.ITR7_24MainJson.ITR7Json iTR7)
		{
			short num = 0;
			string value;
			string text;
			if (!Information.IsNothing(iTR7.SchedulePTI))
			{
				var enumerator = iTR7.SchedulePTI.SchedulePTIDtls.GetEnumerator();
				try
				{
					while (enumerator.MoveNext())
					{
						global::BriteRex.API21.ITR7_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson current = enumerator.Current;
						if ((int)num >= sprPTI_Sheet1.RowCount)
						{
							checked
							{
								++sprPTI_Sheet1.RowCount;
							}
						}
						value = Conversions.ToString(current.BusinessName);
						text = current.BusinessPAN;
						if ((int)num >= checked(sprPTI_Sheet1.RowCount - 1))
						{
							checked
							{
								++sprPTI_Sheet1.RowCount;
							}
						}
						if (!(Information.IsNothing(current.IncFromHP) || Conversion.Val(current.IncFromHP.AmountOfInc) == 0.0))
						{
							sprPTI_Sheet1.Cells[(int)num, 0].Value = current.InvstmntCvrdUs115UA115UB;
							sprPTI_Sheet1.Cells[(int)num, 1].Text = value;
							sprPTI_Sheet1.Cells[(int)num, 2].Text = text;
							sprPTI_Sheet1.Cells[(int)num, 3].Text = "House Property";
							sprPTI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.IncFromHP.AmountOfInc);
							sprPTI_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.IncFromHP.CurrYrLossShareByInvstFund);
							sprPTI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.IncFromHP.NetIncomeLoss);
							sprPTI_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(current.IncFromHP.TDSAmount);
							checked
							{
								num += (short)1;
							}
						}
						if (!(Information.IsNothing(current.CapitalGainsPTI.STCG_Sec111A) || Conversion.Val(current.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) == 0.0))
						{
							checked
							{
								if ((int)num >= sprPTI_Sheet1.RowCount - 1)
								{
									checked
									{
										++sprPTI_Sheet1.RowCount;
									}
								}
								sprPTI_Sheet1.Cells[(int)num, 0].Value = current.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[(int)num, 1].Text = value;
								sprPTI_Sheet1.Cells[(int)num, 2].Text = text;
								sprPTI_Sheet1.Cells[(int)num, 3].Text = "STCG_Sec111A";
								sprPTI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
								sprPTI_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
								sprPTI_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(current.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
								num = (short)unchecked((int)num + 1);
							}
						}
						if (!(Information.IsNothing(current.CapitalGainsPTI.STCG_Others) || Conversion.Val(current.CapitalGainsPTI.STCG_Others.AmountOfInc) == 0.0))
						{
							checked
							{
								if ((int)num >= sprPTI_Sheet1.RowCount - 1)
								{
									checked
									{
										++sprPTI_Sheet1.RowCount;
									}
								}
								sprPTI_Sheet1.Cells[(int)num, 0].Value = current.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[(int)num, 1].Text = value;
								sprPTI_Sheet1.Cells[(int)num, 2].Text = text;
								sprPTI_Sheet1.Cells[(int)num, 3].Text = "STCG_Others";
								sprPTI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.CapitalGainsPTI.STCG_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(current.CapitalGainsPTI.STCG_Others.TDSAmount);
								num = (short)unchecked((int)num + 1);
							}
						}
						if (!Information.IsNothing(current.CapitalGainsPTI.LTCG_Sec112A))
						{
							if ((int)num >= checked(sprPTI_Sheet1.RowCount - 1))
							{
								checked
								{
									++sprPTI_Sheet1.RowCount;
								}
							}
							if (Conversion.Val(current.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0.0)
							{
								sprPTI_Sheet1.Cells[(int)num, 0].Value = current.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[(int)num, 1].Text = value;
								sprPTI_Sheet1.Cells[(int)num, 2].Text = text;
								sprPTI_Sheet1.Cells[(int)num, 3].Text = "LTCG_Sec112A";
								sprPTI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
								sprPTI_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
								sprPTI_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(current.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
								num = checked((short)(num + 1));
							}
						}
						if (!Information.IsNothing(current.CapitalGainsPTI.LTCG_Others))
						{
							if ((int)num >= checked(sprPTI_Sheet1.RowCount - 1))
							{
								checked
								{
									++sprPTI_Sheet1.RowCount;
								}
							}
							if (Conversion.Val(current.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0.0)
							{
								sprPTI_Sheet1.Cells[(int)num, 0].Value = current.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[(int)num, 1].Text = value;
								sprPTI_Sheet1.Cells[(int)num, 2].Text = text;
								sprPTI_Sheet1.Cells[(int)num, 3].Text = "LTCG_Others";
								sprPTI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.CapitalGainsPTI.LTCG_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
								sprPTI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(current.CapitalGainsPTI.LTCG_Others.TDSAmount);
								num = checked((short)(num + 1));
							}
						}
						if (!Information.IsNothing(current.IncClmdPTI.IncClmdExmptDtls))
						{
							var enumerator2 = current.IncClmdPTI.IncClmdExmptDtls.GetEnumerator();
							try
							{
								while (enumerator2.MoveNext())
								{
									global::BriteRex.API21.ITR7_24MainJson.ITR7Json.SchedulePTIJson.SchedulePTIDtlsJson.IncClmdPTIJson.IncClmdExmptDtlsJson current2 = enumerator2.Current;
									if ((int)num >= checked(sprPTI_Sheet1.RowCount - 1))
									{
										checked
										{
											++sprPTI_Sheet1.RowCount;
										}
									}
									sprPTI_Sheet1.Cells[(int)num, 0].Value = current.InvstmntCvrdUs115UA115UB;
									sprPTI_Sheet1.Cells[(int)num, 1].Text = value;
									sprPTI_Sheet1.Cells[(int)num, 2].Text = text;
									sprPTI_Sheet1.Cells[(int)num, 3].Text = "SectionBIncomeExmptDetails";
									sprPTI_Sheet1.Cells[(int)num, 4].Text = current2.SectionCode;
									sprPTI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current2.SecBCIncExmptDtl.AmountOfInc);
									sprPTI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current2.SecBCIncExmptDtl.NetIncomeLoss);
									sprPTI_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(current2.SecBCIncExmptDtl.TDSAmount);
									checked
									{
										num += (short)1;
									}
								}
							}
							finally
							{
								enumerator2.Dispose();
							}
						}
						if (!(Information.IsNothing(current.OS_Dividend) || Conversion.Val(current.OS_Dividend.AmountOfInc) == 0.0))
						{
							checked
							{
								if ((int)num >= sprPTI_Sheet1.RowCount - 1)
								{
									checked
									{
										++sprPTI_Sheet1.RowCount;
									}
								}
								sprPTI_Sheet1.Cells[(int)num, 0].Value = current.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[(int)num, 1].Text = value;
								sprPTI_Sheet1.Cells[(int)num, 2].Text = text;
								sprPTI_Sheet1.Cells[(int)num, 3].Text = "Dividend";
								sprPTI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.OS_Dividend.AmountOfInc);
								sprPTI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.OS_Dividend.NetIncomeLoss);
								sprPTI_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(current.OS_Dividend.TDSAmount);
								num = (short)unchecked((int)num + 1);
							}
						}
						if (!(Information.IsNothing(current.OS_Others) || Conversion.Val(current.OS_Others.AmountOfInc) == 0.0))
						{
							checked
							{
								if ((int)num >= sprPTI_Sheet1.RowCount - 1)
								{
									checked
									{
										++sprPTI_Sheet1.RowCount;
									}
								}
								sprPTI_Sheet1.Cells[(int)num, 0].Value = current.InvstmntCvrdUs115UA115UB;
								sprPTI_Sheet1.Cells[(int)num, 1].Text = value;
								sprPTI_Sheet1.Cells[(int)num, 2].Text = text;
								sprPTI_Sheet1.Cells[(int)num, 3].Text = "Others";
								sprPTI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.OS_Others.AmountOfInc);
								sprPTI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.OS_Others.NetIncomeLoss);
								sprPTI_Sheet1.Cells[(int)num, 8].Text = Conversions.ToString(current.OS_Others.TDSAmount);
								num = (short)unchecked((int)num + 1);
							}
						}
					}
				}
				finally
				{
					enumerator.Dispose();
				}
			}
			sprPTI_Change(null, null);
		}


		private void ImportSchedule115TD(ref global::BriteRex.API21.ITR7_24MainJson.ITR7Json iTR7)
		{
			if (!Information.IsNothing(iTR7.Schedule115TD))
			{
				txtFMVTotTrustInst.Text = Conversions.ToString(iTR7.Schedule115TD.FMVTotTrustInst);
				txtLessTotLiaTrustInst.Text = Conversions.ToString(iTR7.Schedule115TD.LessTotLiaTrustInst);
				txtNetValAsst.Text = Conversions.ToString(iTR7.Schedule115TD.NetValAsst);
				txtFMVAsstAcqrdRfrdSec101.Text = Conversions.ToString(iTR7.Schedule115TD.FMVAsstAcqrdRfrdSec101);
				txtFMVAsstAcqPeriodFromDateCrtn.Text = Conversions.ToString(iTR7.Schedule115TD.FMVAsstAcqPeriodFromDateCrtn);
				txtFMVAsstTrnfsrdSec115TD2.Text = Conversions.ToString(iTR7.Schedule115TD.FMVAsstTrnfsrdSec115TD2);
				txtFMVTotal.Text = Conversions.ToString(iTR7.Schedule115TD.FMVTotal);
				txtLiabilityRespectofAsset4Above.Text = Conversions.ToString(iTR7.Schedule115TD.LiabilityRespectofAsset4Above);
				txtAccretedIncomeSection115TD.Text = Conversions.ToString(iTR7.Schedule115TD.AccretedIncomeSection115TD);
				iTR7.Schedule115TD.AddIncPay115TDMarginalRate = checked((long)Math.Round(Conversion.Val(txtAddIncPay115TDMarginalRate.Text)));
				iTR7.Schedule115TD.InterestPayable115TE = checked((long)Math.Round(Conversion.Val(txtInterestPayable115TE.Text)));
				if (Information.IsDate(mskSpecifiedDateUs115TD.Text))
				{
					iTR7.Schedule115TD.SpecifiedDateUs115TD = Strings.Format(mskSpecifiedDateUs115TD.Text, "YYYY-MM-DD");
				}
				txtAddIncIntstPayb.Text = Conversions.ToString(iTR7.Schedule115TD.AddIncIntstPayb);
				txtTaxIntstPaid.Text = Conversions.ToString(iTR7.Schedule115TD.TaxIntstPaid);
				txtNetPaybleRefble.Text = Conversions.ToString(iTR7.Schedule115TD.NetPaybleRefble);
				if (!Information.IsNothing(iTR7.Schedule115TD.DepositofTaxAccInc) && !Information.IsNothing(iTR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls))
				{
					i = 0;
					var enumerator = iTR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.GetEnumerator();
					try
					{
						while (enumerator.MoveNext())
						{
							global::BriteRex.API21.ITR7_24MainJson.ITR7Json.Schedule115TDJson.DepositofTaxAccIncJson.DepositofTaxAccIncDtlsJson current = enumerator.Current;
							if (iTR7.Schedule115TD.DepositofTaxAccInc.DepositofTaxAccIncDtls.Count >= checked(sprSch115TDetail_Sheet1.RowCount - 1))
							{
								checked
								{
									++sprSch115TDetail_Sheet1.RowCount;
								}
							}
							if (Information.IsDate(current.DateDep))
							{
								sprSch115TDetail_Sheet1.Cells[i, 0].Text = Strings.Format(Conversions.ToDate(current.DateDep), "dd/MM/yyyy");
							}
							sprSch115TDetail_Sheet1.Cells[i, 1].Text = current.NameBankBranch;
							sprSch115TDetail_Sheet1.Cells[i, 2].Text = Conversions.ToString(current.BSRCode);
							sprSch115TDetail_Sheet1.Cells[i, 3].Text = current.SrlNoOfChaln;
							sprSch115TDetail_Sheet1.Cells[i, 4].Value = current.Amount;
							checked
							{
								ref int reference = ref i;
								reference = checked(reference + 1);
							}
						}
					}
					finally
					{
						enumerator.Dispose();
					}
				}
			}
		}

		private void ImportScheduleFSI(ref global::BriteRex.API21.ITR7_24MainJson.ITR7Json iTR7)
		{
			if (!Information.IsNothing(iTR7.ScheduleFSI))
			{
				short num = 0;
				var enumerator = iTR7.ScheduleFSI.ScheduleFSIDtls.GetEnumerator();
				try
				{
					while (enumerator.MoveNext())
					{
						global::BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFSIJson.ScheduleFSIDtlsJson current = enumerator.Current;
						if ((int)num >= sprITR2SchdFSI_Sheet1.RowCount)
						{
							checked
							{
								++sprITR2SchdFSI_Sheet1.RowCount;
							}
						}
						string countryName = current.CountryName;
						string countryCode = current.CountryCode;
						string taxIdentificationNo = current.TaxIdentificationNo;
						if (!Information.IsNothing(current.IncFromHP))
						{
							if ((int)num >= checked(sprITR2SchdFSI_Sheet1.RowCount - 1))
							{
								checked
								{
									++sprITR2SchdFSI_Sheet1.RowCount;
								}
							}
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 0].Text = countryName;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 1].Text = countryCode;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 2].Text = taxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 3].Text = "House Property";
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(current.IncFromHP.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.IncFromHP.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.IncFromHP.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.IncFromHP.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 8].Text = current.IncFromHP.DTAAReliefUs90or90A;
							checked
							{
								num += (short)1;
							}
						}
						if (!Information.IsNothing(current.IncFromBusiness))
						{
							if ((int)num >= checked(sprITR2SchdFSI_Sheet1.RowCount - 1))
							{
								checked
								{
									++sprITR2SchdFSI_Sheet1.RowCount;
								}
							}
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 0].Text = countryName;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 1].Text = countryCode;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 2].Text = taxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 3].Text = "Business or Profession";
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(current.IncFromBusiness.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.IncFromBusiness.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.IncFromBusiness.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.IncFromBusiness.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 8].Text = current.IncFromBusiness.DTAAReliefUs90or90A;
							checked
							{
								num += (short)1;
							}
						}
						if (!Information.IsNothing(current.IncCapGain))
						{
							if ((int)num >= checked(sprITR2SchdFSI_Sheet1.RowCount - 1))
							{
								checked
								{
									++sprITR2SchdFSI_Sheet1.RowCount;
								}
							}
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 0].Text = countryName;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 1].Text = countryCode;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 2].Text = taxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 3].Text = "Capital Gain";
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(current.IncCapGain.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.IncCapGain.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.IncCapGain.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.IncCapGain.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 8].Text = current.IncCapGain.DTAAReliefUs90or90A;
							checked
							{
								num += (short)1;
							}
						}
						if (!Information.IsNothing(current.IncOthSrc))
						{
							if ((int)num >= checked(sprITR2SchdFSI_Sheet1.RowCount - 1))
							{
								checked
								{
									++sprITR2SchdFSI_Sheet1.RowCount;
								}
							}
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 0].Text = countryName;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 1].Text = countryCode;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 2].Text = taxIdentificationNo;
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 3].Text = "Other Sources";
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 4].Text = Conversions.ToString(current.IncOthSrc.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 5].Text = Conversions.ToString(current.IncOthSrc.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 6].Text = Conversions.ToString(current.IncOthSrc.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 7].Text = Conversions.ToString(current.IncOthSrc.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[(int)num, 8].Text = current.IncOthSrc.DTAAReliefUs90or90A;
							checked
							{
								num += (short)1;
							}
						}
					}
				}
				finally
				{
					enumerator.Dispose();
				}
			}
		}
	}
}
