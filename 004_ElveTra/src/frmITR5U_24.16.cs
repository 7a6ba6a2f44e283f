/*
 * Copies the general-information section and the GST schedule of an already deserialized return
 * object into this form's combo boxes, check boxes, masked and text boxes, and spreadsheet grids.
 * Stored "Y"/"N" style codes become "Yes"/"No" combo text or check states. Date strings that pass
 * Information.IsDate are reparsed and shown as dd/MM/yyyy. List sections are written row by row
 * into the matching grids, and most of them grow the sheet as they go. A null sub-object skips its
 * whole block, so the controls for it keep whatever they held before.
 */
using System;
using System.ComponentModel;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using OpenQA.Selenium;
using BriteRex.API21;
using static ElveTra.TPITRMod1;

namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR5U_24 : Form
    {
        #region 'comboboxvariable
        #endregion

        #region 'Import functions
        /// <summary>
        /// Reads ITR5.PartA_GEN2 and ITR5.ScheduleGST and writes only to controls; nothing here
        /// assigns to ITR5 despite the ref. PartA_GEN2 is dereferenced with no null check, so the
        /// method expects it to be present.
        /// </summary>
        void ImportPartA_GEN2(ref ITR5U_24MainJson.ITRJson.ITR5Json ITR5)
        {
            // Any value other than exactly "Y", including null, lowercase or "N", shows "No", so
            // these combos are always overwritten.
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

            // Three-way code: "Y" selects index 0, "N" index 1 and "M" index 2. Any other value,
            // null included, leaves the current selection as it was, unlike the Yes/No combos
            // above.
            if (ITR5.PartA_GEN2.TotalSalesExcOneCr == "Y")
            {
                cboTotalSalesExcOneCr.SelectedIndex = 0;
            }
            else if (ITR5.PartA_GEN2.TotalSalesExcOneCr == "N")
            {
                cboTotalSalesExcOneCr.SelectedIndex = 1;
            }
            else if (ITR5.PartA_GEN2.TotalSalesExcOneCr == "M")
            {
                cboTotalSalesExcOneCr.SelectedIndex = 2;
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
            // When Cndnfor44AB is null, all of these check boxes keep their earlier state. For a
            // non-null value, chk44ABsales and chk44ABOther are each set true or false, but the
            // four sub-boxes are touched only for "bii". Example: "biii" checks chk44ABOther,
            // unchecks chk44ABsales and leaves chk44AD through chk44BB unchanged.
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
                    // BiiDetails is read without a null check, so "bii" expects that object to be
                    // filled.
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
                // Strings are assigned as they are, so a null field gives the box its empty or
                // null text.
                txtAuditorName.Text = ITR5.PartA_GEN2.AuditInfo.AuditorName;
                txtAuditorMembershipNo.Text = ITR5.PartA_GEN2.AuditInfo.AuditorMemNo;
                txtAuditorNameProprietorshipFirm.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmName;
                mskAuditorPAN.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmAadhaar;
                txtAuditFirmRegNo.Text = ITR5.PartA_GEN2.AuditInfo.AudFrmRegNo;
                // IsDate guards the Parse call, and IsDate is false for null or unparsable text,
                // so those dates leave the box untouched. Example: "2024-09-30" passes and is
                // shown as 30/09/2024.
                if (Information.IsDate(ITR5.PartA_GEN2.AuditInfo.AuditDate))
                {
                    mskDateofAuditReport1.Text = DateTime.Parse(ITR5.PartA_GEN2.AuditInfo.AuditDate).ToString("dd/MM/yyyy");
                }
                if (Information.IsDate(ITR5.PartA_GEN2.AuditInfo.AuditReportFurnishDate))
                {
                    mskFurnishingDate.Text = DateTime.Parse(ITR5.PartA_GEN2.AuditInfo.AuditReportFurnishDate).ToString("dd/MM/yyyy");
                }
                if (ITR5.PartA_GEN2.AuditInfo.AckNum44AB != null)
                {
                    txtAuditReportAckNo.Text = ITR5.PartA_GEN2.AuditInfo.AckNum44AB.ToString();
                }
                if (ITR5.PartA_GEN2.AuditInfo.UDIN != null)
                {
                    txtAuditReportUDIN.Text = ITR5.PartA_GEN2.AuditInfo.UDIN;
                }
            }
            // chk92E changes only when the flag is present; null keeps its prior state, and any
            // non-"Y" value unchecks it.
            if (ITR5.PartA_GEN2.LiableSec92Eflg != null)
            {
                chk92E.Checked = ITR5.PartA_GEN2.LiableSec92Eflg == "Y" ? true : false;
            }
            if (ITR5.PartA_GEN2.AuditDetails92E != null)
            {
                if (Information.IsDate(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit))
                {
                    msk92E.Text = DateTime.Parse(ITR5.PartA_GEN2.AuditDetails92E.DateOfAudit).ToString("dd/MM/yyyy");
                }
                txt92EAckNo.Text = ITR5.PartA_GEN2.AuditDetails92E.AckNum92E.ToString();
            }
            // Unlike chk92E, this flag is always applied, so null or any non-"Y" value unchecks
            // the box.
            chkAccountAuditFlag.Checked = ITR5.PartA_GEN2.AccountAuditFlag == "Y" ? true : false;
            if (ITR5.PartA_GEN2.AuditDetails != null)
            {
                // Before each write, a row is added once r reaches RowCount - 1, which keeps one
                // blank row after the last item. Example: RowCount 3 and four items: r=2 grows it
                // to 4, r=3 grows it to 5, and row 4 stays empty.
                short r = 0;
                foreach (var item in ITR5.PartA_GEN2.AuditDetails)
                {
                    if (r >= sprAuditSec_Sheet1.RowCount - 1)
                    {
                        sprAuditSec_Sheet1.RowCount += 1;
                    }
                    sprAuditSec_Sheet1.Cells[r, 0].Text = item.AuditedSection;
                    // Value rather than Text is used here, so the cell receives the item's object
                    // as it is rather than a formatted string.
                    sprAuditSec_Sheet1.Cells[r, 1].Value = item.AuditFlag;
                    if (Information.IsDate(item.DateOfAudit))
                    {
                        sprAuditSec_Sheet1.Cells[r, 2].Text = DateTime.Parse(item.DateOfAudit).ToString("dd/MM/yyyy");
                    }
                    sprAuditSec_Sheet1.Cells[r, 3].Value = item.AckNumOth;
                    r += 1;
                }
            }
            // This loop never adds rows, so it writes into the rows the sheet already has. Columns
            // are filled out of order: act 0, others 4, section 1, flag 3, date 2.
            if (ITR5.PartA_GEN2.AuditReportDetails != null)
            {
                short r = 0;
                foreach (var item in ITR5.PartA_GEN2.AuditReportDetails)
                {
                    sprAuditReport_Sheet1.Cells[r, 0].Value = item.AuditReportAct;
                    sprAuditReport_Sheet1.Cells[r, 4].Value = item.AuditReportActOthers;
                    sprAuditReport_Sheet1.Cells[r, 1].Value = item.AuditReportSection;
                    sprAuditReport_Sheet1.Cells[r, 3].Value = item.OtherITActFlag;
                    if (Information.IsDate(item.AuditReportDate))
                    {
                        sprAuditReport_Sheet1.Cells[r, 2].Value = DateTime.Parse(item.AuditReportDate).ToString("dd/MM/yyyy");
                    }
                    r += 1;
                }
            }
            // The change flag is set even when the detail list below is absent.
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
                short r = 0;
                // Rows grow with the same spare-row rule as the audit-section grid.
                foreach (var item in ITR5.PartA_GEN2.PrevYrMemPart.PrevYrMemPartDtls)
                {
                    if (r >= sprManagingCompany_Sheet1.RowCount - 1)
                    {
                        sprManagingCompany_Sheet1.RowCount += 1;
                    }
                    sprManagingCompany_Sheet1.Cells[r, 0].Text = item.PartnerName;
                    // Only the codes "ADM" and "RET" are translated; any other code leaves the
                    // status cell as it was.
                    if (item.AdmRet == "ADM")
                    {
                        sprManagingCompany_Sheet1.Cells[r, 1].Text = "Admitted";
                    }
                    else if (item.AdmRet == "RET")
                    {
                        sprManagingCompany_Sheet1.Cells[r, 1].Text = "Retired";
                    }
                    sprManagingCompany_Sheet1.Cells[r, 2].Text = item.PAN;
                    // Unlike the other grids, an invalid or missing date explicitly blanks column
                    // 3, so no text from an earlier load remains in that cell.
                    if (Information.IsDate(item.AdmRetDate))
                    {
                        sprManagingCompany_Sheet1.Cells[r, 3].Text = DateTime.Parse(item.AdmRetDate).ToString("dd/MM/yyyy");
                    }
                    else
                    {
                        sprManagingCompany_Sheet1.Cells[r, 3].Text = "";
                    }
                    sprManagingCompany_Sheet1.Cells[r, 4].Text = item.RemunerationpaidAmt.ToString();
                    sprManagingCompany_Sheet1.Cells[r, 5].Text = item.SharePercentage.ToString();
                    r += 1;
                }
            }
            // Each row also rewrites three form-level controls, so after the loop
            // cboForeignCompany, mskShareAOP and cboIncFrmMemberOfAop show the values of the last
            // member. This loop compares the foreign-company flag with "YES", not "Y".
            if (ITR5.PartA_GEN2.PartnerOrMemberInfo != null)
            {
                short r = 0;
                foreach (var item in ITR5.PartA_GEN2.PartnerOrMemberInfo)
                {
                    if (r >= sprMemberInfo_Sheet1.RowCount - 1)
                    {
                        sprMemberInfo_Sheet1.RowCount += 1;
                    }
                    if (item.PartnerForeignCompFlg == "YES")
                    {
                        cboForeignCompany.Text = "Yes";
                    }
                    else
                    {
                        cboForeignCompany.Text = "No";
                    }
                    mskShareAOP.Text = item.PercentageOfShareForeignComp.ToString();
                    if (item.TotIncFrmMemberOfAop == "Y")
                    {
                        cboIncFrmMemberOfAop.Text = "Yes";
                    }
                    else
                    {
                        cboIncFrmMemberOfAop.Text = "No";
                    }
                    sprMemberInfo_Sheet1.Cells[r, 0].Text = item.PartnerOrMemberName;
                    sprMemberInfo_Sheet1.Cells[r, 1].Text = item.AddressDetailWithZipCode.AddrDetail;
                    sprMemberInfo_Sheet1.Cells[r, 2].Text = item.AddressDetailWithZipCode.CityOrTownOrDistrict;
                    // Column 3 receives whatever DecodeState returns for the stored state code
                    // rather than the raw code.
                    sprMemberInfo_Sheet1.Cells[r, 3].Text = DecodeState(item.AddressDetailWithZipCode.StateCode);
                    // Column 12 joins the looked-up country name and the raw code with a hyphen,
                    // as name-code. It is filled before column 4 but sits to the right of it.
                    sprMemberInfo_Sheet1.Cells[r, 12].Text = GetCountryName(item.AddressDetailWithZipCode.CountryCode) + "-" + item.AddressDetailWithZipCode.CountryCode;
                    sprMemberInfo_Sheet1.Cells[r, 4].Text = item.AddressDetailWithZipCode.PinCode.ToString();
                    sprMemberInfo_Sheet1.Cells[r, 5].Text = item.SharePercentage.ToString();
                    sprMemberInfo_Sheet1.Cells[r, 6].Text = item.PAN;
                    sprMemberInfo_Sheet1.Cells[r, 11].Text = item.AadhaarCardNo;
                    sprMemberInfo_Sheet1.Cells[r, 7].Text = item.LLPIdentificationNo;
                    sprMemberInfo_Sheet1.Cells[r, 8].Text = item.Status;
                    sprMemberInfo_Sheet1.Cells[r, 9].Text = item.RateOfInterest.ToString();
                    sprMemberInfo_Sheet1.Cells[r, 10].Text = item.RemunerationPaid.ToString();
                    sprMemberInfo_Sheet1.Cells[r, 13].Text = item.AddressDetailWithZipCode.ZipCode;

                    r += 1;
                }
            }
            // Runs after the member grid is filled, with null sender and arguments, whether or not
            // any member rows were loaded.
            sprMemberInfo_Change(null, null);
            // The presence of the trust object alone checks chksec160. Its flags fill column 1 of
            // rows 0–2 and 4–7; row 3 is not written here.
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
                short r = 0;
                foreach (var item in ITR5.PartA_GEN2.NatOfBus.NatureOfBusiness)
                {
                    // The growth test uses NonEmptyRowCount, the rows holding data, rather than
                    // RowCount, so it depends on existing content. On an empty sheet the first
                    // pass tests 0 >= -1 and always adds a row.
                    if (r >= sprBusinessActivity_Sheet1.NonEmptyRowCount - 1)
                    {
                        sprBusinessActivity_Sheet1.RowCount += 1;
                    }
                    sprBusinessActivity_Sheet1.Cells[r, 0].Text = item.Code;
                    // A null trade name or description leaves the existing cell text in place.
                    if (item.TradeName1 != null)
                    {
                        sprBusinessActivity_Sheet1.Cells[r, 1].Text = item.TradeName1;
                    }
                    if (item.Description != null)
                    {
                        sprBusinessActivity_Sheet1.Cells[r, 2].Text = item.Description;
                    }
                    r += 1;
                }
            }
            #region 'ScheduleGST part
            // GST rows use the same NonEmptyRowCount growth test. Each row holds the GSTIN as text
            // in column 0 and the turnover amount as a raw value in column 1.
            if (ITR5.ScheduleGST != null)
            {
                short r = 0;
                foreach (var item in ITR5.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    if (r >= sprGST_Sheet1.NonEmptyRowCount - 1)
                    {
                        sprGST_Sheet1.RowCount += 1;
                    }
                    sprGST_Sheet1.Cells[r, 0].Text = item.GSTINNo;
                    sprGST_Sheet1.Cells[r, 1].Value = item.AmtTurnGrossRcptGSTIN;
                    r += 1;
                }
            }
            #endregion
        }
        #endregion
    }
}
