using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI(ref BriteRex.API21.ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            string BName, BPAN;

            // ITR Form 5 for Schedule SI

            {
                j = 0;
                if (!(ITR5.ScheduleSI == null))
                {
                    foreach (var _SplCodeRateTax in ITR5.ScheduleSI.SplCodeRateTax)
                    {
                        if (j >= sprIncChargebleIT3_Sheet1.RowCount)
                            sprIncChargebleIT3_Sheet1.RowCount += 1;
                        sprIncChargebleIT3_Sheet1.Cells[j, 0].Value = _SplCodeRateTax.SecCode;
                        sprIncChargebleIT3_Sheet1.Cells[j, 1].Text = Conversions.ToString(_SplCodeRateTax.SplRatePercent / 100d);
                        sprIncChargebleIT3_Sheet1.Cells[j, 2].Text = Conversions.ToString(_SplCodeRateTax.SplRateInc);
                        sprIncChargebleIT3_Sheet1.Cells[j, 3].Text = Conversions.ToString(_SplCodeRateTax.SplRateIncTax);
                        j += 1;
                    }

                    txtSchdSITotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateInc);
                    txtSITAXTotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateIncTax);
                }
            }
            j = 0;

            if (!(ITR5.ScheduleIF == null))
            {
                foreach (var _PartnerFirmDetails in ITR5.ScheduleIF.PartnerFirmDetails)
                {
                    {
                        if (j >= sprSchIFPartenerDetail_Sheet1.RowCount - 1)
                            sprSchIFPartenerDetail_Sheet1.RowCount += 1;
                        sprSchIFPartenerDetail_Sheet1.Cells[j, 0].Text = _PartnerFirmDetails.FirmName;
                        sprSchIFPartenerDetail_Sheet1.Cells[j, 1].Text = _PartnerFirmDetails.FirmPAN;
                        sprSchIFPartenerDetail_Sheet1.Cells[j, 2].Text = _PartnerFirmDetails.IsLiableToAudit;
                        sprSchIFPartenerDetail_Sheet1.Cells[j, 3].Text = _PartnerFirmDetails.Sec92EFirmFlag;
                        sprSchIFPartenerDetail_Sheet1.Cells[j, 4].Text = Conversions.ToString(_PartnerFirmDetails.ProfitSharePercent / 100d);
                        sprSchIFPartenerDetail_Sheet1.Cells[j, 5].Text = Conversions.ToString(_PartnerFirmDetails.ProfitShareAmt);
                        sprSchIFPartenerDetail_Sheet1.Cells[j, 6].Text = Conversions.ToString(_PartnerFirmDetails.FirmCapBalOn31Mar);
                        j += 1;
                    }
                }

                txtTotalAmtOfShare.Text = Conversions.ToString(ITR5.ScheduleIF.TotalProfitShareAmt);
                txtCapitalBalance.Text = Conversions.ToString(ITR5.ScheduleIF.TotalFirmCapBalOn31Mar);
            }

            if (!(ITR5.ScheduleEI == null))
            {
                txtInterestExmptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.InterestInc);
                txtGrossAgri.Text = Conversions.ToString(ITR5.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Conversions.ToString(ITR5.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.UnabAgriLossPrev8);
                txtNetAgriIncRelateToRule7.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncRelateToRule7);
                txtNetAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncOrOthrIncRule7);

                j = 0;
                if (!(ITR5.ScheduleEI.ExcNetAgriInc == null) && !(ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls == null))
                {
                    foreach (var _ExcNetAgriIncDtls in ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        {
                            if (j >= sprEIagri_Sheet1.RowCount - 1)
                                sprEIagri_Sheet1.RowCount += 1;

                            sprEIagri_Sheet1.Cells[j, 0].Text = _ExcNetAgriIncDtls.NameOfDistrict;
                            sprEIagri_Sheet1.Cells[j, 1].Text = Conversions.ToString(_ExcNetAgriIncDtls.PinCode);
                            sprEIagri_Sheet1.Cells[j, 2].Text = Conversions.ToString(_ExcNetAgriIncDtls.MeasurementOfLand);
                            sprEIagri_Sheet1.Cells[j, 3].Value = _ExcNetAgriIncDtls.AgriLandOwnedFlag;
                            sprEIagri_Sheet1.Cells[j, 4].Value = _ExcNetAgriIncDtls.AgriLandIrrigatedFlag;
                            j += 1;
                        }

                    }
                }



                j = 0;
                if (!(ITR5.ScheduleEI.OthersInc == null))
                {
                    if ((string)ITR5.ScheduleEI.OthersInc.NatureofDescDivName == (string)"Dividend")
                    {
                        if (j >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                            sprOtherExemptDetails_Sheet1.RowCount += 1;
                        sprOtherExemptDetails_Sheet1.Cells[j, 0].Value = ITR5.ScheduleEI.OthersInc.NatureofDescDivName;
                        sprOtherExemptDetails_Sheet1.Cells[j, 1].Text = Conversions.ToString(ITR5.ScheduleEI.OthersInc.OthDividendAmt);
                        j += 1;
                    }

                    if (!(ITR5.ScheduleEI.OthersInc.OthersIncDtls == null))
                    {
                        foreach (var _OthersIncDtls in ITR5.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            {
                                if (j >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                                    sprOtherExemptDetails_Sheet1.RowCount += 1;
                                sprOtherExemptDetails_Sheet1.Cells[j, 0].Value = _OthersIncDtls.NatureExempt;
                                sprOtherExemptDetails_Sheet1.Cells[j, 1].Text = _OthersIncDtls.OthNatOfInc;
                                sprOtherExemptDetails_Sheet1.Cells[j, 2].Text = Conversions.ToString(_OthersIncDtls.OthAmount);
                                sprOtherExemptDetails_Sheet1.Cells[j, 3].Text = Conversions.ToString(_OthersIncDtls.AcknowledgementNum);
                                sprOtherExemptDetails_Sheet1.Cells[j, 4].Value = _OthersIncDtls.FormFiled;
                                if (Information.IsDate(_OthersIncDtls.DateofFormFiled))
                                {
                                    sprOtherExemptDetails_Sheet1.Cells[j, 5].Text = Strings.Format((DateTime)Conversions.ToDate(_OthersIncDtls.DateofFormFiled), "dd/MM/yyyy");
                                }

                                j += 1;
                            }
                        }



                    }
                }
                txtOtherExemptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.Others);
                {
                var withBlock = sprEmtDTAA_Sheet1;
                j = 0;
                if (!(ITR5.ScheduleEI.IncNotChrgblAsPerDTAA == null) && !(ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls == null))
                {
                    foreach (var _IncNotChrgblAsPerDTAADtls in ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (j >= sprEmtDTAA_Sheet1.RowCount - 1)
                            sprEmtDTAA_Sheet1.RowCount += 1;
                        sprEmtDTAA_Sheet1.Cells[j, 0].Text = Conversions.ToString(_IncNotChrgblAsPerDTAADtls.AmountOfIncome);
                        sprEmtDTAA_Sheet1.Cells[j, 1].Text = _IncNotChrgblAsPerDTAADtls.NatureOfIncome;
                        sprEmtDTAA_Sheet1.Cells[j, 2].Text = _IncNotChrgblAsPerDTAADtls.CountryName;
                        sprEmtDTAA_Sheet1.Cells[j, 3].Text = _IncNotChrgblAsPerDTAADtls.CountryCodeExcludingIndia;
                        sprEmtDTAA_Sheet1.Cells[j, 4].Text = _IncNotChrgblAsPerDTAADtls.ArticleOfDTAA;
                        sprEmtDTAA_Sheet1.Cells[j, 5].Value = _IncNotChrgblAsPerDTAADtls.HeadOfIncome;
                        sprEmtDTAA_Sheet1.Cells[j, 6].Value = _IncNotChrgblAsPerDTAADtls.TRCFlag;
                        j += 1;
                    }
                }
                sprEmtDTAA_Change(null, null);

                txtExemptPass.Text = Conversions.ToString(ITR5.ScheduleEI.PassThrIncNotChrgblTax);
                txtISchEITotal.Text = Conversions.ToString(ITR5.ScheduleEI.TotalExemptInc);

            }

            }

            // Schedule IT Details
            if (!(ITR5.ScheduleIT == null))
            {
                i = 0;
                if (!(ITR5.ScheduleIT.TaxPayment == null))
                {
                    foreach (var _TaxPayment in ITR5.ScheduleIT.TaxPayment)
                    {
                        {
                            var withBlock = sprAdvanceTax_Sheet1;
                            if (i >= sprAdvanceTax_Sheet1.RowCount - 1)
                                sprAdvanceTax_Sheet1.RowCount += 1;

                            if (!(_TaxPayment.PaymentType == null))
                            {
                                sprAdvanceTax_Sheet1.Cells[i, 0].Text = _TaxPayment.PaymentType;
                            }

                            sprAdvanceTax_Sheet1.Cells[i, 1].Text = _TaxPayment.BSRCode;

                            if (Information.IsDate(_TaxPayment.DateDep))
                            {
                                sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format((DateTime)Conversions.ToDate(_TaxPayment.DateDep), "dd/MM/yyyy");
                            }
                            else
                            {
                                sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";
                            }

                            sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(_TaxPayment.SrlNoOfChaln);
                            sprAdvanceTax_Sheet1.Cells[i, 4].Value = _TaxPayment.Amt;
                            i += 1;
                        }
                    }
                }

                txtTotalAdvanceTax.Text = Conversions.ToString(ITR5.ScheduleIT.TotalTaxPayments);
            }

            sprAdvanceTax_Change(null, null);

            // Schedule TDS2 Details

            if (!(ITR5.ScheduleTDS2 == null))
            {
                i = 0;
                if (!(ITR5.ScheduleTDS2.TDSOthThanSalaryDtls == null))
                {
                    foreach (var _TDSOthThanSalaryDtls in ITR5.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        {
                            var withBlock = sprTDS16A_Sheet1;
                            if (i >= sprTDS16A_Sheet1.RowCount - 1)
                                sprTDS16A_Sheet1.RowCount += 1;
                            if ((string)_TDSOthThanSalaryDtls.TDSCreditName == (string)"S")
                            {
                                sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                            }
                            else if ((string)_TDSOthThanSalaryDtls.TDSCreditName == (string)"O")
                            {
                                sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                            }
                            else
                            {
                                sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                            }

                            sprTDS16A_Sheet1.Cells[i, 1].Text = _TDSOthThanSalaryDtls.PANofOtherPerson;
                            sprTDS16A_Sheet1.Cells[i, 2].Text = _TDSOthThanSalaryDtls.AadhaarOfOtherPerson;
                            sprTDS16A_Sheet1.Cells[i, 3].Text = _TDSOthThanSalaryDtls.TANOfDeductor;
                            if (!(_TDSOthThanSalaryDtls.DeductedYr == null))
                            {
                                if (Conversion.Val(_TDSOthThanSalaryDtls.DeductedYr) > 0)
                                {
                                    sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(_TDSOthThanSalaryDtls.DeductedYr);
                                }
                            }

                            sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(_TDSOthThanSalaryDtls.BroughtFwdTDSAmt);
                            sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(_TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedOwnHands);
                            sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(_TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedIncome);
                            sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(_TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedTDS);
                            sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(_TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedOwnHands);
                            sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(_TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedIncome);
                            sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(_TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedTDS);
                            sprTDS16A_Sheet1.Cells[i, 12].Text = _TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;

                            sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(_TDSOthThanSalaryDtls.GrossAmount);

                            sprTDS16A_Sheet1.Cells[i, 14].Value = _TDSOthThanSalaryDtls.HeadOfIncome;
                            sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(_TDSOthThanSalaryDtls.AmtCarriedFwd);
                            i += 1;
                        }

                    }
                }

                txtTotalTDS2.Text = Conversions.ToString(ITR5.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            // Schedule TDS3 Details
            if (!(ITR5.ScheduleTDS3 == null))
            {
                i = 0;
                if (!(ITR5.ScheduleTDS3.TDS3onOthThanSalDtls == null))
                {
                    foreach (var _TDS3onOthThanSalDtls in ITR5.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        {
                            var withBlock = sprTDS26QB_Sheet1;
                            if (i >= sprTDS26QB_Sheet1.RowCount - 1)
                                sprTDS26QB_Sheet1.RowCount += 1;
                            if ((string)_TDS3onOthThanSalDtls.TDSCreditName == (string)"S")
                            {
                                sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                            }
                            else if ((string)_TDS3onOthThanSalDtls.TDSCreditName == (string)"O")
                            {
                                sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                            }
                            else
                            {
                                sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                            }

                            sprTDS26QB_Sheet1.Cells[i, 1].Text = _TDS3onOthThanSalDtls.PANofOtherPerson;
                            sprTDS26QB_Sheet1.Cells[i, 2].Text = _TDS3onOthThanSalDtls.AadhaarOfOtherPerson;
                            sprTDS26QB_Sheet1.Cells[i, 3].Text = _TDS3onOthThanSalDtls.PANOfBuyerTenant;
                            sprTDS26QB_Sheet1.Cells[i, 4].Text = _TDS3onOthThanSalDtls.AadhaarOfBuyerTenant;
                            if (!(_TDS3onOthThanSalDtls.DeductedYr == null))
                            {
                                if (Conversion.Val(_TDS3onOthThanSalDtls.DeductedYr) > 0)
                                {
                                    sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(_TDS3onOthThanSalDtls.DeductedYr);
                                }
                            }

                            sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(_TDS3onOthThanSalDtls.BroughtFwdTDSAmt);
                            sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(_TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedOwnHands);
                            sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(_TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedIncome);
                            sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(_TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedTDS);
                            sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(_TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedOwnHands);
                            sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(_TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedIncome);
                            sprTDS26QB_Sheet1.Cells[i, 12].Text = Conversions.ToString(_TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedTDS);
                            sprTDS26QB_Sheet1.Cells[i, 13].Text = _TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                            sprTDS26QB_Sheet1.Cells[i, 14].Text = Conversions.ToString(_TDS3onOthThanSalDtls.GrossAmount);
                            sprTDS26QB_Sheet1.Cells[i, 15].Value = _TDS3onOthThanSalDtls.HeadOfIncome;
                            sprTDS26QB_Sheet1.Cells[i, 16].Text = Conversions.ToString(_TDS3onOthThanSalDtls.AmtCarriedFwd);
                            i += 1;
                        }

                    }
                }

                txtTotalTDS3.Text = Conversions.ToString(ITR5.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }

            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprTDS26QB), 0, 0));


            // Schedule TCS Details

            if (!(ITR5.ScheduleTCS == null))
            {
                i = 0;
                if (!(ITR5.ScheduleTCS.TCSDetails == null))
                {
                    foreach (var _TCSDetails in ITR5.ScheduleTCS.TCSDetails)
                    {
                        {
                            var withBlock = sprTCS_Sheet1;
                            if (i >= sprTCS_Sheet1.RowCount - 1)
                                sprTCS_Sheet1.RowCount += 1;
                            if ((string)_TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName == (string)"S")
                            {
                                withBlock.Cells[i, 0].Text = "S - Self";
                            }
                            else if ((string)_TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName == "O")
                            {
                                withBlock.Cells[i, 0].Text = "O - Other Person";
                            }
                            withBlock.Cells[i, 1].Text = _TCSDetails.EmployerOrDeductorOrCollectDetl.TAN;
                            withBlock.Cells[i, 2].Text = _TCSDetails.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                            if (!(_TCSDetails.DeductedYr == null))
                            {
                                if (Conversion.Val(_TCSDetails.DeductedYr) > 0)
                                {
                                    withBlock.Cells[i, 3].Text = Conversions.ToString(_TCSDetails.DeductedYr);
                                }
                            }

                            withBlock.Cells[i, 4].Text = Conversions.ToString(_TCSDetails.BroughtFwdTCSAmt);
                            withBlock.Cells[i, 5].Value = _TCSDetails.TCSCurrFYDtls.TCSAmtCollOwnHands;
                            withBlock.Cells[i, 6].Value = _TCSDetails.TCSCurrFYDtls.TCSAmtCollOthrHands;
                            withBlock.Cells[i, 7].Value = _TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                            withBlock.Cells[i, 8].Value = _TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                            withBlock.Cells[i, 9].Text = _TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                            withBlock.Cells[i, 10].Value = _TCSDetails.AmtCarriedFwd;
                            i += 1;
                        }

                    }
                }

                txtTotalTCS.Text = Conversions.ToString(ITR5.ScheduleTCS.TotalSchTCS);
            }

            sprTCS_Change(null, null);
            
            // Schedule PTI Details

            short Row;
            Row = 0;
            if (!(ITR5.SchedulePTI == null))
            {
                foreach (var _SchedulePTIDtls in ITR5.SchedulePTI.SchedulePTIDtls)
                {
                    {
                        var withBlock = sprPTI_Sheet1;
                        if (Row >= sprPTI_Sheet1.RowCount)
                            sprPTI_Sheet1.RowCount += 1;
                        BName = _SchedulePTIDtls.BusinessName;
                        BPAN = _SchedulePTIDtls.BusinessPAN;
                        if (Row >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        if (!(_SchedulePTIDtls.IncFromHP == null))
                        {
                            if (Conversion.Val(_SchedulePTIDtls.IncFromHP.AmountOfInc) != 0)
                            {
                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "House Property";
                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.IncFromHP.AmountOfInc);
                                withBlock.Cells[Row, 6].Text = Conversions.ToString(_SchedulePTIDtls.IncFromHP.CurrYrLossShareByInvstFund);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.IncFromHP.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.IncFromHP.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }

                        if (!(_SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A == null))
                        {
                            if (Conversion.Val(_SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0)
                            {
                                if (Row >= sprPTI_Sheet1.RowCount - 1)
                                    sprPTI_Sheet1.RowCount += 1;
                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "STCG_Sec111A";
                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                                withBlock.Cells[Row, 6].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }

                        if (!(_SchedulePTIDtls.CapitalGainsPTI.STCG_Others == null))
                        {
                            if (Conversion.Val(_SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0)
                            {
                                if (Row >= sprPTI_Sheet1.RowCount - 1)
                                    sprPTI_Sheet1.RowCount += 1;

                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "STCG_Others";
                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc);
                                withBlock.Cells[Row, 6].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.STCG_Others.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }

                        if (!(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A == null))
                        {
                            if (Row >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;

                            if (Conversion.Val(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0)
                            {
                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "LTCG_Sec112A";
                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                                withBlock.Cells[Row, 6].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }

                        if (!(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Others == null))
                        {
                            if (Row >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;

                            if (Conversion.Val(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0)
                            {
                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "LTCG_Others";
                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                                withBlock.Cells[Row, 6].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }

                        if (!(_SchedulePTIDtls.IncClmdPTI.Sec23FBB == null))
                        {
                            if (Conversion.Val(_SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc) != 0)
                            {
                                if (Row >= sprPTI_Sheet1.RowCount - 1)
                                    sprPTI_Sheet1.RowCount += 1;

                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "Sec23FBB";
                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.Sec23FBB.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }

                        if (!(_SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl == null))
                        {
                            if (Conversion.Val(_SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                            {
                                if (Row >= sprPTI_Sheet1.RowCount - 1)
                                    sprPTI_Sheet1.RowCount += 1;
                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "SectionBIncomeExmptDetails";
                                withBlock.Cells[Row, 4].Text = _SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                                withBlock.Cells[Row, 6].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }

                        if (!(_SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl == null))
                        {
                            if (Conversion.Val(_SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0)
                            {
                                if (Row >= sprPTI_Sheet1.RowCount - 1)
                                    sprPTI_Sheet1.RowCount += 1;
                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "SectionCIncomeExmptDetails";
                                withBlock.Cells[Row, 4].Text = _SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SectionCode;

                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                                withBlock.Cells[Row, 6].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }

                        if (!(_SchedulePTIDtls.OS_Dividend == null))
                        {
                            if (Conversion.Val(_SchedulePTIDtls.OS_Dividend.AmountOfInc) != 0)
                            {
                                if (Row >= sprPTI_Sheet1.RowCount - 1)
                                    sprPTI_Sheet1.RowCount += 1;

                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "Dividend";
                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.OS_Dividend.AmountOfInc);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.OS_Dividend.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.OS_Dividend.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }
                        if (!(_SchedulePTIDtls.OS_Others == null))
                        {
                            if (Conversion.Val(_SchedulePTIDtls.OS_Others.AmountOfInc) != 0)
                            {
                                if (Row >= sprPTI_Sheet1.RowCount - 1)
                                    sprPTI_Sheet1.RowCount += 1;
                                withBlock.Cells[Row, 0].Value = _SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                withBlock.Cells[Row, 1].Text = BName;
                                withBlock.Cells[Row, 2].Text = BPAN;
                                withBlock.Cells[Row, 3].Text = "Others";
                                withBlock.Cells[Row, 5].Text = Conversions.ToString(_SchedulePTIDtls.OS_Others.AmountOfInc);
                                withBlock.Cells[Row, 7].Text = Conversions.ToString(_SchedulePTIDtls.OS_Others.NetIncomeLoss);
                                withBlock.Cells[Row, 8].Text = Conversions.ToString(_SchedulePTIDtls.OS_Others.TDSAmount);
                                Row = (short)(Row + 1);
                            }
                        }
                    }

                }
            }

            sprPTI_Change(null, null);
        }
    }
}
