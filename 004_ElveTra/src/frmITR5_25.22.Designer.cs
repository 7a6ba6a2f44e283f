using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {

        internal
        virtual SheetView sprAuditSec_Sheet1 { get; set; }

        internal
        virtual ComboBox cboSec44AAYesNo { get; set; }

        internal
        virtual TextBox txtAuditorMembershipNo { get; set; }

        internal
        virtual TextBox txtAuditorNameProprietorshipFirm { get; set; }

        internal
        virtual System.Windows.Forms.ComboBox cboSec44ABabYesNo { get; set; }

        internal
        virtual System.Windows.Forms.TextBox mskAuditorPAN { get; set; }

        internal
        virtual System.Windows.Forms.MaskedTextBox mskDateofAuditReport1 { get; set; }

        internal
        virtual System.Windows.Forms.MaskedTextBox mskFurnishingDate { get; set; }

        internal
        virtual SheetView sprManagingCompany_Sheet1 { get; set; }

        internal
        virtual System.Windows.Forms.ComboBox cboIncFrmMemberOfAop { get; set; }

        internal
        virtual MaskedTextBox mskShareAOP { get; set; }

        internal
        virtual System.Windows.Forms.ComboBox cboForeignCompany { get; set; }

        internal
        virtual System.Windows.Forms.ComboBox cboMemberChange { get; set; }

        internal
        virtual SheetView sprMemberInfo_Sheet1 { get; set; }

        internal
        virtual SheetView sprBusinessActivity_Sheet1 { get; set; }

        internal
        virtual ComboBox cboAgrOFAllPayMade { get; set; }

        internal
        virtual ComboBox cboAgrOFAllAmtsRcvd { get; set; }

        internal
        virtual ComboBox cboTotalSalesExcOneCr { get; set; }

        internal
        virtual ComboBox cboIncDclrdUs { get; set; }

        internal
        virtual System.Windows.Forms.CheckBox chkAccountAuditFlag { get; set; }

        private void ImportPartA_GEN2(ref BriteRex.API21.ITR5_25MainJson.ITRJson.ITR5Json ITR5)
        {
            if (Operators.CompareString(ITR5.PartA_GEN2.LiableSec44AAflg, "Y", false) == 0)
            {
                cboSec44AAYesNo.Text = "Yes";
            }
            else
                cboSec44AAYesNo.Text = "No";

            if (Operators.CompareString(ITR5.PartA_GEN2.LiableSec44ABflg, "Y", false) == 0)
            {
                cboSec44ABabYesNo.Text = "Yes";
            }
            else
                cboSec44ABabYesNo.Text = "No";

            if (Operators.CompareString(ITR5.PartA_GEN2.AuditedByAccountantFlg, "Y", false) == 0)
            {
                cboAccountant.Text = "Yes";
            }
            else
                cboAccountant.Text = "No";

            if (Operators.CompareString(ITR5.PartA_GEN2.IncDclrdUs, "Y", false) == 0)
            {
                cboIncDclrdUs.Text = "Yes";
            }
            else
                cboIncDclrdUs.Text = "No";

            if (Operators.CompareString(ITR5.PartA_GEN2.TotalSalesExcOneCr, "Y", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 0;
            }
            else if (Operators.CompareString(ITR5.PartA_GEN2.TotalSalesExcOneCr, "N", false) == 0)
                cboTotalSalesExcOneCr.SelectedIndex = 1;
            else if (Operators.CompareString(ITR5.PartA_GEN2.TotalSalesExcOneCr, "M", false) == 0)
                cboTotalSalesExcOneCr.SelectedIndex = 2;

            if (Operators.CompareString(ITR5.PartA_GEN2.AgrOFAllAmtsRcvd, "Y", false) == 0)
            {
                cboAgrOFAllAmtsRcvd.Text = "Yes";
            }
            else
                cboAgrOFAllAmtsRcvd.Text = "No";

            if (Operators.CompareString(ITR5.PartA_GEN2.AgrOFAllPayMade, "Y", false) == 0)
            {
                cboAgrOFAllPayMade.Text = "Yes";
            }
            else
                cboAgrOFAllPayMade.Text = "No";

            if (!Information.IsNothing(ITR5.PartA_GEN2.Cndnfor44AB))
            {
                if (Operators.CompareString(ITR5.PartA_GEN2.Cndnfor44AB, "bi", false) == 0)
                {
                    chk44ABsales.Checked = true;
                }
                else
                    chk44ABsales.Checked = false;

                if (Operators.CompareString(ITR5.PartA_GEN2.Cndnfor44AB, "bii", false) == 0)
                {
                    if (Operators.CompareString(ITR5.PartA_GEN2.BiiDetails.Us44AD, "Y", false) == 0)
                    {
                        chk44AD.Checked = true;
                    }
                    else
                        chk44AD.Checked = false;

                    if (Operators.CompareString(ITR5.PartA_GEN2.BiiDetails.Us44ADA, "Y", false) == 0)
                    {
                        chk44ADA.Checked = true;
                    }
                    else
                        chk44ADA.Checked = false;

                    if (Operators.CompareString(ITR5.PartA_GEN2.BiiDetails.Us44AE, "Y", false) == 0)
                    {
                        chk44AE.Checked = true;
                    }
                    else
                        chk44AE.Checked = false;

                    if (Operators.CompareString(ITR5.PartA_GEN2.BiiDetails.Us44BB, "Y", false) == 0)
                    {
                        chk44BB.Checked = true;
                    }
                    else
                        chk44BB.Checked = false;
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.Cndnfor44AB, "biii", false) == 0)
                {
                    chk44ABOther.Checked = true;
                }
                else
                    chk44ABOther.Checked = false;
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditInfo))
            {
                txtAuditorName.Text = ITR5.PartA_GEN2.AuditInfo.AuditorName;
                txtAuditorMembershipNo.Text = ITR5.PartA_GEN2.AuditInfo.AuditorMemNo;
                txtAuditorNameProprietorshipFirm.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmName;
                mskAuditorPAN.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = TPITRMod1.TrimSpaces(ITR5.PartA_GEN2.AuditInfo.AudFrmAadhaar);
                txtAuditFirmRegNo.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmRegNo;
                if (Information.IsDate(ITR5.PartA_GEN2.AuditInfo.AuditDate))
                {
                    mskDateofAuditReport1.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN2.AuditInfo.AuditDate), "dd/MM/yyyy");
                }

                if (Information.IsDate(ITR5.PartA_GEN2.AuditInfo.AuditReportFurnishDate))
                {
                    mskFurnishingDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN2.AuditInfo.AuditReportFurnishDate), "dd/MM/yyyy");
                }

                if (!Information.IsNothing(ITR5.PartA_GEN2.AuditInfo.AckNum44AB))
                {
                    txtAuditReportAckNo.Text = Conversions.ToString(ITR5.PartA_GEN2.AuditInfo.AckNum44AB);
                }
                if (!Information.IsNothing(ITR5.PartA_GEN2.AuditInfo.UDIN))
                {
                    txtAuditReportUDIN.Text = ITR5.PartA_GEN2.AuditInfo.UDIN;
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.LiableSec92Eflg))
            {
                chk92E.Checked = Operators.CompareString(ITR5.PartA_GEN2.LiableSec92Eflg, "Y", false) == 0 ? true : false;
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditDetails92E))
            {
                if (Information.IsDate(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit))
                {
                    msk92E.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit), "dd/MM/yyyy");
                }

                txt92EAckNo.Text = Conversions.ToString(ITR5.PartA_GEN2.AuditDetails92E.AckNum92E);
            }

            chkAccountAuditFlag.Checked = Operators.CompareString(ITR5.PartA_GEN2.AccountAuditFlag, "Y", false) == 0 ? true : false;
            short i;
            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditDetails))
            {
                i = 0;
                foreach (var item in ITR5.PartA_GEN2.AuditDetails)
                {
                    if (i >= checked((sprAuditSec_Sheet1.RowCount - 1)))
                    {
                        var _with1 = sprAuditSec_Sheet1;
                        _with1.RowCount = checked((_with1.RowCount + 1));
                    }

                    sprAuditSec_Sheet1.Cells[(int)i, 0].Text = item.AuditedSection;
                    sprAuditSec_Sheet1.Cells[(int)i, 1].Value = item.AuditFlag;
                    if (Information.IsDate(item.DateOfAudit))
                    {
                        sprAuditSec_Sheet1.Cells[(int)i, 2].Text = Strings.Format(Conversions.ToDate(item.DateOfAudit), "dd/MM/yyyy");
                    }

                    sprAuditSec_Sheet1.Cells[(int)i, 3].Value = item.AckNumOth;
                    i = checked((short)(i + 1));
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditReportDetails))
            {
                i = 0;
                foreach (var item in ITR5.PartA_GEN2.AuditReportDetails)
                {
                    sprAuditReport_Sheet1.Cells[(int)i, 0].Value = item.AuditReportAct;
                    sprAuditReport_Sheet1.Cells[(int)i, 4].Value = item.AuditReportActOthers;
                    sprAuditReport_Sheet1.Cells[(int)i, 1].Value = item.AuditReportSection;
                    sprAuditReport_Sheet1.Cells[(int)i, 3].Value = item.OtherITActFlag;
                    if (Information.IsDate(item.AuditReportDate))
                    {
                        sprAuditReport_Sheet1.Cells[(int)i, 2].Value = Strings.Format(Conversions.ToDate(item.AuditReportDate), "dd/MM/yyyy");
                    }

                    i = checked((short)(i + 1));
                }
            }

            if (Operators.CompareString(ITR5.PartA_GEN2.PrevYrMemPartChange, "Y", false) == 0)
            {
                cboMemberChange.Text = "Yes";
            }
            else
                cboMemberChange.Text = "No";

            if (!Information.IsNothing(ITR5.PartA_GEN2.PrevYrMemPart))
            {
                i = 0;
                foreach (var item in ITR5.PartA_GEN2.PrevYrMemPart.PrevYrMemPartDtls)
                {
                    if (i >= checked((sprManagingCompany_Sheet1.RowCount - 1)))
                    {
                        var _with2 = sprManagingCompany_Sheet1;
                        _with2.RowCount = checked((_with2.RowCount + 1));
                    }

                    sprManagingCompany_Sheet1.Cells[(int)i, 0].Text = item.PartnerName;
                    if (Operators.CompareString(item.AdmRet, "ADM", false) == 0)
                    {
                        sprManagingCompany_Sheet1.Cells[(int)i, 1].Text = "Admitted";
                    }
                    else if (Operators.CompareString(item.AdmRet, "RET", false) == 0)
                        sprManagingCompany_Sheet1.Cells[(int)i, 1].Text = "Retired";

                    sprManagingCompany_Sheet1.Cells[(int)i, 2].Text = item.PAN;
                    if (Information.IsDate(item.AdmRetDate))
                    {
                        sprManagingCompany_Sheet1.Cells[(int)i, 3].Text = Conversions.ToDate(item.AdmRetDate).ToString("dd/MM/yyyy");
                    }
                    else
                        sprManagingCompany_Sheet1.Cells[(int)i, 3].Text = "";

                    sprManagingCompany_Sheet1.Cells[(int)i, 4].Text = Conversions.ToString(item.RemunerationpaidAmt);
                    sprManagingCompany_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(item.SharePercentage);
                    i = checked((short)(i + 1));
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.PartnerOrMemberInfo))
            {
                i = 0;
                foreach (var item in ITR5.PartA_GEN2.PartnerOrMemberInfo)
                {
                    if (i >= checked((sprMemberInfo_Sheet1.RowCount - 1)))
                    {
                        var _with3 = sprMemberInfo_Sheet1;
                        _with3.RowCount = checked((_with3.RowCount + 1));
                    }

                    if (Operators.CompareString(item.PartnerForeignCompFlg, "YES", false) == 0)
                    {
                        cboForeignCompany.Text = "Yes";
                    }
                    else
                        cboForeignCompany.Text = "No";
                    mskShareAOP.Text = Conversions.ToString(item.PercentageOfShareForeignComp);
                    if (Operators.CompareString(item.TotIncFrmMemberOfAop, "Y", false) == 0)
                    {
                        cboIncFrmMemberOfAop.Text = "Yes";
                    }
                    else
                        cboIncFrmMemberOfAop.Text = "No";

                    sprMemberInfo_Sheet1.Cells[(int)i, 0].Text = item.PartnerOrMemberName;
                    sprMemberInfo_Sheet1.Cells[(int)i, 1].Text = item.AddressDetailWithZipCode.AddrDetail;
                    sprMemberInfo_Sheet1.Cells[(int)i, 2].Text = item.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprMemberInfo_Sheet1.Cells[(int)i, 3].Text = TPITRMod1.DecodeState(item.AddressDetailWithZipCode.StateCode);
                    sprMemberInfo_Sheet1.Cells[(int)i, 12].Text = TPITRMod1.GetCountryName(item.AddressDetailWithZipCode.CountryCode) + "-" + item.AddressDetailWithZipCode.CountryCode;
                    sprMemberInfo_Sheet1.Cells[(int)i, 4].Text = TPITRMod1.TrimSpaces(Conversions.ToString(item.AddressDetailWithZipCode.PinCode));
                    sprMemberInfo_Sheet1.Cells[(int)i, 5].Text = Conversions.ToString(item.SharePercentage);
                    sprMemberInfo_Sheet1.Cells[(int)i, 6].Text = item.PAN;
                    sprMemberInfo_Sheet1.Cells[(int)i, 11].Text = TPITRMod1.TrimSpaces(item.AadhaarCardNo);
                    sprMemberInfo_Sheet1.Cells[(int)i, 7].Text = TPITRMod1.TrimSpaces(item.LLPIdentificationNo);
                    sprMemberInfo_Sheet1.Cells[(int)i, 8].Text = item.Status;
                    sprMemberInfo_Sheet1.Cells[(int)i, 9].Text = Conversions.ToString(item.RateOfInterest);
                    sprMemberInfo_Sheet1.Cells[(int)i, 10].Text = Conversions.ToString(item.RemunerationPaid);
                    sprMemberInfo_Sheet1.Cells[(int)i, 13].Text = TPITRMod1.TrimSpaces(item.AddressDetailWithZipCode.ZipCode);
                    i = checked((short)(i + 1));
                }
            }

            sprMemberInfo_Change(null, null);

            if (!Information.IsNothing(ITR5.PartA_GEN2.PvtDiscretioneryTrust))
            {
                chksec160.Checked = true;
                sprSec160_Sheet1.Cells[0, 1].Text = Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustShareFlg, "Y", false) == 0 ? "Yes" : "No";
                sprSec160_Sheet1.Cells[1, 1].Text = Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustBusIncFlg, "Y", false) == 0 ? "Yes" : "No";
                sprSec160_Sheet1.Cells[2, 1].Text = Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustWillFlg, "Y", false) == 0 ? "Yes" : "No";
                sprSec160_Sheet1.Cells[4, 1].Text = Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustBasicFlg, "Y", false) == 0 ? "Yes" : "No";
                sprSec160_Sheet1.Cells[5, 1].Text = Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustReceivableFlg, "Y", false) == 0 ? "Yes" : "No";
                sprSec160_Sheet1.Cells[6, 1].Text = Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustRelativesFlg, "Y", false) == 0 ? "Yes" : "No";
                sprSec160_Sheet1.Cells[7, 1].Text = Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustBusProfFlg, "Y", false) == 0 ? "Yes" : "No";
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.NatOfBus))
            {
                i = 0;
                foreach (var item in ITR5.PartA_GEN2.NatOfBus.NatureOfBusiness)
                {
                    if (i >= checked((sprBusinessActivity_Sheet1.NonEmptyRowCount - 1)))
                    {
                        var _with4 = sprBusinessActivity_Sheet1;
                        _with4.RowCount = checked((_with4.RowCount + 1));
                    }

                    sprBusinessActivity_Sheet1.Cells[(int)i, 0].Text = item.Code;
                    if (!Information.IsNothing(item.TradeName1))
                    {
                        sprBusinessActivity_Sheet1.Cells[(int)i, 1].Text = item.TradeName1;
                    }

                    if (!Information.IsNothing(item.Description))
                    {
                        sprBusinessActivity_Sheet1.Cells[(int)i, 2].Text = item.Description;
                    }

                    i = checked((short)(i + 1));
                }
            }

            if (!Information.IsNothing(ITR5.ScheduleGST))
            {
                i = 0;
                foreach (var item in ITR5.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    if (i >= checked((sprGST_Sheet1.NonEmptyRowCount - 1)))
                    {
                        var _with5 = sprGST_Sheet1;
                        _with5.RowCount = checked((_with5.RowCount + 1));
                    }

                    sprGST_Sheet1.Cells[(int)i, 0].Text = item.GSTINNo;
                    sprGST_Sheet1.Cells[(int)i, 1].Value = item.AmtTurnGrossRcptGSTIN;

                    i = checked((short)(i + 1));
                }
            }
        }

    }
}
