using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using BriteRex.API21;
using FarPoint.Win;
using Microsoft.VisualBasic;
namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		private void ImportScheduleSH(ref ITR7_25MainJson.ITR7Json ITR7)
		{
			if (!(ITR7.ScheduleSH is null))
			{
				if (!(ITR7.ScheduleSH.ShrhldngUnlistedCompany is null))
				{
					if (!(ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC is null))
					{
						i = 0;
						foreach (var item in ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC)
						{
							if (ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Count >= sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1)
							{
								sprDtlsSHEndPreviousYearUC_Sheet1.RowCount += 1;
							}

							sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text = item.ShareholderName;
							sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value = item.ResidentialStatus;
							sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value = item.ShareType;
							sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text = item.PAN;
							if (!(item.AcquisitionDate is null) && Information.IsDate(item.AcquisitionDate))
							{
								sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text = Conversions.ToDate(item.AcquisitionDate).ToString("dd/MM/yyyy");
							}

							sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Value = item.NumberOfSharesHeld;
							sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Value = item.FaceValuePerShare;
							sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Value = item.IssuePricePerShare;
							sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Value = item.AmountReceived;
							i += 1;
						}
					}
				}

				if (!(ITR7.ScheduleSH.ShrhldngUnlistedCompany is null))
				{
					i = 0;
					if (!(ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr is null))
					{
						foreach (var item in ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr)
						{
							if (i >= sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1)
							{
								sprDtlsEquityShareEndPrvYr_Sheet1.RowCount += 1;
							}

							sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 0].Text = item.ApplicantName;
							sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 1].Value = item.ResidentialStatus;
							sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 2].Value = item.ShareType;
							if (!(item.ShareTypeOthers is null))
							{
								sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 3].Text = item.ShareTypeOthers;
							}

							sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 4].Text = item.PAN;
							if (!(item.ApplicationDate is null) && Information.IsDate(item.ApplicationDate))
							{
								sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 6].Text = Conversions.ToDate(item.ApplicationDate).ToString("dd/MM/yyyy");
							}

							sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 7].Value = item.NumberOfSharesApplied;
							sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 8].Value = item.ApplicationMoneyReceived;
							sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 9].Value = item.FaceValuePerShare;
							sprDtlsEquityShareEndPrvYr_Sheet1.Cells[i, 10].Value = item.ProposedIssuePrice;
							i += 1;
						}
					}
				}

				if (!(ITR7.ScheduleSH.ShrhldngUnlistedCompany is null))
				{
					i = 0;
					if (!(ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC is null))
					{
						foreach (var item in ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC)
						{
							if (i >= sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount - 1)
							{
								sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount += 1;
							}

							sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 0].Text = item.ShareholderName;
							sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 1].Value = item.ResidentialStatus;
							sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 2].Value = item.ShareType;
							sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 3].Text = item.PAN;
							sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 5].Value = item.NumberOfSharesHeld;
							sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 6].Value = item.FaceValuePerShare;
							sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 7].Value = item.IssuePricePerShare;
							sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 8].Value = item.AmountReceived;
							if (!(item.AcquisitionDate is null) && Information.IsDate(item.AcquisitionDate))
							{
								sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 9].Text = Conversions.ToDate(item.AcquisitionDate).ToString("dd/MM/yyyy");
							}

							if (!(item.CeaseShareholderDate is null) && Information.IsDate(item.CeaseShareholderDate))
							{
								sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 10].Text = Conversions.ToDate(item.CeaseShareholderDate).ToString("dd/MM/yyyy");
							}

							sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 11].Value = item.CessationMode;
							if (!(item.NewShareholderPAN is null))
							{
								sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[i, 12].Text = item.NewShareholderPAN;
							}
							i += 1;
						}
					}
				}
			}
		}
	}
}
