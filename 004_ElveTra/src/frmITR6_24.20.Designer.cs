using System.Data.OleDb;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_24 : System.Windows.Forms.Form
	{
		// Input form for ITR-6

		private void ImportScheduleFSI(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			short j = 0;
			if (! Information.IsNothing(ITR6.ScheduleFSI))
			{
				try
				{
					foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleFSIJson.ScheduleFSIDtlsJson l in ITR6.ScheduleFSI.ScheduleFSIDtls)
					{
						FarPoint.Win.Spread.SheetView ss;
						if (j >= sprITR2SchdFSI_Sheet1.RowCount)
						{
							ss = sprITR2SchdFSI_Sheet1;
							++ss.RowCount;
						}

						string CountryName = l.CountryName;
						string CountryCode = l.CountryCodeExcludingIndia;
						string TINNum = l.TaxIdentificationNo;
						if (! Information.IsNothing(l.IncFromHP))
						{
							if (j >= sprITR2SchdFSI_Sheet1.RowCount - 1)
							{
								ss = sprITR2SchdFSI_Sheet1;
								++ss.RowCount;
							}

							sprITR2SchdFSI_Sheet1.Cells[j, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[j, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[j, 2].Text = TINNum;
							sprITR2SchdFSI_Sheet1.Cells[j, 3].Text = "House Property";
							sprITR2SchdFSI_Sheet1.Cells[j, 4].Text = Conversions.ToString(l.IncFromHP.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 5].Text = Conversions.ToString(l.IncFromHP.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 6].Text = Conversions.ToString(l.IncFromHP.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 7].Text = Conversions.ToString(l.IncFromHP.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 8].Text = l.IncFromHP.DTAAReliefUs90or90A;

							j += 1;
						}

						if (! Information.IsNothing(l.IncFromBusiness))
						{
							if (j >= sprITR2SchdFSI_Sheet1.RowCount - 1)
							{
								ss = sprITR2SchdFSI_Sheet1;
								++ss.RowCount;
							}

							sprITR2SchdFSI_Sheet1.Cells[j, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[j, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[j, 2].Text = TINNum;
							sprITR2SchdFSI_Sheet1.Cells[j, 3].Text = "Business or Profession";
							sprITR2SchdFSI_Sheet1.Cells[j, 4].Text = Conversions.ToString(l.IncFromBusiness.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 5].Text = Conversions.ToString(l.IncFromBusiness.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 6].Text = Conversions.ToString(l.IncFromBusiness.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 7].Text = Conversions.ToString(l.IncFromBusiness.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 8].Text = l.IncFromBusiness.DTAAReliefUs90or90A;

							j += 1;
						}

						if (! Information.IsNothing(l.IncCapGain))
						{
							if (j >= sprITR2SchdFSI_Sheet1.RowCount - 1)
							{
								ss = sprITR2SchdFSI_Sheet1;
								++ss.RowCount;
							}

							sprITR2SchdFSI_Sheet1.Cells[j, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[j, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[j, 2].Text = TINNum;
							sprITR2SchdFSI_Sheet1.Cells[j, 3].Text = "Capital Gain";
							sprITR2SchdFSI_Sheet1.Cells[j, 4].Text = Conversions.ToString(l.IncCapGain.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 5].Text = Conversions.ToString(l.IncCapGain.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 6].Text = Conversions.ToString(l.IncCapGain.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 7].Text = Conversions.ToString(l.IncCapGain.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 8].Text = l.IncCapGain.DTAAReliefUs90or90A;

							j += 1;
						}

						if (! Information.IsNothing(l.IncOthSrc))
						{
							if (j >= sprITR2SchdFSI_Sheet1.RowCount - 1)
							{
								ss = sprITR2SchdFSI_Sheet1;
								++ss.RowCount;
							}

							sprITR2SchdFSI_Sheet1.Cells[j, 0].Text = CountryName;
							sprITR2SchdFSI_Sheet1.Cells[j, 1].Text = CountryCode;
							sprITR2SchdFSI_Sheet1.Cells[j, 2].Text = TINNum;
							sprITR2SchdFSI_Sheet1.Cells[j, 3].Text = "Other Sources";
							sprITR2SchdFSI_Sheet1.Cells[j, 4].Text = Conversions.ToString(l.IncOthSrc.IncFrmOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 5].Text = Conversions.ToString(l.IncOthSrc.TaxPaidOutsideInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 6].Text = Conversions.ToString(l.IncOthSrc.TaxPayableinInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 7].Text = Conversions.ToString(l.IncOthSrc.TaxReliefinInd);
							sprITR2SchdFSI_Sheet1.Cells[j, 8].Text = l.IncOthSrc.DTAAReliefUs90or90A;

							j += 1;
						}
					}
				}

				finally
				{
				}
			}

			j = 0;
			if (! Information.IsNothing(ITR6.ScheduleTR1))
			{
				if (! Information.IsNothing(ITR6.ScheduleTR1.ScheduleTR))
				{
					try
					{
						foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleTRJSon l in ITR6.ScheduleTR1.ScheduleTR)
						{
							FarPoint.Win.Spread.SheetView ss;
							if (j >= sprITR2SchdTR_Sheet1.RowCount)
							{
								ss = sprITR2SchdTR_Sheet1;
								++ss.RowCount;
							}

							sprITR2SchdTR_Sheet1.Cells[j, 0].Text = l.CountryName;
							sprITR2SchdTR_Sheet1.Cells[j, 1].Text = l.CountryCodeExcludingIndia;
							sprITR2SchdTR_Sheet1.Cells[j, 2].Text = l.TaxIdentificationNo;
							sprITR2SchdTR_Sheet1.Cells[j, 3].Text = Conversions.ToString(l.TaxPaidOutsideIndia);
							sprITR2SchdTR_Sheet1.Cells[j, 4].Text = Conversions.ToString(l.TaxReliefOutsideIndia);
							sprITR2SchdTR_Sheet1.Cells[j, 5].Text = l.ReliefClaimedUsSection;
							j += 1;
						}
					}

					finally
					{
					}
				}

				txtTotTaxOnFSI.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TotalTaxOutsideIndia));
				txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TotalTaxReliefOutsideIndia));
				txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaDTAA));
				txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA));
				if (ITR6.ScheduleTR1.TaxPaidOutsideIndFlg == "YES")
					cboTR.Text = "Yes";
				else
					cboTR.Text = "No";
				txtTotalTaxRefund.Text = Conversions.ToString(Conversion.Val(ITR6.ScheduleTR1.AmtTaxRefunded));
				txtTaxReliefAY.Text = ITR6.ScheduleTR1.AssmtYrTaxRelief;
			}

			sprITR2SchdTR_Change(null, null);
		}

		private void ImportScheduleGST(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			i = 0;
			if (! Information.IsNothing(ITR6.ScheduleGST))
			{
				try
				{
					foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.TurnoverGrsRcptForGSTINJSon l in ITR6.ScheduleGST.TurnoverGrsRcptForGSTIN)
					{
						FarPoint.Win.Spread.SheetView ss;
						if (i >= sprGST_Sheet1.NonEmptyRowCount - 1)
						{
							ss = sprGST_Sheet1;
							++ss.RowCount;
						}

						sprGST_Sheet1.Cells[i, 0].Text = l.GSTINNo;
						sprGST_Sheet1.Cells[i, 1].Value = l.AmtTurnGrossRcptGSTIN;
						i += 1;
					}
				}

				finally
				{
				}
			}

			sprGST_Change(null, null);
		}

		private void ImportScheduleFD(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			if (! Information.IsNothing(ITR6.ScheduleFD))
			{
				txtCapitalPayments.Text = Conversions.ToString(ITR6.ScheduleFD.PaymntMadeOnCapitalAcc);
				txtRevenuePayments.Text = Conversions.ToString(ITR6.ScheduleFD.PaymntMadeOnRevenueAcc);
				txtCapitalReceipts.Text = Conversions.ToString(ITR6.ScheduleFD.ReceiptsOnCapitalAcc);
				txtRevenueReceipts.Text = Conversions.ToString(ITR6.ScheduleFD.ReceiptsOnRevenueAcc);
			}
		}

		private void ImportScheduleEI_IF(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
		{
			if (! Information.IsNothing(ITR6.ScheduleEI))
			{
				txtInterestExmptIncome.Text = Conversions.ToString(ITR6.ScheduleEI.InterestInc);
				txtGrossAgri.Text = Conversions.ToString(ITR6.ScheduleEI.GrossAgriRecpt);
				txtExpenditureIncome.Text = Conversions.ToString(ITR6.ScheduleEI.ExpIncAgri);
				txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR6.ScheduleEI.UnabAgriLossPrev8);
				txtNetAgriIncome.Text = Conversions.ToString(ITR6.ScheduleEI.NetAgriIncOrOthrIncRule7);
				i = 0;
				if (! Information.IsNothing(ITR6.ScheduleEI.ExcNetAgriInc))
				{
					try
					{
						foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleEIJSon.ExcNetAgriIncJSon.ExcNetAgriIncDtlsJSon l in ITR6.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
						{
							FarPoint.Win.Spread.SheetView ss;
							if (i >= sprEIagri_Sheet1.RowCount - 1)
							{
								ss = sprEIagri_Sheet1;
								++ss.RowCount;
							}

							sprEIagri_Sheet1.Cells[i, 0].Text = l.NameOfDistrict;
							sprEIagri_Sheet1.Cells[i, 1].Text = Conversions.ToString(l.PinCode);
							sprEIagri_Sheet1.Cells[i, 2].Text = Conversions.ToString(l.MeasurementOfLand);
							sprEIagri_Sheet1.Cells[i, 3].Value = l.AgriLandOwnedFlag;
							sprEIagri_Sheet1.Cells[i, 4].Value = l.AgriLandIrrigatedFlag;
							i += 1;
						}
					}

					finally
					{
					}
				}

				i = 0;
				if (! Information.IsNothing(ITR6.ScheduleEI.OthersInc))
				{
					if (ITR6.ScheduleEI.OthersInc.NatureofDescDivName == "Dividend")
					{
						FarPoint.Win.Spread.SheetView ss;
						if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
						{
							ss = sprOtherExemptDetails_Sheet1;
							++ss.RowCount;
						}

						sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = ITR6.ScheduleEI.OthersInc.NatureofDescDivName;
						sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = Conversions.ToString(ITR6.ScheduleEI.OthersInc.OthDividendAmt);
						i += 1;
					}

					if (! Information.IsNothing(ITR6.ScheduleEI.OthersInc.OthersIncDtls))
					{
						try
						{
							foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleEIJSon.OthersIncJSon.OthersIncDtlEiJson l in ITR6.ScheduleEI.OthersInc.OthersIncDtls)
							{
								FarPoint.Win.Spread.SheetView ss;
								if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
								{
									ss = sprOtherExemptDetails_Sheet1;
									++ss.RowCount;
								}

								sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = l.NatureExempt;
								sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = l.OthNatOfInc;
								sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = Conversions.ToString(l.OthAmount);
								sprOtherExemptDetails_Sheet1.Cells[i, 3].Text = Conversions.ToString(l.AcknowledgementNum);
								sprOtherExemptDetails_Sheet1.Cells[i, 4].Value = l.FormFiled;
								if (Information.IsDate(l.DateofFormFiled))
								{
									sprOtherExemptDetails_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(l.DateofFormFiled), "dd/MM/yyyy");
								}

								i += 1;
							}
						}

						finally
						{
						}
					}
				}

				txtOtherExemptIncome.Text = Conversions.ToString(ITR6.ScheduleEI.Others);
				i = 0;
				if (! Information.IsNothing(ITR6.ScheduleEI.IncNotChrgblAsPerDTAA))
				{
					try
					{
						foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.IncNotChrgblAsPerDTAADtlsJSon l in ITR6.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
						{
							FarPoint.Win.Spread.SheetView ss;
							if (i >= sprEmtDTAA_Sheet1.RowCount - 1)
							{
								ss = sprEmtDTAA_Sheet1;
								++ss.RowCount;
							}

							sprEmtDTAA_Sheet1.Cells[i, 0].Text = Conversions.ToString(l.AmountOfIncome);
							sprEmtDTAA_Sheet1.Cells[i, 1].Text = l.NatureOfIncome;
							sprEmtDTAA_Sheet1.Cells[i, 2].Text = l.CountryName;
							sprEmtDTAA_Sheet1.Cells[i, 3].Text = l.CountryCodeExcludingIndia;
							sprEmtDTAA_Sheet1.Cells[i, 4].Text = l.ArticleOfDTAA;
							sprEmtDTAA_Sheet1.Cells[i, 5].Value = l.HeadOfIncome;
							sprEmtDTAA_Sheet1.Cells[i, 6].Value = l.TRCFlag;
							i += 1;
						}
					}

					finally
					{
					}

					sprEmtDTAA_Change(null, null);
					txtExemptPass.Text = Conversions.ToString(ITR6.ScheduleEI.PassThrIncNotChrgblTax);
					txtISchEITotal.Text = Conversions.ToString(ITR6.ScheduleEI.TotalExemptInc);
				}
			}

			if (! Information.IsNothing(ITR6.ScheduleIF))
			{
				txtTotalAmtOfShare.Text = Conversions.ToString(ITR6.ScheduleIF.TotalProfitShareAmt);
				txtCapitalBalance.Text = Conversions.ToString(ITR6.ScheduleIF.TotalFirmCapBalOn31Mar);
				i = 0;
				if (! Information.IsNothing(ITR6.ScheduleIF.PartnerFirmDetails))
				{
					try
					{
						foreach (BriteRex.API21.ITR6_24MainJson.ITRJSon.ScheduleIFJSon.PartnerFirmDetailsJSon l in ITR6.ScheduleIF.PartnerFirmDetails)
						{
							FarPoint.Win.Spread.SheetView ss;
							if (ITR6.ScheduleIF.PartnerFirmDetails.Count >= sprSchIFPartenerDetail_Sheet1.RowCount - 1)
							{
								ss = sprSchIFPartenerDetail_Sheet1;
								++ss.RowCount;
							}

							sprSchIFPartenerDetail_Sheet1.Cells[i, 0].Text = l.FirmName;
							sprSchIFPartenerDetail_Sheet1.Cells[i, 1].Text = l.FirmPAN;
							sprSchIFPartenerDetail_Sheet1.Cells[i, 2].Text = l.IsLiableToAudit;
							sprSchIFPartenerDetail_Sheet1.Cells[i, 3].Text = l.Sec92EFirmFlag;
							sprSchIFPartenerDetail_Sheet1.Cells[i, 4].Text = Conversions.ToString(Conversion.Val(l.ProfitSharePercent) / 100d);
							sprSchIFPartenerDetail_Sheet1.Cells[i, 5].Text = Conversions.ToString(l.ProfitShareAmt);
							sprSchIFPartenerDetail_Sheet1.Cells[i, 6].Text = Conversions.ToString(l.FirmCapBalOn31Mar);
							sprSchIFPartenerDetail_Sheet1.Cells[i, 7].Text = l.FirmType;
							i += 1;
						}
					}

					finally
					{
					}
				}
			}
		}
	}
}
