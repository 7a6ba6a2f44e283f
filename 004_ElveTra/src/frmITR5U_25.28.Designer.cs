using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.ComponentModel;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using ElvaTec;
using static BriteRex.API21.ITR5U_25MainJson.ITRJson;
namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {
        private void ImportPartA_GEN2(ref ITR5Json ITR5)
        {
            if (Operators.CompareString(ITR5.PartA_GEN2.LiableSec44AAflg, "Y", false) == 0)
            {
                this.cboSec44AAYesNo.Text = "Yes";
            }
            else
            {
                this.cboSec44AAYesNo.Text = "No";
            }

            if (Operators.CompareString(ITR5.PartA_GEN2.LiableSec44ABflg, "Y", false) == 0)
            {
                this.cboSec44ABabYesNo.Text = "Yes";
            }
            else
            {
                this.cboSec44ABabYesNo.Text = "No";
            }

            if (Operators.CompareString(ITR5.PartA_GEN2.AuditedByAccountantFlg, "Y", false) == 0)
            {
                cboAccountant.Text = "Yes";
            }
            else
            {
                cboAccountant.Text = "No";
            }

            if (Operators.CompareString(ITR5.PartA_GEN2.IncDclrdUs, "Y", false) == 0)
            {
                cboIncDclrdUs.Text = "Yes";
            }
            else
            {
                cboIncDclrdUs.Text = "No";
            }

            if (Operators.CompareString(ITR5.PartA_GEN2.TotalSalesExcOneCr, "Y", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 0;
            }
            else if (Operators.CompareString(ITR5.PartA_GEN2.TotalSalesExcOneCr, "N", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 1;
            }
            else if (Operators.CompareString(ITR5.PartA_GEN2.TotalSalesExcOneCr, "M", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 2;
            }

            if (Operators.CompareString(ITR5.PartA_GEN2.AgrOFAllAmtsRcvd, "Y", false) == 0)
            {
                cboAgrOFAllAmtsRcvd.Text = "Yes";
            }
            else
            {
                cboAgrOFAllAmtsRcvd.Text = "No";
            }

            if (Operators.CompareString(ITR5.PartA_GEN2.AgrOFAllPayMade, "Y", false) == 0)
            {
                cboAgrOFAllPayMade.Text = "Yes";
            }
            else
            {
                cboAgrOFAllPayMade.Text = "No";
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.Cndnfor44AB))
            {
                if (Operators.CompareString(ITR5.PartA_GEN2.Cndnfor44AB, "bi", false) == 0)
                {
                    chk44ABsales.Checked = true;
                }
                else
                {
                    chk44ABsales.Checked = false;
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.Cndnfor44AB, "bii", false) == 0)
                {
                    if (Operators.CompareString(ITR5.PartA_GEN2.BiiDetails.Us44AD, "Y", false) == 0)
                    {
                        chk44AD.Checked = true;
                    }
                    else
                    {
                        chk44AD.Checked = false;
                    }

                    if (Operators.CompareString(ITR5.PartA_GEN2.BiiDetails.Us44ADA, "Y", false) == 0)
                    {
                        chk44ADA.Checked = true;
                    }
                    else
                    {
                        chk44ADA.Checked = false;
                    }

                    if (Operators.CompareString(ITR5.PartA_GEN2.BiiDetails.Us44AE, "Y", false) == 0)
                    {
                        chk44AE.Checked = true;
                    }
                    else
                    {
                        chk44AE.Checked = false;
                    }

                    if (Operators.CompareString(ITR5.PartA_GEN2.BiiDetails.Us44BB, "Y", false) == 0)
                    {
                        chk44BB.Checked = true;
                    }
                    else
                    {
                        chk44BB.Checked = false;
                    }
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.Cndnfor44AB, "biii", false) == 0)
                {
                    chk44ABOther.Checked = true;
                }
                else
                {
                    chk44ABOther.Checked = false;
                }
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
                chk92E.Checked = Operators.CompareString(ITR5.PartA_GEN2.LiableSec92Eflg, "Y", false) == 0;
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditDetails92E))
            {
                if (Information.IsDate(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit))
                {
                    msk92E.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit), "dd/MM/yyyy");
                }

                txt92EAckNo.Text = Conversions.ToString(ITR5.PartA_GEN2.AuditDetails92E.AckNum92E);
            }

            chkAccountAuditFlag.Checked = Operators.CompareString(ITR5.PartA_GEN2.AccountAuditFlag, "Y", false) == 0;
            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditDetails))
            {
                short i = 0;
                foreach (var AuditedSection in ITR5.PartA_GEN2.AuditDetails)
                {
                    if (i >= sprAuditSec_Sheet1.RowCount - 1)
                    {
                        sprAuditSec_Sheet1.RowCount += 1;
                    }

                    sprAuditSec_Sheet1.Cells[i, 0].Text = AuditedSection.AuditedSection;
                    sprAuditSec_Sheet1.Cells[i, 1].Value = AuditedSection.AuditFlag;
                    if (Information.IsDate(AuditedSection.DateOfAudit))
                    {
                        sprAuditSec_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(AuditedSection.DateOfAudit), "dd/MM/yyyy");
                    }

                    sprAuditSec_Sheet1.Cells[i, 3].Value = AuditedSection.AckNumOth;
                    i = checked((short)(i + 1));
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditReportDetails))
            {
                short i = 0;
                foreach (ITR5Json.PartA_GEN2Json.AuditReportDetailsJson AuditReportDetail in ITR5.PartA_GEN2.AuditReportDetails)
                {
                    sprAuditReport_Sheet1.Cells[i, 0].Value = AuditReportDetail.AuditReportAct;
                    sprAuditReport_Sheet1.Cells[i, 4].Value = AuditReportDetail.AuditReportActOthers;
                    sprAuditReport_Sheet1.Cells[i, 1].Value = AuditReportDetail.AuditReportSection;
                    sprAuditReport_Sheet1.Cells[i, 3].Value = AuditReportDetail.OtherITActFlag;
                    if (Information.IsDate(AuditReportDetail.AuditReportDate))
                    {
                        sprAuditReport_Sheet1.Cells[i, 2].Value = Strings.Format(Conversions.ToDate(AuditReportDetail.AuditReportDate), "dd/MM/yyyy");
                    }

                    i = checked((short)(i + 1));
                }
            }

            if (Operators.CompareString(ITR5.PartA_GEN2.PrevYrMemPartChange, "Y", false) == 0)
            {
                cboMemberChange.Text = "Yes";
            }
            else
            {
                cboMemberChange.Text = "No";
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.PrevYrMemPart))
            {
                short i = 0;
                foreach (ITR5Json.PartA_GEN2Json.PrevYrMemPartDtlsJson PrevYrMemPartDtl in ITR5.PartA_GEN2.PrevYrMemPart.PrevYrMemPartDtls)
                {
                    if (i >= sprManagingCompany_Sheet1.RowCount - 1)
                    {
                        sprManagingCompany_Sheet1.RowCount += 1;
                    }

                    sprManagingCompany_Sheet1.Cells[i, 0].Text = PrevYrMemPartDtl.PartnerName;
                    if (Operators.CompareString(PrevYrMemPartDtl.AdmRet, "ADM", false) == 0)
                    {
                        sprManagingCompany_Sheet1.Cells[i, 1].Text = "Admitted";
                    }
                    else if (Operators.CompareString(PrevYrMemPartDtl.AdmRet, "RET", false) == 0)
                    {
                        sprManagingCompany_Sheet1.Cells[i, 1].Text = "Retired";
                    }

                    sprManagingCompany_Sheet1.Cells[i, 2].Text = PrevYrMemPartDtl.PAN;
                    if (Information.IsDate(PrevYrMemPartDtl.AdmRetDate))
                    {
                        sprManagingCompany_Sheet1.Cells[i, 3].Text = Conversions.ToDate(PrevYrMemPartDtl.AdmRetDate).ToString("dd/MM/yyyy");
                    }
                    else
                    {
                        sprManagingCompany_Sheet1.Cells[i, 3].Text = "";
                    }

                    sprManagingCompany_Sheet1.Cells[i, 4].Text = Conversions.ToString(PrevYrMemPartDtl.RemunerationpaidAmt);
                    sprManagingCompany_Sheet1.Cells[i, 5].Text = Conversions.ToString(PrevYrMemPartDtl.SharePercentage);
                    i = checked((short)(i + 1));
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.PartnerOrMemberInfo))
            {
                short i = 0;
                foreach (var PartnerOrMemberInfo in ITR5.PartA_GEN2.PartnerOrMemberInfo)
                {
                    if (i >= sprMemberInfo_Sheet1.RowCount - 1)
                    {
                        sprMemberInfo_Sheet1.RowCount += 1;
                    }

                    if (Operators.CompareString(PartnerOrMemberInfo.PartnerForeignCompFlg, "YES", false) == 0)
                    {
                        cboForeignCompany.Text = "Yes";
                    }
                    else
                    {
                        cboForeignCompany.Text = "No";
                    }

                    mskShareAOP.Text = Conversions.ToString(PartnerOrMemberInfo.PercentageOfShareForeignComp);
                    if (Operators.CompareString(PartnerOrMemberInfo.TotIncFrmMemberOfAop, "Y", false) == 0)
                    {
                        cboIncFrmMemberOfAop.Text = "Yes";
                    }
                    else
                    {
                        cboIncFrmMemberOfAop.Text = "No";
                    }

                    sprMemberInfo_Sheet1.Cells[i, 0].Text = PartnerOrMemberInfo.PartnerOrMemberName;
                    sprMemberInfo_Sheet1.Cells[i, 1].Text = PartnerOrMemberInfo.AddressDetailWithZipCode.AddrDetail;
                    sprMemberInfo_Sheet1.Cells[i, 2].Text = PartnerOrMemberInfo.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprMemberInfo_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(PartnerOrMemberInfo.AddressDetailWithZipCode.StateCode);
                    sprMemberInfo_Sheet1.Cells[i, 12].Text = TPITRMod1.GetCountryName(PartnerOrMemberInfo.AddressDetailWithZipCode.CountryCode) + "-" + PartnerOrMemberInfo.AddressDetailWithZipCode.CountryCode;
                    sprMemberInfo_Sheet1.Cells[i, 4].Text = TPITRMod1.TrimSpaces(Conversions.ToString(PartnerOrMemberInfo.AddressDetailWithZipCode.PinCode));
                    sprMemberInfo_Sheet1.Cells[i, 5].Text = Conversions.ToString(PartnerOrMemberInfo.SharePercentage);
                    sprMemberInfo_Sheet1.Cells[i, 6].Text = PartnerOrMemberInfo.PAN;
                    sprMemberInfo_Sheet1.Cells[i, 11].Text = TPITRMod1.TrimSpaces(PartnerOrMemberInfo.AadhaarCardNo);
                    sprMemberInfo_Sheet1.Cells[i, 7].Text = TPITRMod1.TrimSpaces(PartnerOrMemberInfo.LLPIdentificationNo);
                    sprMemberInfo_Sheet1.Cells[i, 8].Text = PartnerOrMemberInfo.Status;
                    sprMemberInfo_Sheet1.Cells[i, 9].Text = Conversions.ToString(PartnerOrMemberInfo.RateOfInterest);
                    sprMemberInfo_Sheet1.Cells[i, 10].Text = Conversions.ToString(PartnerOrMemberInfo.RemunerationPaid);
                    sprMemberInfo_Sheet1.Cells[i, 13].Text = TPITRMod1.TrimSpaces(PartnerOrMemberInfo.AddressDetailWithZipCode.ZipCode);
                    i = checked((short)(i + 1));
                }
            }

            sprMemberInfo_Change(null, null);
            if (!Information.IsNothing(ITR5.PartA_GEN2.PvtDiscretioneryTrust))
            {
                this.chksec160.Checked = true;
                if (Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustShareFlg, "Y", false) == 0)
                {
                    sprSec160_Sheet1.Cells[0, 1].Text = "Yes";
                }
                else
                {
                    sprSec160_Sheet1.Cells[0, 1].Text = "No";
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustBusIncFlg, "Y", false) == 0)
                {
                    sprSec160_Sheet1.Cells[1, 1].Text = "Yes";
                }
                else
                {
                    sprSec160_Sheet1.Cells[1, 1].Text = "No";
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustWillFlg, "Y", false) == 0)
                {
                    sprSec160_Sheet1.Cells[2, 1].Text = "Yes";
                }
                else
                {
                    sprSec160_Sheet1.Cells[2, 1].Text = "No";
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustBasicFlg, "Y", false) == 0)
                {
                    sprSec160_Sheet1.Cells[4, 1].Text = "Yes";
                }
                else
                {
                    sprSec160_Sheet1.Cells[4, 1].Text = "No";
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustReceivableFlg, "Y", false) == 0)
                {
                    sprSec160_Sheet1.Cells[5, 1].Text = "Yes";
                }
                else
                {
                    sprSec160_Sheet1.Cells[5, 1].Text = "No";
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustRelativesFlg, "Y", false) == 0)
                {
                    sprSec160_Sheet1.Cells[6, 1].Text = "Yes";
                }
                else
                {
                    sprSec160_Sheet1.Cells[6, 1].Text = "No";
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustBusProfFlg, "Y", false) == 0)
                {
                    sprSec160_Sheet1.Cells[7, 1].Text = "Yes";
                }
                else
                {
                    sprSec160_Sheet1.Cells[7, 1].Text = "No";
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.NatOfBus))
            {
                short i = 0;
                foreach (ITR5Json.PartA_GEN2Json.NatOfBusJson.NatureOfBusinessJson NatureOfBusiness in ITR5.PartA_GEN2.NatOfBus.NatureOfBusiness)
                {
                    if (i >= sprBusinessActivity_Sheet1.NonEmptyRowCount - 1)
                    {
                        this.sprBusinessActivity_Sheet1.RowCount += 1;
                    }

                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = NatureOfBusiness.Code;
                    if (!Information.IsNothing(NatureOfBusiness.TradeName1))
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 1].Text = NatureOfBusiness.TradeName1;
                    }

                    if (!Information.IsNothing(NatureOfBusiness.Description))
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 2].Text = NatureOfBusiness.Description;
                    }

                    i = checked((short)(i + 1));
                }
            }

            if (!Information.IsNothing(ITR5.ScheduleGST))
            {
                short i = 0;
                foreach (var ScheduleGST in ITR5.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    if (i >= sprGST_Sheet1.NonEmptyRowCount - 1)
                    {
                        this.sprGST_Sheet1.RowCount += 1;
                    }

                    sprGST_Sheet1.Cells[i, 0].Text = ScheduleGST.GSTINNo;
                    sprGST_Sheet1.Cells[i, 1].Value = ScheduleGST.AmtTurnGrossRcptGSTIN;
                    i = checked((short)(i + 1));
                }
            }
        }
    }
}
