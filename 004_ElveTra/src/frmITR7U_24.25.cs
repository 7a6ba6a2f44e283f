#region Class
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;
using ElveTra;
using BriteRex.API21;
using Newtonsoft.Json;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Xml.Serialization;
using Newtonsoft.Json.Linq;
using ElvaTec;
using OpenQA.Selenium;
using FarPoint.CalcEngine;
#if DEBUG
#else
#endif

#endregion

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        #region Variables are private to this file
        #endregion

        private void ImportScheduleSH(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleSH))
            {
                if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC))
                    {
                        i = 0;
                        foreach (var item in ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC)
                        {
                            if (ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Count >= sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1)
                                sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text = item.ShareholderName;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value = item.ResidentialStatus;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value = item.ShareType;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text = item.PAN;
                            if (!Information.IsNothing(item.AcquisitionDate) && Information.IsDate(item.AcquisitionDate))
                                sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(item.AcquisitionDate), "dd/MM/yyyy");
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Value = item.NumberOfSharesHeld;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Value = item.FaceValuePerShare;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Value = item.IssuePricePerShare;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Value = item.AmountReceived;
                            i += 1;
                        }
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    i = 0;
                    if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr))
                    {
                        foreach (var item in ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr)
                        {
                            if (i >= sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1)
                                sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 0].Text = item.ApplicantName;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 1].Value = item.ResidentialStatus;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value = item.ShareType;
                            if (!Information.IsNothing(item.ShareTypeOthers))
                                sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 3].Text = item.ShareTypeOthers;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 4].Text = item.PAN;
                            if (!Information.IsNothing(item.ApplicationDate) && Information.IsDate(item.ApplicationDate)) 
                                sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(item.ApplicationDate), "dd/MM/yyyy");
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 7].Value = item.NumberOfSharesApplied;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 8].Value = item.ApplicationMoneyReceived;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 9].Value = item.FaceValuePerShare;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 10].Value = item.ProposedIssuePrice;
                            i += 1;
                        }
                    }
                }
                if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    i = 0;
                    if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC))
                    {
                        foreach (var item in ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC)
                        {
                            if (i >= sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount - 1)
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 0].Text = item.ShareholderName;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 1].Value = item.ResidentialStatus;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 2].Value = item.ShareType;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 3].Text = item.PAN;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 5].Value = item.NumberOfSharesHeld;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 6].Value = item.FaceValuePerShare;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 7].Value = item.IssuePricePerShare;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 8].Value = item.AmountReceived;
                            if (!Information.IsNothing(item.AcquisitionDate) && Information.IsDate(item.AcquisitionDate))
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text = Strings.Format(Conversions.ToDate(item.AcquisitionDate), "dd/MM/yyyy");
                            if (!Information.IsNothing(item.CeaseShareholderDate) && Information.IsDate(item.CeaseShareholderDate))
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text = Strings.Format(Conversions.ToDate(item.CeaseShareholderDate), "dd/MM/yyyy");
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 11].Value = item.CessationMode;
                            if (!Information.IsNothing(item.NewShareholderPAN))
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text = item.NewShareholderPAN;
                            i += 1;
                        }
                    }
                }
            }
        }
    }
}
