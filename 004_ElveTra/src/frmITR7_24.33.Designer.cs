using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private void GenerateSchedule_TR1_FA(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            if (sprITR2SchdTR_Sheet1.NonEmptyRowCount != 0)
            {
                ITR7.ScheduleTR1 = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTR1Json();
                ITR7.ScheduleTR1.ScheduleTR = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson>();
                var loopTo = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    var TRRow = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleTR1Json.ScheduleTRJson();
                    TRRow.CountryName = sprITR2SchdTR_Sheet1.Cells[i, 0].Text;
                    TRRow.CountryCode = sprITR2SchdTR_Sheet1.Cells[i, 1].Text;
                    TRRow.TaxIdentificationNo = Strings.Trim(sprITR2SchdTR_Sheet1.Cells[i, 2].Text);
                    TRRow.TaxPaidOutsideIndia = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 3].Value))));
                    TRRow.TaxReliefOutsideIndia = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value))));
                    TRRow.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[i, 5].Text;
                    ITR7.ScheduleTR1.ScheduleTR.Add(TRRow);
                }

                ITR7.ScheduleTR1.TotalTaxOutsideIndia = checked((long)Math.Round(Conversion.Val(txtTotTaxOnFSI.Text)));
                ITR7.ScheduleTR1.TaxReliefOutsideIndiaDTAA = checked((long)Math.Round(Conversion.Val(txtTotIncDTAAppl.Text)));
                ITR7.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = checked((long)Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text)));
                if (Operators.CompareString(cboTR.Text, "Yes", false) == 0)
                {
                    ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                    ITR7.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(txtTotalTaxRefund.Text);
                    ITR7.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
                }
                else
                {
                    ITR7.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
                }
            }

            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleFA = new BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleFAJson();
                if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DetailsForiegnBank = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsForiegnBankJson>();
                    var loopTo1 = sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo1; i++)
                    {
                        var FAARow = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsForiegnBankJson();
                        if (sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            FAARow.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FAARow.CountryName = sprSchITR2FAA_Sheet1.Cells[i, 0].Text;
                        }

                        FAARow.CountryCode = sprSchITR2FAA_Sheet1.Cells[i, 1].Text;
                        FAARow.Bankname = sprSchITR2FAA_Sheet1.Cells[i, 2].Text.Trim();
                        FAARow.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[i, 3].Text.Trim();
                        FAARow.ZipCode = sprSchITR2FAA_Sheet1.Cells[i, 4].Text;
                        FAARow.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[i, 5].Text;
                        FAARow.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[i, 6].Value);
                        if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text))
                        {
                            FAARow.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            FAARow.AccOpenDate = "";
                        }

                        FAARow.PeakBalanceDuringYear = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[i, 8].Value))));
                        FAARow.ClosingBalance = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[i, 9].Value))));
                        FAARow.IntrstAccured = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FAA_Sheet1.Cells[i, 10].Value))));
                        ITR7.ScheduleFA.DetailsForiegnBank.Add(FAARow);
                    }
                }

                if (sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DtlsForeignCustodialAcc = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DtlsForeignCustodialAccJson>();
                    var loopTo2 = sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo2; i++)
                    {
                        var FA2Row = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DtlsForeignCustodialAccJson();
                        if (sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            FA2Row.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FA2Row.CountryName = sprSchITR2FA2_Sheet1.Cells[i, 0].Text;
                        }

                        FA2Row.CountryCode = sprSchITR2FA2_Sheet1.Cells[i, 1].Text;
                        FA2Row.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[i, 2].Text.Trim();
                        FA2Row.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[i, 3].Text.Trim();
                        FA2Row.ZipCode = sprSchITR2FA2_Sheet1.Cells[i, 4].Text;
                        FA2Row.AccountNumber = sprSchITR2FA2_Sheet1.Cells[i, 5].Text;
                        FA2Row.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 6].Value);
                        if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text))
                        {
                            FA2Row.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[i, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            FA2Row.AccOpenDate = "";
                        }

                        FA2Row.PeakBalanceDuringPeriod = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[i, 8].Value))));
                        FA2Row.ClosingBalance = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[i, 9].Value))));
                        FA2Row.GrossAmtPaidCredited = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA2_Sheet1.Cells[i, 10].Value))));
                        FA2Row.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[i, 11].Value);
                        ITR7.ScheduleFA.DtlsForeignCustodialAcc.Add(FA2Row);
                    }
                }

                if (sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DtlsForeignEquityDebtInterest = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson>();
                    var loopTo3 = sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo3; i++)
                    {
                        var FA3Row = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DtlsForeignEquityDebtInterestJson();
                        if (sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            FA3Row.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FA3Row.CountryName = sprSchITR2FA3_Sheet1.Cells[i, 0].Text;
                        }

                        FA3Row.CountryCode = sprSchITR2FA3_Sheet1.Cells[i, 1].Text;
                        FA3Row.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 2].Text.Trim();
                        FA3Row.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 3].Text.Trim();
                        FA3Row.ZipCode = sprSchITR2FA3_Sheet1.Cells[i, 4].Text;
                        FA3Row.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[i, 5].Text;
                        if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text))
                        {
                            FA3Row.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            FA3Row.InterestAcquiringDate = "";
                        }

                        FA3Row.InitialValOfInvstmnt = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 7].Value))));
                        FA3Row.PeakBalanceDuringPeriod = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 8].Value))));
                        FA3Row.ClosingBalance = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 9].Value))));
                        FA3Row.TotGrossAmtPaidCredited = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 10].Value))));
                        FA3Row.TotGrossProceeds = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA3_Sheet1.Cells[i, 11].Value))));
                        ITR7.ScheduleFA.DtlsForeignEquityDebtInterest.Add(FA3Row);
                    }
                }

                if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DtlsForeignCashValueInsurance = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson>();
                    var loopTo4 = sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo4; i++)
                    {
                        var FA4Row = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DtlsForeignCashValueInsuranceJson();
                        if (sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            FA4Row.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FA4Row.CountryName = sprSchITR2FA4_Sheet1.Cells[i, 0].Text;
                        }

                        FA4Row.CountryCode = sprSchITR2FA4_Sheet1.Cells[i, 1].Text;
                        FA4Row.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[i, 2].Text.Trim();
                        FA4Row.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[i, 3].Text.Trim();
                        FA4Row.ZipCode = sprSchITR2FA4_Sheet1.Cells[i, 4].Text;
                        if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text))
                        {
                            FA4Row.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            FA4Row.ContractDate = "";
                        }

                        FA4Row.CashValOrSurrenderVal = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA4_Sheet1.Cells[i, 6].Value))));
                        FA4Row.TotGrossAmtPaidCredited = checked((long)Math.Round(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchITR2FA4_Sheet1.Cells[i, 7].Value))));
                        ITR7.ScheduleFA.DtlsForeignCashValueInsurance.Add(FA4Row);
                    }
                }

                if (sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DetailsFinancialInterest = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsFinancialInterestJson>();
                    var loopTo5 = sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo5; i++)
                    {
                        var FABRow = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsFinancialInterestJson();
                        if (sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            FABRow.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FABRow.CountryName = sprITR2SchFAB_Sheet1.Cells[i, 0].Text;
                        }

                        FABRow.CountryCode = sprITR2SchFAB_Sheet1.Cells[i, 1].Text;
                        FABRow.ZipCode = sprITR2SchFAB_Sheet1.Cells[i, 13].Text;
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[i, 2].Text, "", false) != 0)
                        {
                            FABRow.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 2].Text;
                        }

                        FABRow.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 3].Text;
                        FABRow.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[i, 4].Text;
                        FABRow.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 5].Value);
                        if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text))
                        {
                            FABRow.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[i, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            FABRow.DateHeld = "";
                        }

                        FABRow.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[i, 7].Value))));
                        FABRow.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[i, 8].Value))));
                        FABRow.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 9].Text);
                        FABRow.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAB_Sheet1.Cells[i, 10].Value))));
                        FABRow.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[i, 11].Value);
                        FABRow.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[i, 12].Text);
                        ITR7.ScheduleFA.DetailsFinancialInterest.Add(FABRow);
                    }
                }

                if (sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DetailsImmovableProperty = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsImmovablePropertyJson>();
                    var loopTo6 = sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo6; i++)
                    {
                        var FACRow = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsImmovablePropertyJson();
                        if (sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            FACRow.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FACRow.CountryName = sprITR2SchFAC_Sheet1.Cells[i, 0].Text;
                        }

                        FACRow.CountryCode = sprITR2SchFAC_Sheet1.Cells[i, 1].Text;
                        FACRow.ZipCode = sprITR2SchFAC_Sheet1.Cells[i, 11].Text;
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[i, 2].Text, "", false) != 0)
                        {
                            FACRow.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[i, 2].Text;
                        }

                        FACRow.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 3].Value);
                        if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text))
                        {
                            FACRow.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            FACRow.DateOfAcq = "";
                        }

                        FACRow.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[i, 5].Value))));
                        FACRow.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[i, 6].Value))));
                        FACRow.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 7].Text);
                        FACRow.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAC_Sheet1.Cells[i, 8].Value))));
                        FACRow.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[i, 9].Value);
                        FACRow.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[i, 10].Text);
                        ITR7.ScheduleFA.DetailsImmovableProperty.Add(FACRow);
                    }
                }

                if (sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DetailsOthAssets = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOthAssetsJson>();
                    var loopTo7 = sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo7; i++)
                    {
                        var FADRow = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOthAssetsJson();
                        if (sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            FADRow.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FADRow.CountryName = sprITR2SchFAD_Sheet1.Cells[i, 0].Text;
                        }

                        FADRow.CountryCode = sprITR2SchFAD_Sheet1.Cells[i, 1].Text;
                        FADRow.ZipCode = sprITR2SchFAD_Sheet1.Cells[i, 11].Text;
                        FADRow.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[i, 2].Text;
                        string OwnershipFAD = sprITR2SchFAD_Sheet1.Cells[i, 3].Text;
                        if (Operators.CompareString(OwnershipFAD, "Direct", false) != 0)
                        {
                            if (Operators.CompareString(OwnershipFAD, "Beneficial owner", false) == 0)
                            {
                                FADRow.Ownership = "BENEFICIAL_OWNER";
                            }
                            else if (Operators.CompareString(OwnershipFAD, "Beneficiary", false) == 0)
                            {
                                FADRow.Ownership = "BENIFICIARY";
                            }
                            else
                            {
                                FADRow.Ownership = "";
                            }
                        }
                        else
                        {
                            FADRow.Ownership = "DIRECT";
                        }

                        if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text))
                        {
                            FADRow.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[i, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            FADRow.DateOfAcq = "";
                        }

                        FADRow.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[i, 5].Value))));
                        FADRow.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[i, 6].Value))));
                        FADRow.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 7].Text);
                        FADRow.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAD_Sheet1.Cells[i, 8].Value))));
                        FADRow.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[i, 9].Value);
                        FADRow.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[i, 10].Text);
                        ITR7.ScheduleFA.DetailsOthAssets.Add(FADRow);
                    }
                }

                if (sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson>();
                    var loopTo8 = sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo8; i++)
                    {
                        var FAERow = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOfAccntsHvngSigningAuthJson();
                        if (sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Contains("-"))
                        {
                            FAERow.CountryName = sprITR2SchFAE_Sheet1.Cells[i, 10].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FAERow.CountryName = sprITR2SchFAE_Sheet1.Cells[i, 10].Text;
                        }

                        FAERow.CountryCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 11].Text);
                        FAERow.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 12].Text);
                        FAERow.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 0].Text);
                        FAERow.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 1].Text);
                        FAERow.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 2].Text);
                        FAERow.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 3].Text);
                        FAERow.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[i, 4].Value))));
                        if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[i, 5].Text, "Yes", false) == 0)
                        {
                            FAERow.IncAccuredTaxFlag = "Y";
                        }
                        else
                        {
                            FAERow.IncAccuredTaxFlag = "N";
                        }

                        FAERow.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[i, 6].Value))));
                        FAERow.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAE_Sheet1.Cells[i, 7].Value))));
                        FAERow.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[i, 8].Value);
                        FAERow.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[i, 9].Text);
                        ITR7.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(FAERow);
                    }
                }

                if (sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson>();
                    var loopTo9 = sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo9; i++)
                    {
                        var FAFRow = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOfTrustOutIndiaTrusteeJson();
                        if (sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            FAFRow.CountryName = sprITR2SchFAF_Sheet1.Cells[i, 0].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FAFRow.CountryName = sprITR2SchFAF_Sheet1.Cells[i, 0].Text;
                        }

                        FAFRow.CountryCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 1].Text);
                        FAFRow.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 16].Text);
                        FAFRow.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 2].Text);
                        FAFRow.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 3].Text);
                        FAFRow.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 4].Text);
                        FAFRow.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 5].Text);
                        FAFRow.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 6].Text);
                        FAFRow.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 7].Text);
                        FAFRow.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 8].Text);
                        FAFRow.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 9].Text);
                        if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text))
                        {
                            FAFRow.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[i, 10].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            FAFRow.DateHeld = "";
                        }

                        if (Operators.CompareString(Strings.UCase(sprITR2SchFAF_Sheet1.Cells[i, 11].Text), "YES", false) == 0)
                        {
                            FAFRow.IncDrvTaxFlag = "Y";
                        }
                        else
                        {
                            FAFRow.IncDrvTaxFlag = "N";
                        }

                        FAFRow.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAF_Sheet1.Cells[i, 12].Value))));
                        FAFRow.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAF_Sheet1.Cells[i, 13].Value))));
                        FAFRow.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[i, 14].Value);
                        FAFRow.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[i, 15].Text);
                        ITR7.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(FAFRow);
                    }
                }

                if (sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson>();
                    var loopTo10 = sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1;
                    for (i = 0; i <= loopTo10; i++)
                    {
                        var FAGRow = new BriteRex.API21.ITR7_24MainJson.ITR7Json.DetailsOfOthSourcesIncOutsideIndiaJson();
                        if (sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Contains("-"))
                        {
                            FAGRow.CountryName = sprITR2SchFAG_Sheet1.Cells[i, 0].Text.Split(Conversions.ToChar("-"))[0];
                        }
                        else
                        {
                            FAGRow.CountryName = sprITR2SchFAG_Sheet1.Cells[i, 0].Text;
                        }

                        FAGRow.CountryCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 1].Text);
                        FAGRow.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 10].Text);
                        FAGRow.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 2].Text);
                        FAGRow.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 3].Text);
                        FAGRow.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchFAG_Sheet1.Cells[i, 4].Value))));
                        FAGRow.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 5].Text);
                        if (Operators.CompareString(Strings.UCase(sprITR2SchFAG_Sheet1.Cells[i, 6].Text), "YES", false) == 0)
                        {
                            FAGRow.IncDrvTaxFlag = "Y";
                        }
                        else
                        {
                            FAGRow.IncDrvTaxFlag = "N";
                        }

                        FAGRow.IncOfferedAmt = Conversions.ToLong(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 7].Text));
                        FAGRow.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[i, 8].Value);
                        FAGRow.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[i, 9].Text);
                        ITR7.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(FAGRow);
                    }
                }
            }
        }
    }
}
