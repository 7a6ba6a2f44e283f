using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {

        private void ImportScheduleSH(ref ITR7_26MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleSH))
            {
                if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany) == true)
                {
                    if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC) == true)
                    {
                        i = 0;
                        foreach (var DtlsSHEndPreviousYearUC in ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC)
                        {
                            if (ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Count >= sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1)
                                sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text = DtlsSHEndPreviousYearUC.ShareholderName;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value = DtlsSHEndPreviousYearUC.ResidentialStatus;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value = DtlsSHEndPreviousYearUC.ShareType;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text = DtlsSHEndPreviousYearUC.PAN;
                            if ((Information.IsNothing(DtlsSHEndPreviousYearUC.AcquisitionDate) == false) && Information.IsDate(DtlsSHEndPreviousYearUC.AcquisitionDate) == true)
                                sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text = Strings.Format(Conversions.ToDate(DtlsSHEndPreviousYearUC.AcquisitionDate), "dd/MM/yyyy");
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Value = DtlsSHEndPreviousYearUC.NumberOfSharesHeld;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Value = DtlsSHEndPreviousYearUC.FaceValuePerShare;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Value = DtlsSHEndPreviousYearUC.IssuePricePerShare;
                            sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Value = DtlsSHEndPreviousYearUC.AmountReceived;
                            i += 1;
                        }
                    }
                }

                if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    i = 0;
                    if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr))
                    {
                        foreach (var DtlsEquityShareEndPrvYr in ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr)
                        {
                            if (i >= sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1)
                                sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 0].Text = DtlsEquityShareEndPrvYr.ApplicantName;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 1].Value = DtlsEquityShareEndPrvYr.ResidentialStatus;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value = DtlsEquityShareEndPrvYr.ShareType;
                            if (!Information.IsNothing(DtlsEquityShareEndPrvYr.ShareTypeOthers))
                                sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 3].Text = DtlsEquityShareEndPrvYr.ShareTypeOthers;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 4].Text = DtlsEquityShareEndPrvYr.PAN;
                            if ((Information.IsNothing(DtlsEquityShareEndPrvYr.ApplicationDate) == false) && Information.IsDate(DtlsEquityShareEndPrvYr.ApplicationDate))
                                sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text = Strings.Format(Conversions.ToDate(DtlsEquityShareEndPrvYr.ApplicationDate), "dd/MM/yyyy");
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 7].Value = DtlsEquityShareEndPrvYr.NumberOfSharesApplied;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 8].Value = DtlsEquityShareEndPrvYr.ApplicationMoneyReceived;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 9].Value = DtlsEquityShareEndPrvYr.FaceValuePerShare;
                            sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 10].Value = DtlsEquityShareEndPrvYr.ProposedIssuePrice;
                            i += 1;
                        }
                    }
                }

                if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany))
                {
                    i = 0;
                    if (!Information.IsNothing(ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC))
                    {
                        foreach (var SHDtlsAnyTimePrevYearUC in ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC)
                        {
                            if (i >= sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount - 1)
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 0].Text = SHDtlsAnyTimePrevYearUC.ShareholderName;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 1].Value = SHDtlsAnyTimePrevYearUC.ResidentialStatus;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 2].Value = SHDtlsAnyTimePrevYearUC.ShareType;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 3].Text = SHDtlsAnyTimePrevYearUC.PAN;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 5].Value = SHDtlsAnyTimePrevYearUC.NumberOfSharesHeld;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 6].Value = SHDtlsAnyTimePrevYearUC.FaceValuePerShare;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 7].Value = SHDtlsAnyTimePrevYearUC.IssuePricePerShare;
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 8].Value = SHDtlsAnyTimePrevYearUC.AmountReceived;
                            if ((Information.IsNothing(SHDtlsAnyTimePrevYearUC.AcquisitionDate) == false) && Information.IsDate(SHDtlsAnyTimePrevYearUC.AcquisitionDate) == true)
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text = Strings.Format(Conversions.ToDate(SHDtlsAnyTimePrevYearUC.AcquisitionDate), "dd/MM/yyyy");
                            if ((Information.IsNothing(SHDtlsAnyTimePrevYearUC.CeaseShareholderDate) == false) && Information.IsDate(SHDtlsAnyTimePrevYearUC.CeaseShareholderDate) == true)
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text = Strings.Format(Conversions.ToDate(SHDtlsAnyTimePrevYearUC.CeaseShareholderDate), "dd/MM/yyyy");
                            sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 11].Value = SHDtlsAnyTimePrevYearUC.CessationMode;
                            if (!Information.IsNothing(SHDtlsAnyTimePrevYearUC.NewShareholderPAN))
                                sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text = SHDtlsAnyTimePrevYearUC.NewShareholderPAN;
                            i += 1;
                        }
                    }
                }
            }
        }
    }
}
