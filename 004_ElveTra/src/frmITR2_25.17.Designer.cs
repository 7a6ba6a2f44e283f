using static BriteRex.API21.ITR2_25MainJson.ITRJson;
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Linq;
using System.Threading.Tasks;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic.Logging;
using Newtonsoft.Json;
using Formatting = Newtonsoft.Json.Formatting;
using Mysqlx.Crud;
using System.Runtime.CompilerServices;
using Microsoft.Office.Interop.Word;
using Task = System.Threading.Tasks.Task;

namespace ElveTra
{
public partial class frmITR2_25 : System.Windows.Forms.Form
{
    private void GenerateScheduleFSITRFA5A(ref BriteRex.API21.ITR2_25MainJson.ITRJson.ITR2Json ITR2)
    {
        double incDTaxReliefUS90 = 0d;
        double incDTotTaxRelInd = 0d;
        double incDTaxReliefUS90A = 0d;
        double incDTaxReliefDTA = 0;
        string country;
        string strcount;
        int i;
        int j;
        Int16 incFSIRow = 0;
        double incFSITaxRelief = 0;
        if (sprITR2SchdFSI_Sheet1.NonEmptyRowCount > 0)
        {
            ITR2.ScheduleFSI = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson();
            ITR2.ScheduleFSI.ScheduleFSIDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson>();
            for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
            {
                incDTaxReliefUS90 = 0d;
                incDTotTaxRelInd = 0d;
                incDTaxReliefUS90A = 0d;
                incDTaxReliefDTA = 0;
                strcount = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[incFSIRow, 9].Text);
                if (Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[incFSIRow, 0].Text, "", false) != 0 & Operators.CompareString(strcount, "", false) == 0)
                {
                    var scheduleFSIDtlsJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson();
                    scheduleFSIDtlsJson.CountryName = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[incFSIRow, 0].Text);
                    country = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[incFSIRow, 0].Text);
                    scheduleFSIDtlsJson.CountryCodeExcludingIndia = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[incFSIRow, 1].Text);
                    scheduleFSIDtlsJson.TaxIdentificationNo = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[incFSIRow, 2].Text);
                    sprITR2SchdFSI_Sheet1.Cells[incFSIRow, 9].Text = "1";
                    j = 0;
                    for (i = incFSIRow; i <= Conversions.ToInteger(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        strcount = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text);
                        if (Operators.CompareString(country, strcount, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "Salary", false) == 0)
                        {
                            j = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            scheduleFSIDtlsJson.IncFromSal = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            scheduleFSIDtlsJson.IncFromSal.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value)));
                            incDTaxReliefUS90A += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                            scheduleFSIDtlsJson.IncFromSal.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value)));
                            incDTaxReliefUS90 += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                            scheduleFSIDtlsJson.IncFromSal.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value)));
                            incDTotTaxRelInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                            scheduleFSIDtlsJson.IncFromSal.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value)));
                            incDTaxReliefDTA += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                            scheduleFSIDtlsJson.IncFromSal.DTAAReliefUs90or90A = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text);
                            break;
                        }
                    }
                    if (j == 0)
                    {
                        scheduleFSIDtlsJson.IncFromSal = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        scheduleFSIDtlsJson.IncFromSal.IncFrmOutsideInd = 0L;
                        scheduleFSIDtlsJson.IncFromSal.TaxPaidOutsideInd = 0L;
                        scheduleFSIDtlsJson.IncFromSal.TaxPayableinInd = 0L;
                        scheduleFSIDtlsJson.IncFromSal.TaxReliefinInd = 0L;
                        scheduleFSIDtlsJson.IncFromSal.DTAAReliefUs90or90A = "";
                    }
                    j = 0;
                    for (i = incFSIRow; i <= Conversions.ToInteger(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        strcount = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text);
                        if (Operators.CompareString(country, strcount, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "House Property", false) == 0)
                        {
                            j = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            scheduleFSIDtlsJson.IncFromHP = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            scheduleFSIDtlsJson.IncFromHP.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value)));
                            incDTaxReliefUS90A += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                            scheduleFSIDtlsJson.IncFromHP.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value)));
                            incDTaxReliefUS90 += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                            scheduleFSIDtlsJson.IncFromHP.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value)));
                            incDTotTaxRelInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                            scheduleFSIDtlsJson.IncFromHP.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value)));
                            incDTaxReliefDTA += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                            scheduleFSIDtlsJson.IncFromHP.DTAAReliefUs90or90A = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text);
                            break;
                        }
                    }
                    if (j == 0)
                    {
                        scheduleFSIDtlsJson.IncFromHP = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        scheduleFSIDtlsJson.IncFromHP.IncFrmOutsideInd = 0L;
                        scheduleFSIDtlsJson.IncFromHP.TaxPaidOutsideInd = 0L;
                        scheduleFSIDtlsJson.IncFromHP.TaxPayableinInd = 0L;
                        scheduleFSIDtlsJson.IncFromHP.TaxReliefinInd = 0L;
                        scheduleFSIDtlsJson.IncFromHP.DTAAReliefUs90or90A = "";
                    }
                    j = 0;
                    for (i = incFSIRow; i <= Conversions.ToInteger(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        strcount = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text);
                        if (Operators.CompareString(country, strcount, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "Capital Gain", false) == 0)
                        {
                            j = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            scheduleFSIDtlsJson.IncCapGain = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            scheduleFSIDtlsJson.IncCapGain.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value)));
                            incDTaxReliefUS90A += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                            scheduleFSIDtlsJson.IncCapGain.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value)));
                            incDTaxReliefUS90 += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                            scheduleFSIDtlsJson.IncCapGain.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value)));
                            incDTotTaxRelInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                            scheduleFSIDtlsJson.IncCapGain.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value)));
                            incDTaxReliefDTA += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                            scheduleFSIDtlsJson.IncCapGain.DTAAReliefUs90or90A = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text);
                            break;
                        }
                    }
                    if (j == 0)
                    {
                        scheduleFSIDtlsJson.IncCapGain = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        scheduleFSIDtlsJson.IncCapGain.IncFrmOutsideInd = 0L;
                        scheduleFSIDtlsJson.IncCapGain.TaxPaidOutsideInd = 0L;
                        scheduleFSIDtlsJson.IncCapGain.TaxPayableinInd = 0L;
                        scheduleFSIDtlsJson.IncCapGain.TaxReliefinInd = 0L;
                        scheduleFSIDtlsJson.IncCapGain.DTAAReliefUs90or90A = "";
                    }
                    j = 0;
                    for (i = incFSIRow; i <= Conversions.ToInteger(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); i++)
                    {
                        strcount = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[i, 0].Text);
                        if (Operators.CompareString(country, strcount, false) == 0 & Operators.CompareString(sprITR2SchdFSI_Sheet1.Cells[i, 3].Text, "Other Sources", false) == 0)
                        {
                            j = 1;
                            sprITR2SchdFSI_Sheet1.Cells[i, 9].Text = "1";
                            scheduleFSIDtlsJson.IncOthSrc = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                            scheduleFSIDtlsJson.IncOthSrc.IncFrmOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value)));
                            incDTaxReliefUS90A += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 4].Value);
                            scheduleFSIDtlsJson.IncOthSrc.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value)));
                            incDTaxReliefUS90 += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 5].Value);
                            scheduleFSIDtlsJson.IncOthSrc.TaxPayableinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value)));
                            incDTotTaxRelInd += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 6].Value);
                            scheduleFSIDtlsJson.IncOthSrc.TaxReliefinInd = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value)));
                            incDTaxReliefDTA += Conversion.Val(sprITR2SchdFSI_Sheet1.Cells[i, 7].Value);
                            scheduleFSIDtlsJson.IncOthSrc.DTAAReliefUs90or90A = Conversions.ToString(sprITR2SchdFSI_Sheet1.Cells[i, 8].Text);
                            break;
                        }
                    }
                    if (j == 0)
                    {
                        scheduleFSIDtlsJson.IncOthSrc = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.ScheduleFSIIncTypeJson();
                        scheduleFSIDtlsJson.IncOthSrc.IncFrmOutsideInd = 0L;
                        scheduleFSIDtlsJson.IncOthSrc.TaxPaidOutsideInd = 0L;
                        scheduleFSIDtlsJson.IncOthSrc.TaxPayableinInd = 0L;
                        scheduleFSIDtlsJson.IncOthSrc.TaxReliefinInd = 0L;
                        scheduleFSIDtlsJson.IncOthSrc.DTAAReliefUs90or90A = "";
                    }
                    scheduleFSIDtlsJson.TotalCountryWise = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFSIJson.ScheduleFSIDtlsJson.TotalScheduleFSIIncTypeJson();
                    scheduleFSIDtlsJson.TotalCountryWise.IncFrmOutsideInd = Conversions.ToLong(Math.Round(incDTaxReliefUS90A));
                    scheduleFSIDtlsJson.TotalCountryWise.TaxPaidOutsideInd = Conversions.ToLong(Math.Round(incDTaxReliefUS90));
                    scheduleFSIDtlsJson.TotalCountryWise.TaxPayableinInd = Conversions.ToLong(Math.Round(incDTotTaxRelInd));
                    scheduleFSIDtlsJson.TotalCountryWise.TaxReliefinInd = Conversions.ToLong(Math.Round(incDTaxReliefDTA));
                    ITR2.ScheduleFSI.ScheduleFSIDtls.Add(scheduleFSIDtlsJson);
                }
            }
        }

        for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprITR2SchdFSI_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
        {
            sprITR2SchdFSI_Sheet1.Cells[incFSIRow, 9].Text = "";
        }

        if (sprITR2SchdTR_Sheet1.NonEmptyRowCount > 0)
        {
            ITR2.ScheduleTR1 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleTR1Json();
            ITR2.ScheduleTR1.ScheduleTR = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson>();
            for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
            {
                var scheduleTRJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleTR1Json.ScheduleTRJson();
                scheduleTRJson.CountryName = Conversions.ToString(sprITR2SchdTR_Sheet1.Cells[incFSIRow, 0].Text);
                scheduleTRJson.CountryCodeExcludingIndia = Conversions.ToString(sprITR2SchdTR_Sheet1.Cells[incFSIRow, 1].Text);
                scheduleTRJson.TaxIdentificationNo = Conversions.ToString(sprITR2SchdTR_Sheet1.Cells[incFSIRow, 2].Text);
                scheduleTRJson.TaxPaidOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[incFSIRow, 3].Value)));
                scheduleTRJson.TaxReliefOutsideIndia = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchdTR_Sheet1.Cells[incFSIRow, 4].Value)));
                if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[incFSIRow, 5].Text, "", false) != 0)
                {
                    scheduleTRJson.ReliefClaimedUsSection = Conversions.ToString(sprITR2SchdTR_Sheet1.Cells[incFSIRow, 5].Text);
                }
                ITR2.ScheduleTR1.ScheduleTR.Add(scheduleTRJson);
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
        if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA3_Sheet1.NonEmptyRowCount > 0 | sprSchITR2FA2_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAB_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAC_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAD_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAE_Sheet1.NonEmptyRowCount > 0 | sprITR2SchFAF_Sheet1.NonEmptyRowCount > 0)
        {
            ITR2.ScheduleFA = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson();
            if (sprSchITR2FAA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleFA.DetailsForiegnBank = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson>();
                for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprSchITR2FAA_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                {
                    var detailsForiegnBankJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsForiegnBankJson();
                    detailsForiegnBankJson.CountryName = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 0].Text);
                    detailsForiegnBankJson.CountryCodeExcludingIndia = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 1].Text);
                    detailsForiegnBankJson.Bankname = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 2].Text.Trim());
                    detailsForiegnBankJson.AddressOfBank = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 3].Text.Trim());
                    detailsForiegnBankJson.ZipCode = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 4].Text);
                    detailsForiegnBankJson.ForeignAccountNumber = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 5].Text);
                    detailsForiegnBankJson.OwnerStatus = Conversions.ToString(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 6].Value);
                    if (Information.IsDate(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 7].Text))
                    {
                        detailsForiegnBankJson.AccOpenDate = Conversions.ToDate(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 7].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        detailsForiegnBankJson.AccOpenDate = "";
                    }
                    detailsForiegnBankJson.PeakBalanceDuringYear = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 8].Value)));
                    detailsForiegnBankJson.ClosingBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 9].Value)));
                    detailsForiegnBankJson.IntrstAccured = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FAA_Sheet1.Cells[incFSIRow, 10].Value)));
                    ITR2.ScheduleFA.DetailsForiegnBank.Add(detailsForiegnBankJson);
                }
            }
            ITR2.ScheduleFA.DtlsForeignCustodialAcc = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson>();
            {
                for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprSchITR2FA2_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                {
                    var dtlsForeignCustodialAccJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCustodialAccJson();
                    dtlsForeignCustodialAccJson.CountryName = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 0].Text);
                    dtlsForeignCustodialAccJson.CountryCodeExcludingIndia = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 1].Text);
                    dtlsForeignCustodialAccJson.FinancialInstName = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 2].Text.Trim());
                    dtlsForeignCustodialAccJson.FinancialInstAddress = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 3].Text.Trim());
                    dtlsForeignCustodialAccJson.ZipCode = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 4].Text);
                    dtlsForeignCustodialAccJson.AccountNumber = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 5].Text);
                    dtlsForeignCustodialAccJson.Status = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 6].Value);
                    if (Information.IsDate(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 7].Text))
                    {
                        dtlsForeignCustodialAccJson.AccOpenDate = Conversions.ToDate(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 7].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        dtlsForeignCustodialAccJson.AccOpenDate = "";
                    }
                    dtlsForeignCustodialAccJson.PeakBalanceDuringPeriod = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 8].Value)));
                    dtlsForeignCustodialAccJson.ClosingBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 9].Value)));
                    dtlsForeignCustodialAccJson.GrossAmtPaidCredited = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 10].Value)));
                    dtlsForeignCustodialAccJson.NatureOfAmount = Conversions.ToString(sprSchITR2FA2_Sheet1.Cells[incFSIRow, 11].Value);
                    ITR2.ScheduleFA.DtlsForeignCustodialAcc.Add(dtlsForeignCustodialAccJson);
                }
                if (sprSchITR2FA3_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DtlsForeignEquityDebtInterest = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson>();
                    for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprSchITR2FA3_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                    {
                        var dtlsForeignEquityDebtInterestJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignEquityDebtInterestJson();
                        dtlsForeignEquityDebtInterestJson.CountryName = Conversions.ToString(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 0].Text);
                        dtlsForeignEquityDebtInterestJson.CountryCodeExcludingIndia = Conversions.ToString(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 1].Text);
                        dtlsForeignEquityDebtInterestJson.NameOfEntity = Conversions.ToString(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 2].Text.Trim());
                        dtlsForeignEquityDebtInterestJson.AddressOfEntity = Conversions.ToString(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 3].Text.Trim());
                        dtlsForeignEquityDebtInterestJson.ZipCode = Conversions.ToString(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 4].Text);
                        dtlsForeignEquityDebtInterestJson.NatureOfEntity = Conversions.ToString(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 5].Text);
                        if (Information.IsDate(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 6].Text))
                        {
                            dtlsForeignEquityDebtInterestJson.InterestAcquiringDate = Conversions.ToDate(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            dtlsForeignEquityDebtInterestJson.InterestAcquiringDate = "";
                        }
                        dtlsForeignEquityDebtInterestJson.InitialValOfInvstmnt = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 7].Value)));
                        dtlsForeignEquityDebtInterestJson.PeakBalanceDuringPeriod = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 8].Value)));
                        dtlsForeignEquityDebtInterestJson.ClosingBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 9].Value)));
                        dtlsForeignEquityDebtInterestJson.TotGrossAmtPaidCredited = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 10].Value)));
                        dtlsForeignEquityDebtInterestJson.TotGrossProceeds = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA3_Sheet1.Cells[incFSIRow, 11].Value)));
                        ITR2.ScheduleFA.DtlsForeignEquityDebtInterest.Add(dtlsForeignEquityDebtInterestJson);
                    }
                }
                if (sprSchITR2FA4_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleFA.DtlsForeignCashValueInsurance = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson>();
                    for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprSchITR2FA4_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                    {
                        var dtlsForeignCashValueInsuranceJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DtlsForeignCashValueInsuranceJson();
                        dtlsForeignCashValueInsuranceJson.CountryName = Conversions.ToString(sprSchITR2FA4_Sheet1.Cells[incFSIRow, 0].Text);
                        dtlsForeignCashValueInsuranceJson.CountryCodeExcludingIndia = Conversions.ToString(sprSchITR2FA4_Sheet1.Cells[incFSIRow, 1].Text);
                        dtlsForeignCashValueInsuranceJson.FinancialInstName = Conversions.ToString(sprSchITR2FA4_Sheet1.Cells[incFSIRow, 2].Text.Trim());
                        dtlsForeignCashValueInsuranceJson.FinancialInstAddress = Conversions.ToString(sprSchITR2FA4_Sheet1.Cells[incFSIRow, 3].Text.Trim());
                        dtlsForeignCashValueInsuranceJson.ZipCode = Conversions.ToString(sprSchITR2FA4_Sheet1.Cells[incFSIRow, 4].Text);
                        if (Information.IsDate(sprSchITR2FA4_Sheet1.Cells[incFSIRow, 5].Text))
                        {
                            dtlsForeignCashValueInsuranceJson.ContractDate = Conversions.ToDate(sprSchITR2FA4_Sheet1.Cells[incFSIRow, 5].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            dtlsForeignCashValueInsuranceJson.ContractDate = "";
                        }
                        dtlsForeignCashValueInsuranceJson.CashValOrSurrenderVal = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[incFSIRow, 6].Value)));
                        dtlsForeignCashValueInsuranceJson.TotGrossAmtPaidCredited = Conversions.ToLong(Math.Round(Conversion.Val(sprSchITR2FA4_Sheet1.Cells[incFSIRow, 7].Value)));
                        ITR2.ScheduleFA.DtlsForeignCashValueInsurance.Add(dtlsForeignCashValueInsuranceJson);
                    }
                }
                if (sprITR2SchFAB_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsFinancialInterest = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson>();
                    for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprITR2SchFAB_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                    {
                        var detailsFinancialInterestJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsFinancialInterestJson();
                        detailsFinancialInterestJson.CountryName = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 0].Text);
                        detailsFinancialInterestJson.CountryCodeExcludingIndia = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 1].Text);
                        detailsFinancialInterestJson.ZipCode = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 13].Text);
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 2].Text, "", false) != 0)
                        {
                            detailsFinancialInterestJson.NatureOfEntity = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 2].Text.Trim());
                        }
                        detailsFinancialInterestJson.NameOfEntity = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 3].Text);
                        detailsFinancialInterestJson.AddressOfEntity = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 4].Text);
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 5].Text, "", false) != 0)
                        {
                            detailsFinancialInterestJson.NatureOfInt = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 5].Value);
                        }
                        else
                        {
                            detailsFinancialInterestJson.NatureOfInt = "";
                        }
                        if (Information.IsDate(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 6].Text))
                        {
                            detailsFinancialInterestJson.DateHeld = Conversions.ToDate(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 6].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            detailsFinancialInterestJson.DateHeld = "";
                        }
                        detailsFinancialInterestJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 7].Value)));
                        detailsFinancialInterestJson.IncFromInt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 8].Value)));
                        detailsFinancialInterestJson.NatureOfInc = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 9].Text);
                        detailsFinancialInterestJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 10].Value)));
                        if (Operators.CompareString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 11].Text, "", false) != 0)
                        {
                            detailsFinancialInterestJson.IncTaxSch = Conversions.ToString(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 11].Value);
                        }
                        else
                        {
                            detailsFinancialInterestJson.IncTaxSch = "";
                        }
                        detailsFinancialInterestJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAB_Sheet1.Cells[incFSIRow, 12].Text.Trim());
                        ITR2.ScheduleFA.DetailsFinancialInterest.Add(detailsFinancialInterestJson);
                    }
                }
                if (sprITR2SchFAC_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsImmovableProperty = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson>();
                    for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprITR2SchFAC_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                    {
                        var detailsImmovablePropertyJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsImmovablePropertyJson();
                        detailsImmovablePropertyJson.CountryName = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 0].Text);
                        detailsImmovablePropertyJson.CountryCodeExcludingIndia = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 1].Text);
                        detailsImmovablePropertyJson.ZipCode = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 11].Text);
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 2].Text, "", false) != 0)
                        {
                            detailsImmovablePropertyJson.AddressOfProperty = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 2].Text);
                        }
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 3].Text, "", false) != 0)
                        {
                            detailsImmovablePropertyJson.Ownership = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 3].Value);
                        }
                        else
                        {
                            detailsImmovablePropertyJson.Ownership = "";
                        }
                        if (Information.IsDate(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 4].Text))
                        {
                            detailsImmovablePropertyJson.DateOfAcq = Conversions.ToDate(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            detailsImmovablePropertyJson.DateOfAcq = "";
                        }
                        detailsImmovablePropertyJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 5].Value)));
                        detailsImmovablePropertyJson.IncDrvProperty = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 6].Value)));
                        detailsImmovablePropertyJson.NatureOfInc = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 7].Text);
                        detailsImmovablePropertyJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 8].Value)));
                        if (Operators.CompareString(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 9].Text, "", false) != 0)
                        {
                            detailsImmovablePropertyJson.IncTaxSch = Conversions.ToString(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 9].Value);
                        }
                        else
                        {
                            detailsImmovablePropertyJson.IncTaxSch = "";
                        }
                        detailsImmovablePropertyJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAC_Sheet1.Cells[incFSIRow, 10].Text);
                        ITR2.ScheduleFA.DetailsImmovableProperty.Add(detailsImmovablePropertyJson);
                    }
                }
                if (sprITR2SchFAD_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsOthAssets = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson>();
                    for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprITR2SchFAD_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                    {
                        var detailsOthAssetsJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOthAssetsJson();
                        detailsOthAssetsJson.CountryName = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 0].Text);
                        detailsOthAssetsJson.CountryCodeExcludingIndia = Conversions.ToString(Strings.Trim(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 1].Text));
                        detailsOthAssetsJson.ZipCode = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 11].Text);
                        detailsOthAssetsJson.NatureOfAsset = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 2].Text);
                        if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 3].Text, "", false) != 0)
                        {
                            detailsOthAssetsJson.Ownership = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 3].Value);
                        }
                        else
                        {
                            detailsOthAssetsJson.Ownership = "";
                        }
                        if (Information.IsDate(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 4].Text))
                        {
                            detailsOthAssetsJson.DateOfAcq = Conversions.ToDate(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 4].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            detailsOthAssetsJson.DateOfAcq = "";
                        }
                        detailsOthAssetsJson.TotalInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 5].Value)));
                        detailsOthAssetsJson.IncDrvAsset = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 6].Value)));
                        detailsOthAssetsJson.NatureOfInc = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 7].Text);
                        detailsOthAssetsJson.IncTaxAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 8].Value)));
                        if (Operators.CompareString(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 9].Text, "", false) != 0)
                        {
                            detailsOthAssetsJson.IncTaxSch = Conversions.ToString(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 9].Value);
                        }
                        else
                        {
                            detailsOthAssetsJson.IncTaxSch = "";
                        }
                        detailsOthAssetsJson.IncTaxSchNo = Strings.Trim(sprITR2SchFAD_Sheet1.Cells[incFSIRow, 10].Text);
                        ITR2.ScheduleFA.DetailsOthAssets.Add(detailsOthAssetsJson);
                    }
                }
                if (sprITR2SchFAE_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson>();
                    for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprITR2SchFAE_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                    {
                        var detailsOfAccntsHvngSigningAuthJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOfAccntsHvngSigningAuthJson();
                        detailsOfAccntsHvngSigningAuthJson.NameOfInstitution = Conversions.ToString(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 0].Text));
                        detailsOfAccntsHvngSigningAuthJson.AddressOfInstitution = Conversions.ToString(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 1].Text));
                        detailsOfAccntsHvngSigningAuthJson.CountryName = Conversions.ToString(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 10].Text));
                        detailsOfAccntsHvngSigningAuthJson.CountryCodeExcludingIndia = Conversions.ToString(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 11].Text));
                        detailsOfAccntsHvngSigningAuthJson.ZipCode = Conversions.ToString(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 12].Text));
                        detailsOfAccntsHvngSigningAuthJson.NameMentionedInAccnt = Conversions.ToString(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 2].Text));
                        detailsOfAccntsHvngSigningAuthJson.InstitutionAccountNumber = Conversions.ToString(Strings.Trim(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 3].Text));
                        detailsOfAccntsHvngSigningAuthJson.PeakBalanceOrInvestment = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 4].Value)));
                        if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 5].Text, "", false) != 0)
                        {
                            detailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 5].Value);
                        }
                        else
                        {
                            detailsOfAccntsHvngSigningAuthJson.IncAccuredTaxFlag = "N";
                        }
                        detailsOfAccntsHvngSigningAuthJson.IncAccuredInAcc = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 6].Value)));
                        detailsOfAccntsHvngSigningAuthJson.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 7].Value)));
                        if (Operators.CompareString(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 8].Text, "", false) != 0)
                        {
                            detailsOfAccntsHvngSigningAuthJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 8].Value);
                        }
                        else
                        {
                            detailsOfAccntsHvngSigningAuthJson.IncOfferedSch = "";
                        }
                        detailsOfAccntsHvngSigningAuthJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAE_Sheet1.Cells[incFSIRow, 9].Text);
                        ITR2.ScheduleFA.DetailsOfAccntsHvngSigningAuth.Add(detailsOfAccntsHvngSigningAuthJson);
                    }
                }
                if (sprITR2SchFAF_Sheet1.NonEmptyRowCount != 0)
                {
                    ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson>();
                    for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprITR2SchFAF_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                    {
                        var detailsOfTrustOutIndiaTrusteeJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOfTrustOutIndiaTrusteeJson();
                        detailsOfTrustOutIndiaTrusteeJson.CountryName = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 0].Text));
                        detailsOfTrustOutIndiaTrusteeJson.CountryCodeExcludingIndia = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 1].Text));
                        detailsOfTrustOutIndiaTrusteeJson.ZipCode = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 16].Text));
                        detailsOfTrustOutIndiaTrusteeJson.NameOfTrust = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 2].Text));
                        detailsOfTrustOutIndiaTrusteeJson.AddressOfTrust = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 3].Text));
                        detailsOfTrustOutIndiaTrusteeJson.NameOfOtherTrustees = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 4].Text));
                        detailsOfTrustOutIndiaTrusteeJson.AddressOfOtherTrustees = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 5].Text));
                        detailsOfTrustOutIndiaTrusteeJson.NameOfSettlor = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 6].Text));
                        detailsOfTrustOutIndiaTrusteeJson.AddressOfSettlor = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 7].Text));
                        detailsOfTrustOutIndiaTrusteeJson.NameOfBeneficiaries = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 8].Text));
                        detailsOfTrustOutIndiaTrusteeJson.AddressOfBeneficiaries = Conversions.ToString(Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 9].Text));
                        if (Information.IsDate(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 10].Text))
                        {
                            detailsOfTrustOutIndiaTrusteeJson.DateHeld = Conversions.ToDate(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 10].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            detailsOfTrustOutIndiaTrusteeJson.DateHeld = "";
                        }
                        if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 11].Text, "", false) != 0)
                        {
                            detailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 11].Value);
                        }
                        else
                        {
                            detailsOfTrustOutIndiaTrusteeJson.IncDrvTaxFlag = "N";
                        }
                        detailsOfTrustOutIndiaTrusteeJson.IncDrvFromTrust = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 12].Value)));
                        detailsOfTrustOutIndiaTrusteeJson.IncOfferedAmt = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 13].Value)));
                        if (Operators.CompareString(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 14].Text, "", false) != 0)
                        {
                            detailsOfTrustOutIndiaTrusteeJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 14].Value);
                        }
                        else
                        {
                            detailsOfTrustOutIndiaTrusteeJson.IncOfferedSch = "";
                        }
                        detailsOfTrustOutIndiaTrusteeJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAF_Sheet1.Cells[incFSIRow, 15].Text);
                        ITR2.ScheduleFA.DetailsOfTrustOutIndiaTrustee.Add(detailsOfTrustOutIndiaTrusteeJson);
                    }
                }
                ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson>();
                {
                    for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprITR2SchFAG_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
                    {
                        var detailsOfOthSourcesIncOutsideIndiaJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleFAJson.DetailsOfOthSourcesIncOutsideIndiaJson();
                        detailsOfOthSourcesIncOutsideIndiaJson.CountryName = Conversions.ToString(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 0].Text));
                        detailsOfOthSourcesIncOutsideIndiaJson.CountryCodeExcludingIndia = Conversions.ToString(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 1].Text));
                        detailsOfOthSourcesIncOutsideIndiaJson.ZipCode = Conversions.ToString(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 10].Text));
                        detailsOfOthSourcesIncOutsideIndiaJson.NameOfPerson = Conversions.ToString(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 2].Text));
                        detailsOfOthSourcesIncOutsideIndiaJson.AddressOfPerson = Conversions.ToString(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 3].Text));
                        detailsOfOthSourcesIncOutsideIndiaJson.IncDerived = Conversions.ToLong(Conversions.ToString(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 4].Value)));
                        detailsOfOthSourcesIncOutsideIndiaJson.NatureOfInc = Conversions.ToString(Strings.Trim(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 5].Text));
                        if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 6].Text, "", false) != 0)
                        {
                            detailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 6].Value);
                        }
                        else
                        {
                            detailsOfOthSourcesIncOutsideIndiaJson.IncDrvTaxFlag = "N";
                        }
                        detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedAmt = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 7].Value)));
                        if (Operators.CompareString(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 8].Text, "", false) != 0)
                        {
                            detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSch = Conversions.ToString(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 8].Value);
                        }
                        else
                        {
                            detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSch = "";
                        }
                        detailsOfOthSourcesIncOutsideIndiaJson.IncOfferedSchNo = Strings.Trim(sprITR2SchFAG_Sheet1.Cells[incFSIRow, 9].Text);
                        ITR2.ScheduleFA.DetailsOfOthSourcesIncOutsideIndia.Add(detailsOfOthSourcesIncOutsideIndiaJson);
                    }
                }
            }
        }

        if (Operators.CompareString(cboSch5A.Text, "Yes", false) == 0)
        {
            ITR2.Schedule5A2014 = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule5A2014Json();
            ITR2.Schedule5A2014.NameOfSpouse = Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[0, 2].Text);
            ITR2.Schedule5A2014.PANOfSpouse = Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[1, 2].Text);
            ITR2.Schedule5A2014.AadhaarOfSpouse = Conversions.ToString(sprITR2Sch5A_Sheet1.Cells[1, 4].Text);

            ITR2.Schedule5A2014.HPHeadIncome = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.HPHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 2].Value)));
            ITR2.Schedule5A2014.HPHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 3].Value)));
            ITR2.Schedule5A2014.HPHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 4].Value)));
            ITR2.Schedule5A2014.HPHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[3, 5].Value)));

            ITR2.Schedule5A2014.CapGainHeadIncome = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.CapGainHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 2].Value)));
            ITR2.Schedule5A2014.CapGainHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 3].Value)));
            ITR2.Schedule5A2014.CapGainHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 4].Value)));
            ITR2.Schedule5A2014.CapGainHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[4, 5].Value)));

            ITR2.Schedule5A2014.OtherSourcesHeadIncome = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 2].Value)));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 3].Value)));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 4].Value)));
            ITR2.Schedule5A2014.OtherSourcesHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[5, 5].Value)));

            ITR2.Schedule5A2014.TotalHeadIncome = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule5A2014Json.Sch5AIncTypeJson();
            ITR2.Schedule5A2014.TotalHeadIncome.IncRecvdUndHead = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 2].Value)));
            ITR2.Schedule5A2014.TotalHeadIncome.AmtApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 3].Value)));
            ITR2.Schedule5A2014.TotalHeadIncome.AmtTDSDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 4].Value)));
            ITR2.Schedule5A2014.TotalHeadIncome.TDSApprndOfSpouse = Conversions.ToLong(Math.Round(Conversion.Val(sprITR2Sch5A_Sheet1.Cells[6, 5].Value)));
        }





        //*************For Schedule AL ***************


        for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprSchAL17_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
        {
            incFSITaxRelief += Conversion.Val(sprSchAL17_Sheet1.Cells[incFSIRow, 1].Value);
        }

        if (Conversion.Val(txtBalanceTotalIncome.Text) > 5000000 | (Conversion.Val(txtScheduleAL.Text) != 0d | incFSITaxRelief != 0d) | sprImmovableAsset_Sheet1.NonEmptyRowCount > 0)
        {

            ITR2.ScheduleAL = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleALJson();
            ITR2.ScheduleAL.ImmovableDetails = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson>();
            for (incFSIRow = 0; incFSIRow <= Conversions.ToShort(sprImmovableAsset_Sheet1.NonEmptyRowCount - 1); incFSIRow++)
            {
                var immovableDetailsJson = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson();
                immovableDetailsJson.Description = Strings.Trim(sprImmovableAsset_Sheet1.Cells[incFSIRow, 0].Text);
                immovableDetailsJson.AddressAL = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleALJson.ImmovableDetailsJson.AddressALJson();
                immovableDetailsJson.AddressAL.ResidenceNo = Conversions.ToString(sprImmovableAsset_Sheet1.Cells[incFSIRow, 1].Text);
                immovableDetailsJson.AddressAL.ResidenceName = Conversions.ToString(sprImmovableAsset_Sheet1.Cells[incFSIRow, 2].Text);
                immovableDetailsJson.AddressAL.RoadOrStreet = Conversions.ToString(sprImmovableAsset_Sheet1.Cells[incFSIRow, 3].Text);
                immovableDetailsJson.AddressAL.LocalityOrArea = Conversions.ToString(sprImmovableAsset_Sheet1.Cells[incFSIRow, 4].Text);
                immovableDetailsJson.AddressAL.CityOrTownOrDistrict = Conversions.ToString(sprImmovableAsset_Sheet1.Cells[incFSIRow, 5].Text);
                immovableDetailsJson.AddressAL.StateCode = TPITRMod1.EncodeState(sprImmovableAsset_Sheet1.Cells[incFSIRow, 6].Text);

                if (sprImmovableAsset_Sheet1.Cells[incFSIRow, 7].Text.Contains("-"))
                {
                    immovableDetailsJson.AddressAL.CountryCode = Strings.Trim(Strings.Split(sprImmovableAsset_Sheet1.Cells[incFSIRow, 7].Text, "-")[1]);
                    if (Operators.CompareString((Strings.Split(sprImmovableAsset_Sheet1.Cells[incFSIRow, 7].Text, "-"))[1], "91", false) != 0)
                    {
                        immovableDetailsJson.AddressAL.ZipCode = Conversions.ToString(sprImmovableAsset_Sheet1.Cells[incFSIRow, 8].Text);
                    }
                    else
                    {
                        immovableDetailsJson.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[incFSIRow, 8].Text);
                    }
                }
                else
                {
                    immovableDetailsJson.AddressAL.CountryCode = "";
                    immovableDetailsJson.AddressAL.PinCode = Conversions.ToInteger(sprImmovableAsset_Sheet1.Cells[incFSIRow, 8].Text);
                }
                immovableDetailsJson.Amount = Conversions.ToLong(sprImmovableAsset_Sheet1.Cells[incFSIRow, 9].Text);
                ITR2.ScheduleAL.ImmovableDetails.Add(immovableDetailsJson);
            }
            ITR2.ScheduleAL.MovableAsset = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleALJson.MovableAssetJson();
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
