using System.ComponentModel;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using ITR5Json = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json;
using AuditDetailsJson = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.PartA_GEN2Json.AuditDetailsJson;
using AuditReportDetailsJson = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.PartA_GEN2Json.AuditReportDetailsJson;
using PrevYrMemPartDtlsJson = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.PartA_GEN2Json.PrevYrMemPartDtlsJson;
using PartnerOrMemberInfoJson = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.PartA_GEN2Json.PartnerOrMemberInfoJson;
using NatureOfBusinessJson = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.PartA_GEN2Json.NatOfBusJson.NatureOfBusinessJson;
using TurnoverGrsRcptForGSTINJson = BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleGSTJson.TurnoverGrsRcptForGSTINJson;
using static ElveTra.TPITRMod1;

namespace ElveTra
{
    public partial class frmITR5_24 : Form
    {
        private void ImportPartA_GEN2(ref ITR5Json ITR5)
        {
            if (ITR5.PartA_GEN2.LiableSec44AAflg == "Y")
            {
                cboSec44AAYesNo.Text = "Yes";
            }
            else
            {
                cboSec44AAYesNo.Text = "No";
            }

            if (ITR5.PartA_GEN2.LiableSec44ABflg == "Y")
            {
                cboSec44ABabYesNo.Text = "Yes";
            }
            else
            {
                cboSec44ABabYesNo.Text = "No";
            }

            if (ITR5.PartA_GEN2.AuditedByAccountantFlg == "Y")
            {
                cboAccountant.Text = "Yes";
            }
            else
            {
                cboAccountant.Text = "No";
            }

            if (ITR5.PartA_GEN2.IncDclrdUs == "Y")
            {
                cboIncDclrdUs.Text = "Yes";
            }
            else
            {
                cboIncDclrdUs.Text = "No";
            }

            if (ITR5.PartA_GEN2.TotalSalesExcOneCr == "Y")
            {
                cboTotalSalesExcOneCr.SelectedIndex = 0;
            }
            else
            {
                if (ITR5.PartA_GEN2.TotalSalesExcOneCr == "N")
                {
                    cboTotalSalesExcOneCr.SelectedIndex = 1;
                }
                else
                {
                    if (ITR5.PartA_GEN2.TotalSalesExcOneCr == "M")
                    {
                        cboTotalSalesExcOneCr.SelectedIndex = 2;
                    }
                }
            }

            if (ITR5.PartA_GEN2.AgrOFAllAmtsRcvd == "Y")
            {
                cboAgrOFAllAmtsRcvd.Text = "Yes";
            }
            else
            {
                cboAgrOFAllAmtsRcvd.Text = "No";
            }

            if (ITR5.PartA_GEN2.AgrOFAllPayMade == "Y")
            {
                cboAgrOFAllPayMade.Text = "Yes";
            }
            else
            {
                cboAgrOFAllPayMade.Text = "No";
            }

            if (ITR5.PartA_GEN2.Cndnfor44AB != null)
            {
                if (ITR5.PartA_GEN2.Cndnfor44AB == "bi")
                {
                    chk44ABsales.Checked = true;
                }
                else
                {
                    chk44ABsales.Checked = false;
                }

                if (ITR5.PartA_GEN2.Cndnfor44AB == "bii")
                {
                    if (ITR5.PartA_GEN2.BiiDetails.Us44AD == "Y")
                    {
                        chk44AD.Checked = true;
                    }
                    else
                    {
                        chk44AD.Checked = false;
                    }

                    if (ITR5.PartA_GEN2.BiiDetails.Us44ADA == "Y")
                    {
                        chk44ADA.Checked = true;
                    }
                    else
                    {
                        chk44ADA.Checked = false;
                    }

                    if (ITR5.PartA_GEN2.BiiDetails.Us44AE == "Y")
                    {
                        chk44AE.Checked = true;
                    }
                    else
                    {
                        chk44AE.Checked = false;
                    }

                    if (ITR5.PartA_GEN2.BiiDetails.Us44BB == "Y")
                    {
                        chk44BB.Checked = true;
                    }
                    else
                    {
                        chk44BB.Checked = false;
                    }
                }

                if (ITR5.PartA_GEN2.Cndnfor44AB == "biii")
                {
                    chk44ABOther.Checked = true;
                }
                else
                {
                    chk44ABOther.Checked = false;
                }
            }

            if (ITR5.PartA_GEN2.AuditInfo != null)
            {
                txtAuditorName.Text = ITR5.PartA_GEN2.AuditInfo.AuditorName;
                txtAuditorMembershipNo.Text = ITR5.PartA_GEN2.AuditInfo.AuditorMemNo;
                txtAuditorNameProprietorshipFirm.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmName;
                mskAuditorPAN.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmAadhaar;
                txtAuditFirmRegNo.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmRegNo;
                if (Information.IsDate(ITR5.PartA_GEN2.AuditInfo.AuditDate))
                {
                    mskDateofAuditReport1.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN2.AuditInfo.AuditDate), "dd/MM/yyyy");
                }

                if (Information.IsDate(ITR5.PartA_GEN2.AuditInfo.AuditReportFurnishDate))
                {
                    mskFurnishingDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN2.AuditInfo.AuditReportFurnishDate), "dd/MM/yyyy");
                }

                if (ITR5.PartA_GEN2.AuditInfo.AckNum44AB != null)
                {
                    txtAuditReportAckNo.Text = Conversions.ToString(ITR5.PartA_GEN2.AuditInfo.AckNum44AB);
                }

                if (ITR5.PartA_GEN2.AuditInfo.UDIN != null)
                {
                    txtAuditReportUDIN.Text = ITR5.PartA_GEN2.AuditInfo.UDIN;
                }
            }

            if (ITR5.PartA_GEN2.LiableSec92Eflg != null)
            {
                chk92E.Checked = ITR5.PartA_GEN2.LiableSec92Eflg == "Y";
            }

            if (ITR5.PartA_GEN2.AuditDetails92E != null)
            {
                if (Information.IsDate(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit))
                {
                    msk92E.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit), "dd/MM/yyyy");
                }

                txt92EAckNo.Text = Conversions.ToString(ITR5.PartA_GEN2.AuditDetails92E.AckNum92E);
            }

            chkAccountAuditFlag.Checked = ITR5.PartA_GEN2.AccountAuditFlag == "Y";
            short Rindex;
            if (ITR5.PartA_GEN2.AuditDetails != null)
            {
                Rindex = 0;
                foreach (AuditDetailsJson AuditDetails in ITR5.PartA_GEN2.AuditDetails)
                {
                    if (Rindex >= sprAuditSec_Sheet1.RowCount - 1)
                        sprAuditSec_Sheet1.RowCount += 1;
                    sprAuditSec_Sheet1.Cells[Rindex, 0].Text = AuditDetails.AuditedSection;
                    sprAuditSec_Sheet1.Cells[Rindex, 1].Value = AuditDetails.AuditFlag;
                    if (Information.IsDate(AuditDetails.DateOfAudit))
                    {
                        sprAuditSec_Sheet1.Cells[Rindex, 2].Text = Strings.Format(Conversions.ToDate(AuditDetails.DateOfAudit), "dd/MM/yyyy");
                    }

                    sprAuditSec_Sheet1.Cells[Rindex, 3].Value = AuditDetails.AckNumOth;
                    Rindex = (short)(Rindex + 1);
                }
            }

            if (ITR5.PartA_GEN2.AuditReportDetails != null)
            {
                Rindex = 0;
                foreach (AuditReportDetailsJson AuditReportDetails in ITR5.PartA_GEN2.AuditReportDetails)
                {
                    sprAuditReport_Sheet1.Cells[Rindex, 0].Value = AuditReportDetails.AuditReportAct;
                    sprAuditReport_Sheet1.Cells[Rindex, 4].Value = AuditReportDetails.AuditReportActOthers;
                    sprAuditReport_Sheet1.Cells[Rindex, 1].Value = AuditReportDetails.AuditReportSection;
                    sprAuditReport_Sheet1.Cells[Rindex, 3].Value = AuditReportDetails.OtherITActFlag;
                    if (Information.IsDate(AuditReportDetails.AuditReportDate))
                    {
                        sprAuditReport_Sheet1.Cells[Rindex, 2].Value = Strings.Format(Conversions.ToDate(AuditReportDetails.AuditReportDate), "dd/MM/yyyy");
                    }

                    Rindex = (short)(Rindex + 1);
                }
            }

            if (ITR5.PartA_GEN2.PrevYrMemPartChange == "Y")
            {
                cboMemberChange.Text = "Yes";
            }
            else
            {
                cboMemberChange.Text = "No";
            }

            if (ITR5.PartA_GEN2.PrevYrMemPart != null)
            {
                Rindex = 0;
                foreach (PrevYrMemPartDtlsJson PrevYrMemPartDtls in ITR5.PartA_GEN2.PrevYrMemPart.PrevYrMemPartDtls)
                {
                    if (Rindex >= sprManagingCompany_Sheet1.RowCount - 1)
                        sprManagingCompany_Sheet1.RowCount += 1;
                    sprManagingCompany_Sheet1.Cells[Rindex, 0].Text = PrevYrMemPartDtls.PartnerName;
                    if (PrevYrMemPartDtls.AdmRet == "ADM")
                    {
                        sprManagingCompany_Sheet1.Cells[Rindex, 1].Text = "Admitted";
                    }
                    else if (PrevYrMemPartDtls.AdmRet == "RET")
                    {
                        sprManagingCompany_Sheet1.Cells[Rindex, 1].Text = "Retired";
                    }

                    sprManagingCompany_Sheet1.Cells[Rindex, 2].Text = PrevYrMemPartDtls.PAN;
                    if (Information.IsDate(PrevYrMemPartDtls.AdmRetDate))
                    {
                        sprManagingCompany_Sheet1.Cells[Rindex, 3].Text = Conversions.ToDate(PrevYrMemPartDtls.AdmRetDate).ToString("dd/MM/yyyy");
                    }
                    else
                    {
                        sprManagingCompany_Sheet1.Cells[Rindex, 3].Text = "";
                    }

                    sprManagingCompany_Sheet1.Cells[Rindex, 4].Text = Conversions.ToString(PrevYrMemPartDtls.RemunerationpaidAmt);
                    sprManagingCompany_Sheet1.Cells[Rindex, 5].Text = Conversions.ToString(PrevYrMemPartDtls.SharePercentage);
                    Rindex = (short)(Rindex + 1);
                }
            }

            if (ITR5.PartA_GEN2.PartnerOrMemberInfo != null)
            {
                Rindex = 0;
                foreach (PartnerOrMemberInfoJson PartnerOrMemberInfo in ITR5.PartA_GEN2.PartnerOrMemberInfo)
                {
                    if (Rindex >= sprMemberInfo_Sheet1.RowCount - 1)
                        sprMemberInfo_Sheet1.RowCount += 1;
                    if (PartnerOrMemberInfo.PartnerForeignCompFlg == "YES")
                    {
                        cboForeignCompany.Text = "Yes";
                    }
                    else
                    {
                        cboForeignCompany.Text = "No";
                    }

                    mskShareAOP.Text = Conversions.ToString(PartnerOrMemberInfo.PercentageOfShareForeignComp);
                    if (PartnerOrMemberInfo.TotIncFrmMemberOfAop == "Y")
                    {
                        cboIncFrmMemberOfAop.Text = "Yes";
                    }
                    else
                    {
                        cboIncFrmMemberOfAop.Text = "No";
                    }

                    sprMemberInfo_Sheet1.Cells[Rindex, 0].Text = PartnerOrMemberInfo.PartnerOrMemberName;
                    sprMemberInfo_Sheet1.Cells[Rindex, 1].Text = PartnerOrMemberInfo.AddressDetailWithZipCode.AddrDetail;
                    sprMemberInfo_Sheet1.Cells[Rindex, 2].Text = PartnerOrMemberInfo.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprMemberInfo_Sheet1.Cells[Rindex, 3].Text = DecodeState(PartnerOrMemberInfo.AddressDetailWithZipCode.StateCode);
                    sprMemberInfo_Sheet1.Cells[Rindex, 12].Text = GetCountryName(PartnerOrMemberInfo.AddressDetailWithZipCode.CountryCode) + "-" + PartnerOrMemberInfo.AddressDetailWithZipCode.CountryCode;
                    sprMemberInfo_Sheet1.Cells[Rindex, 4].Text = Conversions.ToString(PartnerOrMemberInfo.AddressDetailWithZipCode.PinCode);
                    sprMemberInfo_Sheet1.Cells[Rindex, 5].Text = Conversions.ToString(PartnerOrMemberInfo.SharePercentage);
                    sprMemberInfo_Sheet1.Cells[Rindex, 6].Text = PartnerOrMemberInfo.PAN;
                    sprMemberInfo_Sheet1.Cells[Rindex, 11].Text = PartnerOrMemberInfo.AadhaarCardNo;
                    sprMemberInfo_Sheet1.Cells[Rindex, 7].Text = PartnerOrMemberInfo.LLPIdentificationNo;
                    sprMemberInfo_Sheet1.Cells[Rindex, 8].Text = PartnerOrMemberInfo.Status;
                    sprMemberInfo_Sheet1.Cells[Rindex, 9].Text = Conversions.ToString(PartnerOrMemberInfo.RateOfInterest);
                    sprMemberInfo_Sheet1.Cells[Rindex, 10].Text = Conversions.ToString(PartnerOrMemberInfo.RemunerationPaid);
                    sprMemberInfo_Sheet1.Cells[Rindex, 13].Text = PartnerOrMemberInfo.AddressDetailWithZipCode.ZipCode;
                    Rindex = (short)(Rindex + 1);
                }
            }

            sprMemberInfo_Change(null, null);

            if (ITR5.PartA_GEN2.PvtDiscretioneryTrust != null)
            {
                chksec160.Checked = true;
                sprSec160_Sheet1.Cells[0, 1].Text = ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustShareFlg == "Y" ? "Yes" : "No";
                sprSec160_Sheet1.Cells[1, 1].Text = ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustBusIncFlg == "Y" ? "Yes" : "No";
                sprSec160_Sheet1.Cells[2, 1].Text = ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustWillFlg == "Y" ? "Yes" : "No";
                sprSec160_Sheet1.Cells[4, 1].Text = ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustBasicFlg == "Y" ? "Yes" : "No";
                sprSec160_Sheet1.Cells[5, 1].Text = ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustReceivableFlg == "Y" ? "Yes" : "No";
                sprSec160_Sheet1.Cells[6, 1].Text = ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustRelativesFlg == "Y" ? "Yes" : "No";
                sprSec160_Sheet1.Cells[7, 1].Text = ITR5.PartA_GEN2.PvtDiscretioneryTrust.PvtDiscTrustBusProfFlg == "Y" ? "Yes" : "No";
            }

            if (ITR5.PartA_GEN2.NatOfBus != null)
            {
                Rindex = 0;
                foreach (NatureOfBusinessJson NatureOfBusiness in ITR5.PartA_GEN2.NatOfBus.NatureOfBusiness)
                {
                    if (Rindex >= sprBusinessActivity_Sheet1.NonEmptyRowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount += 1;
                    sprBusinessActivity_Sheet1.Cells[Rindex, 0].Text = NatureOfBusiness.Code;
                    if (NatureOfBusiness.TradeName1 != null)
                    {
                        sprBusinessActivity_Sheet1.Cells[Rindex, 1].Text = NatureOfBusiness.TradeName1;
                    }

                    if (NatureOfBusiness.Description != null)
                    {
                        sprBusinessActivity_Sheet1.Cells[Rindex, 2].Text = NatureOfBusiness.Description;
                    }

                    Rindex = (short)(Rindex + 1);
                }
            }

            if (ITR5.ScheduleGST != null)
            {
                Rindex = 0;
                foreach (TurnoverGrsRcptForGSTINJson TurnoverGrsRcptForGSTIN in ITR5.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    if (Rindex >= sprGST_Sheet1.NonEmptyRowCount - 1)
                        sprGST_Sheet1.RowCount += 1;
                    sprGST_Sheet1.Cells[Rindex, 0].Text = TurnoverGrsRcptForGSTIN.GSTINNo;
                    sprGST_Sheet1.Cells[Rindex, 1].Value = TurnoverGrsRcptForGSTIN.AmtTurnGrossRcptGSTIN;
                    Rindex = (short)(Rindex + 1);
                }
            }
        }
    }
}
