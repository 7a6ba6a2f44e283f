    using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System;

using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR6U_25 : Form
    {

		private void ImportITRU(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
		{

			if (!ReferenceEquals(ITR6.PartA_139_8A, null))
			{
				mskITRUpan.Text = ITR6.PartA_139_8A.PAN;
				txtITRUAssesseeName.Text = Strings.Trim(ITR6.PartA_139_8A.Name);
				if (Operators.CompareString(ITR6.PartA_139_8A.PreviouslyFiledForThisAY, "Y", false) == 0)
				{
					cboITRUAssyr.Text = "Yes";
				}
				else
				{
					cboITRUAssyr.Text = "No";
				}

				if (!ReferenceEquals(ITR6.PartA_139_8A.PreviouslyFiledForThisAY_139_8A, null))
				{
					cboITRUField139.SelectedIndex = (int)Math.Round(Conversions.ToDouble(ITR6.PartA_139_8A.PreviouslyFiledForThisAY_139_8A) - 1.0);
				}
				if (!ReferenceEquals(ITR6.PartA_139_8A.Applicable_139_8A, null))
				{
					cboITRUITRType.Text = ITR6.PartA_139_8A.Applicable_139_8A.ITRForm;
					txtITRUAck.Text = ITR6.PartA_139_8A.Applicable_139_8A.AcknowledgementNo;
					if (!ReferenceEquals(ITR6.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate, null))
					{
						mskITRUDate.Text = Strings.Format(Conversions.ToDate(ITR6.PartA_139_8A.Applicable_139_8A.OrigRetFiledDate), "dd/MM/yyyy");

					}
				}
				if (Operators.CompareString(ITR6.PartA_139_8A.LaidOutIn_139_8A, "Y", false) == 0)
				{
					cboITRUfill139.Text = "Yes";
				}
				else
				{
					cboITRUfill139.Text = "No";
				}

				cboITRUpdatingInc.Text = ITR6.PartA_139_8A.ITRFormUpdatingInc;

				i = 0;
				if (!ReferenceEquals(ITR6.PartA_139_8A.UpdatingInc, null) && !ReferenceEquals(ITR6.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls, null))
				{

					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.UpdatingIncJson.ReasonsForUpdatingIncDtlsJson innerReasonsForUpdatingIncDtls in ITR6.PartA_139_8A.UpdatingInc.ReasonsForUpdatingIncDtls)
					{
						if (i >= sprITRUReasons_Sheet1.RowCount - 1)
						{
							sprITRUReasons_Sheet1.RowCount += 1;
						}
						sprITRUReasons_Sheet1.Cells[i, 0].Value = innerReasonsForUpdatingIncDtls.ReasonsForUpdatingIncome;
						i += 1;
					}
				}

				if (!ReferenceEquals(ITR6.PartA_139_8A.UpdatedReturnDuringPeriod, null) && Operators.CompareString(ITR6.PartA_139_8A.UpdatedReturnDuringPeriod, "", false) != 0)
				{
					cboITRUTaxReturn.SelectedIndex = (int)Math.Round(Conversions.ToDouble(ITR6.PartA_139_8A.UpdatedReturnDuringPeriod) - 1.0);
				}

				if (!ReferenceEquals(ITR6.PartA_139_8A.RetrntoRedCarriedFL, null) && !ReferenceEquals(ITR6.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, null))
				{

					if (Operators.CompareString(ITR6.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
					{
						cboITRUTaxcredit.Text = "Yes";
					}
					else
					{
						cboITRUTaxcredit.Text = "No";
					}
				}


				i = 0;

				if (!ReferenceEquals(ITR6.PartA_139_8A.RetrntoRedCarriedFL, null))
				{
					if (Operators.CompareString(ITR6.PartA_139_8A.RetrntoRedCarriedFL.UnabsorbedDepreciation, "Y", false) == 0)
					{
						cboITRUTaxcredit.Text = "Yes";
					}
					else
					{
						cboITRUTaxcredit.Text = "No";
					}

					if (!ReferenceEquals(ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear, null))
					{

						foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartA_139_8AJson.RetrntoRedCarriedFLJson.UDYearJson.UnabsorbedDepreciationYearDtlsJson innerUnabsorbedDepreciationYearDtls in ITR6.PartA_139_8A.RetrntoRedCarriedFL.UDYear.UnabsorbedDepreciationYearDtls)
						{
							if (i >= sprITRUReturn_Sheet1.RowCount - 1)
							{
								sprITRUReturn_Sheet1.RowCount += 1;
							}
							sprITRUReturn_Sheet1.Cells[i, 0].Value = innerUnabsorbedDepreciationYearDtls.UnabsorbedDepreciationYear;
							sprITRUReturn_Sheet1.Cells[i, 1].Value = innerUnabsorbedDepreciationYearDtls.ReturnFiledEffectFlg;
							sprITRUReturn_Sheet1.Cells[i, 2].Value = innerUnabsorbedDepreciationYearDtls.ReturnType;
							i += 1;
						}
					}
				}
			}
			if (!ReferenceEquals(ITR6.PartB_ATI, null))
			{
				if (!ReferenceEquals(ITR6.PartB_ATI.HeadOfInc, null))
				{
					txtITRUHP.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.IncomeFromHP));
					txtITRUBP.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.IncomeFromBP));
					txtITRUCG.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.IncomeFromCG));
					txtITRUOS.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.IncomeFromOS));
					txtITRUTotHead.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.HeadOfInc.Total));
				}
				txtITRUtotInconLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.LatestTotInc));
				txtITRUTotIncPartBTI.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.UpdatedTotInc));
				txtITRUAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AmtPayable));
				txtITRUAmtRefundable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AmtRefundable));
				txtITRUAmtPayableonLastValidRet.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.LastAmtPayable));
				txtITRURefundClaimed.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.Refund));
				txtITRURefundIssue.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.TotRefund));
				txtITRU234F.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.FeeIncUS234F));
				txtITRURegularSA.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.RegAssessementTAX));
				txtITRUAggTaxLiaRefundIssue.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AggrLiabilityRefund));
				txtITRUAggTaxLiaRefundNotIssue.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AggrLiabilityNoRefund));
				txtITRUAddiTaxLia.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.AddtnlIncTax));
				txtITRUNetAmtPayable.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.NetPayable));
				txtITRUTax140B.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.TaxUS140B));
				txtITRUTaxDue.Text = Conversions.ToString(Conversion.Val(ITR6.PartB_ATI.TaxDue10_11));
				i = 0;
				if (!ReferenceEquals(ITR6.PartB_ATI.ScheduleIT1, null) && !ReferenceEquals(ITR6.PartB_ATI.ScheduleIT1.TaxPayment1, null) && !ReferenceEquals(ITR6.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments, null))
				{

					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson TaxPay in ITR6.PartB_ATI.ScheduleIT1.TaxPayment1.TaxPayments)
					{
						if (i >= sprITRUTxPayment_Sheet1.NonEmptyRowCount - 1)
						{
							sprITRUTxPayment_Sheet1.RowCount += 1;
						}
						sprITRUTxPayment_Sheet1.Cells[i, 0].Text = TaxPay.BSRCode;
						if (Information.IsDate(TaxPay.DateDep))
						{
							sprITRUTxPayment_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(TaxPay.DateDep), "dd/MM/yyyy");
						}
						sprITRUTxPayment_Sheet1.Cells[i, 2].Value = TaxPay.SrlNoOfChaln;
						sprITRUTxPayment_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPay.Amt);
						i += 1;
					}
				}
				sprITRUTxPayment_Change(null, null);
				i = 0;

				if (!ReferenceEquals(ITR6.PartB_ATI.ScheduleIT2, null) && !ReferenceEquals(ITR6.PartB_ATI.ScheduleIT2.TaxPayment2, null) && !ReferenceEquals(ITR6.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments, null))
				{

					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.PartB_ATIJson.TaxPaymentsJson TaxPay2 in ITR6.PartB_ATI.ScheduleIT2.TaxPayment2.TaxPayments)
					{
						if (i >= sprITRUTxPayment2_Sheet1.NonEmptyRowCount - 1)
						{
							sprITRUTxPayment2_Sheet1.RowCount += 1;
						}
						sprITRUTxPayment2_Sheet1.Cells[i, 0].Text = TaxPay2.BSRCode;
						if (Information.IsDate(TaxPay2.DateDep))
						{
							sprITRUTxPayment2_Sheet1.Cells[i, 1].Text = Strings.Format(Conversions.ToDate(TaxPay2.DateDep), "dd/MM/yyyy");
						}
						sprITRUTxPayment2_Sheet1.Cells[i, 2].Value = TaxPay2.SrlNoOfChaln;
						sprITRUTxPayment2_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPay2.Amt);
						i += 1;
					}
				}
				sprITRUTxPayment2_Change(null, null);
			}
		}

		private void ImportSchedule112A_115AD(ref BriteRex.API21.ITR6U_25MainJson.ITRJSon.ITR6JSon ITR6)
		{
			if (!ReferenceEquals(ITR6.Schedule112A, null))
			{
				i = 0;
				if (!ReferenceEquals(ITR6.Schedule112A.Schedule112ADtls, null))
				{

					foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule112ADtlsJSon ASch112AData in ITR6.Schedule112A.Schedule112ADtls)
					{
						if (i >= sprCG112A_Sheet1.RowCount - 1)
						{
							sprCG112A_Sheet1.RowCount += 1;
						}
						sprCG112A_Sheet1.Cells[i, 0].Value = ASch112AData.ShareOnOrBefore;
						sprCG112A_Sheet1.Cells[i, 1].Value = ASch112AData.ShareTransferredOnOrBefore;
						sprCG112A_Sheet1.Cells[i, 2].Text = ASch112AData.ISINCode;
						sprCG112A_Sheet1.Cells[i, 3].Text = ASch112AData.ShareUnitName;
						sprCG112A_Sheet1.Cells[i, 4].Value = ASch112AData.NumSharesUnits;
						sprCG112A_Sheet1.Cells[i, 5].Value = ASch112AData.SalePricePerShareUnit;
						sprCG112A_Sheet1.Cells[i, 6].Value = ASch112AData.TotSaleValue;
						sprCG112A_Sheet1.Cells[i, 7].Value = ASch112AData.CostAcqWithoutIndx;
						sprCG112A_Sheet1.Cells[i, 8].Value = ASch112AData.AcquisitionCost;
						sprCG112A_Sheet1.Cells[i, 9].Value = ASch112AData.LTCGBeforelower6and11;
						sprCG112A_Sheet1.Cells[i, 10].Value = ASch112AData.FairMktValuePerShareunit;
						sprCG112A_Sheet1.Cells[i, 11].Value = ASch112AData.TotFairMktValueCapAst;
						sprCG112A_Sheet1.Cells[i, 12].Value = ASch112AData.ExpExclCnctTransfer;
						sprCG112A_Sheet1.Cells[i, 13].Value = ASch112AData.TotalDeductions;
						sprCG112A_Sheet1.Cells[i, 14].Value = ASch112AData.Balance;
						i += 1;
					}
				}
			}
			sprCG112A_Change(null, null);
			i = 0;

			if (!ReferenceEquals(ITR6.Schedule115AD, null) && !ReferenceEquals(ITR6.Schedule115AD.Schedule115ADDtls, null))
			{

				foreach (BriteRex.API21.ITR6U_25MainJson.ITRJSon.Schedule115ADDtlsJSon ASch115ADData in ITR6.Schedule115AD.Schedule115ADDtls)
				{
					if (i >= sprCG115AD_Sheet1.RowCount - 1)
					{
						sprCG115AD_Sheet1.RowCount += 1;
					}
					sprCG115AD_Sheet1.Cells[i, 0].Value = ASch115ADData.ShareOnOrBefore;
					sprCG115AD_Sheet1.Cells[i, 1].Value = ASch115ADData.ShareTransferredOnOrBefore;
					sprCG115AD_Sheet1.Cells[i, 2].Text = ASch115ADData.ISINCode;
					sprCG115AD_Sheet1.Cells[i, 3].Text = ASch115ADData.ShareUnitName;
					sprCG115AD_Sheet1.Cells[i, 4].Value = ASch115ADData.NumSharesUnits;
					sprCG115AD_Sheet1.Cells[i, 5].Value = ASch115ADData.SalePricePerShareUnit;
					sprCG115AD_Sheet1.Cells[i, 6].Value = ASch115ADData.TotSaleValue;
					sprCG115AD_Sheet1.Cells[i, 7].Value = ASch115ADData.CostAcqWithoutIndx;
					sprCG115AD_Sheet1.Cells[i, 8].Value = ASch115ADData.AcquisitionCost;
					sprCG115AD_Sheet1.Cells[i, 9].Value = ASch115ADData.LTCGBeforelower6and11;
					sprCG115AD_Sheet1.Cells[i, 10].Value = ASch115ADData.FairMktValuePerShareunit;
					sprCG115AD_Sheet1.Cells[i, 11].Value = ASch115ADData.TotFairMktValueCapAst;
					sprCG115AD_Sheet1.Cells[i, 12].Value = ASch115ADData.ExpExclCnctTransfer;
					sprCG115AD_Sheet1.Cells[i, 13].Value = ASch115ADData.TotalDeductions;
					sprCG115AD_Sheet1.Cells[i, 14].Value = ASch115ADData.Balance;
					i += 1;
				}
			}
			sprCG115AD_Change(null, null);
		}
	}
}
