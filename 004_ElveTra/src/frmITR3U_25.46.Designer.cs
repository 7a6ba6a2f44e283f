using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using ElvaTec;
using OpenQA.Selenium;
using OpenQA.Selenium.Remote;
using OpenQA.Selenium.Support.UI;
using System.Windows.Forms;
using Microsoft.Office.Interop.Word;
using System.IO.Compression;
using BriteRex;

namespace ElveTra;

public partial class frmITR3U_25 : Form
{
    #region ImportSchedule80G
    private void ImportSchedule80G(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
    {
        short j;
        if (!Information.IsNothing(ITR3.Schedule80G))
        {
            j = 0;
            if (!Information.IsNothing(ITR3.Schedule80G.Don100Percent))
            {
                if (!Information.IsNothing(ITR3.Schedule80G.Don100Percent.DoneeWithPan))
                {
                    foreach (var dnWPn in ITR3.Schedule80G.Don100Percent.DoneeWithPan)
                    {
                        if (ITR3.Schedule80G.Don100Percent.DoneeWithPan.Count >= checked(spr80GA_Sheet1.RowCount - 1))
                        {
                            SheetView sheetA = spr80GA_Sheet1;
                            sheetA.RowCount = checked(sheetA.RowCount + 1);
                        }
                        spr80GA_Sheet1.Cells[j, 0].Text = dnWPn.DoneeWithPanName;
                        spr80GA_Sheet1.Cells[j, 5].Text = dnWPn.DoneePAN;
                        spr80GA_Sheet1.Cells[j, 1].Text = dnWPn.AddressDetail.AddrDetail;
                        spr80GA_Sheet1.Cells[j, 2].Text = dnWPn.AddressDetail.CityOrTownOrDistrict;
                        spr80GA_Sheet1.Cells[j, 3].Text = TPITRMod1.DecodeState(dnWPn.AddressDetail.StateCode);
                        spr80GA_Sheet1.Cells[j, 4].Text = Conversions.ToString(dnWPn.AddressDetail.PinCode);
                        spr80GA_Sheet1.Cells[j, 6].Value = dnWPn.DonationAmtCash;
                        spr80GA_Sheet1.Cells[j, 7].Value = dnWPn.DonationAmtOtherMode;
                        spr80GA_Sheet1.Cells[j, 8].Value = dnWPn.DonationAmt;
                        spr80GA_Sheet1.Cells[j, 9].Value = dnWPn.EligibleDonationAmt;
                        j = checked((short)(j + 1));
                    }
                }
                txtCashDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentCash);
                txtOthDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100PercentOtherMode);
                txtAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotDon100Percent);
                txtELgAmtDonationA.Text = Conversions.ToString(ITR3.Schedule80G.Don100Percent.TotEligibleDon100Percent);
            }
            if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentNoApprReqd))
            {
                j = 0;
                if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan))
                {
                    foreach (var _50 in ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan)
                    {
                        if (ITR3.Schedule80G.Don50PercentNoApprReqd.DoneeWithPan.Count >= checked(spr80GB_Sheet1.RowCount - 1))
                        {
                            SheetView sheetB = spr80GB_Sheet1;
                            sheetB.RowCount = checked(sheetB.RowCount + 1);
                        }
                        spr80GB_Sheet1.Cells[j, 0].Text = _50.DoneeWithPanName;
                        spr80GB_Sheet1.Cells[j, 5].Text = _50.DoneePAN;
                        spr80GB_Sheet1.Cells[j, 1].Text = _50.AddressDetail.AddrDetail;
                        spr80GB_Sheet1.Cells[j, 2].Text = _50.AddressDetail.CityOrTownOrDistrict;
                        spr80GB_Sheet1.Cells[j, 3].Text = TPITRMod1.DecodeState(_50.AddressDetail.StateCode);
                        spr80GB_Sheet1.Cells[j, 4].Text = Conversions.ToString(_50.AddressDetail.PinCode);
                        spr80GB_Sheet1.Cells[j, 6].Value = _50.DonationAmtCash;
                        spr80GB_Sheet1.Cells[j, 7].Value = _50.DonationAmtOtherMode;
                        spr80GB_Sheet1.Cells[j, 8].Value = _50.DonationAmt;
                        spr80GB_Sheet1.Cells[j, 9].Value = _50.EligibleDonationAmt;
                        j = checked((short)(j + 1));
                    }
                }
                txtCashDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdCash);
                txtOthDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqdOtherMode);
                txtAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotDon50PercentNoApprReqd);
                txtELgAmtDonationB.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentNoApprReqd.TotEligibleDon50Percent);
            }
            if (!Information.IsNothing(ITR3.Schedule80G.Don100PercentApprReqd))
            {
                j = 0;
                if (!Information.IsNothing(ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan))
                {
                    foreach (var _100 in ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan)
                    {
                        if (ITR3.Schedule80G.Don100PercentApprReqd.DoneeWithPan.Count >= checked(spr80GC_Sheet1.RowCount - 1))
                        {
                            SheetView sheetC = spr80GC_Sheet1;
                            sheetC.RowCount = checked(sheetC.RowCount + 1);
                        }
                        spr80GC_Sheet1.Cells[j, 0].Text = _100.DoneeWithPanName;
                        spr80GC_Sheet1.Cells[j, 5].Text = _100.DoneePAN;
                        spr80GC_Sheet1.Cells[j, 1].Text = _100.AddressDetail.AddrDetail;
                        spr80GC_Sheet1.Cells[j, 2].Text = _100.AddressDetail.CityOrTownOrDistrict;
                        spr80GC_Sheet1.Cells[j, 3].Text = TPITRMod1.DecodeState(_100.AddressDetail.StateCode);
                        spr80GC_Sheet1.Cells[j, 4].Text = Conversions.ToString(_100.AddressDetail.PinCode);
                        spr80GC_Sheet1.Cells[j, 6].Value = _100.DonationAmtCash;
                        spr80GC_Sheet1.Cells[j, 7].Value = _100.DonationAmtOtherMode;
                        spr80GC_Sheet1.Cells[j, 8].Value = _100.DonationAmt;
                        spr80GC_Sheet1.Cells[j, 9].Value = _100.EligibleDonationAmt;
                        j = checked((short)(j + 1));
                    }
                }
                txtCashDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdCash);
                txtOthDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqdOtherMode);
                txtAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotDon100PercentApprReqd);
                txtELgAmtDonationC.Text = Conversions.ToString(ITR3.Schedule80G.Don100PercentApprReqd.TotEligibleDon100PercentApprReqd);
            }
            if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentApprReqd))
            {
                j = 0;
                if (!Information.IsNothing(ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan))
                {
                    foreach (var dnWPn in ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan)
                    {
                        if (ITR3.Schedule80G.Don50PercentApprReqd.DoneeWithPan.Count >= checked(spr80GD_Sheet1.RowCount - 1))
                        {
                            SheetView sheetD = spr80GD_Sheet1;
                            sheetD.RowCount = checked(sheetD.RowCount + 1);
                        }
                        spr80GD_Sheet1.Cells[j, 0].Text = dnWPn.DoneeWithPanName;
                        spr80GD_Sheet1.Cells[j, 5].Text = dnWPn.DoneePAN;
                        spr80GD_Sheet1.Cells[j, 6].Text = dnWPn.ArnNbr;
                        spr80GD_Sheet1.Cells[j, 1].Text = dnWPn.AddressDetail.AddrDetail;
                        spr80GD_Sheet1.Cells[j, 2].Text = dnWPn.AddressDetail.CityOrTownOrDistrict;
                        spr80GD_Sheet1.Cells[j, 3].Text = TPITRMod1.DecodeState(dnWPn.AddressDetail.StateCode);
                        spr80GD_Sheet1.Cells[j, 4].Text = Conversions.ToString(dnWPn.AddressDetail.PinCode);
                        spr80GD_Sheet1.Cells[j, 7].Value = dnWPn.DonationAmtCash;
                        spr80GD_Sheet1.Cells[j, 8].Value = dnWPn.DonationAmtOtherMode;
                        spr80GD_Sheet1.Cells[j, 9].Value = dnWPn.DonationAmt;
                        spr80GD_Sheet1.Cells[j, 10].Value = dnWPn.EligibleDonationAmt;
                        j = checked((short)(j + 1));
                    }
                }
                txtCashDonationd.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdCash);
                txtOthDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqdOtherMode);
                txtAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotDon50PercentApprReqd);
                txtELgAmtDonationD.Text = Conversions.ToString(ITR3.Schedule80G.Don50PercentApprReqd.TotEligibleDon50PercentApprReqd);
            }
            txtTotalCashDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GCash);
            txtTotalOthDonat80G.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80GOtherMode);
            txtTotalDonations.Text = Conversions.ToString(ITR3.Schedule80G.TotalDonationsUs80G);
            txtTotalElgDonation.Text = Conversions.ToString(ITR3.Schedule80G.TotalEligibleDonationsUs80G);
        }
    }
    #endregion

    #region ImportSchedule80D
    private void ImportSchedule80D(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
    {
        if (!Information.IsNothing(ITR3.Schedule80D))
        {
            switch (ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SeniorCitizenFlag)
            {
                case "Y":
                {
                    cboSeniorCitizenFlag.SelectedIndex = 0;
                    break;
                }
                case "N":
                {
                    cboSeniorCitizenFlag.SelectedIndex = 1;
                    break;
                }
                case "S":
                {
                    cboSeniorCitizenFlag.SelectedIndex = 2;
                    break;
                }
            }
            txtSelfAndFamily.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamily);
            txtHealthInsPremSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HealthInsPremSlfFam);
            txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFam);
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.SelfAndFamilySeniorCitizen);
            txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremSlfFamSrCtzn);
            txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpSlfFamSrCtzn);
            txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpSlfFamSrCtzn);
            switch (ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizenFlag)
            {
                case "Y":
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 0;
                    break;
                }
                case "N":
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 1;
                    break;
                }
                case "P":
                {
                    cboParentsSeniorCitizenFlag.SelectedIndex = 2;
                    break;
                }
            }
            txtParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.Parents);
            txtHlthInsPremParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParents);
            txtPrevHlthChckUpParents.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParents);
            txtParentsSeniorCitizen.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.ParentsSeniorCitizen);
            txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.HlthInsPremParentsSrCtzn);
            txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.PrevHlthChckUpParentsSrCtzn);
            txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.MedicalExpParentsSrCtzn);
            txtEligibleAmountOfDedn.Text = Conversions.ToString(ITR3.Schedule80D.Sec80DSelfFamSrCtznHealth.EligibleAmountOfDedn);
        }
    }
    #endregion

    #region ImportSchedule80RA
    private void ImportSchedule80RA(ref BriteRex.API21.ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
    {
        if (!(Information.IsNothing(ITR3.Schedule80RA) || Information.IsNothing(ITR3.Schedule80RA.DonationDtlsRsrchAssctn)))
        {
            i = 0;
            foreach (var _80RA in ITR3.Schedule80RA.DonationDtlsRsrchAssctn)
            {
                if (i >= checked(spr80RA_Sheet1.RowCount - 1))
                {
                    SheetView sheetRA = spr80RA_Sheet1;
                    sheetRA.RowCount = checked(sheetRA.RowCount + 1);
                }
                spr80RA_Sheet1.Cells[i, 0].Text = _80RA.NameOfDonee;
                spr80RA_Sheet1.Cells[i, 1].Text = _80RA.AddressDetail.AddrDetail;
                spr80RA_Sheet1.Cells[i, 2].Text = _80RA.AddressDetail.CityOrTownOrDistrict;
                spr80RA_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(_80RA.AddressDetail.StateCode);
                spr80RA_Sheet1.Cells[i, 4].Text = Conversions.ToString(_80RA.AddressDetail.PinCode);
                spr80RA_Sheet1.Cells[i, 5].Text = _80RA.DoneePAN;
                spr80RA_Sheet1.Cells[i, 6].Value = _80RA.DonationAmtCash;
                spr80RA_Sheet1.Cells[i, 7].Value = _80RA.DonationAmtOtherMode;
                spr80RA_Sheet1.Cells[i, 8].Value = _80RA.DonationAmt;
                spr80RA_Sheet1.Cells[i, 9].Value = _80RA.EligibleDonationAmt;
                i = checked(i + 1);
            }
            txt80RACash.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtCash80RA);
            txt80RAOthMode.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationAmtOtherMode80RA);
            txt8RADonation.Text = Conversions.ToString(ITR3.Schedule80RA.TotalDonationsUs80RA);
            txt80RAEligibleDon.Text = Conversions.ToString(ITR3.Schedule80RA.TotalEligibleDonationAmt80RA);
        }
    }
    #endregion
}
