using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    partial class frmITR2U_24 : System.Windows.Forms.Form
    {
        private void GenerateScheduleFSITRFA5A(ref BriteRex.API21.ITR2U_24MainJson.ITRJson.ITR2Json ITR2)
        {
            {
                double TempIncFrmOutside;
                double TempTaxPaidOutside;
                double TempTaxPayableInd;
                double TempTaxReliefInd;
                string CN;
                string CNTemp;
                int i;
                short ctr = 0;
                double ScheduleAL1722 = 0d;
                if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleFSI = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson();
                    ITR2.ScheduleFSI.ScheduleFSIDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson>();
                    var loopTo = Conversions.ToShort(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1d);
                    for (ctr = 0; ctr <= loopTo; ctr++)
                    {
                        TempIncFrmOutside = 0d;
                        TempTaxPaidOutside = 0d;
                        TempTaxPayableInd = 0d;
                        TempTaxReliefInd = 0d;
                        if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[ctr, 0].Text, "", false) != 0 && Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[ctr, 9].Text, "", false) == 0)
                        {
                            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson ScheduleFSIDtls1 = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson();
                            ScheduleFSIDtls1.CountryName = sprITR2SchdFSI_Sheet1.Cells[ctr, 0].Text;
                            CN = sprITR2SchdFSI_Sheet1.Cells[ctr, 0].Text;
                            ScheduleFSIDtls1.CountryCodeExcludingIndia = sprITR2SchdFSI_Sheet1.Cells[ctr, 1].Text;
                            ScheduleFSIDtls1.TaxIdentificationNo = sprITR2SchdFSI_Sheet1.Cells[ctr, 2].Text;
                            sprITR2SchdFSI_Sheet1.Cells[ctr, 9].Text = "1";
                            int TempINC = 0;
                            var loopTo1 = Conversions.ToInteger(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1d);
                            for (i = ctr; i <= loopTo1; i++)
                            {
                                CNTemp = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                                if (Operators.CompareString(CN, CNTemp, false) == 0 && Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "Salary", false) == 0)
                                {
                                    TempINC = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                                    ScheduleFSIDtls1.IncFromSal = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                                    ScheduleFSIDtls1.IncFromSal.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value)));
                                    TempIncFrmOutside += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                                    ScheduleFSIDtls1.IncFromSal.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value)));
                                    TempTaxPaidOutside += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                                    ScheduleFSIDtls1.IncFromSal.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value)));
                                    TempTaxPayableInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                                    ScheduleFSIDtls1.IncFromSal.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value)));
                                    TempTaxReliefInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                                    ScheduleFSIDtls1.IncFromSal.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i, 8].Text;
                                    break;
                                }
                            }
                            if (TempINC == 0)
                            {
                                ScheduleFSIDtls1.IncFromSal = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                                ScheduleFSIDtls1.IncFromSal.IncFrmOutsideInd = 0L;
                                ScheduleFSIDtls1.IncFromSal.TaxPaidOutsideInd = 0L;
                                ScheduleFSIDtls1.IncFromSal.TaxPayableinInd = 0L;
                                ScheduleFSIDtls1.IncFromSal.TaxReliefinInd = 0L;
                                ScheduleFSIDtls1.IncFromSal.DTAAReliefUs90or90A = "";
                            }
                            TempINC = 0;
                            var loopTo2 = Conversions.ToInteger(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1d);
                            for (i = ctr; i <= loopTo2; i++)
                            {
                                CNTemp = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                                if (Operators.CompareString(CN, CNTemp, false) == 0 && Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "House Property", false) == 0)
                                {
                                    TempINC = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                                    ScheduleFSIDtls1.IncFromHP = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                                    ScheduleFSIDtls1.IncFromHP.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value)));
                                    TempIncFrmOutside += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                                    ScheduleFSIDtls1.IncFromHP.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value)));
                                    TempTaxPaidOutside += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                                    ScheduleFSIDtls1.IncFromHP.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value)));
                                    TempTaxPayableInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                                    ScheduleFSIDtls1.IncFromHP.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value)));
                                    TempTaxReliefInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                                    ScheduleFSIDtls1.IncFromHP.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i, 8].Text;
                                    break;
                                }
                            }
                            if (TempINC == 0)
                            {
                                ScheduleFSIDtls1.IncFromHP = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                                ScheduleFSIDtls1.IncFromHP.IncFrmOutsideInd = 0L;
                                ScheduleFSIDtls1.IncFromHP.TaxPaidOutsideInd = 0L;
                                ScheduleFSIDtls1.IncFromHP.TaxPayableinInd = 0L;
                                ScheduleFSIDtls1.IncFromHP.TaxReliefinInd = 0L;
                                ScheduleFSIDtls1.IncFromHP.DTAAReliefUs90or90A = "";
                            }
                            TempINC = 0;
                            var loopTo3 = Conversions.ToInteger(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1d);
                            for (i = ctr; i <= loopTo3; i++)
                            {
                                CNTemp = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                                if (Operators.CompareString(CN, CNTemp, false) == 0 && Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "Capital Gain", false) == 0)
                                {
                                    TempINC = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                                    ScheduleFSIDtls1.IncCapGain = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                                    ScheduleFSIDtls1.IncCapGain.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value)));
                                    TempIncFrmOutside += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                                    ScheduleFSIDtls1.IncCapGain.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value)));
                                    TempTaxPaidOutside += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                                    ScheduleFSIDtls1.IncCapGain.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value)));
                                    TempTaxPayableInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                                    ScheduleFSIDtls1.IncCapGain.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value)));
                                    TempTaxReliefInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                                    ScheduleFSIDtls1.IncCapGain.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i, 8].Text;
                                    break;
                                }
                            }
                            if (TempINC == 0)
                            {
                                ScheduleFSIDtls1.IncCapGain = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                                ScheduleFSIDtls1.IncCapGain.IncFrmOutsideInd = 0L;
                                ScheduleFSIDtls1.IncCapGain.TaxPaidOutsideInd = 0L;
                                ScheduleFSIDtls1.IncCapGain.TaxPayableinInd = 0L;
                                ScheduleFSIDtls1.IncCapGain.TaxReliefinInd = 0L;
                                ScheduleFSIDtls1.IncCapGain.DTAAReliefUs90or90A = "";
                            }
                            TempINC = 0;
                            var loopTo4 = Conversions.ToInteger(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1d);
                            for (i = ctr; i <= loopTo4; i++)
                            {
                                CNTemp = sprITR2SchdFSI_Sheet1.Cells[i, 0].Text;
                                if (Operators.CompareString(CN, CNTemp, false) == 0 && Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "Other Sources", false) == 0)
                                {
                                    TempINC = 1;
                                    sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                                    ScheduleFSIDtls1.IncOthSrc = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                                    ScheduleFSIDtls1.IncOthSrc.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value)));
                                    TempIncFrmOutside += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                                    ScheduleFSIDtls1.IncOthSrc.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value)));
                                    TempTaxPaidOutside += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                                    ScheduleFSIDtls1.IncOthSrc.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value)));
                                    TempTaxPayableInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                                    ScheduleFSIDtls1.IncOthSrc.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value)));
                                    TempTaxReliefInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                                    ScheduleFSIDtls1.IncOthSrc.DTAAReliefUs90or90A = sprITR2SchdFSI_Sheet1.Cells[i, 8].Text;
                                    break;
                                }
                            }
                            if (TempINC == 0)
                            {
                                ScheduleFSIDtls1.IncOthSrc = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                                ScheduleFSIDtls1.IncOthSrc.IncFrmOutsideInd = 0L;
                                ScheduleFSIDtls1.IncOthSrc.TaxPaidOutsideInd = 0L;
                                ScheduleFSIDtls1.IncOthSrc.TaxPayableinInd = 0L;
                                ScheduleFSIDtls1.IncOthSrc.TaxReliefinInd = 0L;
                                ScheduleFSIDtls1.IncOthSrc.DTAAReliefUs90or90A = "";
                            }
                            ScheduleFSIDtls1.TotalCountryWise = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJson();
                            ScheduleFSIDtls1.TotalCountryWise.IncFrmOutsideInd = Conversions.ToLong(Math.Round((double)TempIncFrmOutside));
                            ScheduleFSIDtls1.TotalCountryWise.TaxPaidOutsideInd = Conversions.ToLong(Math.Round((double)TempTaxPaidOutside));
                            ScheduleFSIDtls1.TotalCountryWise.TaxPayableinInd = Conversions.ToLong(Math.Round((double)TempTaxPayableInd));
                            ScheduleFSIDtls1.TotalCountryWise.TaxReliefinInd = Conversions.ToLong(Math.Round((double)TempTaxReliefInd));
                            ITR2.ScheduleFSI.ScheduleFSIDtls.Add(ScheduleFSIDtls1);
                        }
                    }
                }

                var loopTo5 = Conversions.ToShort(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1d);
                for (ctr = 0; ctr <= loopTo5; ctr++)
                {
                    sprITR2SchdFSI_Sheet1.Cells[ctr, 9].Text = "";
                }

                if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleTR1 = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleTR1Json();
                    ITR2.ScheduleTR1.ScheduleTR = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson>();
                    var loopTo6 = Conversions.ToShort(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1);
                    for (ctr = 0; ctr <= loopTo6; ctr++)
                    {
                        BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson ScheduleTR1 = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson();
                        ScheduleTR1.CountryName = sprITR2SchdTR_Sheet1.Cells[ctr, 0].Text;
                        ScheduleTR1.CountryCodeExcludingIndia = sprITR2SchdTR_Sheet1.Cells[ctr, 1].Text;
                        ScheduleTR1.TaxIdentificationNo = sprITR2SchdTR_Sheet1.Cells[ctr, 2].Text;
                        ScheduleTR1.TaxPaidOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[ctr, 3].Value)));
                        ScheduleTR1.TaxReliefOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[ctr, 4].Value)));
                        if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[ctr, 5].Text, "", false) != 0)
                        {
                            ScheduleTR1.ReliefClaimedUsSection = sprITR2SchdTR_Sheet1.Cells[ctr, 5].Text;
                        }

                        ITR2.ScheduleTR1.ScheduleTR.Add(ScheduleTR1);
                    }

                    ITR2.ScheduleTR1.TotalTaxPaidOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(txtTotTaxOnFSI.Text)));
                    ITR2.ScheduleTR1.TotalTaxReliefOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(txtTxReliefUS90A.Text)));
                    ITR2.ScheduleTR1.TaxReliefOutsideIndiaDTAA = Conversions.ToLong(Math.Round(Conversion.Val(txtTotIncDTAAppl.Text)));
                    ITR2.ScheduleTR1.TaxReliefOutsideIndiaNotDTAA = Conversions.ToLong(Math.Round(Conversion.Val(txtTotIncDTANotAppl.Text)));
                    if (Operators.CompareString(cboTR.Text, "Yes", false) == 0)
                    {
                        ITR2.ScheduleTR1.TaxPaidOutsideIndFlg = "YES";
                        ITR2.ScheduleTR1.AmtTaxRefunded = Conversions.ToLong(txtTotalTaxRefund.Text);
                        ITR2.ScheduleTR1.AssmtYrTaxRelief = txtTaxReliefAY.Text;
                    }
                    else if (Operators.CompareString(cboTR.Text, "No", false) == 0)
                    {
                        ITR2.ScheduleTR1.TaxPaidOutsideIndFlg = "NO";
                    }
                }

                if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAG_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleFA = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson();
                    if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR2.ScheduleFA.DetailsForiegnBank = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson>();
                        var loopTo7 = Conversions.ToShort(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1d);
                        for (ctr = 0; ctr <= loopTo7; ctr++)
                        {
                            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson DetailsForiegnBank = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson();
                            DetailsForiegnBank.CountryName = sprSchITR2FAA_Sheet1.Cells[ctr, 0].Text;
                            DetailsForiegnBank.CountryCodeExcludingIndia = sprSchITR2FAA_Sheet1.Cells[ctr, 1].Text;
                            DetailsForiegnBank.Bankname = sprSchITR2FAA_Sheet1.Cells[ctr, 2].Text.Trim();
                            DetailsForiegnBank.AddressOfBank = sprSchITR2FAA_Sheet1.Cells[ctr, 3].Text.Trim();
                            DetailsForiegnBank.ZipCode = sprSchITR2FAA_Sheet1.Cells[ctr, 4].Text;
                            DetailsForiegnBank.ForeignAccountNumber = sprSchITR2FAA_Sheet1.Cells[ctr, 5].Text;
                            DetailsForiegnBank.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[ctr, 6].Value);
                            if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[ctr, 7].Text))
                            {
                                DetailsForiegnBank.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[ctr, 7].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DetailsForiegnBank.AccOpenDate = "";
                            }

                            DetailsForiegnBank.PeakBalanceDuringYear = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[ctr, 8].Value)));
                            DetailsForiegnBank.ClosingBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[ctr, 9].Value)));
                            DetailsForiegnBank.IntrstAccured = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[ctr, 10].Value)));
                            ITR2.ScheduleFA.DetailsForiegnBank.Add(DetailsForiegnBank);
                        }
                    }

                    ITR2.ScheduleFA.DtlsForeignCustodialAcc = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson>();
                    var loopTo8 = Conversions.ToShort(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1d);
                    for (ctr = 0; ctr <= loopTo8; ctr++)
                    {
                        BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson DtlsForeignCustodialAcc = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson();
                        DtlsForeignCustodialAcc.CountryName = sprSchITR2FA2_Sheet1.Cells[ctr, 0].Text;
                        DtlsForeignCustodialAcc.CountryCodeExcludingIndia = sprSchITR2FA2_Sheet1.Cells[ctr, 1].Text;
                        DtlsForeignCustodialAcc.FinancialInstName = sprSchITR2FA2_Sheet1.Cells[ctr, 2].Text.Trim();
                        DtlsForeignCustodialAcc.FinancialInstAddress = sprSchITR2FA2_Sheet1.Cells[ctr, 3].Text.Trim();
                        DtlsForeignCustodialAcc.ZipCode = sprSchITR2FA2_Sheet1.Cells[ctr, 4].Text;
                        DtlsForeignCustodialAcc.AccountNumber = sprSchITR2FA2_Sheet1.Cells[ctr, 5].Text;
                        DtlsForeignCustodialAcc.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[ctr, 6].Value);
                        if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[ctr, 7].Text))
                        {
                            DtlsForeignCustodialAcc.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[ctr, 7].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            DtlsForeignCustodialAcc.AccOpenDate = "";
                        }

                        DtlsForeignCustodialAcc.PeakBalanceDuringPeriod = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[ctr, 8].Value)));
                        DtlsForeignCustodialAcc.ClosingBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[ctr, 9].Value)));
                        DtlsForeignCustodialAcc.GrossAmtPaidCredited = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[ctr, 10].Value)));
                        DtlsForeignCustodialAcc.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[ctr, 11].Value);
                        ITR2.ScheduleFA.DtlsForeignCustodialAcc.Add(DtlsForeignCustodialAcc);
                    }

                    if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR2.ScheduleFA.DtlsForeignEquityDebtInterest = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
                        var loopTo9 = Conversions.ToShort(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1d);
                        for (ctr = 0; ctr <= loopTo9; ctr++)
                        {
                            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson DtlsForeignEquityDebtInterest = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson();
                            DtlsForeignEquityDebtInterest.CountryName = sprSchITR2FA3_Sheet1.Cells[ctr, 0].Text;
                            DtlsForeignEquityDebtInterest.CountryCodeExcludingIndia = sprSchITR2FA3_Sheet1.Cells[ctr, 1].Text;
                            DtlsForeignEquityDebtInterest.NameOfEntity = sprSchITR2FA3_Sheet1.Cells[ctr, 2].Text.Trim();
                            DtlsForeignEquityDebtInterest.AddressOfEntity = sprSchITR2FA3_Sheet1.Cells[ctr, 3].Text.Trim();
                            DtlsForeignEquityDebtInterest.ZipCode = sprSchITR2FA3_Sheet1.Cells[ctr, 4].Text;
                            DtlsForeignEquityDebtInterest.NatureOfEntity = sprSchITR2FA3_Sheet1.Cells[ctr, 5].Text;
                            if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[ctr, 6].Text))
                            {
                                DtlsForeignEquityDebtInterest.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[ctr, 6].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DtlsForeignEquityDebtInterest.InterestAcquiringDate = "";
                            }

                            DtlsForeignEquityDebtInterest.InitialValOfInvstmnt = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[ctr, 7].Value)));
                            DtlsForeignEquityDebtInterest.PeakBalanceDuringPeriod = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[ctr, 8].Value)));
                            DtlsForeignEquityDebtInterest.ClosingBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[ctr, 9].Value)));
                            DtlsForeignEquityDebtInterest.TotGrossAmtPaidCredited = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[ctr, 10].Value)));
                            DtlsForeignEquityDebtInterest.TotGrossProceeds = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[ctr, 11].Value)));
                            ITR2.ScheduleFA.DtlsForeignEquityDebtInterest.Add(DtlsForeignEquityDebtInterest);
                        }
                    }

                    if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
                    {
                        ITR2.ScheduleFA.DtlsForeignCashValueInsurance = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
                        var loopTo10 = Conversions.ToShort(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1d);
                        for (ctr = 0; ctr <= loopTo10; ctr++)
                        {
                            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson DtlsForeignCashValueInsurance = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson();
                            DtlsForeignCashValueInsurance.CountryName = sprSchITR2FA4_Sheet1.Cells[ctr, 0].Text;
                            DtlsForeignCashValueInsurance.CountryCodeExcludingIndia = sprSchITR2FA4_Sheet1.Cells[ctr, 1].Text;
                            DtlsForeignCashValueInsurance.FinancialInstName = sprSchITR2FA4_Sheet1.Cells[ctr, 2].Text.Trim();
                            DtlsForeignCashValueInsurance.FinancialInstAddress = sprSchITR2FA4_Sheet1.Cells[ctr, 3].Text.Trim();
                            DtlsForeignCashValueInsurance.ZipCode = sprSchITR2FA4_Sheet1.Cells[ctr, 4].Text;
                            if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[ctr, 5].Text))
                            {
                                DtlsForeignCashValueInsurance.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[ctr, 5].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DtlsForeignCashValueInsurance.ContractDate = "";
                            }

                            DtlsForeignCashValueInsurance.CashValOrSurrenderVal = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[ctr, 6].Value)));
                            DtlsForeignCashValueInsurance.TotGrossAmtPaidCredited = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[ctr, 7].Value)));
                            ITR2.ScheduleFA.DtlsForeignCashValueInsurance.Add(DtlsForeignCashValueInsurance);
                        }
                    }

                    if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR2.ScheduleFA.DetailsFinancialInterest = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson>();
                        var loopTo11 = Conversions.ToShort(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1d);
                        for (ctr = 0; ctr <= loopTo11; ctr++)
                        {
                            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson DetailsFinancialInterest = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson();
                            DetailsFinancialInterest.CountryName = sprITR2SchFAB_Sheet1.Cells[ctr, 0].Text;
                            DetailsFinancialInterest.CountryCodeExcludingIndia = sprITR2SchFAB_Sheet1.Cells[ctr, 1].Text;
                            DetailsFinancialInterest.ZipCode = sprITR2SchFAB_Sheet1.Cells[ctr, 13].Text;
                            if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[ctr, 2].Text, "", false) != 0)
                            {
                                DetailsFinancialInterest.NatureOfEntity = sprITR2SchFAB_Sheet1.Cells[ctr, 2].Text.Trim();
                            }

                            DetailsFinancialInterest.NameOfEntity = sprITR2SchFAB_Sheet1.Cells[ctr, 3].Text;
                            DetailsFinancialInterest.AddressOfEntity = sprITR2SchFAB_Sheet1.Cells[ctr, 4].Text;
                            if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[ctr, 5].Text, "", false) != 0)
                            {
                                DetailsFinancialInterest.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[ctr, 5].Value);
                            }
                            else
                            {
                                DetailsFinancialInterest.NatureOfInt = "";
                            }

                            if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[ctr, 6].Text))
                            {
                                DetailsFinancialInterest.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[ctr, 6].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DetailsFinancialInterest.DateHeld = "";
                            }

                            DetailsFinancialInterest.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[ctr, 7].Value)));
                            DetailsFinancialInterest.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[ctr, 8].Value)));
                            DetailsFinancialInterest.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[ctr, 9].Text);
                            DetailsFinancialInterest.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[ctr, 10].Value)));
                            if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[ctr, 11].Text, "", false) != 0)
                            {
                                DetailsFinancialInterest.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[ctr, 11].Value);
                            }
                            else
                            {
                                DetailsFinancialInterest.IncTaxSch = "";
                            }

                            DetailsFinancialInterest.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[ctr, 12].Text.Trim());
                            ITR2.ScheduleFA.DetailsFinancialInterest.Add(DetailsFinancialInterest);
                        }
                    }

                    if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR2.ScheduleFA.DetailsImmovableProperty = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson>();
                        var loopTo12 = Conversions.ToShort(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1d);
                        for (ctr = 0; ctr <= loopTo12; ctr++)
                        {
                            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson DetailsImmovableProperty = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson();
                            DetailsImmovableProperty.CountryName = sprITR2SchFAC_Sheet1.Cells[ctr, 0].Text;
                            DetailsImmovableProperty.CountryCodeExcludingIndia = sprITR2SchFAC_Sheet1.Cells[ctr, 1].Text;
                            DetailsImmovableProperty.ZipCode = sprITR2SchFAC_Sheet1.Cells[ctr, 11].Text;
                            if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[ctr, 2].Text, "", false) != 0)
                            {
                                DetailsImmovableProperty.AddressOfProperty = sprITR2SchFAC_Sheet1.Cells[ctr, 2].Text;
                            }

                            if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[ctr, 3].Text, "", false) != 0)
                            {
                                DetailsImmovableProperty.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[ctr, 3].Value);
                            }
                            else
                            {
                                DetailsImmovableProperty.Ownership = "";
                            }

                            if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[ctr, 4].Text))
                            {
                                DetailsImmovableProperty.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[ctr, 4].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DetailsImmovableProperty.DateOfAcq = "";
                            }

                            DetailsImmovableProperty.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[ctr, 5].Value)));
                            DetailsImmovableProperty.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[ctr, 6].Value)));
                            DetailsImmovableProperty.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[ctr, 7].Text);
                            DetailsImmovableProperty.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[ctr, 8].Value)));
                            if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[ctr, 9].Text, "", false) != 0)
                            {
                                DetailsImmovableProperty.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[ctr, 9].Value);
                            }
                            else
                            {
                                DetailsImmovableProperty.IncTaxSch = "";
                            }

                            DetailsImmovableProperty.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[ctr, 10].Text);
                            ITR2.ScheduleFA.DetailsImmovableProperty.Add(DetailsImmovableProperty);
                        }
                    }

                    if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR2.ScheduleFA.DetailsOthAssets = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson>();
                        var loopTo13 = Conversions.ToShort(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1d);
                        for (ctr = 0; ctr <= loopTo13; ctr++)
                        {
                            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson DetailsOthAssets = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson();
                            DetailsOthAssets.CountryName = sprITR2SchFAD_Sheet1.Cells[ctr, 0].Text;
                            DetailsOthAssets.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[ctr, 1].Text);
                            DetailsOthAssets.ZipCode = sprITR2SchFAD_Sheet1.Cells[ctr, 11].Text;
                            DetailsOthAssets.NatureOfAsset = sprITR2SchFAD_Sheet1.Cells[ctr, 2].Text;
                            if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[ctr, 3].Text, "", false) != 0)
                            {
                                DetailsOthAssets.Ownership = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[ctr, 3].Value);
                            }
                            else
                            {
                                DetailsOthAssets.Ownership = "";
                            }

                            if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[ctr, 4].Text))
                            {
                                DetailsOthAssets.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[ctr, 4].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DetailsOthAssets.DateOfAcq = "";
                            }

                            DetailsOthAssets.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[ctr, 5].Value)));
                            DetailsOthAssets.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[ctr, 6].Value)));
                            DetailsOthAssets.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[ctr, 7].Text);
                            DetailsOthAssets.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[ctr, 8].Value)));
                            if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[ctr, 9].Text, "", false) != 0)
                            {
                                DetailsOthAssets.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[ctr, 9].Value);
                            }
                            else
                            {
                                DetailsOthAssets.IncTaxSch = "";
                            }

                            DetailsOthAssets.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[ctr, 10].Text);
                            ITR2.ScheduleFA.DetailsOthAssets.Add(DetailsOthAssets);
                        }
                    }

                    if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
                        var loopTo14 = Conversions.ToShort(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1d);
                        for (ctr = 0; ctr <= loopTo14; ctr++)
                        {
                            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson DetailsOfAccntsHvngSigningAuth = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson();
                            DetailsOfAccntsHvngSigningAuth.NameOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[ctr, 0].Text);
                            DetailsOfAccntsHvngSigningAuth.AddressOfInstitution = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[ctr, 1].Text);
                            DetailsOfAccntsHvngSigningAuth.CountryName = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[ctr, 10].Text);
                            DetailsOfAccntsHvngSigningAuth.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[ctr, 11].Text);
                            DetailsOfAccntsHvngSigningAuth.ZipCode = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[ctr, 12].Text);
                            DetailsOfAccntsHvngSigningAuth.NameMentionedInAccnt = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[ctr, 2].Text);
                            DetailsOfAccntsHvngSigningAuth.InstitutionAccountNumber = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[ctr, 3].Text);
                            DetailsOfAccntsHvngSigningAuth.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[ctr, 4].Value)));
                            if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[ctr, 5].Text, "", false) != 0)
                            {
                                DetailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[ctr, 5].Value);
                            }
                            else
                            {
                                DetailsOfAccntsHvngSigningAuth.IncAccuredTaxFlag = "N";
                            }

                            DetailsOfAccntsHvngSigningAuth.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[ctr, 6].Value)));
                            DetailsOfAccntsHvngSigningAuth.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[ctr, 7].Value)));
                            if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[ctr, 8].Text, "", false) != 0)
                            {
                                DetailsOfAccntsHvngSigningAuth.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[ctr, 8].Value);
                            }
                            else
                            {
                                DetailsOfAccntsHvngSigningAuth.IncOfferedSch = "";
                            }

                            DetailsOfAccntsHvngSigningAuth.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[ctr, 9].Text);
                            ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(DetailsOfAccntsHvngSigningAuth);
                        }
                    }

                    if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0)
                    {
                        ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
                        var loopTo15 = Conversions.ToShort(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1d);
                        for (ctr = 0; ctr <= loopTo15; ctr++)
                        {
                            BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson DetailsOfTrustOutIndiaTrustee = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson();
                            DetailsOfTrustOutIndiaTrustee.CountryName = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 0].Text);
                            DetailsOfTrustOutIndiaTrustee.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 1].Text);
                            DetailsOfTrustOutIndiaTrustee.ZipCode = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 16].Text);
                            DetailsOfTrustOutIndiaTrustee.NameOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 2].Text);
                            DetailsOfTrustOutIndiaTrustee.AddressOfTrust = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 3].Text);
                            DetailsOfTrustOutIndiaTrustee.NameOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 4].Text);
                            DetailsOfTrustOutIndiaTrustee.AddressOfOtherTrustees = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 5].Text);
                            DetailsOfTrustOutIndiaTrustee.NameOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 6].Text);
                            DetailsOfTrustOutIndiaTrustee.AddressOfSettlor = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 7].Text);
                            DetailsOfTrustOutIndiaTrustee.NameOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 8].Text);
                            DetailsOfTrustOutIndiaTrustee.AddressOfBeneficiaries = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 9].Text);
                            if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[ctr, 10].Text))
                            {
                                DetailsOfTrustOutIndiaTrustee.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[ctr, 10].Text).ToString("yyyy-MM-dd");
                            }
                            else
                            {
                                DetailsOfTrustOutIndiaTrustee.DateHeld = "";
                            }

                            if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[ctr, 11].Text, "", false) != 0)
                            {
                                DetailsOfTrustOutIndiaTrustee.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[ctr, 11].Value);
                            }
                            else
                            {
                                DetailsOfTrustOutIndiaTrustee.IncDrvTaxFlag = "N";
                            }

                            DetailsOfTrustOutIndiaTrustee.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[ctr, 12].Value)));
                            DetailsOfTrustOutIndiaTrustee.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[ctr, 13].Value)));
                            if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[ctr, 14].Text, "", false) != 0)
                            {
                                DetailsOfTrustOutIndiaTrustee.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[ctr, 14].Value);
                            }
                            else
                            {
                                DetailsOfTrustOutIndiaTrustee.IncOfferedSch = "";
                            }

                            DetailsOfTrustOutIndiaTrustee.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[ctr, 15].Text);
                            ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(DetailsOfTrustOutIndiaTrustee);
                        }
                    }

                    ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
                    var loopTo16 = Conversions.ToShort(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1d);
                    for (ctr = 0; ctr <= loopTo16; ctr++)
                    {
                        BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson DetailsOfOthSourcesIncOutsideIndia = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson();
                        DetailsOfOthSourcesIncOutsideIndia.CountryName = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[ctr, 0].Text);
                        DetailsOfOthSourcesIncOutsideIndia.CountryCodeExcludingIndia = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[ctr, 1].Text);
                        DetailsOfOthSourcesIncOutsideIndia.ZipCode = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[ctr, 10].Text);
                        DetailsOfOthSourcesIncOutsideIndia.NameOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[ctr, 2].Text);
                        DetailsOfOthSourcesIncOutsideIndia.AddressOfPerson = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[ctr, 3].Text);
                        DetailsOfOthSourcesIncOutsideIndia.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[ctr, 4].Value)));
                        DetailsOfOthSourcesIncOutsideIndia.NatureOfInc = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[ctr, 5].Text);
                        if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[ctr, 6].Text, "", false) != 0)
                        {
                            DetailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[ctr, 6].Value);
                        }
                        else
                        {
                            DetailsOfOthSourcesIncOutsideIndia.IncDrvTaxFlag = "N";
                        }

                        DetailsOfOthSourcesIncOutsideIndia.IncOfferedAmt = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[ctr, 7].Value)));
                        if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[ctr, 8].Text, "", false) != 0)
                        {
                            DetailsOfOthSourcesIncOutsideIndia.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[ctr, 8].Value);
                        }
                        else
                        {
                            DetailsOfOthSourcesIncOutsideIndia.IncOfferedSch = "";
                        }

                        DetailsOfOthSourcesIncOutsideIndia.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[ctr, 9].Text);
                        ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(DetailsOfOthSourcesIncOutsideIndia);
                    }
                }

                if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0)
                {
                    ITR2.Schedule5A2014 = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule5A2014Json();
                    ITR2.Schedule5A2014.NameOfSpouse = sprITR2Sch5A_Sheet1.Cells[0, 2].Text;
                    ITR2.Schedule5A2014.PANOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 2].Text;
                    ITR2.Schedule5A2014.AadhaarOfSpouse = sprITR2Sch5A_Sheet1.Cells[1, 4].Text;
                    ITR2.Schedule5A2014.HPHeadIncome = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
                    ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 2].Value)));
                    ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 3].Value)));
                    ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 4].Value)));
                    ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 5].Value)));
                    ITR2.Schedule5A2014.CapGainHeadIncome = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
                    ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 2].Value)));
                    ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 3].Value)));
                    ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 4].Value)));
                    ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 5].Value)));
                    ITR2.Schedule5A2014.OtherSourcesHeadIncome = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
                    ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 2].Value)));
                    ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 3].Value)));
                    ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 4].Value)));
                    ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 5].Value)));
                    ITR2.Schedule5A2014.TotalHeadIncome = new BriteRex.API21.ITR2U_24MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
                    ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 2].Value)));
                    ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 3].Value)));
                    ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 4].Value)));
                    ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 5].Value)));
                }

                var loopTo17 = Conversions.ToShort(sprSchAL17_Sheet1.NonEmptyRowCount - 1d);
                for (ctr = 0; ctr <= loopTo17; ctr++)
                {
                    ScheduleAL1722 += Conversion.Val(sprSchAL17_Sheet1.Cells[ctr, 1].Value);
                }

                if (Conversion.Val(txtBalanceTotalIncome.Text) > 5000000.0d | Conversion.Val(txtScheduleAL.Text) != 0.0d | ScheduleAL1722 != 0.0d | sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleAL = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleALJson();
                    ITR2.ScheduleAL.ImmovableDetails = new System.Collections.Generic.List<BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson>();
                    var loopTo18 = Conversions.ToShort(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1d);
                    for (ctr = 0; ctr <= loopTo18; ctr++)
                    {
                        BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson ImmovableDetails = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson();
                        ImmovableDetails.Description = sprImmovableAsset_Sheet1.Cells[ctr, 0].Text.Trim();
                        ImmovableDetails.AddressAL = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson.AddressALJson();
                        ImmovableDetails.AddressAL.ResidenceNo = sprImmovableAsset_Sheet1.Cells[ctr, 1].Text;
                        ImmovableDetails.AddressAL.ResidenceName = sprImmovableAsset_Sheet1.Cells[ctr, 2].Text;
                        ImmovableDetails.AddressAL.RoadOrStreet = sprImmovableAsset_Sheet1.Cells[ctr, 3].Text;
                        ImmovableDetails.AddressAL.LocalityOrArea = sprImmovableAsset_Sheet1.Cells[ctr, 4].Text;
                        ImmovableDetails.AddressAL.CityOrTownOrDistrict = sprImmovableAsset_Sheet1.Cells[ctr, 5].Text;
                        ImmovableDetails.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[ctr, 6].Text);
                        if (sprImmovableAsset_Sheet1.Cells[ctr, 7].Text.Contains("-"))
                        {
                            ImmovableDetails.AddressAL.CountryCode = Strings.Trim(Strings.Split(sprImmovableAsset_Sheet1.Cells[ctr, 7].Text, "-")[1]);
                            if (Operators.CompareString(Strings.Split(sprImmovableAsset_Sheet1.Cells[ctr, 7].Text, "-")[1], "91", false) != 0)
                            {
                                ImmovableDetails.AddressAL.ZipCode = sprImmovableAsset_Sheet1.Cells[ctr, 8].Text;
                            }
                            else
                            {
                                ImmovableDetails.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[ctr, 8].Text);
                            }
                        }
                        else
                        {
                            ImmovableDetails.AddressAL.CountryCode = "";
                            ImmovableDetails.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[ctr, 8].Text);
                        }

                        ImmovableDetails.Amount = Conversions.ToLong(sprImmovableAsset_Sheet1.Cells[ctr, 9].Text);

                        ITR2.ScheduleAL.ImmovableDetails.Add(ImmovableDetails);
                    }

                    ITR2.ScheduleAL.MovableAsset = new BriteRex.API21.ITR2U_24MainJson.ITRJson.ScheduleALJson.MovableAssetJson();
                    ITR2.ScheduleAL.MovableAsset.DepositsInBank = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[5, 1].Value)));
                    ITR2.ScheduleAL.MovableAsset.SharesAndSecurities = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[6, 1].Value)));
                    ITR2.ScheduleAL.MovableAsset.InsurancePolicies = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[7, 1].Value)));
                    ITR2.ScheduleAL.MovableAsset.LoansAndAdvancesGiven = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[8, 1].Value)));
                    ITR2.ScheduleAL.MovableAsset.CashInHand = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[9, 1].Value)));
                    ITR2.ScheduleAL.MovableAsset.JewelleryBullionEtc = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[1, 1].Value)));
                    ITR2.ScheduleAL.MovableAsset.ArchCollDrawPaintSulpArt = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[2, 1].Value)));
                    ITR2.ScheduleAL.MovableAsset.VehiclYachtsBoatsAircrafts = Conversions.ToLong(Math.Round(Conversion.Val(sprSchAL17_Sheet1.Cells[3, 1].Value)));
                    ITR2.ScheduleAL.LiabilityInRelatAssets = Conversions.ToLong(Math.Round(Conversion.Val(txtScheduleAL.Text)));
                }
            }
        }
    }
}
