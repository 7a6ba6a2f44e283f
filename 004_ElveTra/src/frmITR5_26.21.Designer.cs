using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private void ImportPartA_GEN2(ref BriteRex.API21.ITR5_26MainJson.ITRJson.ITR5Json ITR5)
        {
            if (Operators.CompareString(ITR5.PartA_GEN2.LiableSec44AAflg, "Y", false) == 0)
            {
                cboSec44AAYesNo.Text = "Yes";
            }
            else
            {
                cboSec44AAYesNo.Text = "No";
            }

            if (Operators.CompareString(ITR5.PartA_GEN2.LiableSec44ABflg, "Y", false) == 0)
            {
                cboSec44ABabYesNo.Text = "Yes";
            }
            else
            {
                cboSec44ABabYesNo.Text = "No";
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

            if (Operators.CompareString(ITR5.PartA_GEN2.TotalSalesExcOneCr, "Upto1CR", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 0;
            }
            else if (Operators.CompareString(ITR5.PartA_GEN2.TotalSalesExcOneCr, "Upto10CR", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 1;
                if (Operators.CompareString(ITR5.PartA_GEN2.AgrOFAllAmtsRcvd, "Upto5Per", false) == 0)
                {
                    cboAgrOFAllAmtsRcvd.Text = "Upto 5 Per";
                }
                else
                {
                    cboAgrOFAllAmtsRcvd.Text = "More Than 5 Per";
                }

                if (Operators.CompareString(ITR5.PartA_GEN2.AgrOFAllPayMade, "Upto5Per", false) == 0)
                {
                    cboAgrOFAllPayMade.Text = "Upto 5 Per";
                }
                else
                {
                    cboAgrOFAllPayMade.Text = "More Than 5 Per";
                }
            }
            else if (Operators.CompareString(ITR5.PartA_GEN2.TotalSalesExcOneCr, "MoreThan10CR", false) == 0)
            {
                cboTotalSalesExcOneCr.SelectedIndex = 2;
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
                txtAuditorNameProprietorshipFirm.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmName;
                mskAuditorPAN.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = TPITRMod1.TrimSpaces(ITR5.PartA_GEN2.AuditInfo.AudFrmAadhaar);
                if (Information.IsDate(ITR5.PartA_GEN2.AuditInfo.AuditReportFurnishDate))
                {
                    mskFurnishingDate.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN2.AuditInfo.AuditReportFurnishDate), "dd/MM/yyyy");
                }

                if (!Information.IsNothing(ITR5.PartA_GEN2.AuditInfo.AckNum44AB))
                {
                    txtAuditReportAckNo.Text = Conversions.ToString(ITR5.PartA_GEN2.AuditInfo.AckNum44AB);
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.LiableSec92Eflg))
            {
                chk92E.Checked = (Operators.CompareString(ITR5.PartA_GEN2.LiableSec92Eflg, "Y", false) == 0);
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditDetails92E))
            {
                if (Information.IsDate(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit))
                {
                    msk92E.Text = Strings.Format(Conversions.ToDate(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit), "dd/MM/yyyy");
                }

                txt92EAckNo.Text = Conversions.ToString(ITR5.PartA_GEN2.AuditDetails92E.AckNum92E);
            }

            chkAccountAuditFlag.Checked = (Operators.CompareString(ITR5.PartA_GEN2.AccountAuditFlag, "Y", false) == 0);
            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditDetails))
            {
                short i = 0;
                foreach (var AuditDtl in ITR5.PartA_GEN2.AuditDetails)
                {
                    if (i >= sprAuditSec_Sheet1.RowCount - 1)
                        sprAuditSec_Sheet1.RowCount += 1;

                    sprAuditSec_Sheet1.Cells[i, 0].Text = AuditDtl.AuditedSection;
                    sprAuditSec_Sheet1.Cells[i, 1].Value = AuditDtl.AuditFlag;
                    if (Information.IsDate(AuditDtl.DateOfAudit))
                    {
                        sprAuditSec_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(AuditDtl.DateOfAudit), "dd/MM/yyyy");
                    }

                    sprAuditSec_Sheet1.Cells[i, 3].Value = AuditDtl.AckNumOth;
                    i = Conversions.ToShort(i + 1);
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.AuditReportDetails))
            {
                short i = 0;
                foreach (var AuditRptDtl in ITR5.PartA_GEN2.AuditReportDetails)
                {
                    sprAuditReport_Sheet1.Cells[i, 0].Value = AuditRptDtl.AuditReportAct;
                    sprAuditReport_Sheet1.Cells[i, 4].Value = AuditRptDtl.AuditReportActOthers;
                    sprAuditReport_Sheet1.Cells[i, 1].Value = AuditRptDtl.AuditReportSection;
                    sprAuditReport_Sheet1.Cells[i, 3].Value = AuditRptDtl.OtherITActFlag;
                    if (Information.IsDate(AuditRptDtl.AuditReportDate))
                    {
                        sprAuditReport_Sheet1.Cells[i, 2].Value = Strings.Format(Conversions.ToDate(AuditRptDtl.AuditReportDate), "dd/MM/yyyy");
                    }

                    i = Conversions.ToShort(i + 1);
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
                foreach (var YrMemParItem in ITR5.PartA_GEN2.PrevYrMemPart.PrevYrMemPartDtls)
                {
                    if (i >= sprManagingCompany_Sheet1.RowCount - 1)
                        sprManagingCompany_Sheet1.RowCount += 1;

                    sprManagingCompany_Sheet1.Cells[i, 0].Text = YrMemParItem.PartnerName;
                    if (Operators.CompareString(YrMemParItem.AdmRet, "ADM", false) == 0)
                    {
                        sprManagingCompany_Sheet1.Cells[i, 1].Text = "Admitted";
                    }
                    else if (Operators.CompareString(YrMemParItem.AdmRet, "RET", false) == 0)
                    {
                        sprManagingCompany_Sheet1.Cells[i, 1].Text = "Retired";
                    }

                    sprManagingCompany_Sheet1.Cells[i, 2].Text = YrMemParItem.PAN;
                    if (Information.IsDate(YrMemParItem.AdmRetDate))
                    {
                        sprManagingCompany_Sheet1.Cells[i, 3].Text = Conversions.ToDate(YrMemParItem.AdmRetDate).ToString("dd/MM/yyyy");
                    }
                    else
                    {
                        sprManagingCompany_Sheet1.Cells[i, 3].Text = "";
                    }

                    sprManagingCompany_Sheet1.Cells[i, 4].Text = Conversions.ToString(YrMemParItem.RemunerationpaidAmt);
                    sprManagingCompany_Sheet1.Cells[i, 5].Text = Conversions.ToString(YrMemParItem.SharePercentage);
                    i = Conversions.ToShort(i + 1);
                }
            }

            if (!Information.IsNothing(ITR5.PartA_GEN2.PartnerOrMemberInfo))
            {
                short i = 0;
                foreach (var PMInfo in ITR5.PartA_GEN2.PartnerOrMemberInfo)
                {
                    if (i >= sprMemberInfo_Sheet1.RowCount - 1)
                        sprMemberInfo_Sheet1.RowCount += 1;

                    if (Operators.CompareString(PMInfo.PartnerForeignCompFlg, "YES", false) == 0)
                    {
                        cboForeignCompany.Text = "Yes";
                    }
                    else
                    {
                        cboForeignCompany.Text = "No";
                    }

                    mskShareAOP.Text = Conversions.ToString(PMInfo.PercentageOfShareForeignComp);
                    if (Operators.CompareString(PMInfo.TotIncFrmMemberOfAop, "Y", false) == 0)
                    {
                        cboIncFrmMemberOfAop.Text = "Yes";
                    }
                    else
                    {
                        cboIncFrmMemberOfAop.Text = "No";
                    }

                    sprMemberInfo_Sheet1.Cells[i, 0].Text = PMInfo.PartnerOrMemberName;
                    sprMemberInfo_Sheet1.Cells[i, 1].Text = PMInfo.AddressDetailWithZipCode.AddrDetail;
                    sprMemberInfo_Sheet1.Cells[i, 2].Text = PMInfo.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    sprMemberInfo_Sheet1.Cells[i, 3].Text = TPITRMod1.DecodeState(PMInfo.AddressDetailWithZipCode.StateCode);
                    sprMemberInfo_Sheet1.Cells[i, 12].Text = TPITRMod1.GetCountryName(PMInfo.AddressDetailWithZipCode.CountryCode) + "-" + PMInfo.AddressDetailWithZipCode.CountryCode;
                    sprMemberInfo_Sheet1.Cells[i, 4].Text = TPITRMod1.TrimSpaces(Conversions.ToString(PMInfo.AddressDetailWithZipCode.PinCode));
                    sprMemberInfo_Sheet1.Cells[i, 5].Text = Conversions.ToString(PMInfo.SharePercentage);
                    sprMemberInfo_Sheet1.Cells[i, 6].Text = PMInfo.PAN;
                    sprMemberInfo_Sheet1.Cells[i, 11].Text = TPITRMod1.TrimSpaces(PMInfo.AadhaarCardNo);
                    sprMemberInfo_Sheet1.Cells[i, 7].Text = TPITRMod1.TrimSpaces(PMInfo.LLPIdentificationNo);
                    sprMemberInfo_Sheet1.Cells[i, 8].Text = PMInfo.Status;
                    sprMemberInfo_Sheet1.Cells[i, 9].Text = Conversions.ToString(PMInfo.RateOfInterest);
                    sprMemberInfo_Sheet1.Cells[i, 10].Text = Conversions.ToString(PMInfo.RemunerationPaid);
                    sprMemberInfo_Sheet1.Cells[i, 13].Text = TPITRMod1.TrimSpaces(PMInfo.AddressDetailWithZipCode.ZipCode);
                    i = Conversions.ToShort(i + 1);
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
                short i = 0;
                foreach (var BA in ITR5.PartA_GEN2.NatOfBus.NatureOfBusiness)
                {
                    if (i >= sprBusinessActivity_Sheet1.NonEmptyRowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount += 1;

                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = BA.Code;
                    if (!Information.IsNothing(BA.TradeName1))
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 1].Text = BA.TradeName1;
                    }

                    if (!Information.IsNothing(BA.Description))
                    {
                        sprBusinessActivity_Sheet1.Cells[i, 2].Text = BA.Description;
                    }

                    i = Conversions.ToShort(i + 1);
                }
            }

            if (!Information.IsNothing(ITR5.ScheduleGST))
            {
                short i = 0;
                foreach (var GST in ITR5.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    if (i >= sprGST_Sheet1.NonEmptyRowCount - 1)
                        sprGST_Sheet1.RowCount += 1;

                    sprGST_Sheet1.Cells[i, 0].Text = GST.GSTINNo;
                    sprGST_Sheet1.Cells[i, 1].Value = GST.AmtTurnGrossRcptGSTIN;
                    i = Conversions.ToShort(i + 1);
                }
            }
        }
    }
}
