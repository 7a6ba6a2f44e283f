using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {

        private void ImportScheduleSPI_SI_PTI_EI_IT_TDS_1_2_3(ref BriteRex.API21.ITR2_24MainJson objJSon)
        {
            short i = 0;
            short J = 0;

            // Fill Minor Income  
            if (objJSon.ITR.ITR2.ScheduleSPI != null && objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson != null)
            {
                foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleSPIJson.SpecifiedPersonJson SpecifiedPerson in objJSon.ITR.ITR2.ScheduleSPI.SpecifiedPerson)
                {
                    if (i >= sprMinorIncome_Sheet1.NonEmptyRowCount - 1)
                        sprMinorIncome_Sheet1.RowCount += 1;
                    sprMinorIncome_Sheet1.Cells[i, 0].Text = SpecifiedPerson.SpecifiedPersonName;
                    sprMinorIncome_Sheet1.Cells[i, 1].Text = SpecifiedPerson.PANofSpecPerson;
                    sprMinorIncome_Sheet1.Cells[i, 2].Text = SpecifiedPerson.AaadhaarOfSpecPerson;
                    sprMinorIncome_Sheet1.Cells[i, 3].Text = SpecifiedPerson.ReltnShip;
                    sprMinorIncome_Sheet1.Cells[i, 4].Text = Conversions.ToString(SpecifiedPerson.AmtIncluded);
                    sprMinorIncome_Sheet1.Cells[i, 5].Value = SpecifiedPerson.HeadIncIncluded;
                    i += 1;
                }
            }

            //Import SchedulSI
            i = 0;
            if (objJSon.ITR.ITR2.ScheduleSI != null && objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax != null)
            {
                foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleSIJson.SplCodeRateTaxJson SplCodeRateTax in objJSon.ITR.ITR2.ScheduleSI.SplCodeRateTax)
                {
                    if (i >= sprIncChargebleIT3_Sheet1.RowCount)
                        sprIncChargebleIT3_Sheet1.RowCount += 1;

                    sprIncChargebleIT3_Sheet1.Cells[i, 0].Value = SplCodeRateTax.SecCode;
                    sprIncChargebleIT3_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(SplCodeRateTax.SplRatePercent) / 100);
                    sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(SplCodeRateTax.SplRateInc);
                    sprIncChargebleIT3_Sheet1.Cells[i, 4].Text = Conversions.ToString(SplCodeRateTax.SplRateIncTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(SplCodeRateTax.SplTaxIncome);

                    if (Conversion.Val(SplCodeRateTax.SplTaxIncome) == 0 & Conversion.Val(SplCodeRateTax.SplRateInc) > 0)
                    {
                        var objTaxCal = new clsITRCalc();
                        if (objTaxCal.SIRate(SplCodeRateTax.SplRateIncTax, SplCodeRateTax.SplRatePercent) > Conversion.Val(SplCodeRateTax.SplRateInc))
                        {
                            sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(SplCodeRateTax.SplRateInc);
                        }
                        else
                        {
                            sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(objTaxCal.SIRate(SplCodeRateTax.SplRateIncTax, SplCodeRateTax.SplRatePercent));
                        }
                    }

                    i += 1;
                }
                txtSIincTot.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleSI.TotSplRateInc);
            }

            //Load SchedulSI Income Tax Comapare With CS
            sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));

            //Schedule EI
            if (!(objJSon.ITR.ITR2.ScheduleEI is null))
            {
                txtInterestExmptIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.InterestInc);
                txtNetAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.UnabAgriLossPrev8);
                txtGrossAgri.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.NetAgriIncOrOthrIncRule7);
                i = 0;
                if (objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc != null)
                {
                    foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleEIJson.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson ExcNetAgriIncDtl in objJSon.ITR.ITR2.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        if (i >= sprEIagri_Sheet1.RowCount - 1)
                            sprEIagri_Sheet1.RowCount += 1;
                        sprEIagri_Sheet1.Cells[i, 0].Text = ExcNetAgriIncDtl.NameOfDistrict;
                        sprEIagri_Sheet1.Cells[i, 1].Text = Conversions.ToString(ExcNetAgriIncDtl.PinCode);
                        sprEIagri_Sheet1.Cells[i, 2].Text = Conversions.ToString(ExcNetAgriIncDtl.MeasurementOfLand);
                        sprEIagri_Sheet1.Cells[i, 3].Value = ExcNetAgriIncDtl.AgriLandOwnedFlag;
                        sprEIagri_Sheet1.Cells[i, 4].Value = ExcNetAgriIncDtl.AgriLandIrrigatedFlag;
                        i += 1;
                    }
                }

                i = 0;
                if (objJSon.ITR.ITR2.ScheduleEI.OthersInc != null)
                {
                    foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleEIJson.OthersIncJson.OthersIncDtlsJson OthersIncDtl in objJSon.ITR.ITR2.ScheduleEI.OthersInc.OthersIncDtls)
                    {
                        if (i >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                            sprOtherExemptDetails_Sheet1.RowCount += 1;
                        sprOtherExemptDetails_Sheet1.Cells[i, 0].Value = OthersIncDtl.NatureDesc;
                        sprOtherExemptDetails_Sheet1.Cells[i, 1].Text = Conversions.ToString(OthersIncDtl.OthAmount);
                        sprOtherExemptDetails_Sheet1.Cells[i, 2].Text = OthersIncDtl.OthNatOfInc;
                        i += 1;
                    }
                }
                txtOtherExemptIncome.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.Others);

                i = 0;
                if (objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA != null)
                {
                    foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleEIJson.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson IncNotChrgblAsPerDTAADtl in objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (i >= this.sprEmtDTAA_Sheet1.RowCount - 1)
                            sprEmtDTAA_Sheet1.RowCount += 1;

                        sprEmtDTAA_Sheet1.Cells[i, 0].Text = Conversions.ToString(IncNotChrgblAsPerDTAADtl.AmountOfIncome);
                        sprEmtDTAA_Sheet1.Cells[i, 1].Text = IncNotChrgblAsPerDTAADtl.NatureOfIncome;
                        sprEmtDTAA_Sheet1.Cells[i, 2].Text = IncNotChrgblAsPerDTAADtl.CountryName;
                        sprEmtDTAA_Sheet1.Cells[i, 3].Text = IncNotChrgblAsPerDTAADtl.CountryCodeExcludingIndia;
                        sprEmtDTAA_Sheet1.Cells[i, 4].Text = IncNotChrgblAsPerDTAADtl.ArticleOfDTAA;
                        sprEmtDTAA_Sheet1.Cells[i, 5].Value = IncNotChrgblAsPerDTAADtl.HeadOfIncome;
                        sprEmtDTAA_Sheet1.Cells[i, 6].Value = IncNotChrgblAsPerDTAADtl.TRCFlag;
                        i += 1;
                    }

                    sprEmtDTAA_Change(null, null);
                }
                txtExemptDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.IncNotChrgblToTax);
                txtExemptPass.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.PassThrIncNotChrgblTax);
                txtISchEITotal.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleEI.TotalExemptInc);
            }

            //Schedule IT
            i = 0;

            if (!(objJSon.ITR.ITR2.ScheduleIT is null))
            {
                if (objJSon.ITR.ITR2.ScheduleIT.TaxPayment != null)
                {
                    foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleITJson.TaxPaymentJson TaxPayment in objJSon.ITR.ITR2.ScheduleIT.TaxPayment)
                    {
                        if (i >= this.sprAdvanceTax_Sheet1.RowCount - 1)
                            sprAdvanceTax_Sheet1.RowCount += 1;

                        if (!(TaxPayment.PaymentType is null))
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 0].Text = TaxPayment.PaymentType;
                        }

                        sprAdvanceTax_Sheet1.Cells[i, 1].Text = TaxPayment.BSRCode;

                        if (Information.IsDate(TaxPayment.DateDep))
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(TaxPayment.DateDep), "dd/MM/yyyy");
                        }
                        else
                        {
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
                        }

                        sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(TaxPayment.SrlNoOfChaln);
                        sprAdvanceTax_Sheet1.Cells[i, 4].Value = TaxPayment.Amt;
                        i += 1;
                    }
                }
                txtTotalAdvanceTax.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleIT.TotalTaxPayments);
            }

            //Schedule TDS1
            if (!(objJSon.ITR.ITR2.ScheduleTDS1 is null))
            {
                i = 0;
                if (objJSon.ITR.ITR2.ScheduleTDS1.TDSonSalary != null)
                {
                    foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleTDS1Json.TDSonSalaryJson TDSonSalary in objJSon.ITR.ITR2.ScheduleTDS1.TDSonSalary)
                    {
                        if (i >= this.sprTDS16_Sheet1.RowCount - 1)
                            sprTDS16_Sheet1.RowCount += 1;
                        sprTDS16_Sheet1.Cells[i, 0].Text = TDSonSalary.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTDS16_Sheet1.Cells[i, 1].Text = TDSonSalary.EmployerOrDeductorOrCollectDetl.EmployerOrDeductorOrCollecterName;
                        sprTDS16_Sheet1.Cells[i, 2].Value = TDSonSalary.IncChrgSal;
                        sprTDS16_Sheet1.Cells[i, 3].Value = TDSonSalary.TotalTDSSal;
                        i += 1;
                    }
                }
                txtTotalTDS16.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS1.TotalTDSonSalaries);
            }

            //Schedule TDS2
            i = 0;
            if (!(objJSon.ITR.ITR2.ScheduleTDS2 is null))
            {
                if (objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls != null)
                {
                    foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleTDS2Json.TDSOthThanSalaryDtlsJson TDSDtl in objJSon.ITR.ITR2.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        if (i >= this.sprTDS16A_Sheet1.RowCount - 1)
                            sprTDS16A_Sheet1.RowCount += 1;

                        if (Operators.CompareString(TDSDtl.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(TDSDtl.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        }

                        sprTDS16A_Sheet1.Cells[i, 1].Text = TDSDtl.PANofOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 2].Text = TDSDtl.AadhaarOfOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 3].Text = TDSDtl.TANOfDeductor;

                        if (TDSDtl.DeductedYr != null && Conversion.Val(TDSDtl.DeductedYr) > 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(TDSDtl.DeductedYr);
                        }

                        sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(TDSDtl.BroughtFwdTDSAmt);
                        sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(TDSDtl.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(TDSDtl.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(TDSDtl.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(TDSDtl.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(TDSDtl.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(TDSDtl.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS16A_Sheet1.Cells[i, 12].Text = Conversions.ToString(TDSDtl.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(TDSDtl.GrossAmount);
                        sprTDS16A_Sheet1.Cells[i, 14].Value = TDSDtl.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(TDSDtl.AmtCarriedFwd);
                        i += 1;
                    }
                    txtTDS16A.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS2.TotalTDSonOthThanSals);
                }
            }

            i = 0;

            //Schedule TDS3
            if (!(objJSon.ITR.ITR2.ScheduleTDS3 is null))
            {
                if (objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls != null)
                {
                    foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleTDS3Json.TDS3onOthThanSalDtlsJson tds3onOthThanSalDtls in objJSon.ITR.ITR2.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (i >= sprTDS26QB_Sheet1.RowCount - 1)
                            sprTDS26QB_Sheet1.RowCount += 1;
                        if (Operators.CompareString(tds3onOthThanSalDtls.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(tds3onOthThanSalDtls.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        }

                        sprTDS26QB_Sheet1.Cells[i, 1].Text = tds3onOthThanSalDtls.PANofOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 2].Text = tds3onOthThanSalDtls.AadhaarOfOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = tds3onOthThanSalDtls.PANOfBuyerTenant;
                        sprTDS26QB_Sheet1.Cells[i, 4].Text = Conversions.ToString(tds3onOthThanSalDtls.DeductedYr);
                        sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(tds3onOthThanSalDtls.BroughtFwdTDSAmt);
                        sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(tds3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(tds3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(tds3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(tds3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(tds3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(tds3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 12].Text = tds3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS26QB_Sheet1.Cells[i, 13].Text = Conversions.ToString(tds3onOthThanSalDtls.GrossAmount);
                        sprTDS26QB_Sheet1.Cells[i, 14].Value = tds3onOthThanSalDtls.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 15].Text = Conversions.ToString(tds3onOthThanSalDtls.AmtCarriedFwd);
                        i += 1;
                    }

                    txtSellerTDS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTDS3.TotalTDS3OnOthThanSal);
                }
            }

            i = 0;

            //Schedule TCS
            if (!(objJSon.ITR.ITR2.ScheduleTCS is null))
            {
                if (objJSon.ITR.ITR2.ScheduleTCS.TCS != null)
                {
                    foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.ScheduleTCSJson.TCSJson TCS in objJSon.ITR.ITR2.ScheduleTCS.TCS)
                    {
                        if (i >= sprTCS_Sheet1.RowCount - 1)
                            sprTCS_Sheet1.RowCount += 1;
                        if (Conversions.ToDouble(TCS.TCSCreditOwner) == 1d)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "1-Self";
                        }
                        else if (Conversions.ToDouble(TCS.TCSCreditOwner) == 2d)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "2-Spouse or Other Person";
                        }
                        else
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "";
                        }

                        sprTCS_Sheet1.Cells[i, 1].Text = TCS.EmployerOrDeductorOrCollectTAN;
                        sprTCS_Sheet1.Cells[i, 2].Text = TCS.PANOfSpouseOrOthrPrsn;
                        if (TCS.DeductedYr != null && Conversion.Val(TCS.DeductedYr) > 0d)
                        {
                            sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCS.DeductedYr);
                        }

                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCS.DeductedYr);
                        sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(TCS.BroughtFwdTDSAmt);
                        sprTCS_Sheet1.Cells[i, 5].Value = TCS.TCSCurrFYDtls.TCSAmtCollOwnHand;
                        sprTCS_Sheet1.Cells[i, 6].Value = TCS.TCSCurrFYDtls.TCSAmtCollSpouseOrOthrHand;
                        sprTCS_Sheet1.Cells[i, 7].Value = TCS.TCSClaimedThisYearDtls.TCSAmtCollOwnHand;
                        sprTCS_Sheet1.Cells[i, 8].Value = TCS.TCSClaimedThisYearDtls.TCSAmtCollSpouseOrOthrHand;
                        sprTCS_Sheet1.Cells[i, 9].Text = TCS.TCSClaimedThisYearDtls.PANOfSpouseOrOthrPrsn;
                        sprTCS_Sheet1.Cells[i, 10].Value = TCS.AmtCarriedFwd;
                        i += 1;
                    }

                    txtTotalTCS.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleTCS.TotalSchTCS);
                }
            }

            J = 0;

            //Schedule PTI
            if (!(objJSon.ITR.ITR2.SchedulePTI is null))
            {
                foreach (BriteRex.API21.ITR2_24MainJson.ITRJson.SchedulePTIJson.SchedulePTIDtlsJson SchedulePTIDtl in objJSon.ITR.ITR2.SchedulePTI.SchedulePTIDtls)
                {
                    if (J >= this.sprPTI_Sheet1.RowCount)
                        sprPTI_Sheet1.RowCount += 1;

                    string PassthroughIncomeType = SchedulePTIDtl.InvstmntCvrdUs115UA115UB;
                    string BusinessName = SchedulePTIDtl.BusinessName;
                    string BusinessPAN = SchedulePTIDtl.BusinessPAN;

                    if (J >= sprPTI_Sheet1.RowCount - 1)
                        sprPTI_Sheet1.RowCount += 1;
                    if (!(SchedulePTIDtl.IncFromHP is null) && Conversion.Val(SchedulePTIDtl.IncFromHP.AmountOfInc) != 0d)
                    {
                        sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                        sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[J, 3].Text = "House Property";
                        sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.IncFromHP.AmountOfInc);
                        sprPTI_Sheet1.Cells[J, 6].Text = Conversions.ToString(SchedulePTIDtl.IncFromHP.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.IncFromHP.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.IncFromHP.TDSAmount);
                        J += 1;
                    }

                    if (!(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A is null) && Conversion.Val(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0d)
                    {
                        if (J >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                        sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[J, 3].Text = "STCG_Sec111A";
                        sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                        sprPTI_Sheet1.Cells[J, 6].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                        J += 1;
                    }

                    if (!(SchedulePTIDtl.CapitalGainsPTI.STCG_Others is null))
                    {
                        if (J >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        if (Conversion.Val(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0d)
                        {
                            sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                            sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                            sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                            sprPTI_Sheet1.Cells[J, 3].Text = "STCG_Others";
                            sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[J, 6].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.STCG_Others.TDSAmount);
                            J += 1;
                        }
                    }

                    if (!(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A is null) && Conversion.Val(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0D)
                    {
                        if (J >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                        sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[J, 3].Text = "LTCG_Sec112A";
                        sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                        sprPTI_Sheet1.Cells[J, 6].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                        J += 1;
                    }

                    if (!(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others is null))
                    {
                        if (J >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        if (Conversion.Val(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0d)
                        {
                            sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                            sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                            sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                            sprPTI_Sheet1.Cells[J, 3].Text = "LTCG_Others";
                            sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[J, 6].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.CapitalGainsPTI.LTCG_Others.TDSAmount);
                            J += 1;
                        }
                    }

                    if (!(SchedulePTIDtl.IncClmdPTI.Sec23FBB is null) && Conversion.Val(SchedulePTIDtl.IncClmdPTI.Sec23FBB.AmountOfInc) != 0d)
                    {
                        if (J >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                        sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[J, 3].Text = "Sec23FBB";
                        sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.Sec23FBB.AmountOfInc);
                        sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.Sec23FBB.TDSAmount);
                        J += 1;
                    }

                    if (!(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl is null) && Conversion.Val(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                    {
                        if (J >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                        sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[J, 3].Text = "SectionBIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[J, 4].Text = SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        J += 1;
                    }

                    if (!(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl is null) && Conversion.Val(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                    {
                        if (J >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                        sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[J, 3].Text = "SectionCIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[J, 4].Text = SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        J += 1;
                    }

                    if (!(SchedulePTIDtl.OS_Dividend is null) && Conversion.Val(SchedulePTIDtl.OS_Dividend.AmountOfInc) != 0d)
                    {
                        if (J >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                        sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[J, 3].Text = "Dividend";
                        sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.OS_Dividend.AmountOfInc);
                        sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.OS_Dividend.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.OS_Dividend.TDSAmount);
                        J += 1;
                    }

                    if (!(SchedulePTIDtl.OS_Others is null) && Conversion.Val(SchedulePTIDtl.OS_Others.AmountOfInc) != 0d)
                    {
                        if (J >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[J, 0].Value = PassthroughIncomeType;
                        sprPTI_Sheet1.Cells[J, 1].Text = BusinessName;
                        sprPTI_Sheet1.Cells[J, 2].Text = BusinessPAN;
                        sprPTI_Sheet1.Cells[J, 3].Text = "Others";
                        sprPTI_Sheet1.Cells[J, 5].Text = Conversions.ToString(SchedulePTIDtl.OS_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[J, 7].Text = Conversions.ToString(SchedulePTIDtl.OS_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[J, 8].Text = Conversions.ToString(SchedulePTIDtl.OS_Others.TDSAmount);
                        J += 1;
                    }
                }
            }

            sprPTI_Change(null, null);
            sprOtherExemptDetails_Change(null, null);
        }

    }
}
