using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR3_25MainJson;

namespace ElveTra
{
    partial class frmITR3_25
    {
        private void ImportScheduleSI_SPI(ref ITRJSon.ITR3JSon ITR3)
        {
            short Row = 0;
            if (ITR3.ScheduleSPI != null && ITR3.ScheduleSPI.SpecifiedPerson != null)
            {
                foreach (var item in ITR3.ScheduleSPI.SpecifiedPerson)
                {
                    if (ITR3.ScheduleSPI.SpecifiedPerson.Count >= sprMinorIncome_Sheet1.RowCount - 1)
                        sprMinorIncome_Sheet1.RowCount += 1;
                    if (Row >= sprMinorIncome_Sheet1.NonEmptyRowCount - 1)
                        sprMinorIncome_Sheet1.RowCount += 1;
                    sprMinorIncome_Sheet1.Cells[Row, 0].Text = item.SpecifiedPersonName;
                    sprMinorIncome_Sheet1.Cells[Row, 1].Text = item.PANofSpecPerson;
                    sprMinorIncome_Sheet1.Cells[Row, 2].Text = item.AaadhaarOfSpecPerson;
                    sprMinorIncome_Sheet1.Cells[Row, 3].Text = item.ReltnShip;
                    sprMinorIncome_Sheet1.Cells[Row, 4].Text = Conversions.ToString(item.AmtIncluded);
                    sprMinorIncome_Sheet1.Cells[Row, 5].Value = item.HeadIncIncluded;
                    Row = (short)(Row + 1);
                }
            }

            Row = 0;
            if (ITR3.ScheduleSI != null)
            {
                foreach (var item in ITR3.ScheduleSI.SplCodeRateTax)
                {
                    if (Conversion.Val(item.SplRateInc) > 0d)
                    {
                        if (Row >= sprIncChargebleIT3_Sheet1.RowCount)
                            sprIncChargebleIT3_Sheet1.RowCount += 1;
                        sprIncChargebleIT3_Sheet1.Cells[Row, 0].Value = item.SecCode;
                        sprIncChargebleIT3_Sheet1.Cells[Row, 1].Text = Conversions.ToString(Conversion.Val(item.SplRatePercent) / 100d);
                        sprIncChargebleIT3_Sheet1.Cells[Row, 2].Text = Conversions.ToString(item.SplRateInc);
                        sprIncChargebleIT3_Sheet1.Cells[Row, 3].Text = Conversions.ToString(item.SplTaxIncome);
                        sprIncChargebleIT3_Sheet1.Cells[Row, 4].Text = Conversions.ToString(item.SplRateIncTax);
                        if (Conversion.Val(item.SplTaxIncome) == 0d & Conversion.Val(item.SplRateInc) > 0d)
                        {
                            var ITRCalc = new clsITRCalc();
                            if (ITRCalc.SIRate(item.SplRateIncTax, item.SplRatePercent) > Conversion.Val(item.SplRateInc))
                            {
                                sprIncChargebleIT3_Sheet1.Cells[Row, 3].Text = Conversions.ToString(item.SplRateInc);
                            }
                            else
                            {
                                sprIncChargebleIT3_Sheet1.Cells[Row, 3].Text = Conversions.ToString(ITRCalc.SIRate(item.SplRateIncTax, item.SplRatePercent));
                            }
                        }

                        Row = (short)(Row + 1);
                    }
                }

                txtSITotInc.Text = Conversions.ToString(ITR3.ScheduleSI.TotSplRateInc);
                sprIncChargebleIT3_Change(new object(), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
            }

            if (ITR3.ScheduleEI != null)
            {
                txtInterestExmptIncome.Text = Conversions.ToString(ITR3.ScheduleEI.InterestInc);
                txtNetAgriIncome.Text = Conversions.ToString(ITR3.ScheduleEI.GrossAgriRecpt);
                txtExpenditureIncome.Text = Conversions.ToString(ITR3.ScheduleEI.ExpIncAgri);
                txtUnabsorbedAgriIncome.Text = Conversions.ToString(ITR3.ScheduleEI.UnabAgriLossPrev8);
                txtAgriIncRule7and8.Text = Conversions.ToString(ITR3.ScheduleEI.AgriIncRule7and8);
                txtGrossAgri.Text = Conversions.ToString(ITR3.ScheduleEI.NetAgriIncOrOthrIncRule7);

                // ========= Begin Schedule EI Agri Income ====================
                Row = 0;
                if (ITR3.ScheduleEI.ExcNetAgriInc != null)
                {
                    foreach (var item in ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls)
                    {
                        if (ITR3.ScheduleEI.ExcNetAgriInc.ExcNetAgriIncDtls.Count >= sprEIagri_Sheet1.RowCount - 1)
                            sprEIagri_Sheet1.RowCount += 1;
                        if (Row >= sprEIagri_Sheet1.RowCount - 1)
                            sprEIagri_Sheet1.RowCount += 1;
                        sprEIagri_Sheet1.Cells[Row, 0].Text = item.NameOfDistrict;
                        sprEIagri_Sheet1.Cells[Row, 1].Text = Conversions.ToString(item.PinCode);
                        sprEIagri_Sheet1.Cells[Row, 2].Text = Conversions.ToString(item.MeasurementOfLand);
                        sprEIagri_Sheet1.Cells[Row, 3].Value = item.AgriLandOwnedFlag;
                        sprEIagri_Sheet1.Cells[Row, 4].Value = item.AgriLandIrrigatedFlag;
                        Row = (short)(Row + 1);
                    }
                }

                //  ========= End Schedule EI Agri Income =================

                Row = 0;
                if (ITR3.ScheduleEI.OthersInc != null)
                {
                    if (ITR3.ScheduleEI.OthersInc.OthDividendAmt != 0L)
                    {
                        if (Row >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                            sprOtherExemptDetails_Sheet1.RowCount += 1;
                        sprOtherExemptDetails_Sheet1.Cells[Row, 0].Value = ITR3.ScheduleEI.OthersInc.NatureofDescDivName;
                        sprOtherExemptDetails_Sheet1.Cells[Row, 1].Text = Conversions.ToString(ITR3.ScheduleEI.OthersInc.OthDividendAmt);
                        Row = (short)(Row + 1);
                    }

                    if (ITR3.ScheduleEI.OthersInc.OthersIncDtls != null)
                    {
                        foreach (var item in ITR3.ScheduleEI.OthersInc.OthersIncDtls)
                        {
                            if (ITR3.ScheduleEI.OthersInc.OthersIncDtls.Count >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                                sprOtherExemptDetails_Sheet1.RowCount += 1;
                            if (Row >= sprOtherExemptDetails_Sheet1.RowCount - 1)
                                sprOtherExemptDetails_Sheet1.RowCount += 1;
                            sprOtherExemptDetails_Sheet1.Cells[Row, 0].Value = item.NatureDesc;
                            sprOtherExemptDetails_Sheet1.Cells[Row, 1].Text = Conversions.ToString(item.OthAmount);
                            sprOtherExemptDetails_Sheet1.Cells[Row, 2].Text = item.OthNatOfInc;
                            Row = (short)(Row + 1);
                        }
                    }
                }

                if (ITR3.ScheduleEI.Others != null)
                {
                    txtOtherExemptIncome.Text = Conversions.ToString(ITR3.ScheduleEI.Others);
                }

                // ========= Begin Exempt as per DATT ====================

                Row = 0;
                if (ITR3.ScheduleEI.IncNotChrgblAsPerDTAA != null && ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls != null)
                {
                    foreach (var item in ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls)
                    {
                        if (ITR3.ScheduleEI.IncNotChrgblAsPerDTAA.IncNotChrgblAsPerDTAADtls.Count >= sprEmtDTAA_Sheet1.RowCount - 1)
                            sprEmtDTAA_Sheet1.RowCount += 1;
                        if (Row >= sprEmtDTAA_Sheet1.RowCount - 1)
                            sprEmtDTAA_Sheet1.RowCount += 1;
                        sprEmtDTAA_Sheet1.Cells[Row, 0].Text = Conversions.ToString(item.AmountOfIncome);
                        sprEmtDTAA_Sheet1.Cells[Row, 1].Text = item.NatureOfIncome;
                        sprEmtDTAA_Sheet1.Cells[Row, 2].Text = item.CountryName;
                        sprEmtDTAA_Sheet1.Cells[Row, 3].Text = item.CountryCodeExcludingIndia;
                        sprEmtDTAA_Sheet1.Cells[Row, 4].Text = item.ArticleOfDTAA;
                        sprEmtDTAA_Sheet1.Cells[Row, 5].Value = item.HeadOfIncome;
                        sprEmtDTAA_Sheet1.Cells[Row, 6].Value = item.TRCFlag;
                        Row = (short)(Row + 1);
                    }
                }

                txtExemptPass.Text = Conversions.ToString(ITR3.ScheduleEI.PassThrIncNotChrgblTax);
                // ========= End Exempt as per DATT  ====================
                txtISchEITotal.Text = Conversions.ToString(ITR3.ScheduleEI.TotalExemptInc);
            }

            // SchedulePTI 

            short Row1 = 0;
            if (ITR3.SchedulePTI != null)
            {
                foreach (var item in ITR3.SchedulePTI.SchedulePTIDtls)
                {
                    if (Row1 >= sprPTI_Sheet1.RowCount)
                        sprPTI_Sheet1.RowCount += 1;
                    string InvestAccNo = item.InvstmntCvrdUs115UA115UB;
                    string busName = item.BusinessName;
                    string busPAN = item.BusinessPAN;
                    if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                        sprPTI_Sheet1.RowCount += 1;
                    if (item.IncFromHP != null && Conversion.Val(item.IncFromHP.AmountOfInc) != 0d)
                    {
                        sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                        sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                        sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                        sprPTI_Sheet1.Cells[Row1, 3].Text = "House Property";
                        sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.IncFromHP.AmountOfInc);
                        sprPTI_Sheet1.Cells[Row1, 6].Text = Conversions.ToString(item.IncFromHP.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.IncFromHP.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.IncFromHP.TDSAmount);
                        Row1 = (short)(Row1 + 1);
                    }

                    if (item.CapitalGainsPTI.STCG_Sec111A != null && Conversion.Val(item.CapitalGainsPTI.STCG_Sec111A.AmountOfInc) != 0d)
                    {
                        if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                        sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                        sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                        sprPTI_Sheet1.Cells[Row1, 3].Text = "STCG_Sec111A";
                        sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.CapitalGainsPTI.STCG_Sec111A.AmountOfInc);
                        sprPTI_Sheet1.Cells[Row1, 6].Text = Conversions.ToString(item.CapitalGainsPTI.STCG_Sec111A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.CapitalGainsPTI.STCG_Sec111A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.CapitalGainsPTI.STCG_Sec111A.TDSAmount);
                        Row1 = (short)(Row1 + 1);
                    }

                    if (item.CapitalGainsPTI.STCG_Others != null)
                    {
                        if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        if (Conversion.Val(item.CapitalGainsPTI.STCG_Others.AmountOfInc) != 0d)
                        {
                            sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                            sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                            sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                            sprPTI_Sheet1.Cells[Row1, 3].Text = "STCG_Others";
                            sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.CapitalGainsPTI.STCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[Row1, 6].Text = Conversions.ToString(item.CapitalGainsPTI.STCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.CapitalGainsPTI.STCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.CapitalGainsPTI.STCG_Others.TDSAmount);
                            Row1 = (short)(Row1 + 1);
                        }
                    }

                    if (item.CapitalGainsPTI.LTCG_Sec112A != null && Conversion.Val(item.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc) != 0d)
                    {
                        if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                        sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                        sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                        sprPTI_Sheet1.Cells[Row1, 3].Text = "LTCG_Sec112A";
                        sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.CapitalGainsPTI.LTCG_Sec112A.AmountOfInc);
                        sprPTI_Sheet1.Cells[Row1, 6].Text = Conversions.ToString(item.CapitalGainsPTI.LTCG_Sec112A.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.CapitalGainsPTI.LTCG_Sec112A.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.CapitalGainsPTI.LTCG_Sec112A.TDSAmount);
                        Row1 = (short)(Row1 + 1);
                    }

                    if (item.CapitalGainsPTI.LTCG_Others != null)
                    {
                        if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        if (Conversion.Val(item.CapitalGainsPTI.LTCG_Others.AmountOfInc) != 0d)
                        {
                            sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                            sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                            sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                            sprPTI_Sheet1.Cells[Row1, 3].Text = "LTCG_Others";
                            sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.CapitalGainsPTI.LTCG_Others.AmountOfInc);
                            sprPTI_Sheet1.Cells[Row1, 6].Text = Conversions.ToString(item.CapitalGainsPTI.LTCG_Others.CurrYrLossShareByInvstFund);
                            sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.CapitalGainsPTI.LTCG_Others.NetIncomeLoss);
                            sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.CapitalGainsPTI.LTCG_Others.TDSAmount);
                            Row1 = (short)(Row1 + 1);
                        }
                    }

                    if (item.IncClmdPTI.Sec23FBB != null && Conversion.Val(item.IncClmdPTI.Sec23FBB.AmountOfInc) != 0d)
                    {
                        if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                        sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                        sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                        sprPTI_Sheet1.Cells[Row1, 3].Text = "Sec23FBB";
                        sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.IncClmdPTI.Sec23FBB.AmountOfInc);
                        sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.IncClmdPTI.Sec23FBB.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.IncClmdPTI.Sec23FBB.TDSAmount);
                        Row1 = (short)(Row1 + 1);
                    }

                    if (item.IncClmdPTI.SecBIncExmptDtl != null && Conversion.Val(item.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
                    {
                        if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                        sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                        sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                        sprPTI_Sheet1.Cells[Row1, 3].Text = "SectionBIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[Row1, 4].Text = item.IncClmdPTI.SecBIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[Row1, 6].Text = Conversions.ToString(item.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.IncClmdPTI.SecBIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        Row1 = (short)(Row1 + 1);
                    }

                    if (item.IncClmdPTI.SecCIncExmptDtl != null && Conversion.Val(item.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc) != 0d)
                    {
                        if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                        sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                        sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                        sprPTI_Sheet1.Cells[Row1, 3].Text = "SectionCIncomeExmptDetails";
                        sprPTI_Sheet1.Cells[Row1, 4].Text = item.IncClmdPTI.SecCIncExmptDtl.SectionCode;
                        sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.AmountOfInc);
                        sprPTI_Sheet1.Cells[Row1, 6].Text = Conversions.ToString(item.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.CurrYrLossShareByInvstFund);
                        sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.IncClmdPTI.SecCIncExmptDtl.SecBCIncExmptDtl.TDSAmount);
                        Row1 = (short)(Row1 + 1);
                    }

                    if (item.OS_Dividend != null && Conversion.Val(item.OS_Dividend.AmountOfInc) != 0d)
                    {
                        if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                        sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                        sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                        sprPTI_Sheet1.Cells[Row1, 3].Text = "Dividend";
                        sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.OS_Dividend.AmountOfInc);
                        sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.OS_Dividend.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.OS_Dividend.TDSAmount);
                        Row1 = (short)(Row1 + 1);
                    }

                    if (item.OS_Others != null && Conversion.Val(item.OS_Others.AmountOfInc) != 0d)
                    {
                        if (Row1 >= sprPTI_Sheet1.RowCount - 1)
                            sprPTI_Sheet1.RowCount += 1;
                        sprPTI_Sheet1.Cells[Row1, 0].Value = InvestAccNo;
                        sprPTI_Sheet1.Cells[Row1, 1].Text = busName;
                        sprPTI_Sheet1.Cells[Row1, 2].Text = busPAN;
                        sprPTI_Sheet1.Cells[Row1, 3].Text = "Others";
                        sprPTI_Sheet1.Cells[Row1, 5].Text = Conversions.ToString(item.OS_Others.AmountOfInc);
                        sprPTI_Sheet1.Cells[Row1, 7].Text = Conversions.ToString(item.OS_Others.NetIncomeLoss);
                        sprPTI_Sheet1.Cells[Row1, 8].Text = Conversions.ToString(item.OS_Others.TDSAmount);
                        Row1 = (short)(Row1 + 1);
                    }
                }
            }

            sprPTI_Change(null, null);

            // schedule IF 
            if (ITR3.ScheduleIF != null)
            {
                short rowIF = 0;
                if (ITR3.ScheduleIF.PartnerFirmDetails != null)
                {
                    foreach (var item in ITR3.ScheduleIF.PartnerFirmDetails)
                    {
                        if (ITR3.ScheduleIF.PartnerFirmDetails.Count >= sprSchIFPartenerDetail_Sheet1.RowCount - 1)
                            sprSchIFPartenerDetail_Sheet1.RowCount += 1;
                        sprSchIFPartenerDetail_Sheet1.Cells[rowIF, 0].Text = item.FirmName;
                        sprSchIFPartenerDetail_Sheet1.Cells[rowIF, 1].Text = item.FirmPAN;
                        sprSchIFPartenerDetail_Sheet1.Cells[rowIF, 2].Text = item.IsLiableToAudit;
                        sprSchIFPartenerDetail_Sheet1.Cells[rowIF, 3].Text = item.Sec92EFirmFlag;
                        sprSchIFPartenerDetail_Sheet1.Cells[rowIF, 4].Text = Conversions.ToString(Conversion.Val(item.ProfitSharePercent) / 100d);
                        sprSchIFPartenerDetail_Sheet1.Cells[rowIF, 5].Text = Conversions.ToString(item.ProfitShareAmt);
                        sprSchIFPartenerDetail_Sheet1.Cells[rowIF, 6].Text = Conversions.ToString(item.FirmCapBalOn31Mar);
                        rowIF = (short)(rowIF + 1);
                    }
                }

                txtTotalAmtOfShare.Text = Conversions.ToString(ITR3.ScheduleIF.TotalProfitShareAmt);
                txtCapitalBalance.Text = Conversions.ToString(ITR3.ScheduleIF.TotalFirmCapBalOn31Mar);
            }
        }
    }
}
