using System.Drawing.Text;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Syncfusion.DocIO.DLS;

namespace ElveTra {
    public partial class frmITR5U_25 : System.Windows.Forms.Form {
        private void ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            j = 0;
            short k;
            string mStrBusName, mStrBusPAN;
            if (!Information.IsNothing(ITR5.ScheduleSI))
            {
                foreach (var apvr in ITR5.ScheduleSI.SplCodeRateTax)
                {
                    if (j >= sprIncChargebleIT3_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView argsender = sprIncChargebleIT3_Sheet1; int argiIndex = argsender.RowCount; sprIncChargebleIT3_Sheet1.RowCount = argiIndex + 1;
                    }
                    sprIncChargebleIT3_Sheet1.Cells[j, 0].Value = apvr.SecCode;
                    sprIncChargebleIT3_Sheet1.Cells[j, 1].Text = Conversions.ToString(apvr.SplRatePercent / 100d);
                    sprIncChargebleIT3_Sheet1.Cells[j, 2].Text = Conversions.ToString(apvr.SplRateInc);
                    sprIncChargebleIT3_Sheet1.Cells[j, 3].Text = Conversions.ToString(apvr.SplRateIncTax);
                    j = checked(j + 1);
                }

                txtSchdSITotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateInc);
                txtSITAXTotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateIncTax);
            }

            j = 0;
            if (!Information.IsNothing(ITR5.ScheduleIF))
            {
                foreach (var apvr in ITR5.ScheduleIF.PartnerFirmDetails)
                {
                    if (j >= checked(sprSchIFPartenerDetail_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView argsender = sprSchIFPartenerDetail_Sheet1; int argiIndex = argsender.RowCount; sprSchIFPartenerDetail_Sheet1.RowCount = argiIndex + 1;
                    }
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 0].Text = Conversions.ToString(apvr.FirmName);
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 1].Text = Conversions.ToString(apvr.FirmPAN);
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 2].Text = Conversions.ToString(apvr.IsLiableToAudit);
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 3].Text = Conversions.ToString(apvr.Sec92EFirmFlag);
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 4].Text = Conversions.ToString(apvr.ProfitSharePercent / 100d);
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 5].Text = Conversions.ToString(apvr.ProfitShareAmt);
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 6].Text = Conversions.ToString(apvr.FirmCapBalOn31Mar);
                    j = checked(j + 1);
                }

                txtTotalAmtOfShare.Text = Conversions.ToString(ITR5.ScheduleIF.TotalProfitShareAmt);
                txtCapitalBalance.Text = Conversions.ToString(ITR5.ScheduleIF.TotalFirmCapBalOn31Mar);
            }

            if (!Information.IsNothing(ITR5.ScheduleEI))
            {
                txtInterestExmptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.InterestInc);
                txtGrossAgri.Text = Conversions.ToString(ITR5.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Conversions.ToString(ITR5.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.UnabAgriLossPrev8);
                txtNetAgriIncRelateToRule7.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncRelateToRule7);
                txtNetAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncOrOthrIncRule7);

                j = 0;
                if (!Information.IsNothing(ITR5.ScheduleEI.ExcNetAgriInc) && !Information.IsNothing(ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls))
                {
                    foreach (var apvr in ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        if (j >= checked(sprEIagri_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprEIagri_Sheet1; int argiIndex = argsender.RowCount; sprEIagri_Sheet1.RowCount = argiIndex + 1;
                        }
                        sprEIagri_Sheet1.Cells[j, 0].Text = apvr.NameOfDistrict;
                        sprEIagri_Sheet1.Cells[j, 1].Text = Conversions.ToString(apvr.PinCode);
                        sprEIagri_Sheet1.Cells[j, 2].Text = Conversions.ToString(apvr.MeasurementOfLand);
                        sprEIagri_Sheet1.Cells[j, 3].Value = apvr.AgriLandOwnedFlag;
                        sprEIagri_Sheet1.Cells[j, 4].Value = apvr.AgriLandIrrigatedFlag;
                        j = checked(j + 1);
                    }
                }

                j = 0;
                if (!Information.IsNothing(ITR5.ScheduleEI.OthersInc))
                {
                    if (Operators.CompareString(ITR5.ScheduleEI.OthersInc.NatureofDescDivName, "Dividend", false) == 0)
                    {
                        if (j >= checked(sprOtherExemptDetails_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprOtherExemptDetails_Sheet1; int argiIndex = argsender.RowCount; sprOtherExemptDetails_Sheet1.RowCount = argiIndex + 1;
                        }
                        sprOtherExemptDetails_Sheet1.Cells[j, 0].Value = ITR5.ScheduleEI.OthersInc.NatureofDescDivName;
                        sprOtherExemptDetails_Sheet1.Cells[j, 1].Text = Conversions.ToString(ITR5.ScheduleEI.OthersInc.OthDividendAmt);
                        j = checked(j + 1);
                    }
                    if (!Information.IsNothing(ITR5.ScheduleEI.OthersInc.OthersIncDtls))
                    {
                        foreach (var apvr in ITR5.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            if (j >= checked(sprOtherExemptDetails_Sheet1.RowCount - 1))
                            {
                                FarPoint.Win.Spread.SheetView argsender = sprOtherExemptDetails_Sheet1; int argiIndex = argsender.RowCount; sprOtherExemptDetails_Sheet1.RowCount = argiIndex + 1;
                            }
                            sprOtherExemptDetails_Sheet1.Cells[j, 0].Value = apvr.NatureExempt;
                            sprOtherExemptDetails_Sheet1.Cells[j, 1].Text = apvr.OthNatOfInc;
                            sprOtherExemptDetails_Sheet1.Cells[j, 2].Text = Conversions.ToString(apvr.OthAmount);
                            sprOtherExemptDetails_Sheet1.Cells[j, 3].Text = Conversions.ToString(apvr.AcknowledgementNum);
                            sprOtherExemptDetails_Sheet1.Cells[j, 4].Value = apvr.FormFiled;
                            if (Information.IsDate(apvr.DateofFormFiled))
                                sprOtherExemptDetails_Sheet1.Cells[j, 5].Text = Strings.Format(Conversions.ToDate(apvr.DateofFormFiled), "dd/MM/yyyy");
                            j = checked(j + 1);
                        }
                    }
                }
                txtOtherExemptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.Others);

                j = 0;
                if (!Information.IsNothing(ITR5.ScheduleEI.IncNotChrgblAsPerDTAA) && !Information.IsNothing(ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls))
                {
                    foreach (var apvr in ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (j >= checked(sprEmtDTAA_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprEmtDTAA_Sheet1; int argiIndex = argsender.RowCount; sprEmtDTAA_Sheet1.RowCount = argiIndex + 1;
                        }
                        sprEmtDTAA_Sheet1.Cells[j, 0].Text = Conversions.ToString(apvr.AmountOfIncome);
                        sprEmtDTAA_Sheet1.Cells[j, 1].Text = apvr.NatureOfIncome;
                        sprEmtDTAA_Sheet1.Cells[j, 2].Text = apvr.CountryName;
                        sprEmtDTAA_Sheet1.Cells[j, 3].Text = apvr.CountryCodeExcludingIndia;
                        sprEmtDTAA_Sheet1.Cells[j, 4].Text = apvr.ArticleOfDTAA;
                        sprEmtDTAA_Sheet1.Cells[j, 5].Value = apvr.HeadOfIncome;
                        sprEmtDTAA_Sheet1.Cells[j, 6].Value = apvr.TRCFlag;
                        j = checked(j + 1);
                    }
                }

                sprEmtDTAA_Change(null, null);
                txtExemptPass.Text = Conversions.ToString(ITR5.ScheduleEI.PassThrIncNotChrgblTax);
                txtISchEITotal.Text = Conversions.ToString(ITR5.ScheduleEI.TotalExemptInc);
            }

            if (!Information.IsNothing(ITR5.ScheduleIT))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleIT.TaxPayment))
                {
                    foreach (var aptp in ITR5.ScheduleIT.TaxPayment)
                    {
                        if (i >= checked(sprAdvanceTax_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprAdvanceTax_Sheet1; int argiIndex = argsender.RowCount; sprAdvanceTax_Sheet1.RowCount = argiIndex + 1;
                        }
                        if (!Information.IsNothing(aptp.PaymentType))
                            sprAdvanceTax_Sheet1.Cells[i, 0].Text = Conversions.ToString(aptp.PaymentType);

                        sprAdvanceTax_Sheet1.Cells[i, 1].Text = aptp.BSRCode;
                        if (Information.IsDate(aptp.DateDep))
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(aptp.DateDep), "dd/MM/yyyy");
                        else
                            sprAdvanceTax_Sheet1.Cells[i, 2].Text = "";

                        sprAdvanceTax_Sheet1.Cells[i, 3].Text = Conversions.ToString(aptp.SrlNoOfChaln);
                        sprAdvanceTax_Sheet1.Cells[i, 4].Value = aptp.Amt;
                        i = checked(i + 1);
                    }
                }
                txtTotalAdvanceTax.Text = Conversions.ToString(ITR5.ScheduleIT.TotalTaxPayments);
            }
            sprAdvanceTax_Change(null, null);

            if (!Information.IsNothing(ITR5.ScheduleTDS2))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleTDS2.TDSOthThanSalaryDtls))
                {
                    foreach (var aptds in ITR5.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        if (i >= checked(sprTDS16A_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprTDS16A_Sheet1; int argiIndex = argsender.RowCount; sprTDS16A_Sheet1.RowCount = argiIndex + 1;
                        }
                        if (Operators.CompareString(aptds.TDSCreditName, "S", false) == 0)
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        else if (Operators.CompareString(aptds.TDSCreditName, "O", false) == 0)
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        else
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";

                        sprTDS16A_Sheet1.Cells[i, 1].Text = aptds.PANofOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 2].Text = Conversions.ToString(TPITRMod1.TrimSpaces(aptds.AadhaarOfOtherPerson));
                        sprTDS16A_Sheet1.Cells[i, 3].Text = Conversions.ToString(aptds.TANOfDeductor);
                        if (!Information.IsNothing(aptds.DeductedYr) && Conversion.Val(aptds.DeductedYr) > 0d)
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(aptds.DeductedYr);

                        sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(aptds.BroughtFwdTDSAmt);
                        sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS16A_Sheet1.Cells[i, 12].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN);
                        sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(aptds.GrossAmount);
                        sprTDS16A_Sheet1.Cells[i, 14].Value = aptds.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(aptds.AmtCarriedFwd);
                        sprTDS16A_Sheet1.Cells[i, 16].Value = aptds.TDSSection;
                        i = checked(i + 1);
                    }
                }

                txtTotalTDS2.Text = Conversions.ToString(ITR5.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            if (!Information.IsNothing(ITR5.ScheduleTDS3))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleTDS3.TDS3onOthThanSalDtls))
                {
                    foreach (var aptds in ITR5.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (i >= checked(sprTDS26QB_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprTDS26QB_Sheet1; int argiIndex = argsender.RowCount; sprTDS26QB_Sheet1.RowCount = argiIndex + 1;
                        }
                        if (Operators.CompareString(aptds.TDSCreditName, "S", false) == 0)
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        else if (Operators.CompareString(aptds.TDSCreditName, "O", false) == 0)
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        else
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";

                        sprTDS26QB_Sheet1.Cells[i, 1].Text = aptds.PANofOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 2].Text = Conversions.ToString(TPITRMod1.TrimSpaces(aptds.AadhaarOfOtherPerson));
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = Conversions.ToString(aptds.PANOfBuyerTenant);
                        sprTDS26QB_Sheet1.Cells[i, 4].Text = Conversions.ToString(TPITRMod1.TrimSpaces(aptds.AadhaarOfBuyerTenant));
                        if (!Information.IsNothing(aptds.DeductedYr) && Conversion.Val(aptds.DeductedYr) > 0d)
                            sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(aptds.DeductedYr);

                        sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(aptds.BroughtFwdTDSAmt);
                        sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 12].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 13].Text = Conversions.ToString(aptds.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN);
                        sprTDS26QB_Sheet1.Cells[i, 14].Text = Conversions.ToString(aptds.GrossAmount);
                        sprTDS26QB_Sheet1.Cells[i, 15].Value = aptds.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 16].Text = Conversions.ToString(aptds.AmtCarriedFwd);
                        sprTDS26QB_Sheet1.Cells[i, 17].Value = aptds.TDSSection;
                        i = checked(i + 1);
                    }
                }

                txtTotalTDS3.Text = Conversions.ToString(ITR5.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }
            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));

            if (!Information.IsNothing(ITR5.ScheduleTCS))
            {
                i = 0;
                if (!Information.IsNothing(ITR5.ScheduleTCS.TCSDetails))
                {
                    foreach (var aptcs in ITR5.ScheduleTCS.TCSDetails)
                    {
                        if (i >= checked(sprTCS_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprTCS_Sheet1; int argiIndex = argsender.RowCount; sprTCS_Sheet1.RowCount = argiIndex + 1;
                        }
                        if (Operators.CompareString(aptcs.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false) == 0)
                            sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
                        else if (Operators.CompareString(aptcs.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false) == 0)
                            sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";

                        sprTCS_Sheet1.Cells[i, 1].Text = aptcs.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTCS_Sheet1.Cells[i, 2].Text = aptcs.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                        if (!Information.IsNothing(aptcs.DeductedYr) && Conversion.Val(aptcs.DeductedYr) > 0d)
                            sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(aptcs.DeductedYr);

                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(aptcs.DeductedYr);
                        sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(aptcs.BroughtFwdTCSAmt);
                        sprTCS_Sheet1.Cells[i, 5].Value = aptcs.TCSCurrFYDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 6].Value = aptcs.TCSCurrFYDtls.TCSAmtCollOthrHands;
                        sprTCS_Sheet1.Cells[i, 7].Value = aptcs.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 8].Value = aptcs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                        sprTCS_Sheet1.Cells[i, 9].Text = Conversions.ToString(aptcs.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn);
                        sprTCS_Sheet1.Cells[i, 10].Value = aptcs.AmtCarriedFwd;
                        i = checked(i + 1);
                    }
                }

                txtTotalTCS.Text = Conversions.ToString(ITR5.ScheduleTCS.TotalSchTCS);
            }
            sprTCS_Change(null, null);

            k = 0;
            if (!Information.IsNothing(ITR5.SchedulePTI))
            {
                foreach (var aptcs in ITR5.SchedulePTI.SchedulePTIDtls)
                {
                    if (k >= sprPTI_Sheet1.RowCount)
                    {
                        FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                        int argiIndex = argsender.RowCount;
                        sprPTI_Sheet1.RowCount = argiIndex + 1;
                    }
                    mStrBusName = aptcs.BusinessName;
                    mStrBusPAN = aptcs.BusinessPAN;

                    if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                        int argiIndex = argsender.RowCount;
                        sprPTI_Sheet1.RowCount = argiIndex + 1;
                    }
                    if (!Information.IsNothing(aptcs.IncFromHP) && Conversion.Val(aptcs.IncFromHP.AmountOfInc) != 0d)
                    {
                        sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                        sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                        sprPTI_Sheet1.Cells[k, 3].Text = "House Property";
                        sprPTI_Sheet1.Cells[k, 5]
                            .Text = Conversions.ToString(aptcs.IncFromHP.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 6]
                            .Text = Conversions.ToString(aptcs.IncFromHP.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[k, 7].Text =
                            Conversions.ToString(aptcs.IncFromHP.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[k, 8]
                            .Text = Conversions.ToString(aptcs.IncFromHP.TDSAmount);
                        k = (short)(k + 1);
                    }

                    if (!Information.IsNothing(aptcs.CapitalGainsPTI.STCG_Sec111A) &&
                        Conversion.Val(aptcs.CapitalGainsPTI.ShortTermCG.AmountOfInc) != 0d)
                    {
                        if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                            int argiIndex = argsender.RowCount;
                            sprPTI_Sheet1.RowCount = argiIndex + 1;
                        }

                        sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                        sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                        sprPTI_Sheet1.Cells[k, 3].Text = "STCG_Sec111A";
                        sprPTI_Sheet1.Cells[k, 5]
                            .Text = Conversions.ToString(aptcs.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 6].Text = Conversions.ToString(aptcs.CapitalGainsPTI.STCG_Sec111A
                            .CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[k, 7].Text =
                            Conversions.ToString(aptcs.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[k, 8].Text =
                            Conversions.ToString(aptcs.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                        k = (short)(k + 1);
                    }

                    if (!Information.IsNothing(aptcs.CapitalGainsPTI.STCG_Others) &&
                        Conversion.Val(aptcs.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0d)
                    {
                        if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                            int argiIndex = argsender.RowCount;
                            sprPTI_Sheet1.RowCount = argiIndex + 1;
                        }

                        sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                        sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                        sprPTI_Sheet1.Cells[k, 3].Text = "STCG_Others";
                        sprPTI_Sheet1.Cells[k, 5].Text = 
                            Conversions.ToString(aptcs.CapitalGainsPTI.STCG_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 6].Text =
                            Conversions.ToString(aptcs.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[k, 7].Text =
                            Conversions.ToString(aptcs.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[k, 8].Text =
                            Conversions.ToString(aptcs.CapitalGainsPTI.STCG_Others.TDSAmount);
                        k = (short)(k + 1);
                    }

                    if (!Information.IsNothing(aptcs.CapitalGainsPTI.LTCG_Sec112A))
                    {
                        if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                            int argiIndex = argsender.RowCount;
                            sprPTI_Sheet1.RowCount = argiIndex + 1;
                        }
                        if (Conversion.Val(aptcs.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0d)
                        {
                            sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                            sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                            sprPTI_Sheet1.Cells[k, 3].Text = "LTCG_Sec112A";
                            sprPTI_Sheet1.Cells[k, 5].Text = 
                                Conversions.ToString(aptcs.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                            sprPTI_Sheet1.Cells[k, 6].Text = 
                                Conversions.ToString(aptcs.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[k, 7].Text =
                                Conversions.ToString(aptcs.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[k, 8].Text =
                                Conversions.ToString(aptcs.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                            k = (short)(k + 1);
                        }
                    }

                    if (!Information.IsNothing(aptcs.CapitalGainsPTI.LTCG_Others))
                    {
                        if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                            int argiIndex = argsender.RowCount;
                            sprPTI_Sheet1.RowCount = argiIndex + 1;
                        }
                        if (Conversion.Val(aptcs.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0d)
                        {
                            sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                            sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                            sprPTI_Sheet1.Cells[k, 3].Text = "LTCG_Sec112A";
                            sprPTI_Sheet1.Cells[k, 5]
                                .Text = Conversions.ToString(aptcs.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[k, 6].Text = Conversions.ToString(aptcs.CapitalGainsPTI
                                .LTCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[k, 7].Text =
                                Conversions.ToString(aptcs.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[k, 8].Text =
                                Conversions.ToString(aptcs.CapitalGainsPTI.LTCG_Others.TDSAmount);
                            k = (short)(k + 1);
                        }
                    }

                    if (!Information.IsNothing(aptcs.IncClmdPTI.Sec23FBB) &&
                        Conversion.Val(aptcs.IncClmdPTI.Sec23FBB.AmountOfInc) != 0d)
                    {
                        if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                            int argiIndex = argsender.RowCount;
                            sprPTI_Sheet1.RowCount = argiIndex + 1;
                        }

                        sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                        sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                        sprPTI_Sheet1.Cells[k, 3].Text = "Sec23FBB";
                        sprPTI_Sheet1.Cells[k, 5].Text = 
                            Conversions.ToString(aptcs.IncClmdPTI.Sec23FBB.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 7].Text =
                            Conversions.ToString(aptcs.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[k, 8].Text =
                            Conversions.ToString(aptcs.IncClmdPTI.Sec23FBB.TDSAmount);
                        k = (short)(k + 1);
                    }

                    if (!Information.IsNothing(aptcs.IncClmdPTI.SecBIncExmptDtl) &&
                        Conversion.Val(aptcs.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
                    {
                        if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                            int argiIndex = argsender.RowCount;
                            sprPTI_Sheet1.RowCount = argiIndex + 1;
                        }

                        sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                        sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                        sprPTI_Sheet1.Cells[k, 3].Text = "SectionBIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[k, 4].Text = aptcs.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[k, 5].Text = Conversions
                            .ToString(aptcs.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 6].Text = Conversions
                            .ToString(aptcs.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 7].Text = Conversions
                            .ToString(aptcs.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[k, 8].Text = Conversions
                            .ToString(aptcs.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        k = (short)(k + 1);
                    }

                    if (!Information.IsNothing(aptcs.IncClmdPTI.SecCIncExmptDtl) &&
                        Conversion.Val(aptcs.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
                    {
                        if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                            int argiIndex = argsender.RowCount;
                            sprPTI_Sheet1.RowCount = argiIndex + 1;
                        }

                        sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                        sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                        sprPTI_Sheet1.Cells[k, 3].Text = "SectionCIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[k, 4].Text = aptcs.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[k, 5].Text = Conversions
                            .ToString(aptcs.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 6].Text = Conversions
                            .ToString(aptcs.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 7].Text = Conversions
                            .ToString(aptcs.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[k, 8].Text = Conversions
                            .ToString(aptcs.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        k = (short)(k + 1);
                    }

                    if (!Information.IsNothing(aptcs.OS_Dividend) &&
                        Conversion.Val(aptcs.OS_Dividend.AmountOfInc) != 0d)
                    {
                        if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                            int argiIndex = argsender.RowCount;
                            sprPTI_Sheet1.RowCount = argiIndex + 1;
                        }

                        sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                        sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                        sprPTI_Sheet1.Cells[k, 3].Text = "Dividend";
                        sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(aptcs.OS_Dividend.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(aptcs.OS_Dividend.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(aptcs.OS_Dividend.TDSAmount);
                        k = (short)(k + 1);
                    }

                    if (!Information.IsNothing(aptcs.OS_Others) &&
                        Conversion.Val(aptcs.OS_Others.AmountOfInc) != 0d)
                    {
                        if (k >= checked(sprPTI_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argsender = sprPTI_Sheet1;
                            int argiIndex = argsender.RowCount;
                            sprPTI_Sheet1.RowCount = argiIndex + 1;
                        }

                        sprPTI_Sheet1.Cells[k, 0].Value = aptcs.InvstmntCvrdUs115UA115UB;
                        sprPTI_Sheet1.Cells[k, 1].Text = mStrBusName;
                        sprPTI_Sheet1.Cells[k, 2].Text = mStrBusPAN;
                        sprPTI_Sheet1.Cells[k, 3].Text = "Others";
                        sprPTI_Sheet1.Cells[k, 5].Text = Conversions.ToString(aptcs.OS_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[k, 7].Text = Conversions.ToString(aptcs.OS_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[k, 8].Text = Conversions.ToString(aptcs.OS_Others.TDSAmount);
                        k = (short)(k + 1);
                    }
                }
            }

            sprPTI_Change(null, null);


        }
    }
}
