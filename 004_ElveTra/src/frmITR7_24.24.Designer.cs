using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
namespace ElveTra
{
    public partial class frmITR7_24 : System.Windows.Forms.Form
    {
        private void ImportScheduleSH(ref ITR7_24MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleSH))
            {
                if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany) && !Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC))
                {
                    i = 0;
                    foreach (var dtlsSHEndPreviousYearUC in ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC)
                    {
                        if (i >= sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1)
                            sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1;

                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text = dtlsSHEndPreviousYearUC.ShareholderName;
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value = dtlsSHEndPreviousYearUC.ResidentialStatus;
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value = dtlsSHEndPreviousYearUC.ShareType;
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text = dtlsSHEndPreviousYearUC.PAN;

                        if (!Information.IsNothing(dtlsSHEndPreviousYearUC.AcquisitionDate) && Information.IsDate(dtlsSHEndPreviousYearUC.AcquisitionDate))
                        {
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(dtlsSHEndPreviousYearUC.AcquisitionDate), "dd/MM/yyyy");
                        }

                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Value = dtlsSHEndPreviousYearUC.NumberOfSharesHeld;
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Value = dtlsSHEndPreviousYearUC.FaceValuePerShare;
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Value = dtlsSHEndPreviousYearUC.IssuePricePerShare;
                        sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Value = dtlsSHEndPreviousYearUC.AmountReceived;
                        ++i;
                    }
                }

                if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    i = 0;
                    if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr))
                    {
                        foreach (var dtlsEquityShareEndPrvYr in ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr)
                        {
                            if (i >= sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1)
                                sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1;

                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 0].Text = dtlsEquityShareEndPrvYr.ApplicantName;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 1].Value = dtlsEquityShareEndPrvYr.ResidentialStatus;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value = dtlsEquityShareEndPrvYr.ShareType;
                            if (!Information.IsNothing(dtlsEquityShareEndPrvYr.ShareTypeOthers))
                            {
                                sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 3].Text = dtlsEquityShareEndPrvYr.ShareTypeOthers;
                            }
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 4].Text = dtlsEquityShareEndPrvYr.PAN;
                            if (!Information.IsNothing(dtlsEquityShareEndPrvYr.ApplicationDate) && Information.IsDate(dtlsEquityShareEndPrvYr.ApplicationDate))
                            {
                                sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(dtlsEquityShareEndPrvYr.ApplicationDate), "dd/MM/yyyy");
                            }

                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 7].Value = dtlsEquityShareEndPrvYr.NumberOfSharesApplied;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 8].Value = dtlsEquityShareEndPrvYr.ApplicationMoneyReceived;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 9].Value = dtlsEquityShareEndPrvYr.FaceValuePerShare;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 10].Value = dtlsEquityShareEndPrvYr.ProposedIssuePrice;
                            ++i;
                        }
                    }
                }

                if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    i = 0;
                    if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC))
                    {
                        foreach (var shdtlsAnyTimePrevYearUC in ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC)
                        {
                            if (i >= sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount - 1)
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1;

                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 0].Text = shdtlsAnyTimePrevYearUC.ShareholderName;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 1].Value = shdtlsAnyTimePrevYearUC.ResidentialStatus;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 2].Value = shdtlsAnyTimePrevYearUC.ShareType;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 3].Text = shdtlsAnyTimePrevYearUC.PAN;

                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 5].Value = shdtlsAnyTimePrevYearUC.NumberOfSharesHeld;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 6].Value = shdtlsAnyTimePrevYearUC.FaceValuePerShare;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 7].Value = shdtlsAnyTimePrevYearUC.IssuePricePerShare;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 8].Value = shdtlsAnyTimePrevYearUC.AmountReceived;

                            if (!Information.IsNothing(shdtlsAnyTimePrevYearUC.AcquisitionDate) && Information.IsDate(shdtlsAnyTimePrevYearUC.AcquisitionDate))
                            {
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text = Strings.Format(Conversions.ToDate(shdtlsAnyTimePrevYearUC.AcquisitionDate), "dd/MM/yyyy");
                            }
                            if (!Information.IsNothing(shdtlsAnyTimePrevYearUC.CeaseShareholderDate) && Information.IsDate(shdtlsAnyTimePrevYearUC.CeaseShareholderDate))
                            {
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text = Strings.Format(Conversions.ToDate(shdtlsAnyTimePrevYearUC.CeaseShareholderDate), "dd/MM/yyyy");
                            }

                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 11].Value = shdtlsAnyTimePrevYearUC.CessationMode;

                            if (!Information.IsNothing(shdtlsAnyTimePrevYearUC.NewShareholderPAN))
                            {
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text = shdtlsAnyTimePrevYearUC.NewShareholderPAN;
                            }
                            ++i;
                        }
                    }
                }
            }
        }
    }
}
