using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        private void ImportPartB_TI_TTI_ESOP(ref BriteRex.API21.ITR2_26MainJson objJSon)
        {
            txtSalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.Salaries);
            txtHPIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncomeFromHP);
            txtSTCG20Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm20Per);
            txtSTCG30Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTerm30Per);
            txtSTCGAppRate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermAppRate);
            txtSTCGSpecialRateDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.ShortTermSplRateDTAA);
            txtTotalSTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTerm.TotalShortTerm);
            txtLTCG125Per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTerm12_5Per);
            txtLTCGSpecialRateDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.LongTermSplRateDTAA);
            txtLTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.LongTerm.TotalLongTerm);
            txtCGIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.ShortTermLongTermTotal);
            txtBTI3d.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.CapGains30Per115BBH);
            txtBTI3e.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CapGain.TotalCapGains);
            txtOtherIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.OtherSrcThanOwnRaceHorse);
            txtIncSplRate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.IncChargblSplRate);
            txtRaceHorseIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.FromOwnRaceHorse);
            txtTotalOtherSourceIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncFromOS.TotIncFromOS);
            txtTotal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.TotalTI);
            txtLossesOfCurrentYear.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.CurrentYearLoss);
            txtBalanceAftSetOff.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.BalanceAfterSetoffLosses);
            txtBfLossesSetOff.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.BroughtFwdLossesSetoff);
            txtGrossTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.GrossTotalIncome);
            txtSplIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncChargeTaxSplRate111A112);
            txtDeductionChapVIA.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.DeductionsUnderScheduleVIA);
            txtBalanceTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.TotalIncome);
            txtSchSITotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.IncChargeableTaxSplRates);
            txtAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.NetAgricultureIncomeOrOtherIncomeForRate);
            txtAggregateIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.AggregateIncome);
            txtLossesOfCrYear.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.LossesOfCurrentYearCarriedFwd);
            txtTI115JC.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TI.DeemedIncomeUs115JC);
            txtdeemedIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPayDeemedTotIncUs115JC);
            txtDeemedSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.Surcharge);
            txtdeemedEducation.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.HealthEduCess);
            txtdeemedTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TotalTaxPayablDeemedTotInc);
            // PartB_TTI

            txtNormalRateTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtNormalRatesOnAggrInc);
            txtSplRateTax.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxAtSpecialRates);
            txtRebate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.RebateOnAgriInc);
            txtTaxPayableOnTotalIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnTI.TaxPayableOnTotInc);
            txtRebate87A.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Rebate87A);
            txtTaxPybleOnRebate.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayableOnRebate);
            txtSurcharge25ofSIBeforeMarginal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSIBeforeMarginal);
            txtSurchargeOnAboveCroreBeforeMarginal.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCroreBeforeMarginal);
            txtSurcharge25per.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.Surcharge25ofSI);
            txtSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.SurchargeOnAboveCrore);
            txtTotSurcharge.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TotalSurcharge);
            txtEduCess.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.EducationCess);
            txtGrossTaxLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxLiability);
            txtGrossTaxPayable.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPayable);
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay))
            {
                txtTaxInc17.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxInc17));
                txtTaxDeferred17.Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.GrossTaxPay.TaxDeferred17));
            }

            txtTaxPaid115JD.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.CreditUS115JD);
            txtTaxPayable115JD.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxPayAfterCreditUs115JD);
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief))
            {
                txtRelief89.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section89);
                txtRelief90.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section90);
                txtRelief91.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.Section91);
                txtTotalRelief.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.TaxRelief.TotTaxRelief);
            }

            txtNetTaxLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.NetTaxLiability);
            txtInt234A.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234A);
            txtInt234B.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234B);
            txtInt234C.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.IntrstPayUs234C);
            txtInt234F.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.LateFilingFee234F);
            txtInt234I.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.FeeFurnish234I);
            txtTotalInterest.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.IntrstPay.TotalIntrstPay);
            txtAggregateLiability.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.ComputationOfTaxLiability.AggregateTaxInterestLiability);

            txtAdvTaxPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.AdvanceTax);
            txtTDSPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TDS);
            txtTCSPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TCS);
            txtSATaxPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.SelfAssessmentTax);
            txtTotalTaxesPaid.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.TaxesPaid.TotalTaxesPaid);
            txtTaxPayable.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.TaxPaid.BalTaxPayable);

            txtRefund.Text = Conversions.ToString(objJSon.ITR.ITR2.PartB_TTI.Refund.RefundDue);
            short intCount = Conversions.ToShort(0);

            if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls))
            {
                cboBankFlag.Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.BankDtlsFlag, "Y", false) == 0, "Yes", "No"));
                if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails))
                {
                    foreach (var objAddtnlBankDetails in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.AddtnlBankDetails)
                    {
                        if (intCount >= sprSchBA_Sheet1.RowCount - 1)
                        {
                            sprSchBA_Sheet1.RowCount += 1;
                        }

                        sprSchBA_Sheet1.Cells[intCount, 0].Text = objAddtnlBankDetails.IFSCCode;
                        sprSchBA_Sheet1.Cells[intCount, 1].Text = objAddtnlBankDetails.BankName;
                        sprSchBA_Sheet1.Cells[intCount, 2].Text = objAddtnlBankDetails.BankAccountNo;
                        sprSchBA_Sheet1.Cells[intCount, 3].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objAddtnlBankDetails.UseForRefund, "true", false) == 0, "Yes", "No"));
                        sprSchBA_Sheet1.Cells[intCount, 4].Value = objAddtnlBankDetails.AccountType;
                        intCount = Conversions.ToShort(intCount + 1);
                    }
                }

                intCount = 0;
                if (!Information.IsNothing(objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails))
                {
                    foreach (var objForeignBankDetails in objJSon.ITR.ITR2.PartB_TTI.Refund.BankAccountDtls.ForeignBankDetails)
                    {
                        if (intCount >= sprBankForeign_Sheet1.RowCount - 1)
                        {
                            sprBankForeign_Sheet1.RowCount += 1;
                        }

                        sprBankForeign_Sheet1.Cells[intCount, 0].Text = objForeignBankDetails.SWIFTCode;
                        sprBankForeign_Sheet1.Cells[intCount, 1].Text = objForeignBankDetails.BankName;
                        sprBankForeign_Sheet1.Cells[intCount, 2].Text = objForeignBankDetails.IBAN;
                        sprBankForeign_Sheet1.Cells[intCount, 3].Text = TPITRMod1.GetCountryName(objForeignBankDetails.CountryCode) + "-" + Strings.Trim(objForeignBankDetails.CountryCode);
                        intCount = Conversions.ToShort(intCount + 1);
                    }
                }
            }

            if (Operators.CompareString(objJSon.ITR.ITR2.PartB_TTI.AssetOutIndiaFlag, "YES", false) == 0)
            {
                cboYNOutsideIndia.Text = "Yes";
            }
            else
            {
                cboYNOutsideIndia.Text = "No";
            }

            intCount = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr))
            {
                foreach (var objCompDirectorPrvYr in objJSon.ITR.ITR2.PartA_GEN1.FilingStatus.CompDirectorPrvYr.CompDirectorPrvYrDtls)
                {
                    if (intCount >= sprDirector_Sheet1.RowCount - 1)
                    {
                        sprDirector_Sheet1.RowCount += 1;
                    }

                    sprDirector_Sheet1.Cells[intCount, 0].Value = objCompDirectorPrvYr.NameOfCompany;
                    sprDirector_Sheet1.Cells[intCount, 1].Value = objCompDirectorPrvYr.CompanyType;
                    sprDirector_Sheet1.Cells[intCount, 2].Text = objCompDirectorPrvYr.PAN;
                    sprDirector_Sheet1.Cells[intCount, 3].Value = objCompDirectorPrvYr.SharesTypes;
                    sprDirector_Sheet1.Cells[intCount, 4].Text = objCompDirectorPrvYr.DIN;
                    intCount = Conversions.ToShort(intCount + 1);
                }
            }

            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP))
            {
                txtPanofStartUp.Text = objJSon.ITR.ITR2.ScheduleESOP.PanofStartUp;
                txtDPIITRegNo.Text = objJSon.ITR.ITR2.ScheduleESOP.DPIITRegNo;
                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type))
                {
                    sprESOP_Sheet1.Cells[0, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[0, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[0, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[0, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[0, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                            foreach (var objScheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var dtRow = dtESOP.NewRow();
                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                dtRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dtRow["Col1"] = 1;
                                if (!Information.IsNothing(objScheduleESOPEventDtlsType.Date))
                                    if (Information.IsDate(objScheduleESOPEventDtlsType.Date))
                                    {
                                        dtRow["Col2"] = Strings.Format(Conversions.ToDate(objScheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                    }

                                dtRow["Col3"] = Conversion.Val(objScheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(dtRow);
                            }

                        sprESOP_Sheet1.Cells[0, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[0, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2122_Type.BalanceTaxCF));
                    }
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type))
                {
                    sprESOP_Sheet1.Cells[1, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[1, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[1, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[1, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[1, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                            foreach (var objScheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var dtRow = dtESOP.NewRow();
                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                dtRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dtRow["Col1"] = 1;
                                if (!Information.IsNothing(objScheduleESOPEventDtlsType.Date))
                                    if (Information.IsDate(objScheduleESOPEventDtlsType.Date))
                                    {
                                        dtRow["Col2"] = Strings.Format(Conversions.ToDate(objScheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                    }

                                dtRow["Col3"] = Conversion.Val(objScheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(dtRow);
                            }

                        sprESOP_Sheet1.Cells[1, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[1, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2223_Type.BalanceTaxCF));
                    }
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type))
                {
                    sprESOP_Sheet1.Cells[2, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[2, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[2, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[2, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[2, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                            foreach (var objScheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var dtRow = dtESOP.NewRow();
                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                dtRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dtRow["Col1"] = 1;
                                if (!Information.IsNothing(objScheduleESOPEventDtlsType.Date))
                                    if (Information.IsDate(objScheduleESOPEventDtlsType.Date))
                                    {
                                        dtRow["Col2"] = Strings.Format(Conversions.ToDate(objScheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                    }

                                dtRow["Col3"] = Conversion.Val(objScheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(dtRow);
                            }

                        sprESOP_Sheet1.Cells[2, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[2, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2324_Type.BalanceTaxCF));
                    }
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type))
                {
                    sprESOP_Sheet1.Cells[3, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[3, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[3, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[3, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[3, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                            foreach (var objScheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var dtRow = dtESOP.NewRow();
                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                dtRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dtRow["Col1"] = 1;
                                if (!Information.IsNothing(objScheduleESOPEventDtlsType.Date))
                                    if (Information.IsDate(objScheduleESOPEventDtlsType.Date))
                                    {
                                        dtRow["Col2"] = Strings.Format(Conversions.ToDate(objScheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                    }

                                dtRow["Col3"] = Conversion.Val(objScheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(dtRow);
                            }

                        sprESOP_Sheet1.Cells[3, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[3, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2425_Type.BalanceTaxCF));
                    }
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type))
                {
                    sprESOP_Sheet1.Cells[4, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[4, 1].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.TaxDeferredBFEarlierAY;
                    if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.ScheduleESOPEventDtls))
                    {
                        sprESOP_Sheet1.Cells[4, 2].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.ScheduleESOPEventDtls.SecurityType;
                        sprESOP_Sheet1.Cells[4, 3].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.ScheduleESOPEventDtls.CeasedEmployee;
                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            if (Information.IsDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.ScheduleESOPEventDtls.DateOfCeasing))
                            {
                                sprESOP_Sheet1.Cells[4, 4].Text = Strings.Format(Conversions.ToDate(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.ScheduleESOPEventDtls.DateOfCeasing), "dd/MM/yyyy");
                            }

                        if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType))
                            foreach (var objScheduleESOPEventDtlsType in objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.ScheduleESOPEventDtls.ScheduleESOPEventDtlsType)
                            {
                                var dtRow = dtESOP.NewRow();
                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                dtRow["Description"] = sprESOP_Sheet1.Columns[5].Tag;
                                dtRow["Col1"] = 1;
                                if (!Information.IsNothing(objScheduleESOPEventDtlsType.Date))
                                    if (Information.IsDate(objScheduleESOPEventDtlsType.Date))
                                    {
                                        dtRow["Col2"] = Strings.Format(Conversions.ToDate(objScheduleESOPEventDtlsType.Date), "dd/MM/yyyy");
                                    }

                                dtRow["Col3"] = Conversion.Val(objScheduleESOPEventDtlsType.TaxAttributedAmt);
                                dtESOP.Rows.Add(dtRow);
                            }

                        sprESOP_Sheet1.Cells[4, 6].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.TaxPayableCurrentAY));
                        sprESOP_Sheet1.Cells[4, 7].Text = Conversions.ToString(Conversion.Val(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2526_Type.BalanceTaxCF));
                    }
                }

                if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2627_Type))
                {
                    sprESOP_Sheet1.Cells[5, 0].Text = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2627_Type.AssessmentYear;
                    sprESOP_Sheet1.Cells[5, 6].Value = objJSon.ITR.ITR2.ScheduleESOP.ScheduleESOP2627_Type.BalanceTaxCF;
                }

                sprESOP_Change(null, null);
            }
        }
    }
}
