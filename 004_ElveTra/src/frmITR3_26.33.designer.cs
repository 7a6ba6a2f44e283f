using System;
using System.Collections.Generic;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon.ScheduleCGFor23JSon.DeducClaimInfoJson;

namespace ElveTra;

public partial class frmITR3_26 : Form
{
	private void ImportScheduleCGFor23(ref ITR3JSon ITR3)
	{
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.ShortTermCapGainFor23))
		{
			ImportSTCGFor23(ref ITR3);
		}
		if (!Information.IsNothing(ITR3.ScheduleCGFor23.LongTermCapGain23))
		{
			ImportLTCG23(ref ITR3);
		}
		short row = 0;
		checked
		{
			IEnumerator<DeducClaimDtls54n54FJson> enumerator54n54F = null;
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo))
			{
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54))
				{
					try
					{
						enumerator54n54F = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.GetEnumerator();
						DeducClaimDtls54n54FJson dtl54;
						while (enumerator54n54F.MoveNext())
						{
							dtl54 = enumerator54n54F.Current;
							if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Count >= sprCGDeduction54_Sheet1.RowCount - 1)
							{
								sprCGDeduction54_Sheet1.RowCount++;
							}
							if (row >= sprCGDeduction54_Sheet1.RowCount - 1)
							{
								sprCGDeduction54_Sheet1.RowCount++;
							}
							if (Information.IsDate(dtl54.DateofTransfer))
							{
								sprCGDeduction54_Sheet1.Cells[row, 0].Text = Strings.Format(Conversions.ToDate(dtl54.DateofTransfer), "dd/MM/yyyy");
							}
							sprCGDeduction54_Sheet1.Cells[row, 1].Text = Conversions.ToString(dtl54.CostofNewResHouse);
							if (Information.IsDate(dtl54.DateofPurchase))
							{
								sprCGDeduction54_Sheet1.Cells[row, 2].Text = Strings.Format(Conversions.ToDate(dtl54.DateofPurchase), "dd/MM/yyyy");
							}
							sprCGDeduction54_Sheet1.Cells[row, 3].Text = Conversions.ToString(dtl54.AmtDeposited);
							if (Information.IsDate(dtl54.DepositDate))
							{
								sprCGDeduction54_Sheet1.Cells[row, 5].Text = Strings.Format(Conversions.ToDate(dtl54.DepositDate), "dd/MM/yyyy");
							}
							sprCGDeduction54_Sheet1.Cells[row, 6].Text = dtl54.AccountNo;
							sprCGDeduction54_Sheet1.Cells[row, 7].Text = dtl54.IFSC;
							sprCGDeduction54_Sheet1.Cells[row, 4].Text = Conversions.ToString(dtl54.AmtDeducted);
							row = (short)(row + 1);
						}
					}
					finally
					{
						((IDisposable)enumerator54n54F)?.Dispose();
					}
				}
				sprCGDeduction54_Change(null, null);
				row = 0;
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B))
				{
					IEnumerator<DeducClaimDtlsUs54BJson> enumerator54B = null;
					try
					{
						enumerator54B = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.GetEnumerator();
						while (enumerator54B.MoveNext())
						{
							DeducClaimDtlsUs54BJson dtl54B = enumerator54B.Current;
							if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Count >= sprCGDeduction54B_Sheet1.RowCount - 1)
							{
								sprCGDeduction54B_Sheet1.RowCount++;
							}
							if (row >= sprCGDeduction54B_Sheet1.RowCount - 1)
							{
								sprCGDeduction54B_Sheet1.RowCount++;
							}
							sprCGDeduction54B_Sheet1.Cells[row, 0].Text = Strings.Format(Conversions.ToDate(dtl54B.DateofTransfer), "dd/MM/yyyy");
							sprCGDeduction54B_Sheet1.Cells[row, 1].Text = Conversions.ToString(dtl54B.CostofNewAgriLand);
							sprCGDeduction54B_Sheet1.Cells[row, 2].Text = Strings.Format(Conversions.ToDate(dtl54B.DateofPurchase), "dd/MM/yyyy");
							sprCGDeduction54B_Sheet1.Cells[row, 3].Text = Conversions.ToString(dtl54B.AmtDeposited);
							sprCGDeduction54B_Sheet1.Cells[row, 4].Text = Conversions.ToString(dtl54B.AmtDeducted);
							if (Information.IsDate(dtl54B.DepositDate))
							{
								sprCGDeduction54B_Sheet1.Cells[row, 5].Text = Strings.Format(Conversions.ToDate(dtl54B.DepositDate), "dd/MM/yyyy");
							}
							sprCGDeduction54B_Sheet1.Cells[row, 6].Text = dtl54B.AccountNo;
							sprCGDeduction54B_Sheet1.Cells[row, 7].Text = dtl54B.IFSC;
							row = (short)(row + 1);
						}
					}
					finally
					{
						((IDisposable)enumerator54B)?.Dispose();
					}
				}
				sprCGDeduction54B_Change(null, null);
				row = 0;
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D))
				{
					foreach (DeducClaimDtlsUs54DJson dtl54D in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D)
					{
						if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54D.Count >= sprCGDeduction54D_Sheet1.RowCount - 1)
						{
							sprCGDeduction54D_Sheet1.RowCount++;
						}
						if (Information.IsDate(dtl54D.DateofAcquisition))
						{
							sprCGDeduction54D_Sheet1.Cells[row, 0].Text = Strings.Format(Conversions.ToDate(dtl54D.DateofAcquisition), "dd/MM/yyyy");
						}
						sprCGDeduction54D_Sheet1.Cells[row, 1].Text = Conversions.ToString(dtl54D.CostofNewLandBuilding);
						if (Information.IsDate(dtl54D.DateofPurchase))
						{
							sprCGDeduction54D_Sheet1.Cells[row, 2].Text = Strings.Format(Conversions.ToDate(dtl54D.DateofPurchase), "dd/MM/yyyy");
						}
						sprCGDeduction54D_Sheet1.Cells[row, 3].Text = Conversions.ToString(dtl54D.AmtDeposited);
						sprCGDeduction54D_Sheet1.Cells[row, 4].Text = Conversions.ToString(dtl54D.AmtDeducted);
						if (Information.IsDate(dtl54D.DepositDate))
						{
							sprCGDeduction54D_Sheet1.Cells[row, 5].Text = Strings.Format(Conversions.ToDate(dtl54D.DepositDate), "dd/MM/yyyy");
						}
						sprCGDeduction54D_Sheet1.Cells[row, 6].Text = dtl54D.AccountNo;
						sprCGDeduction54D_Sheet1.Cells[row, 7].Text = dtl54D.IFSC;
						row = (short)(row + 1);
					}
				}
				sprCGDeduction54D_Change(null, null);
				row = 0;
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC))
				{
					IEnumerator<DeducClaimDtls54ECn115FJson> enumerator54EC = null;
					try
					{
						enumerator54EC = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.GetEnumerator();
						DeducClaimDtls54ECn115FJson dtl54EC;
						while (enumerator54EC.MoveNext())
						{
							dtl54EC = enumerator54EC.Current;
							if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Count >= sprCGDeduction54EC_Sheet1.RowCount - 1)
							{
								sprCGDeduction54EC_Sheet1.RowCount++;
							}
							if (row >= sprCGDeduction54EC_Sheet1.RowCount - 1)
							{
								sprCGDeduction54EC_Sheet1.RowCount++;
							}
							if (Information.IsDate(dtl54EC.DateofTransfer))
							{
								sprCGDeduction54EC_Sheet1.Cells[row, 0].Text = Strings.Format(Conversions.ToDate(dtl54EC.DateofTransfer), "dd/MM/yyyy");
							}
							sprCGDeduction54EC_Sheet1.Cells[row, 1].Text = Conversions.ToString(dtl54EC.AmtDeducted);
							if (Information.IsDate(dtl54EC.DateofInvestment))
							{
								sprCGDeduction54EC_Sheet1.Cells[row, 2].Text = Strings.Format(Conversions.ToDate(dtl54EC.DateofInvestment), "dd/MM/yyyy");
							}
							sprCGDeduction54EC_Sheet1.Cells[row, 3].Text = Conversions.ToString(dtl54EC.AmtDeducted);
							row = (short)(row + 1);
						}
					}
					finally
					{
						((IDisposable)enumerator54EC)?.Dispose();
					}
				}
				sprCGDeduction54EC_Change(null, null);
				row = 0;
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F))
				{
					try
					{
						enumerator54n54F = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.GetEnumerator();
						DeducClaimDtls54n54FJson dtl54F;
						while (enumerator54n54F.MoveNext())
						{
							dtl54F = enumerator54n54F.Current;
							if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Count >= sprCGDeduction54F_Sheet1.RowCount - 1)
							{
								sprCGDeduction54F_Sheet1.RowCount++;
							}
							if (row >= sprCGDeduction54F_Sheet1.RowCount - 1)
							{
								sprCGDeduction54F_Sheet1.RowCount++;
							}
							if (Information.IsDate(dtl54F.DateofTransfer))
							{
								sprCGDeduction54F_Sheet1.Cells[row, 0].Text = Strings.Format(Conversions.ToDate(dtl54F.DateofTransfer), "dd/MM/yyyy");
							}
							sprCGDeduction54F_Sheet1.Cells[row, 1].Text = Conversions.ToString(dtl54F.CostofNewResHouse);
							if (Information.IsDate(dtl54F.DateofPurchase))
							{
								sprCGDeduction54F_Sheet1.Cells[row, 2].Text = Strings.Format(Conversions.ToDate(dtl54F.DateofPurchase), "dd/MM/yyyy");
							}
							sprCGDeduction54F_Sheet1.Cells[row, 3].Text = Conversions.ToString(dtl54F.AmtDeposited);
							sprCGDeduction54F_Sheet1.Cells[row, 4].Text = Conversions.ToString(dtl54F.AmtDeducted);
							if (Information.IsDate(dtl54F.DepositDate))
							{
								sprCGDeduction54F_Sheet1.Cells[row, 5].Text = Strings.Format(Conversions.ToDate(dtl54F.DepositDate), "dd/MM/yyyy");
							}
							sprCGDeduction54F_Sheet1.Cells[row, 6].Text = dtl54F.AccountNo;
							sprCGDeduction54F_Sheet1.Cells[row, 7].Text = dtl54F.IFSC;
							row = (short)(row + 1);
						}
					}
					finally
					{
						((IDisposable)enumerator54n54F)?.Dispose();
					}
				}
				sprCGDeduction54F_Change(null, null);
				row = 0;
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G))
				{
					IEnumerator<DeducClaimDtls54GJson> enumerator54G = null;
					try
					{
						enumerator54G = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G.GetEnumerator();
						while (enumerator54G.MoveNext())
						{
							DeducClaimDtls54GJson dtl54G = enumerator54G.Current;
							if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54G.Count >= sprCGDeduction54G_Sheet1.RowCount - 1)
							{
								sprCGDeduction54G_Sheet1.RowCount++;
							}
							if (row >= sprCGDeduction54G_Sheet1.RowCount - 1)
							{
								sprCGDeduction54G_Sheet1.RowCount++;
							}
							if (Information.IsDate(dtl54G.DateofTransfer))
							{
								sprCGDeduction54G_Sheet1.Cells[row, 0].Text = Strings.Format(Conversions.ToDate(dtl54G.DateofTransfer), "dd/MM/yyyy");
							}
							sprCGDeduction54G_Sheet1.Cells[row, 1].Text = Conversions.ToString(dtl54G.CostofNewAsset);
							if (Information.IsDate(dtl54G.DateofPurchase))
							{
								sprCGDeduction54G_Sheet1.Cells[row, 2].Text = Strings.Format(Conversions.ToDate(dtl54G.DateofPurchase), "dd/MM/yyyy");
							}
							sprCGDeduction54G_Sheet1.Cells[row, 3].Text = Conversions.ToString(dtl54G.AmtDeposited);
							sprCGDeduction54G_Sheet1.Cells[row, 4].Text = Conversions.ToString(dtl54G.AmtDeducted);
							if (Information.IsDate(dtl54G.DepositDate))
							{
								sprCGDeduction54G_Sheet1.Cells[row, 5].Text = Strings.Format(Conversions.ToDate(dtl54G.DepositDate), "dd/MM/yyyy");
							}
							sprCGDeduction54G_Sheet1.Cells[row, 6].Text = dtl54G.AccountNo;
							sprCGDeduction54G_Sheet1.Cells[row, 7].Text = dtl54G.IFSC;
							row = (short)(row + 1);
						}
					}
					finally
					{
						((IDisposable)enumerator54G)?.Dispose();
					}
					sprCGDeduction54G_Change(null, null);
					row = 0;
					if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA))
					{
						IEnumerator<DeducClaimDtls54GJson> enumerator54GA = null;
						try
						{
							enumerator54GA = ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54GA.GetEnumerator();
							while (enumerator54GA.MoveNext())
							{
								DeducClaimDtls54GJson dtl54GA = enumerator54GA.Current;
								if (Information.IsDate(dtl54GA.DateofTransfer))
								{
									sprCGDeduction54GA_Sheet1.Cells[row, 0].Text = Strings.Format(Conversions.ToDate(dtl54GA.DateofTransfer), "dd/MM/yyyy");
								}
								sprCGDeduction54GA_Sheet1.Cells[row, 1].Value = dtl54GA.CostofNewAsset;
								if (Information.IsDate(dtl54GA.DateofPurchase))
								{
									sprCGDeduction54GA_Sheet1.Cells[row, 2].Text = Strings.Format(Conversions.ToDate(dtl54GA.DateofPurchase), "dd/MM/yyyy");
								}
								sprCGDeduction54GA_Sheet1.Cells[row, 3].Value = dtl54GA.AmtDeposited;
								sprCGDeduction54GA_Sheet1.Cells[row, 4].Value = dtl54GA.AmtDeducted;
								if (Information.IsDate(dtl54GA.DepositDate))
								{
									sprCGDeduction54GA_Sheet1.Cells[row, 5].Text = Strings.Format(Conversions.ToDate(dtl54GA.DepositDate), "dd/MM/yyyy");
								}
								sprCGDeduction54GA_Sheet1.Cells[row, 6].Text = dtl54GA.AccountNo;
								sprCGDeduction54GA_Sheet1.Cells[row, 7].Text = dtl54GA.IFSC;
								row = (short)(row + 1);
							}
						}
						finally
						{
							((IDisposable)enumerator54GA)?.Dispose();
						}
					}
					sprCGDeduction54GA_Change(null, null);
				}
				row = 0;
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F))
				{
					foreach (DeducClaimDtls115FJson dtl115F in ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F)
					{
						if (ITR3.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Count >= sprCGDeduction115F_Sheet1.RowCount - 1)
						{
							sprCGDeduction115F_Sheet1.RowCount++;
						}
						if (row >= sprCGDeduction115F_Sheet1.RowCount - 1)
						{
							sprCGDeduction115F_Sheet1.RowCount++;
						}
						if (Information.IsDate(dtl115F.DateofTransfer))
						{
							sprCGDeduction115F_Sheet1.Cells[row, 0].Text = Strings.Format(Conversions.ToDate(dtl115F.DateofTransfer), "dd/MM/yyyy");
						}
						sprCGDeduction115F_Sheet1.Cells[row, 1].Text = Conversions.ToString(dtl115F.AmtInvested);
						if (Information.IsDate(dtl115F.DateofInvestment))
						{
							sprCGDeduction115F_Sheet1.Cells[row, 2].Text = Strings.Format(Conversions.ToDate(dtl115F.DateofInvestment), "dd/MM/yyyy");
						}
						sprCGDeduction115F_Sheet1.Cells[row, 3].Text = Conversions.ToString(dtl115F.AmtDeducted);
						row = (short)(row + 1);
					}
					sprCGDeduction115F_Change(null, null);
					txtTotalDeductClaim.Text = Conversions.ToString(ITR3.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim);
				}
			}
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses))
			{
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff))
				{
					sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per))
				{
					sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[1, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYrCapGain);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per))
				{
					sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[2, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate))
				{
					sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[3, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate))
				{
					sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[4, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per))
				{
					sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[5, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate))
				{
					sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
					sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff))
				{
					sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff))
				{
					sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
					sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
					sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
					sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
					sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
					sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR3.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
				}
			}
			if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG))
			{
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per))
				{
					sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per))
				{
					sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate))
				{
					sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate))
				{
					sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per))
				{
					sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate))
				{
					sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
				}
				if (!Information.IsNothing(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
				{
					sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
					sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9);
					sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
					sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
					sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR3.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
				}
			}
			txtTotalCG.Text = Conversions.ToString(ITR3.ScheduleCGFor23.SumOfCGIncm);
			txtCGC2.Text = Conversions.ToString(ITR3.ScheduleCGFor23.IncmFromVDATrnsf);
			txtCGC3.Text = Conversions.ToString(ITR3.ScheduleCGFor23.TotScheduleCGFor23);
		}
	}
}
