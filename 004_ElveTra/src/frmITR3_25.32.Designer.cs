namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
		private void ImportScheduleCGFor23(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
		{

			// CG FOR A.Y. 2022-23
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23))
			{
				ImportSTCGFor23(ref ITR3);
			}
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.LongTermCapGain23))
			{
				ImportLTCG23(ref ITR3);
			}
			short ss5 = 0;
			// Deductions u/s 54, 54B, 54D, 54F
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo))
			{
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54))
				{
					foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54n54FJson c in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54)
					{
						if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Count >= (sprCGDeduction54_Sheet1.RowCount - 1))
						{
							sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1;
						}
						if (ss5 >= (sprCGDeduction54_Sheet1.RowCount - 1))
						{
							sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1;
						}
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofTransfer))
						{
							sprCGDeduction54_Sheet1.Cells[(int)ss5, 0].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofTransfer), "dd/MM/yyyy");
						}
						sprCGDeduction54_Sheet1.Cells[(int)ss5, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.CostofNewResHouse);
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofPurchase))
						{
							sprCGDeduction54_Sheet1.Cells[(int)ss5, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofPurchase), "dd/MM/yyyy");
						}
						sprCGDeduction54_Sheet1.Cells[(int)ss5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeposited);
						if (Microsoft.VisualBasic.Information.IsDate(c.DepositDate))
						{
							sprCGDeduction54_Sheet1.Cells[(int)ss5, 5].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DepositDate), "dd/MM/yyyy");
						}
						sprCGDeduction54_Sheet1.Cells[(int)ss5, 6].Text = c.AccountNo;
						sprCGDeduction54_Sheet1.Cells[(int)ss5, 7].Text = c.IFSC;
						sprCGDeduction54_Sheet1.Cells[(int)ss5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeducted);
						ss5 = (short)(ss5 + 1);
					}

				}

				sprCGDeduction54_Change(null, null);
				ss5 = 0;
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B))
				{
					foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtlsUs54BJson c in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B)
					{
						if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Count >= (sprCGDeduction54B_Sheet1.RowCount - 1))
						{
							sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1;
						}
						if (ss5 >= (sprCGDeduction54B_Sheet1.RowCount - 1))
						{
							sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1;
						}
						sprCGDeduction54B_Sheet1.Cells[(int)ss5, 0].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofTransfer), "dd/MM/yyyy");
						sprCGDeduction54B_Sheet1.Cells[(int)ss5, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.CostofNewAgriLand);
						sprCGDeduction54B_Sheet1.Cells[(int)ss5, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofPurchase), "dd/MM/yyyy");
						sprCGDeduction54B_Sheet1.Cells[(int)ss5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeposited);
						sprCGDeduction54B_Sheet1.Cells[(int)ss5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeducted);
						if (Microsoft.VisualBasic.Information.IsDate(c.DepositDate))
						{
							sprCGDeduction54B_Sheet1.Cells[(int)ss5, 5].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DepositDate), "dd/MM/yyyy");
						}
						sprCGDeduction54B_Sheet1.Cells[(int)ss5, 6].Text = c.AccountNo;
						sprCGDeduction54B_Sheet1.Cells[(int)ss5, 7].Text = c.IFSC;
						ss5 = (short)(ss5 + 1);
					}
				}
				sprCGDeduction54B_Change(null, null);

				ss5 = 0;
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D))
				{
					foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtlsUs54DJson c in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D)
					{
						if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D.Count >= (sprCGDeduction54D_Sheet1.RowCount - 1))
						{
							sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1;
						}
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofAcquisition))
						{
							sprCGDeduction54D_Sheet1.Cells[(int)ss5, 0].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofAcquisition), "dd/MM/yyyy");
						}
						sprCGDeduction54D_Sheet1.Cells[(int)ss5, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.CostofNewLandBuilding);
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofPurchase))
						{
							sprCGDeduction54D_Sheet1.Cells[(int)ss5, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofPurchase), "dd/MM/yyyy");
						}
						sprCGDeduction54D_Sheet1.Cells[(int)ss5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeposited);
						sprCGDeduction54D_Sheet1.Cells[(int)ss5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeducted);
						if (Microsoft.VisualBasic.Information.IsDate(c.DepositDate))
						{
							sprCGDeduction54D_Sheet1.Cells[(int)ss5, 5].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DepositDate), "dd/MM/yyyy");
						}
						sprCGDeduction54D_Sheet1.Cells[(int)ss5, 6].Text = c.AccountNo;
						sprCGDeduction54D_Sheet1.Cells[(int)ss5, 7].Text = c.IFSC;
						ss5 = (short)(ss5 + 1);
					}
				}
				sprCGDeduction54D_Change(null, null);

				ss5 = 0;
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC))
				{
					foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson c in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC)
					{
						if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Count >= (sprCGDeduction54EC_Sheet1.RowCount - 1))
						{
							sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
						}
						if (ss5 >= (sprCGDeduction54EC_Sheet1.RowCount - 1))
						{
							sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
						}
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofTransfer))
						{
							sprCGDeduction54EC_Sheet1.Cells[(int)ss5, 0].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofTransfer), "dd/MM/yyyy");
						}
						sprCGDeduction54EC_Sheet1.Cells[(int)ss5, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeducted);
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofInvestment))
						{
							sprCGDeduction54EC_Sheet1.Cells[(int)ss5, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofInvestment), "dd/MM/yyyy");
						}
						sprCGDeduction54EC_Sheet1.Cells[(int)ss5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeducted);
						ss5 = (short)(ss5 + 1);
					}
				}
				sprCGDeduction54EC_Change(null, null);

				ss5 = 0;
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F))
				{
					foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54n54FJson c in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F)
					{
						if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Count >= (sprCGDeduction54F_Sheet1.RowCount - 1))
						{
							sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1;
						}
						if (ss5 >= (sprCGDeduction54F_Sheet1.RowCount - 1))
						{
							sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1;
						}
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofTransfer))
						{
							sprCGDeduction54F_Sheet1.Cells[(int)ss5, 0].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofTransfer), "dd/MM/yyyy");
						}
						sprCGDeduction54F_Sheet1.Cells[(int)ss5, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.CostofNewResHouse);
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofPurchase))
						{
							sprCGDeduction54F_Sheet1.Cells[(int)ss5, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofPurchase), "dd/MM/yyyy");
						}
						sprCGDeduction54F_Sheet1.Cells[(int)ss5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeposited);
						sprCGDeduction54F_Sheet1.Cells[(int)ss5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeducted);
						if (Microsoft.VisualBasic.Information.IsDate(c.DepositDate))
						{
							sprCGDeduction54F_Sheet1.Cells[(int)ss5, 5].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DepositDate), "dd/MM/yyyy");
						}
						sprCGDeduction54F_Sheet1.Cells[(int)ss5, 6].Text = c.AccountNo;
						sprCGDeduction54F_Sheet1.Cells[(int)ss5, 7].Text = c.IFSC;
						ss5 = (short)(ss5 + 1);
					}
				}
				sprCGDeduction54F_Change(null, null);

				ss5 = 0;
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G))
				{
					foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54GJson c in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G)
					{
						if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G.Count >= (sprCGDeduction54G_Sheet1.RowCount - 1))
						{
							sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1;
						}
						if (ss5 >= (sprCGDeduction54G_Sheet1.RowCount - 1))
						{
							sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1;
						}
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofTransfer))
						{
							sprCGDeduction54G_Sheet1.Cells[(int)ss5, 0].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofTransfer), "dd/MM/yyyy");
						}
						sprCGDeduction54G_Sheet1.Cells[(int)ss5, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.CostofNewAsset);
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofPurchase))
						{
							sprCGDeduction54G_Sheet1.Cells[(int)ss5, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofPurchase), "dd/MM/yyyy");
						}
						sprCGDeduction54G_Sheet1.Cells[(int)ss5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeposited);
						sprCGDeduction54G_Sheet1.Cells[(int)ss5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeducted);
						if (Microsoft.VisualBasic.Information.IsDate(c.DepositDate))
						{
							sprCGDeduction54G_Sheet1.Cells[(int)ss5, 5].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DepositDate), "dd/MM/yyyy");
						}
						sprCGDeduction54G_Sheet1.Cells[(int)ss5, 6].Text = c.AccountNo;
						sprCGDeduction54G_Sheet1.Cells[(int)ss5, 7].Text = c.IFSC;
						ss5 = (short)(ss5 + 1);
					}
					sprCGDeduction54G_Change(null, null);
					ss5 = 0;
					if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA))
					{
						foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls54GJson c in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA)
						{
							if (Microsoft.VisualBasic.Information.IsDate(c.DateofTransfer))
							{
								sprCGDeduction54GA_Sheet1.Cells[(int)ss5, 0].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofTransfer), "dd/MM/yyyy");
							}
							sprCGDeduction54GA_Sheet1.Cells[(int)ss5, 1].Value = c.CostofNewAsset;
							if (Microsoft.VisualBasic.Information.IsDate(c.DateofPurchase))
							{
								sprCGDeduction54GA_Sheet1.Cells[(int)ss5, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofPurchase), "dd/MM/yyyy");
							}
							sprCGDeduction54GA_Sheet1.Cells[(int)ss5, 3].Value = c.AmtDeposited;
							sprCGDeduction54GA_Sheet1.Cells[(int)ss5, 4].Value = c.AmtDeducted;
							if (Microsoft.VisualBasic.Information.IsDate(c.DepositDate))
							{
								sprCGDeduction54GA_Sheet1.Cells[(int)ss5, 5].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DepositDate), "dd/MM/yyyy");
							}
							sprCGDeduction54GA_Sheet1.Cells[(int)ss5, 6].Text = c.AccountNo;
							sprCGDeduction54GA_Sheet1.Cells[(int)ss5, 7].Text = c.IFSC;
							ss5 = (short)(ss5 + 1);
						}
					}
					sprCGDeduction54GA_Change(null, null);

				}
				ss5 = 0;
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F))
				{
					foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson.DeducClaimDtls115FJson c in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F)
					{
						if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Count >= (sprCGDeduction115F_Sheet1.RowCount - 1))
						{
							sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1;
						}
						if (ss5 >= (sprCGDeduction115F_Sheet1.RowCount - 1))
						{
							sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1;
						}
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofTransfer))
						{
							sprCGDeduction115F_Sheet1.Cells[(int)ss5, 0].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofTransfer), "dd/MM/yyyy");
						}
						sprCGDeduction115F_Sheet1.Cells[(int)ss5, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtInvested);
						if (Microsoft.VisualBasic.Information.IsDate(c.DateofInvestment))
						{
							sprCGDeduction115F_Sheet1.Cells[(int)ss5, 2].Text = Microsoft.VisualBasic.Strings.Format(Microsoft.VisualBasic.CompilerServices.Conversions.ToDate(c.DateofInvestment), "dd/MM/yyyy");
						}
						sprCGDeduction115F_Sheet1.Cells[(int)ss5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(c.AmtDeducted);
						ss5 = (short)(ss5 + 1);
					}
					sprCGDeduction115F_Change(null, null);
					txtTotalDeductClaim.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim);
				}
			}
			// Set Off of Losses and S/Off Current Year Income
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses))
			{
				sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per);
				sprCGSetOffLOsses_Sheet1.Cells[0, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
				sprCGSetOffLOsses_Sheet1.Cells[0, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[0, 11].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);

				sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome);
				sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[1, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[1, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain);

				sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYearIncome);
				sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[2, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[2, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYrCapGain);

				sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome);
				sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[3, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[3, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain);

				sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome);
				sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[4, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[4, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain);

				sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
				sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[5, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);

				sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome);
				sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per);
				sprCGSetOffLOsses_Sheet1.Cells[6, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[6, 11].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[6, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain);

				sprCGSetOffLOsses_Sheet1.Cells[7, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
				sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per);
				sprCGSetOffLOsses_Sheet1.Cells[7, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[7, 11].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[7, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);

				sprCGSetOffLOsses_Sheet1.Cells[8, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome);
				sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per);
				sprCGSetOffLOsses_Sheet1.Cells[8, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per);
				sprCGSetOffLOsses_Sheet1.Cells[8, 11].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[8, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain);

				sprCGSetOffLOsses_Sheet1.Cells[9, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
				sprCGSetOffLOsses_Sheet1.Cells[9, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[9, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[9, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[9, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[9, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[9, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per);
				sprCGSetOffLOsses_Sheet1.Cells[9, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
				sprCGSetOffLOsses_Sheet1.Cells[9, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[9, 12].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);

				sprCGSetOffLOsses_Sheet1.Cells[10, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[10, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[10, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[10, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[10, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[10, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per);
				sprCGSetOffLOsses_Sheet1.Cells[10, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
				sprCGSetOffLOsses_Sheet1.Cells[10, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[10, 11].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);

				sprCGSetOffLOsses_Sheet1.Cells[11, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per);
				sprCGSetOffLOsses_Sheet1.Cells[11, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[11, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
				sprCGSetOffLOsses_Sheet1.Cells[11, 6].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
				sprCGSetOffLOsses_Sheet1.Cells[11, 7].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
				sprCGSetOffLOsses_Sheet1.Cells[11, 8].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per);
				sprCGSetOffLOsses_Sheet1.Cells[11, 9].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
				sprCGSetOffLOsses_Sheet1.Cells[11, 10].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per);
				sprCGSetOffLOsses_Sheet1.Cells[11, 11].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
			}

			// Short Term or Long Term Gain/Loss if in AY 2023-24 Changed CG Direct or Deffered at the time of filing
			if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG))
			{
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per))
				{
					sprSetOffCY_Sheet1.Cells[0, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[0, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[0, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[0, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[0, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3);
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per))
				{
					sprSetOffCY_Sheet1.Cells[1, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[1, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[1, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[1, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[1, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate))
				{
					sprSetOffCY_Sheet1.Cells[2, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[2, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[2, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[2, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[2, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate))
				{
					sprSetOffCY_Sheet1.Cells[3, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[3, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[3, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[3, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[3, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per))
				{
					sprSetOffCY_Sheet1.Cells[4, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[4, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[4, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[4, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[4, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3);
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per))
				{
					sprSetOffCY_Sheet1.Cells[5, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[5, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[5, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[5, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[5, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3);
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate))
				{
					sprSetOffCY_Sheet1.Cells[6, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[6, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[6, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[6, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[6, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
				{
					sprSetOffCY_Sheet1.Cells[7, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[7, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[7, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[7, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[7, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per))
				{
					sprSetOffCY_Sheet1.Cells[8, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[8, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[8, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[8, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[8, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);
				}
				if (!Microsoft.VisualBasic.Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per))
				{
					sprSetOffCY_Sheet1.Cells[9, 1].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[9, 2].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[9, 3].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[9, 4].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[9, 5].Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);
				}
			}
			txtTotalCG.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.SumOfCGIncm);
			txtCGC2.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.IncmFromVDATrnsf);
			txtCGC3.Text = Microsoft.VisualBasic.CompilerServices.Conversions.ToString(ITR3.ScheduleCGFor23.TotScheduleCGFor23);
		}

	}
}
