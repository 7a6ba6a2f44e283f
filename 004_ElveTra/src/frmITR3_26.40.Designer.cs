using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR3_26 : System.Windows.Forms.Form
	{
		private void ImportScheduleTDS(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
		{
			int i = 0;

			if (ITR3.ScheduleIT is object)
			{
				if (ITR3.ScheduleIT.TaxPayment is object)
				{

					foreach (var tax in ITR3.ScheduleIT.TaxPayment)
					{
						if (i >= sprAdvanceTax_Sheet1.RowCount - 1)
						{
							var _with6 = sprAdvanceTax_Sheet1;
							_with6.RowCount = _with6.RowCount + 1;
						}
						if (tax.PaymentType is object)
						{
							sprAdvanceTax_Sheet1.Cells[i, 0].Text = tax.PaymentType;
						}

						sprAdvanceTax_Sheet1.Cells[i, 1].Text = tax.BSRCode;
						if (Information.IsDate(tax.DateDep))
						{
							sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(tax.DateDep), "dd/MM/yyyy");
						}
						else
						{
							sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
						}

						sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(tax.SrlNoOfChaln);
						sprAdvanceTax_Sheet1.Cells[i, 4].Value = tax.Amt;
						i = i + 1;
					}
				}

				txtTotalAdvanceTax.Text = Conversions.ToString(ITR3.ScheduleIT.TotalTaxPayments);
			}

			if (ITR3.ScheduleTDS1 is object)
			{
				i = 0;

				if (ITR3.ScheduleTDS1.TDSonSalary is object)
				{

					foreach (var tDSR in ITR3.ScheduleTDS1.TDSonSalary)
					{
						if (i >= sprTDS16_Sheet1.RowCount - 1)
						{
							var _with7 = sprTDS16_Sheet1;
							_with7.RowCount = _with7.RowCount + 1;
						}

						sprTDS16_Sheet1.Cells[i, 0].Text = tDSR.EmployerOrDeductorOrCollectDetl.TAN;
						sprTDS16_Sheet1.Cells[i, 1].Text = tDSR.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
						sprTDS16_Sheet1.Cells[i, 2].Value = tDSR.IncChrgSal;
						sprTDS16_Sheet1.Cells[i, 3].Value = tDSR.TotalTDSSal;
						i = i + 1;
					}
				}

				txtTotalTDS16.Text = Conversions.ToString(ITR3.ScheduleTDS1.TotalTDSonSalaries);
			}


			i = 0;

			if (ITR3.ScheduleTDS2 is object)
			{
				if (ITR3.ScheduleTDS2.TDSOthThanSalaryDtls is object)
				{

					foreach (var tDS2 in ITR3.ScheduleTDS2.TDSOthThanSalaryDtls)
					{
						if (i >= sprTDS16A_Sheet1.RowCount - 1)
						{
							var _with9 = sprTDS16A_Sheet1;
							_with9.RowCount = _with9.RowCount + 1;
						}

						if (Operators.CompareString(tDS2.TDSCreditName, "S", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
						}
						else if (Operators.CompareString(tDS2.TDSCreditName, "O", false) == 0)
						{
							sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
						}
						else
						{
							sprTDS16A_Sheet1.Cells[i, 0].Text = "";
						}
						
						sprTDS16A_Sheet1.Cells[i, 1].Text = tDS2.PANofOtherPerson;

						sprTDS16A_Sheet1.Cells[i, 2].Text = Conversions.ToString(tDS2.AadhaarOfOtherPerson);
						sprTDS16A_Sheet1.Cells[i, 3].Text = tDS2.TANOfDeductor;
						if (tDS2.DeductedYr is object && Conversion.Val(tDS2.DeductedYr) > 0d)
						{
							sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(tDS2.DeductedYr);
						}

						sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(tDS2.BroughtFwdTDSAmt);
						sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(tDS2.TaxDeductCreditDtls.TaxDeductedOwnHands);
						sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(tDS2.TaxDeductCreditDtls.TaxDeductedIncome);
						sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(tDS2.TaxDeductCreditDtls.TaxDeductedTDS);
						sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(tDS2.TaxDeductCreditDtls.TaxClaimedOwnHands);
						sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(tDS2.TaxDeductCreditDtls.TaxClaimedIncome);
						sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(tDS2.TaxDeductCreditDtls.TaxClaimedTDS);
						sprTDS16A_Sheet1.Cells[i, 12].Text = tDS2.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
						sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(tDS2.GrossAmount);
						sprTDS16A_Sheet1.Cells[i, 14].Value = tDS2.HeadOfIncome;
						sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(tDS2.AmtCarriedFwd);
						sprTDS16A_Sheet1.Cells[i, 16].Value = tDS2.TDSSection;
						i = i + 1;
					}
				}

				txtTDS16A.Text = Conversions.ToString(ITR3.ScheduleTDS2.TotalTDSonOthThanSals);
			}


			if (ITR3.ScheduleTDS3 is object)
			{
				i = 0;

				if (ITR3.ScheduleTDS3.TDS3onOthThanSalDtls is object)
				{

					foreach (var tDS3 in ITR3.ScheduleTDS3.TDS3onOthThanSalDtls)
					{
						if (i >= sprTDS26QB_Sheet1.RowCount - 1)
						{
							var _with12 = sprTDS26QB_Sheet1;
							_with12.RowCount = _with12.RowCount + 1;
						}

						if (Operators.CompareString(tDS3.TDSCreditName, "S", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
						}
						else if (Operators.CompareString(tDS3.TDSCreditName, "O", false) == 0)
						{
							sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
						}
						else
						{
							sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
						}

						sprTDS26QB_Sheet1.Cells[i, 1].Text = tDS3.PANofOtherPerson;

						sprTDS26QB_Sheet1.Cells[i, 2].Text = tDS3.AadhaarOfOtherPerson;
						sprTDS26QB_Sheet1.Cells[i, 3].Text = tDS3.PANOfBuyerTenant;
						sprTDS26QB_Sheet1.Cells[i, 4].Text = Conversions.ToString(tDS3.DeductedYr);
						sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(tDS3.BroughtFwdTDSAmt);
						sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(tDS3.TaxDeductCreditDtls.TaxDeductedOwnHands);
						sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(tDS3.TaxDeductCreditDtls.TaxDeductedIncome);
						sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(tDS3.TaxDeductCreditDtls.TaxDeductedTDS);
						sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(tDS3.TaxDeductCreditDtls.TaxClaimedOwnHands);
						sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(tDS3.TaxDeductCreditDtls.TaxClaimedIncome);
						sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(tDS3.TaxDeductCreditDtls.TaxClaimedTDS);
						sprTDS26QB_Sheet1.Cells[i, 12].Text = tDS3.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
						sprTDS26QB_Sheet1.Cells[i, 13].Text = Conversions.ToString(tDS3.GrossAmount);
						sprTDS26QB_Sheet1.Cells[i, 14].Value = tDS3.HeadOfIncome;
						sprTDS26QB_Sheet1.Cells[i, 15].Text = Conversions.ToString(tDS3.AmtCarriedFwd);
						sprTDS26QB_Sheet1.Cells[i, 16].Value = tDS3.TDSSection;
						i = i + 1;
					}
				}

				txtSellerTDS.Text = Conversions.ToString(ITR3.ScheduleTDS3.TotalTDS3OnOthThanSal);
			}


			i = 0;

			if (ITR3.ScheduleTCS is object)
			{
				if (ITR3.ScheduleTCS.TCS is object)
				{

					foreach (var tCs in ITR3.ScheduleTCS.TCS)
					{
						if (i >= sprTCS_Sheet1.RowCount - 1)
						{
							var _with15 = sprTCS_Sheet1;
							_with15.RowCount = _with15.RowCount + 1;
						}

						if (Operators.CompareString(tCs.TCSCreditOwner, "1", false) == 0)
						{
							sprTCS_Sheet1.Cells[i, 0].Text = "1 - Self";
						}
						else if (Operators.CompareString(tCs.TCSCreditOwner, "2", false) == 0)
						{
							sprTCS_Sheet1.Cells[i, 0].Text = "2 - Spouse or Other Person";
						}

						sprTCS_Sheet1.Cells[i, 1].Text = tCs.EmployerOrDeductorOrCollectTAN;
						sprTCS_Sheet1.Cells[i, 2].Text = tCs.PANOfSpouseOrOthrPrsn;
						if (tCs.DeductedYr is object && Conversion.Val(tCs.DeductedYr) > 0d)
						{
							sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(tCs.DeductedYr);
						}

						sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(tCs.DeductedYr);

						sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(tCs.BroughtFwdTDSAmt);
						sprTCS_Sheet1.Cells[i, 5].Value = tCs.TCSCurrFYDtls.TCSAmtCollOwnHand;
						sprTCS_Sheet1.Cells[i, 6].Value = tCs.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;
						if (tCs.TCSClaimedThisYearDtls is object)
						{
							sprTCS_Sheet1.Cells[i, 7].Value = tCs.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
							if (tCs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands is object)
							{
								sprTCS_Sheet1.Cells[i, 8].Value = tCs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TCSAmtCollSpouseOrOthrHand;
								sprTCS_Sheet1.Cells[i, 9].Text = tCs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfSpouseOrOthrPrsn;
							}
						}

						sprTCS_Sheet1.Cells[i, 10].Value = tCs.AmtCarriedFwd;
						i = i + 1;
					}
				}

				txtTotalTCS.Text = Conversions.ToString(ITR3.ScheduleTCS.TotalSchTCS);
			}

			if (ITR3.ScheduleESOP is object)
			{
				txtESOPPan.Text = ITR3.ScheduleESOP.PanofStartUp;
				txtESOPDpiit.Text = ITR3.ScheduleESOP.DPIITRegNo;
				if (ITR3.ScheduleESOP.ScheduleESOP2122_Type is object)
				{
					sprESOP_Sheet1.Cells[0, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2122_Type.AssessmentYear;
					sprESOP_Sheet1.Cells[0, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.TaxDeferredBFEarlierAY;
					if (ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls is object)
					{
						sprESOP_Sheet1.Cells[0, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.SecurityType;
						sprESOP_Sheet1.Cells[0, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.CeasedEmployee;
						if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
						{
							sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
						}

						if (ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType is object)
						{

							foreach (var eSOP in ITR3.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
							{
								var dr = dtESOP.NewRow();
								dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dr["AY"] = TPITRMod1.strAY;
								if (Information.IsDate(eSOP.Date))
								{
									dr["Col2"] = Strings.Format(Conversions.ToDate(eSOP.Date), "dd/MM/yyyy");
								}

								dr["Col3"] = eSOP.TaxAttributedAmt;
								dr["ITRType"] = "ITR-3";
								dtESOP.Rows.Add(dr);
							}

							sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2122_Type.TaxPayableCurrentAY);
							sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2122_Type.BalanceTaxCF);
						}
					}
				}

				if (ITR3.ScheduleESOP.ScheduleESOP2223_Type is object)
				{
					sprESOP_Sheet1.Cells[1, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2223_Type.AssessmentYear;
					sprESOP_Sheet1.Cells[1, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2223_Type.TaxDeferredBFEarlierAY;
					if (ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls is object)
					{
						sprESOP_Sheet1.Cells[1, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.SecurityType;
						sprESOP_Sheet1.Cells[1, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.CeasedEmployee;
						if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
						{
							sprESOP_Sheet1.Cells[1, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
						}

						if (ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType is object)
						{

							foreach (var eSOP in ITR3.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
							{
								var dr = dtESOP.NewRow();
								dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dr["AY"] = TPITRMod1.strAY;
								if (Information.IsDate(eSOP.Date))
								{
									dr["Col2"] = Strings.Format(Conversions.ToDate(eSOP.Date), "dd/MM/yyyy");
								}

								dr["Col3"] = eSOP.TaxAttributedAmt;
								dr["ITRType"] = "ITR-3";
								dtESOP.Rows.Add(dr);
							}

							sprESOP_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2223_Type.TaxPayableCurrentAY);
							sprESOP_Sheet1.Cells[1, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2223_Type.BalanceTaxCF);
						}
					}
				}

				if (ITR3.ScheduleESOP.ScheduleESOP2324_Type is object)
				{
					sprESOP_Sheet1.Cells[2, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2324_Type.AssessmentYear;
					sprESOP_Sheet1.Cells[2, 1].Value = ITR3.ScheduleESOP.ScheduleESOP2324_Type.TaxDeferredBFEarlierAY;
					if (ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls is object)
					{
						sprESOP_Sheet1.Cells[2, 2].Value = ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.SecurityType;
						sprESOP_Sheet1.Cells[2, 3].Value = ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.CeasedEmployee;
						if (Information.IsDate(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
						{
							sprESOP_Sheet1.Cells[2, 4].Text = Strings.Format(Conversions.ToDate(ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
						}

						if (ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType is object)
						{

							foreach (var eSOP in ITR3.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
							{
								var dr = dtESOP.NewRow();
								dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dr["AY"] = TPITRMod1.strAY;
								if (Information.IsDate(eSOP.Date))
								{
									dr["Col2"] = Strings.Format(Conversions.ToDate(eSOP.Date), "dd/MM/yyyy");
								}

								dr["Col3"] = eSOP.TaxAttributedAmt;
								dr["ITRType"] = "ITR-3";
								dtESOP.Rows.Add(dr);
							}

							sprESOP_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2324_Type.TaxPayableCurrentAY);
							sprESOP_Sheet1.Cells[2, 7].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2324_Type.BalanceTaxCF);
						}
					}
				}

				if (ITR3.ScheduleESOP.ScheduleESOP2425_Type is object)
				{
					sprESOP_Sheet1.Cells[3, 0].Text = ITR3.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear;
					sprESOP_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR3.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF);
				}
			}
		}

		private void ImportVerification(ref BriteRex.API21.ITR3_26MainJson.ITRJSon.ITR3JSon ITR3)
		{
			txtFullName.Text = ITR3.Verification.Declaration.AssesseeVerName;
			txtFatherName.Text = ITR3.Verification.Declaration.FatherName;
			txtVerificationPAN.Text = ITR3.Verification.Declaration.AssesseeVerPAN;
			if (Information.IsDate(ITR3.Verification.Date))
			{
				mskFormDate.Text = Strings.Format(Conversions.ToDate(ITR3.Verification.Date), "dd/MM/yyyy");
			}

			txtVerificationCity.Text = ITR3.Verification.Place;
			switch (ITR3.Verification.Capacity)
			{
				case "S":
					{
						cboCapacity.SelectedIndex = 0;
						break;
					}
				case "R":
					{
						cboCapacity.SelectedIndex = 1;
						break;
					}
				case "K":
					{
						cboCapacity.SelectedIndex = 2;
						break;
					}
				case "A":
					{
						cboCapacity.SelectedIndex = 3;
						break;
					}
			}

			if (ITR3.TaxReturnPreparer is object)
			{
				txtTRPIDNo.Text = ITR3.TaxReturnPreparer.IdentificationNoOfTRP;
				txtTRPName.Text = ITR3.TaxReturnPreparer.NameOfTRP;
				txtTRPAmount.Text = Conversions.ToString(ITR3.TaxReturnPreparer.ReImbFrmGov);
			}
		}
	}
}
