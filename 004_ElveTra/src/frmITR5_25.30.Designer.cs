using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Office.Interop.Word;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.IE;
using OpenQA.Selenium.Support.UI;
using SHDocVw;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using static BriteRex.API21.ITR5_25MainJson.ITRJson;
using ElveTra;
using IWebDriver = OpenQA.Selenium.IWebDriver;
using window = mshtml.window;
using Application = Microsoft.Office.Interop.Word.Application;
using ExpectedConditions = OpenQA.Selenium.Support.UI.ExpectedConditions;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        private void ImportScheduleSI_EI_IT_TDS2_TDS3_TCS_PTI(ref ITR5Json ITR5)
        {
            j = 0;
            if (ITR5.ScheduleSI is not null)
            {
                foreach (var SplCodeRateTax in ITR5.ScheduleSI.SplCodeRateTax)
                {
                    if (j >= sprIncChargebleIT3_Sheet1.RowCount)
                        sprIncChargebleIT3_Sheet1.RowCount += 1;
                    sprIncChargebleIT3_Sheet1.Cells[j, 0].Value = SplCodeRateTax.SecCode;
                    sprIncChargebleIT3_Sheet1.Cells[j, 1].Text = Conversions.ToString(SplCodeRateTax.SplRatePercent / 100d);
                    sprIncChargebleIT3_Sheet1.Cells[j, 2].Text = Conversions.ToString(SplCodeRateTax.SplRateInc);
                    sprIncChargebleIT3_Sheet1.Cells[j, 3].Text = Conversions.ToString(SplCodeRateTax.SplRateIncTax);
                    j += 1;
                }
                txtSchdSITotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateInc);
                txtSITAXTotal.Text = Conversions.ToString(ITR5.ScheduleSI.TotSplRateIncTax);
            }
            j = 0;
            if (ITR5.ScheduleIF is not null)
            {
                foreach (var PartnerFirmDetails in ITR5.ScheduleIF.PartnerFirmDetails)
                {
                    if (j >= sprSchIFPartenerDetail_Sheet1.RowCount - 1)
                        sprSchIFPartenerDetail_Sheet1.RowCount += 1;
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 0].Text = PartnerFirmDetails.FirmName;
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 1].Text = PartnerFirmDetails.FirmPAN;
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 2].Text = PartnerFirmDetails.IsLiableToAudit;
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 3].Text = PartnerFirmDetails.Sec92EFirmFlag;
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 4].Text = Conversions.ToString(PartnerFirmDetails.ProfitSharePercent / 100d);
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 5].Text = Conversions.ToString(PartnerFirmDetails.ProfitShareAmt);
                    sprSchIFPartenerDetail_Sheet1.Cells[j, 6].Text = Conversions.ToString(PartnerFirmDetails.FirmCapBalOn31Mar);
                    j += 1;
                }
                txtTotalAmtOfShare.Text = Conversions.ToString(ITR5.ScheduleIF.TotalProfitShareAmt);
                txtCapitalBalance.Text = Conversions.ToString(ITR5.ScheduleIF.TotalFirmCapBalOn31Mar);
            }
            if (ITR5.ScheduleEI is not null)
            {
                txtInterestExmptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.InterestInc);
                txtGrossAgri.Text = Conversions.ToString(ITR5.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Conversions.ToString(ITR5.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.UnabAgriLossPrev8);
                txtNetAgriIncRelateToRule7.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncRelateToRule7);
                txtNetAgriIncome.Text = Conversions.ToString(ITR5.ScheduleEI.NetAgriIncOrOthrIncRule7);
                j = 0;
                if (ITR5.ScheduleEI.ExcNetAgriInc is not null && ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls is not null)
                {
                    foreach (ITR5Json.ScheduleEIJson.ExcNetAgriIncJson.ExcNetAgriIncDtlsJson ExcNetAgriIncDtls in ITR5.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        if (j >= sprEIagri_Sheet1.RowCount - 1)
                            sprEIagri_Sheet1.RowCount += 1;
                        sprEIagri_Sheet1.Cells[j, 0].Text = ExcNetAgriIncDtls.NameOfDistrict;
                        sprEIagri_Sheet1.Cells[j, 1].Text = Conversions.ToString(ExcNetAgriIncDtls.PinCode);
                        sprEIagri_Sheet1.Cells[j, 2].Text = Conversions.ToString(ExcNetAgriIncDtls.MeasurementOfLand);
                        sprEIagri_Sheet1.Cells[j, 3].Value = ExcNetAgriIncDtls.AgriLandOwnedFlag;
                        sprEIagri_Sheet1.Cells[j, 4].Value = ExcNetAgriIncDtls.AgriLandIrrigatedFlag;
                        j += 1;
                    }
                }
                j = 0;
                if (ITR5.ScheduleEI.OthersInc is not null)
                {
                    if (Operators.CompareString(ITR5.ScheduleEI.OthersInc.NatureofDescDivName, "Dividend", false) == 0)
                    {
                        if (j >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                            sprOtherExemptDetails_Sheet1.RowCount += 1;
                        sprOtherExemptDetails_Sheet1.Cells[j, 0].Value = ITR5.ScheduleEI.OthersInc.NatureofDescDivName;
                        sprOtherExemptDetails_Sheet1.Cells[j, 1].Text = Conversions.ToString(ITR5.ScheduleEI.OthersInc.OthDividendAmt);
                        j += 1;
                    }
                    if (ITR5.ScheduleEI.OthersInc.OthersIncDtls is not null)
                    {
                        foreach (ITR5Json.ScheduleEIJson.OthersIncJson.OthersIncDtlsEIJson OthersIncDtls in ITR5.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            if (j >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                                sprOtherExemptDetails_Sheet1.RowCount += 1;
                            sprOtherExemptDetails_Sheet1.Cells[j, 0].Value = OthersIncDtls.NatureExempt;
                            sprOtherExemptDetails_Sheet1.Cells[j, 1].Text = OthersIncDtls.OthNatOfInc;
                            sprOtherExemptDetails_Sheet1.Cells[j, 2].Text = Conversions.ToString(OthersIncDtls.OthAmount);
                            sprOtherExemptDetails_Sheet1.Cells[j, 3].Text = Conversions.ToString(OthersIncDtls.AcknowledgementNum);
                            sprOtherExemptDetails_Sheet1.Cells[j, 4].Value = OthersIncDtls.FormFiled;
                            if (Information.IsDate(OthersIncDtls.DateofFormFiled))
                            {
                                sprOtherExemptDetails_Sheet1.Cells[j, 5].Text = Strings.Format(Conversions.ToDate(OthersIncDtls.DateofFormFiled), "dd/MM/yyyy");
                            }

                            j += 1;
                        }
                    }
                }
                txtOtherExemptIncome.Text = Conversions.ToString(ITR5.ScheduleEI.Others);
                j = 0;
                if (ITR5.ScheduleEI.IncNotChrgblAsPerDTAA is not null && ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls is not null)
                {
                    foreach (ITR5Json.ScheduleEIJson.IncNotChrgblAsPerDTAAJson.IncNotChrgblAsPerDTAADtlsJson IncNotChrgblAsPerDTAADtls in ITR5.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (j >= sprEmtDTAA_Sheet1.RowCount - 1)
                            sprEmtDTAA_Sheet1.RowCount += 1;
                        sprEmtDTAA_Sheet1.Cells[j, 0].Text = Conversions.ToString(IncNotChrgblAsPerDTAADtls.AmountOfIncome);
                        sprEmtDTAA_Sheet1.Cells[j, 1].Text = IncNotChrgblAsPerDTAADtls.NatureOfIncome;
                        sprEmtDTAA_Sheet1.Cells[j, 2].Text = IncNotChrgblAsPerDTAADtls.CountryName;
                        sprEmtDTAA_Sheet1.Cells[j, 3].Text = IncNotChrgblAsPerDTAADtls.CountryCodeExcludingIndia;
                        sprEmtDTAA_Sheet1.Cells[j, 4].Text = IncNotChrgblAsPerDTAADtls.ArticleOfDTAA;
                        sprEmtDTAA_Sheet1.Cells[j, 5].Value = IncNotChrgblAsPerDTAADtls.HeadOfIncome;
                        sprEmtDTAA_Sheet1.Cells[j, 6].Value = IncNotChrgblAsPerDTAADtls.TRCFlag;
                        j += 1;
                    }
                }

                sprEmtDTAA_Change(null, null);
                txtExemptPass.Text = Conversions.ToString(ITR5.ScheduleEI.PassThrIncNotChrgblTax);
                txtISchEITotal.Text = Conversions.ToString(ITR5.ScheduleEI.TotalExemptInc);
            }
            if (ITR5.ScheduleIT is not null)
            {
                i = 0;
                if (ITR5.ScheduleIT.TaxPayment is not null)
                {
                    foreach (var TaxPayment in ITR5.ScheduleIT.TaxPayment)
                    {
                        if (i >= sprAdvanceTax_Sheet1.RowCount - 1)
                            sprAdvanceTax_Sheet1.RowCount += 1;
                        if (TaxPayment.PaymentType is not null)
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
                txtTotalAdvanceTax.Text = Conversions.ToString(ITR5.ScheduleIT.TotalTaxPayments);
            }

            sprAdvanceTax_Change(null, null);
            if (ITR5.ScheduleTDS2 is not null)
            {
                i = 0;
                if (ITR5.ScheduleTDS2.TDSOthThanSalaryDtls is not null)
                {
                    foreach (var TDSOthThanSalaryDtls in ITR5.ScheduleTDS2.TDSOthThanSalaryDtls)
                    {
                        if (i >= sprTDS16A_Sheet1.RowCount - 1)
                            sprTDS16A_Sheet1.RowCount += 1;
                        if (Operators.CompareString(TDSOthThanSalaryDtls.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(TDSOthThanSalaryDtls.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS16A_Sheet1.Cells[i, 0].Text = "";
                        }

                        sprTDS16A_Sheet1.Cells[i, 1].Text = TDSOthThanSalaryDtls.PANofOtherPerson;
                        sprTDS16A_Sheet1.Cells[i, 2].Text = TPITRMod1.TrimSpaces(TDSOthThanSalaryDtls.AadhaarOfOtherPerson);
                        sprTDS16A_Sheet1.Cells[i, 3].Text = TDSOthThanSalaryDtls.TANOfDeductor;
                        if (TDSOthThanSalaryDtls.DeductedYr != null && Conversion.Val(TDSOthThanSalaryDtls.DeductedYr) > 0d)
                        {
                            sprTDS16A_Sheet1.Cells[i, 4].Text = Conversions.ToString(TDSOthThanSalaryDtls.DeductedYr);
                        }

                        sprTDS16A_Sheet1.Cells[i, 5].Text = Conversions.ToString(TDSOthThanSalaryDtls.BroughtFwdTDSAmt);
                        sprTDS16A_Sheet1.Cells[i, 6].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 7].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS16A_Sheet1.Cells[i, 8].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxDeductedTDS);
                        sprTDS16A_Sheet1.Cells[i, 9].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS16A_Sheet1.Cells[i, 10].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS16A_Sheet1.Cells[i, 11].Text = Conversions.ToString(TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS16A_Sheet1.Cells[i, 12].Text = TDSOthThanSalaryDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS16A_Sheet1.Cells[i, 13].Text = Conversions.ToString(TDSOthThanSalaryDtls.GrossAmount);
                        sprTDS16A_Sheet1.Cells[i, 14].Value = TDSOthThanSalaryDtls.HeadOfIncome;
                        sprTDS16A_Sheet1.Cells[i, 15].Text = Conversions.ToString(TDSOthThanSalaryDtls.AmtCarriedFwd);
                        sprTDS16A_Sheet1.Cells[i, 16].Value = TDSOthThanSalaryDtls.TDSSection;
                        i += 1;
                    }
                }

                txtTotalTDS2.Text = Conversions.ToString(ITR5.ScheduleTDS2.TotalTDSonOthThanSals);
            }

            if (ITR5.ScheduleTDS3 is not null)
            {
                i = 0;
                if (ITR5.ScheduleTDS3.TDS3onOthThanSalDtls is not null)
                {
                    foreach (var TDS3onOthThanSalDtls in ITR5.ScheduleTDS3.TDS3onOthThanSalDtls)
                    {
                        if (i >= sprTDS26QB_Sheet1.RowCount - 1)
                            sprTDS26QB_Sheet1.RowCount += 1;
                        if (Operators.CompareString(TDS3onOthThanSalDtls.TDSCreditName, "S", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(TDS3onOthThanSalDtls.TDSCreditName, "O", false) == 0)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "O - Other PAN";
                        }
                        else
                        {
                            sprTDS26QB_Sheet1.Cells[i, 0].Text = "";
                        }

                        sprTDS26QB_Sheet1.Cells[i, 1].Text = TDS3onOthThanSalDtls.PANofOtherPerson;
                        sprTDS26QB_Sheet1.Cells[i, 2].Text = TPITRMod1.TrimSpaces(TDS3onOthThanSalDtls.AadhaarOfOtherPerson);
                        sprTDS26QB_Sheet1.Cells[i, 3].Text = TDS3onOthThanSalDtls.PANOfBuyerTenant;
                        sprTDS26QB_Sheet1.Cells[i, 4].Text = TPITRMod1.TrimSpaces(TDS3onOthThanSalDtls.AadhaarOfBuyerTenant);
                        if (TDS3onOthThanSalDtls.DeductedYr != null && Conversion.Val(TDS3onOthThanSalDtls.DeductedYr) > 0d)
                        {
                            sprTDS26QB_Sheet1.Cells[i, 5].Text = Conversions.ToString(TDS3onOthThanSalDtls.DeductedYr);
                        }

                        sprTDS26QB_Sheet1.Cells[i, 6].Text = Conversions.ToString(TDS3onOthThanSalDtls.BroughtFwdTDSAmt);
                        sprTDS26QB_Sheet1.Cells[i, 7].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 8].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxDeductedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 9].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 10].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedOwnHands);
                        sprTDS26QB_Sheet1.Cells[i, 11].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedIncome);
                        sprTDS26QB_Sheet1.Cells[i, 12].Text = Conversions.ToString(TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedTDS);
                        sprTDS26QB_Sheet1.Cells[i, 13].Text = TDS3onOthThanSalDtls.TaxDeductCreditDtls.TaxClaimedSpouseOthPrsnPAN;
                        sprTDS26QB_Sheet1.Cells[i, 14].Text = Conversions.ToString(TDS3onOthThanSalDtls.GrossAmount);
                        sprTDS26QB_Sheet1.Cells[i, 15].Value = TDS3onOthThanSalDtls.HeadOfIncome;
                        sprTDS26QB_Sheet1.Cells[i, 16].Text = Conversions.ToString(TDS3onOthThanSalDtls.AmtCarriedFwd);
                        sprTDS26QB_Sheet1.Cells[i, 17].Value = TDS3onOthThanSalDtls.TDSSection;
                        i += 1;
                    }
                }

                txtTotalTDS3.Text = Conversions.ToString(ITR5.ScheduleTDS3.TotalTDS3OnOthThanSal);
            }

            sprTDS26QB_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprTDS26QB), 0, 0));

            // ----------------------------------------------TCS-PTI---------------------------------------------------- 

            if (ITR5.ScheduleTCS is not null)
            {
                i = 0;
                if (ITR5.ScheduleTCS.TCSDetails is not null)
                {
                    foreach (var TCSDetails in ITR5.ScheduleTCS.TCSDetails)
                    {
                        if (i >= sprTCS_Sheet1.RowCount - 1)
                            sprTCS_Sheet1.RowCount += 1;
                        if (Operators.CompareString(TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName, "S", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "S - Self";
                        }
                        else if (Operators.CompareString(TCSDetails.EmployerOrDeductorOrCollectDetl.TCSCreditName, "O", false) == 0)
                        {
                            sprTCS_Sheet1.Cells[i, 0].Text = "O - Other Person";
                        }

                        sprTCS_Sheet1.Cells[i, 1].Text = TCSDetails.EmployerOrDeductorOrCollectDetl.TAN;
                        sprTCS_Sheet1.Cells[i, 2].Text = TCSDetails.EmployerOrDeductorOrCollectDetl.PANofOtherPerson;
                        if (TCSDetails.DeductedYr != null && Conversion.Val(TCSDetails.DeductedYr) > 0d)
                        {
                            sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCSDetails.DeductedYr);
                        }

                        sprTCS_Sheet1.Cells[i, 3].Text = Conversions.ToString(TCSDetails.DeductedYr);
                        sprTCS_Sheet1.Cells[i, 4].Text = Conversions.ToString(TCSDetails.BroughtFwdTCSAmt);
                        sprTCS_Sheet1.Cells[i, 5].Value = TCSDetails.TCSCurrFYDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 6].Value = TCSDetails.TCSCurrFYDtls.TCSAmtCollOthrHands;
                        sprTCS_Sheet1.Cells[i, 7].Value = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOwnHands;
                        sprTCS_Sheet1.Cells[i, 8].Value = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.TaxClaimedTCS;
                        sprTCS_Sheet1.Cells[i, 9].Text = TCSDetails.TCSClaimedThisYearDtls.TCSAmtCollOthrHands.PANOfOthrPrsn;
                        sprTCS_Sheet1.Cells[i, 10].Value = TCSDetails.AmtCarriedFwd;
                        i += 1;
                    }
                }

                txtTotalTCS.Text = Conversions.ToString(ITR5.ScheduleTCS.TotalSchTCS);
            }

            sprTCS_Change(null, null);
            // --------------------------------------------------PTI--------------------------------------------------
            var ptiRow = default(short);
            if (ITR5.SchedulePTI is not null)
            {
                foreach (var SchedulePTIDtls in ITR5.SchedulePTI.SchedulePTIDtls)
                {
                    if (ptiRow >= sprPTI_Sheet1.RowCount)
                        sprPTI_Sheet1.RowCount += 1;
                    var businessName = SchedulePTIDtls.BusinessName;
                    var businessPAN = SchedulePTIDtls.BusinessPAN;
                    if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                        sprPTI_Sheet1.RowCount += 1;
                  if (SchedulePTIDtls.IncFromHP is not null && Conversion.Val(SchedulePTIDtls.IncFromHP.AmountOfInc) != 0d)
                        {
                            sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                            sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                            sprPTI_Sheet1.Cells[ptiRow, 3].Text = "House Property";
                            sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 6].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.IncFromHP.TDSAmount);
                            ptiRow = (short)(ptiRow + 1);
                        }

                  if (SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A is not null && Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0d)
                        {
                            if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                            sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                            sprPTI_Sheet1.Cells[ptiRow, 3].Text = "STCG_Sec111A";
                            sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                            ptiRow = (short)(ptiRow + 1);
                        }

                  if (SchedulePTIDtls.CapitalGainsPTI.STCG_Others is not null && Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0d)
                        {
                            if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                            sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                            sprPTI_Sheet1.Cells[ptiRow, 3].Text = "STCG_Others";
                            sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.STCG_Others.TDSAmount);
                            ptiRow = (short)(ptiRow + 1);
                        }

                  if (SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A is not null)
                        {
                            if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                      if (Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0d)
                            {
                                sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                                sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                                sprPTI_Sheet1.Cells[ptiRow, 3].Text = "LTCG_Sec112A";
                                sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                                sprPTI_Sheet1.Cells[ptiRow, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                                sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                                sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                                ptiRow = (short)(ptiRow + 1);
                            }
                        }

                  if (SchedulePTIDtls.CapitalGainsPTI.LTCG_Others is not null)
                        {
                            if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                      if (Conversion.Val(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0d)
                            {
                                sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                                sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                                sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                                sprPTI_Sheet1.Cells[ptiRow, 3].Text = "LTCG_Sec112A";
                                sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                                sprPTI_Sheet1.Cells[ptiRow, 6].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                                sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                                sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.CapitalGainsPTI.LTCG_Others.TDSAmount);
                                ptiRow = (short)(ptiRow + 1);
                            }
                        }

                  if (SchedulePTIDtls.IncClmdPTI.Sec23FBB is not null && Conversion.Val(SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc) != 0d)
                        {
                            if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                            sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                            sprPTI_Sheet1.Cells[ptiRow, 3].Text = "Sec23FBB";
                            sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.Sec23FBB.TDSAmount);
                            ptiRow = (short)(ptiRow + 1);
                        }

                  if (SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl is not null && Conversion.Val(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
                        {
                            if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                            sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                            sprPTI_Sheet1.Cells[ptiRow, 3].Text = "SectionBIncomeExmptDetails";
                            sprPTI_Sheet1.Cells[ptiRow, 4].Text = SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                            sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 6].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                            ptiRow = (short)(ptiRow + 1);
                        }

                  if (SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl is not null && Conversion.Val(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
                        {
                            if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                            sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                            sprPTI_Sheet1.Cells[ptiRow, 3].Text = "SectionCIncomeExmptDetails";
                            sprPTI_Sheet1.Cells[ptiRow, 4].Text = SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                            sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 6].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                            ptiRow = (short)(ptiRow + 1);
                        }

                  if (SchedulePTIDtls.OS_Dividend is not null && Conversion.Val(SchedulePTIDtls.OS_Dividend.AmountOfInc) != 0d)
                        {
                            if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                            sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                            sprPTI_Sheet1.Cells[ptiRow, 3].Text = "Dividend";
                            sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.OS_Dividend.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.OS_Dividend.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.OS_Dividend.TDSAmount);
                            ptiRow = (short)(ptiRow + 1);
                        }

                  if (SchedulePTIDtls.OS_Others is not null && Conversion.Val(SchedulePTIDtls.OS_Others.AmountOfInc) != 0d)
                        {
                            if (ptiRow >= sprPTI_Sheet1.RowCount - 1)
                                sprPTI_Sheet1.RowCount += 1;
                            sprPTI_Sheet1.Cells[ptiRow, 0].Value = SchedulePTIDtls.InvstmntCvrdUs115UA115UB;
                            sprPTI_Sheet1.Cells[ptiRow, 1].Text = businessName;
                            sprPTI_Sheet1.Cells[ptiRow, 2].Text = businessPAN;
                            sprPTI_Sheet1.Cells[ptiRow, 3].Text = "Others";
                            sprPTI_Sheet1.Cells[ptiRow, 5].Text = Conversions.ToString(SchedulePTIDtls.OS_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[ptiRow, 7].Text = Conversions.ToString(SchedulePTIDtls.OS_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[ptiRow, 8].Text = Conversions.ToString(SchedulePTIDtls.OS_Others.TDSAmount);
                            ptiRow = (short)(ptiRow + 1);
                        }
                }
            }

            sprPTI_Change(null, null);
        }
    }
}
