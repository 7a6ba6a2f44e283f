/*
 * Loads the stored audit and other-information details for the current assessee and assessment
 * year into this form's controls, reading several tables in turn through Connect.GetTable. It
 * fills the auditor list first, then the BussOtherInfo flags, text fields and fixed sheet cells,
 * then the other-audit grid, the audit-report grid, and finally the ITRGenInfo key/value settings.
 * Every query string is built in the shared TPITRMod1.strsql, and the dt1 and intM fields are
 * reused as a table and a loop counter. Because the steps run in this order, a later table can
 * overwrite what an earlier one set on the due-date combo.
 */
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5U_24 : Form
    {
        /// <summary>
        /// Doubles each apostrophe so the value can sit inside a single-quoted SQL literal; for
        /// example a'b becomes a''b. Null is returned as null, and concatenating null into the
        /// query string then gives an empty literal, AY=''.
        /// </summary>
        private static string EscapeSqlLiteral(string value)
        {
            return value == null ? null : value.Replace("'", "''");
        }

        /// <summary>
        /// Populates the audit section from the database. Call it after TPITRMod1.intAssesseeNo and
        /// TPITRMod1.strAY are set, because every query after the first one filters on both.
        /// </summary>
        private void FillAuditor_OI_Details()
        {
            // The auditor list is cleared first so that repeated loads do not duplicate names from
            // the master table.
            txtAuditorName.Items.Clear();
            TPITRMod1.strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                checked
                {
                    // Inside checked, the cast to short throws OverflowException once there are
                    // more than 32768 rows, because Rows.Count - 1 would then exceed 32767.
                    short lastRow = (short)(dt1.Rows.Count - 1);
                    for (intM = 0; intM <= lastRow; intM = (short)(intM + 1))
                    {
                        // Each master row's col17 text is appended to the auditor drop-down list;
                        // only the Add call changes the list.
                        Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(dt1.Rows[intM]["col17"].ToString())));
                    }
                }
            }
            // The assessee number is placed in the query unquoted, while AY goes through
            // EscapeSqlLiteral inside quotes. Only row 0 of the result is read below.
            TPITRMod1.strsql = "Select * From BussOtherInfo Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
            DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
            checked
            {
                if (dataTable.Rows.Count > 0)
                {
                    // CompareString with false is a binary, case-sensitive comparison, so only the
                    // exact text "True" counts as set. DBNull gives an empty string and therefore
                    // falls through to "No".
                    if (Operators.CompareString(dataTable.Rows[0]["LiableSec44AA"].ToString(), "True", false) == 0)
                    {
                        cboSec44AAYesNo.Text = "Yes";
                    }
                    else
                    {
                        cboSec44AAYesNo.Text = "No";
                    }
                    if (Operators.CompareString(dataTable.Rows[0]["LiableSec44AB"].ToString(), "True", false) == 0)
                    {
                        cboSec44ABabYesNo.Text = "Yes";
                        TPITRMod1.strTaxAudit44AB = "Yes";
                        // When a tax audit applies, the due-date combo moves to index 1. This
                        // happens only when a BussOtherInfo row exists and LiableSec44AB is True;
                        // otherwise the combo is left as it was.
                        cboITRDueDate.SelectedIndex = 1;
                        cboITRDueDate.Text = "31/10/2024";
                    }
                    else
                    {
                        cboSec44ABabYesNo.Text = "No";
                    }
                    // Only a True value changes cboAccountant; any other value leaves its existing
                    // text in place.
                    if (Operators.CompareString(dataTable.Rows[0]["IsAccAuditByAccountant"].ToString(), "True", false) == 0)
                    {
                        cboAccountant.Text = "Yes";
                    }
                    // DBNull.ToString returns an empty string, so a missing date clears the masked
                    // box rather than failing.
                    mskFurnishingDate.Text = dataTable.Rows[0]["AuditFurnishDate"].ToString();
                    // A null auditor name is skipped, which keeps the list and the current text
                    // unchanged. A non-null name is added to the list even when the master query
                    // already supplied it, so that it can be selected.
                    if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(dataTable.Rows[0]["AuditorName"])))
                    {
                        Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(RuntimeHelpers.GetObjectValue(dataTable.Rows[0]["AuditorName"]))));
                        txtAuditorName.Text = dataTable.Rows[0]["AuditorName"].ToString();
                    }
                    txtAuditorMembershipNo.Text = dataTable.Rows[0]["AuditorMemNo"].ToString();
                    mskDateofAuditReport1.Text = dataTable.Rows[0]["AuditDate"].ToString();
                    txtAuditorNameProprietorshipFirm.Text = dataTable.Rows[0]["AuditorFirmName"].ToString();
                    mskAuditorPAN.Text = dataTable.Rows[0]["AuditorPAN"].ToString();
                    txtAuditFirmRegNo.Text = dataTable.Rows[0]["FirmRegNo"].ToString();
                    txtAudFrmAadhaar.Text = dataTable.Rows[0]["AudFrmAadhaar"].ToString();
                    if (Operators.CompareString(dataTable.Rows[0]["TurnOver44AB"].ToString(), "True", false) == 0)
                    {
                        chk44ABsales.Checked = true;
                    }
                    else
                    {
                        chk44ABsales.Checked = false;
                    }
                    if (Operators.CompareString(dataTable.Rows[0]["Sec44AD"].ToString(), "True", false) == 0)
                    {
                        chk44AD.Checked = true;
                    }
                    else
                    {
                        chk44AD.Checked = false;
                    }
                    if (Operators.CompareString(dataTable.Rows[0]["Sec44ADA"].ToString(), "True", false) == 0)
                    {
                        chk44ADA.Checked = true;
                    }
                    else
                    {
                        chk44ADA.Checked = false;
                    }
                    if (Operators.CompareString(dataTable.Rows[0]["Sec44AE"].ToString(), "True", false) == 0)
                    {
                        chk44AE.Checked = true;
                    }
                    else
                    {
                        chk44AE.Checked = false;
                    }
                    if (Operators.CompareString(dataTable.Rows[0]["Sec44BB"].ToString(), "True", false) == 0)
                    {
                        chk44BB.Checked = true;
                    }
                    else
                    {
                        chk44BB.Checked = false;
                    }
                    if (Operators.CompareString(dataTable.Rows[0]["OtherOption"].ToString(), "True", false) == 0)
                    {
                        chk44ABOther.Checked = true;
                    }
                    else
                    {
                        chk44ABOther.Checked = false;
                    }
                    txtAuditReportAckNo.Text = dataTable.Rows[0]["AuditAckNo"].ToString();
                    txtAuditReportUDIN.Text = dataTable.Rows[0]["UDINNo"].ToString();
                    // The spreadsheet targets are fixed row indexes in column 4. Adding or moving
                    // a row in sprOI_Sheet1 requires shifting these indexes too.
                    sprOI_Sheet1.Cells[0, 4].Text = dataTable.Rows[0]["MethodOfAccounting"].ToString();
                    // As with the accountant flag, the two change-of-method cells are only ever
                    // set to "Yes" and are never reset to "No".
                    if (Operators.CompareString(dataTable.Rows[0]["ChangeInMethodOfAccounting"].ToString(), "True", false) == 0)
                    {
                        sprOI_Sheet1.Cells[1, 4].Text = "Yes";
                    }
                    sprOI_Sheet1.Cells[5, 4].Text = dataTable.Rows[0]["RawMaterial"].ToString();
                    sprOI_Sheet1.Cells[6, 4].Text = dataTable.Rows[0]["FinishedGoods"].ToString();
                    if (Operators.CompareString(dataTable.Rows[0]["ChangeInStockValuation"].ToString(), "True", false) == 0)
                    {
                        sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                    }
                    sprOI_Sheet1.Cells[11, 4].Text = dataTable.Rows[0]["AmtSec28"].ToString();
                    sprOI_Sheet1.Cells[12, 4].Text = dataTable.Rows[0]["Credits"].ToString();
                    sprOI_Sheet1.Cells[13, 4].Text = dataTable.Rows[0]["EscalationClaims"].ToString();
                    sprOI_Sheet1.Cells[14, 4].Text = dataTable.Rows[0]["OtherItem"].ToString();
                    sprOI_Sheet1.Cells[15, 4].Text = dataTable.Rows[0]["CapitalReceipt"].ToString();
                    sprOI_Sheet1.Cells[96, 4].Text = dataTable.Rows[0]["ExciseDuty"].ToString();
                    sprOI_Sheet1.Cells[97, 4].Text = dataTable.Rows[0]["ServiceTax"].ToString();
                    sprOI_Sheet1.Cells[98, 4].Text = dataTable.Rows[0]["VAT"].ToString();
                    sprOI_Sheet1.Cells[99, 4].Text = dataTable.Rows[0]["CGST"].ToString();
                    sprOI_Sheet1.Cells[100, 4].Text = dataTable.Rows[0]["SGST"].ToString();
                    sprOI_Sheet1.Cells[101, 4].Text = dataTable.Rows[0]["IGST"].ToString();
                    sprOI_Sheet1.Cells[102, 4].Text = dataTable.Rows[0]["UTGST"].ToString();
                    sprOI_Sheet1.Cells[103, 4].Text = dataTable.Rows[0]["OtherTax"].ToString();
                    sprOI_Sheet1.Cells[110, 4].Text = dataTable.Rows[0]["IncomePriorPeriod"].ToString();
                }
                else
                {
                    // With no BussOtherInfo row, both liability combos become "No" and the due
                    // date falls back to index 0 and its text.
                    cboSec44AAYesNo.Text = "No";
                    cboSec44ABabYesNo.Text = "No";
                    cboITRDueDate.SelectedIndex = 0;
                    cboITRDueDate.Text = "31/07/2024";
                }
                dataTable.Dispose();
                // Any rows found here override the due date chosen above, since this step runs
                // later.
                TPITRMod1.strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
                dataTable = new DataTable();
                dataTable = Connect.GetTable(TPITRMod1.strsql);
                if (dataTable.Rows.Count > 0)
                {
                    int auditLastRow = dataTable.Rows.Count - 1;
                    for (int auditRow = 0; auditRow <= auditLastRow; auditRow++)
                    {
                        // The grid grows by one row whenever the next record would fall past its
                        // last row. For example, with RowCount 2, record 2 raises RowCount to 3.
                        if (auditRow > sprAuditSec_Sheet1.RowCount - 1)
                        {
                            sprAuditSec_Sheet1.RowCount = sprAuditSec_Sheet1.RowCount + 1;
                        }
                        // These three controls are set on every pass, so the last record's
                        // acknowledgement number ends up in txt92EAckNo. The due date becomes
                        // index 2 whenever at least one row exists.
                        cbo92E.Text = "Yes";
                        txt92EAckNo.Text = dataTable.Rows[auditRow]["OtherAuditAckNo"].ToString();
                        cboITRDueDate.SelectedIndex = 2;
                        cboITRDueDate.Text = "30/11/2024";
                        sprAuditSec_Sheet1.Cells[auditRow, 0].Text = dataTable.Rows[auditRow]["AuditSection"].ToString();
                        sprAuditSec_Sheet1.Cells[auditRow, 2].Text = dataTable.Rows[auditRow]["AuditDate"].ToString();
                        sprAuditSec_Sheet1.Cells[auditRow, 1].Text = dataTable.Rows[auditRow]["AuditFlag"].ToString();
                        sprAuditSec_Sheet1.Cells[auditRow, 3].Text = dataTable.Rows[auditRow]["OtherAuditAckNo"].ToString();
                    }
                }
                else
                {
                    // No other-audit rows means cbo92E reads "No" and the due date keeps whatever
                    // the earlier steps set.
                    cbo92E.Text = "No";
                }
                TPITRMod1.strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
                dt1 = new DataTable();
                dt1 = Connect.GetTable(TPITRMod1.strsql);
                if (dt1.Rows.Count > 0)
                {
                    int reportRow = 0;
                    short reportLastRow = (short)(dt1.Rows.Count - 1);
                    for (intM = 0; intM <= reportLastRow; intM = (short)(intM + 1))
                    {
                        // The grid grows when reportRow reaches RowCount - 1, so after filling
                        // there is always at least one empty row left below the data. For example,
                        // with RowCount 1, row 0 raises RowCount to 2.
                        if (reportRow >= sprAuditReport_Sheet1.RowCount - 1)
                        {
                            sprAuditReport_Sheet1.RowCount = sprAuditReport_Sheet1.RowCount + 1;
                        }
                        sprAuditReport_Sheet1.Cells[reportRow, 0].Text = dt1.Rows[intM]["AuditAct"].ToString();
                        // An empty act cell gets the numeric value 19 instead of staying blank.
                        if (Operators.CompareString(sprAuditReport_Sheet1.Cells[reportRow, 0].Text, "", false) == 0)
                        {
                            sprAuditReport_Sheet1.Cells[reportRow, 0].Value = 19;
                            sprAuditReport_Sheet1.Cells[reportRow, 3].Text = dt1.Rows[intM]["AuditAct"].ToString();
                        }
                        sprAuditReport_Sheet1.Cells[reportRow, 1].Text = dt1.Rows[intM]["AuditSection"].ToString();
                        sprAuditReport_Sheet1.Cells[reportRow, 2].Text = dt1.Rows[intM]["AuditDate"].ToString();
                        sprAuditReport_Sheet1.Cells[reportRow, 3].Text = dt1.Rows[intM]["AuditFlag"].ToString();
                        reportRow++;
                    }
                }
                // ITRGenInfo holds one row per setting, with DescDtls as the key and DescValue as
                // the value. The switch routes each key to its control or sheet cell.
                TPITRMod1.strsql = "select * from ITRGenInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + EscapeSqlLiteral(TPITRMod1.strAY) + "'";
                dataTable = new DataTable();
                dataTable = Connect.GetTable(TPITRMod1.strsql);
                // With zero rows, infoLastRow is -1 and the loop body never runs.
                int infoLastRow = dataTable.Rows.Count - 1;
                for (int infoRow = 0; infoRow <= infoLastRow; infoRow++)
                {
                    string value = dataTable.Rows[infoRow]["DescDtls"].ToString();
                    // Keys not listed below are ignored. If a key appears more than once, the last
                    // row read wins because each row overwrites the same control.
                    switch (value)
                    {
                        case "ForeignExchangeFlag":
                            cboForeignExchangeFlag.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "NRIPE":
                            cboNRIPE.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "StartUpDPIITFlag":
                            cboStartUpDPIITFlag.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "Sec115UB":
                            cboSec115UB.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "BusinessTrustFlag":
                            cboBusinessTrustFlag.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "RecgnNumAllottedByDPIIT":
                            txtRecgnNumAllottedByDPIIT.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "InterMinisterialCertFlag":
                            cboInterMinisterialCertFlag.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "CertificationNumber":
                            txtCertificationNumber.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "PvtDiscTrustShareFlg":
                            // The Sec160 sheet rows are fixed positions in column 1; row 3
                            // receives no key here.
                            sprSec160_Sheet1.Cells[0, 1].Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "PvtDiscTrustBusIncFlg":
                            sprSec160_Sheet1.Cells[1, 1].Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "PvtDiscTrustWillFlg":
                            sprSec160_Sheet1.Cells[2, 1].Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "PvtDiscTrustBasicFlg":
                            sprSec160_Sheet1.Cells[4, 1].Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "PvtDiscTrustReceivableFlg":
                            sprSec160_Sheet1.Cells[5, 1].Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "PvtDiscTrustRelativesFlg":
                            sprSec160_Sheet1.Cells[6, 1].Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "PvtDiscTrustBusProfFlg":
                            sprSec160_Sheet1.Cells[7, 1].Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "RecognizedasMSME":
                            cboWhetherMSME.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                        case "MSMERegistrationNo":
                            txtMSMERegNo.Text = dataTable.Rows[infoRow]["DescValue"].ToString();
                            break;
                    }
                }
                // Only this local table is disposed; dt1 is a field and stays referenced after the
                // method returns.
                dataTable.Dispose();
            }
        }
    }
}
