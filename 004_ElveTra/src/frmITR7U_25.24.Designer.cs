using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Collections;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {

        private void ImportScheduleSH(
          ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            if (ITR7.ScheduleSH == null)
                return;
            if (ITR7.ScheduleSH.ShrhldngUnlistedCompany != null && ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC != null)
            {
                i = 0;
                foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson dtlsSHEndPreviousYearUcJson in (IEnumerable<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsSHEndPreviousYearUCJson>)ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC)
                {
                    if (ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsSHEndPreviousYearUC.Count >= checked(this.sprDtlsSHEndPreviousYearUC_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView shEndPreviousYearUcSheet1 = this.sprDtlsSHEndPreviousYearUC_Sheet1;
                        int num = checked(1 + shEndPreviousYearUcSheet1.RowCount);
                        shEndPreviousYearUcSheet1.RowCount = num;
                    }
                    this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 0].Text = dtlsSHEndPreviousYearUcJson.ShareholderName;
                    this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 1].Value = (object)dtlsSHEndPreviousYearUcJson.ResidentialStatus;
                    this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 2].Value = (object)dtlsSHEndPreviousYearUcJson.ShareType;
                    this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 3].Text = dtlsSHEndPreviousYearUcJson.PAN;
                    if (dtlsSHEndPreviousYearUcJson.AcquisitionDate != null && Information.IsDate((object)dtlsSHEndPreviousYearUcJson.AcquisitionDate))
                        this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 5].Text = Strings.Format((object)Conversions.ToDate(dtlsSHEndPreviousYearUcJson.AcquisitionDate), "dd/MM/yyyy");
                    this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 6].Value = (object)dtlsSHEndPreviousYearUcJson.NumberOfSharesHeld;
                    this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 7].Value = (object)dtlsSHEndPreviousYearUcJson.FaceValuePerShare;
                    this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 8].Value = (object)dtlsSHEndPreviousYearUcJson.IssuePricePerShare;
                    this.sprDtlsSHEndPreviousYearUC_Sheet1.Cells[i, 9].Value = (object)dtlsSHEndPreviousYearUcJson.AmountReceived;
                    checked { ++i; }
                }
            }
            if (ITR7.ScheduleSH.ShrhldngUnlistedCompany != null)
            {
                i = 0;
                if (ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr != null)
                {
                    foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson eqityShareEndPrvYrJson in (IEnumerable<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.DtlsEquityShareEndPrvYrJson>)ITR7.ScheduleSH.ShrhldngUnlistedCompany.DtlsEquityShareEndPrvYr)
                    {
                        if (this.i >= checked(this.sprDtlsEquityShareEndPrvYr_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView endPrvYrSheet1 = this.sprDtlsEquityShareEndPrvYr_Sheet1;
                            int num = checked(1 + endPrvYrSheet1.RowCount);
                            endPrvYrSheet1.RowCount = num;
                        }
                        this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 0].Text = eqityShareEndPrvYrJson.ApplicantName;
                        this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 1].Value = (object)eqityShareEndPrvYrJson.ResidentialStatus;
                        this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 2].Value = (object)eqityShareEndPrvYrJson.ShareType;
                        if (eqityShareEndPrvYrJson.ShareTypeOthers != null)
                            this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 3].Text = eqityShareEndPrvYrJson.ShareTypeOthers;
                        this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 4].Text = eqityShareEndPrvYrJson.PAN;
                        if (eqityShareEndPrvYrJson.ApplicationDate != null && Information.IsDate((object)eqityShareEndPrvYrJson.ApplicationDate))
                            this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 6].Text = Strings.Format((object)Conversions.ToDate(eqityShareEndPrvYrJson.ApplicationDate), "dd/MM/yyyy");
                        this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 7].Value = (object)eqityShareEndPrvYrJson.NumberOfSharesApplied;
                        this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 8].Value = (object)eqityShareEndPrvYrJson.ApplicationMoneyReceived;
                        this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 9].Value = (object)eqityShareEndPrvYrJson.FaceValuePerShare;
                        this.sprDtlsEquityShareEndPrvYr_Sheet1.Cells[this.i, 10].Value = (object)eqityShareEndPrvYrJson.ProposedIssuePrice;
                        checked { ++this.i; }
                    }
                }
            }
            if (ITR7.ScheduleSH.ShrhldngUnlistedCompany == null)
                return;
            i = 0;
            if (ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC == null)
                return;
            foreach (BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson dtlsAnyTimePrevYearUcJson in (IEnumerable<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleSHJson.ShrhldngUnlistedCompanyJson.SHDtlsAnyTimePrevYearUCJson>)ITR7.ScheduleSH.ShrhldngUnlistedCompany.SHDtlsAnyTimePrevYearUC)
            {
                if (this.i >= checked(this.sprSHDtlsAnyTimePrevYearUC_Sheet1.RowCount - 1))
                {
                    FarPoint.Win.Spread.SheetView prevYearUcSheet1 = this.sprSHDtlsAnyTimePrevYearUC_Sheet1;
                    int num = checked(1 + prevYearUcSheet1.RowCount);
                    prevYearUcSheet1.RowCount = num;
                }
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 0].Text = dtlsAnyTimePrevYearUcJson.ShareholderName;
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 1].Value = (object)dtlsAnyTimePrevYearUcJson.ResidentialStatus;
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 2].Value = (object)dtlsAnyTimePrevYearUcJson.ShareType;
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 3].Text = dtlsAnyTimePrevYearUcJson.PAN;
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 5].Value = (object)dtlsAnyTimePrevYearUcJson.NumberOfSharesHeld;
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 6].Value = (object)dtlsAnyTimePrevYearUcJson.FaceValuePerShare;
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 7].Value = (object)dtlsAnyTimePrevYearUcJson.IssuePricePerShare;
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 8].Value = (object)dtlsAnyTimePrevYearUcJson.AmountReceived;
                if (dtlsAnyTimePrevYearUcJson.AcquisitionDate != null && Information.IsDate((object)dtlsAnyTimePrevYearUcJson.AcquisitionDate))
                    this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 9].Text = Strings.Format((object)Conversions.ToDate(dtlsAnyTimePrevYearUcJson.AcquisitionDate), "dd/MM/yyyy");
                if (dtlsAnyTimePrevYearUcJson.CeaseShareholderDate != null && Information.IsDate((object)dtlsAnyTimePrevYearUcJson.CeaseShareholderDate))
                    this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 10].Text = Strings.Format((object)Conversions.ToDate(dtlsAnyTimePrevYearUcJson.CeaseShareholderDate), "dd/MM/yyyy");
                this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 11].Value = (object)dtlsAnyTimePrevYearUcJson.CessationMode;
                if (dtlsAnyTimePrevYearUcJson.NewShareholderPAN != null)
                    this.sprSHDtlsAnyTimePrevYearUC_Sheet1.Cells[this.i, 12].Text = dtlsAnyTimePrevYearUcJson.NewShareholderPAN;
                checked { ++this.i; }
            }
        }
    }
}
