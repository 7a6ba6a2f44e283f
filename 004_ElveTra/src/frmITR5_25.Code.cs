/*
 * Loads the saved audit and other-information details for the current assessee and assessment year
 * into the form's combo boxes, text boxes and spread sheets. The method runs five queries in a
 * fixed order: auditor names from master, then BussOtherInfo, OtherAuditDetail,
 * OtherAuditReportDetail, and finally ITRGenInfo name/value pairs. Each query is built from
 * intAssesseeNo and strAY and read through Connect.GetTable. The due-date combo is written by more
 * than one section, so the last section to set it wins. For example, any OtherAuditDetail row
 * replaces the 44AB date with the 92E one.
 */
using System;
using System.Linq;
using static ElveTra.TPITRMod1;
using Microsoft.VisualBasic;
using System.Data;

namespace ElveTra
{
    public partial class frmITR5_25
    {
        private void FillAuditor_OI_Details()
        {
            // Clearing first keeps repeated loads from stacking duplicate auditor names in the
            // drop-down.
            txtAuditorName.Items.Clear();
            strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(strsql);
            if (dt1.Rows.Count > 0)
            {
                // Each col17 value from the master rows becomes one drop-down choice, in query
                // order.
                for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                    Strings.Trim(txtAuditorName.Items.Add(dt1.Rows[intM]["col17"].ToString()).ToString());
            }

            //AUDIT 44AB------------------------------------------------
            strsql = "Select * From BussOtherInfo Where AssesseeNo=" + intAssesseeNo.ToString() +
                     " And AY='" + Strings.Replace(strAY, "'", "''") + "'";
            // Only the first BussOtherInfo row is read; any further rows for the same assessee and
            // year are ignored.
            DataTable b = Connect.GetTable(strsql);
            if (b.Rows.Count > 0)
            {
                // Boolean columns are tested by their string form, so only a stored true gives
                // "True". False or DBNull gives "False" or "", and both fall to "No".
                if (b.Rows[0]["LiableSec44AA"].ToString() == "True")
                    cboSec44AAYesNo.Text = "Yes";
                else
                    cboSec44AAYesNo.Text = "No";

                // A 44AB audit moves the due date to the second list entry. Both the index and the
                // text are set, so the combo shows that date.
                if (b.Rows[0]["LiableSec44AB"].ToString() == "True")
                {
                    cboSec44ABabYesNo.Text = "Yes";
                    strTaxAudit44AB = "Yes";
                    cboITRDueDate.SelectedIndex = 1;
                    cboITRDueDate.Text = "31/10/2025";
                }
                else
                    cboSec44ABabYesNo.Text = "No";

                // This flag has no else branch, so a false value leaves cboAccountant at whatever
                // it held before.
                if (b.Rows[0]["IsAccAuditByAccountant"].ToString() == "True")
                    cboAccountant.Text = "Yes";

                mskFurnishingDate.Text = b.Rows[0]["AuditFurnishDate"].ToString();
                // The stored auditor name is added to the list as well as shown. This lets a name
                // missing from master still appear, but it can duplicate one already loaded.
                if (!Information.IsDBNull(b.Rows[0]["AuditorName"]))
                {
                    Strings.Trim(txtAuditorName.Items.Add(b.Rows[0]["AuditorName"]).ToString());
                    txtAuditorName.Text = b.Rows[0]["AuditorName"].ToString();
                }

                txtAuditorMembershipNo.Text = b.Rows[0]["AuditorMemNo"].ToString();
                mskDateofAuditReport1.Text = b.Rows[0]["AuditDate"].ToString();
                txtAuditorNameProprietorshipFirm.Text = b.Rows[0]["AuditorFirmName"].ToString();
                mskAuditorPAN.Text = b.Rows[0]["AuditorPAN"].ToString();
                txtAuditFirmRegNo.Text = b.Rows[0]["FirmRegNo"].ToString();
                // The Aadhaar value passes through TrimSpaces before display; the other auditor
                // fields are shown as stored.
                txtAudFrmAadhaar.Text = TrimSpaces(b.Rows[0]["AudFrmAadhaar"].ToString());

                // Each section checkbox is set explicitly both ways, so it always reflects the row
                // and never an earlier state.
                if (b.Rows[0]["TurnOver44AB"].ToString() == "True")
                    chk44ABsales.Checked = true;
                else
                    chk44ABsales.Checked = false;

                if (b.Rows[0]["Sec44AD"].ToString() == "True")
                    chk44AD.Checked = true;
                else
                    chk44AD.Checked = false;

                if (b.Rows[0]["Sec44ADA"].ToString() == "True")
                    chk44ADA.Checked = true;
                else
                    chk44ADA.Checked = false;

                if (b.Rows[0]["Sec44AE"].ToString() == "True")
                    chk44AE.Checked = true;
                else
                    chk44AE.Checked = false;

                if (b.Rows[0]["Sec44BB"].ToString() == "True")
                    chk44BB.Checked = true;
                else
                    chk44BB.Checked = false;

                if (b.Rows[0]["OtherOption"].ToString() == "True")
                    chk44ABOther.Checked = true;
                else
                    chk44ABOther.Checked = false;

                txtAuditReportAckNo.Text = b.Rows[0]["AuditAckNo"].ToString();
                txtAuditReportUDIN.Text = b.Rows[0]["UDINNo"].ToString();

                // The spread uses fixed row indexes with the value in column 4. The change flags
                // at rows 1 and 7 are written only when true and are otherwise left untouched.
                sprOI_Sheet1.Cells[0, 4].Text = b.Rows[0]["MethodOfAccounting"].ToString();
                if (b.Rows[0]["ChangeInMethodOfAccounting"].ToString() == "True")
                    sprOI_Sheet1.Cells[1, 4].Text = "Yes";

                sprOI_Sheet1.Cells[5, 4].Text = b.Rows[0]["RawMaterial"].ToString();
                sprOI_Sheet1.Cells[6, 4].Text = b.Rows[0]["FinishedGoods"].ToString();

                if (b.Rows[0]["ChangeInStockValuation"].ToString() == "True")
                    sprOI_Sheet1.Cells[7, 4].Text = "Yes";

                sprOI_Sheet1.Cells[11, 4].Text = b.Rows[0]["AmtSec28"].ToString();
                sprOI_Sheet1.Cells[12, 4].Text = b.Rows[0]["Credits"].ToString();
                sprOI_Sheet1.Cells[13, 4].Text = b.Rows[0]["EscalationClaims"].ToString();
                sprOI_Sheet1.Cells[14, 4].Text = b.Rows[0]["OtherItem"].ToString();
                sprOI_Sheet1.Cells[15, 4].Text = b.Rows[0]["CapitalReceipt"].ToString();

                // Rows 96 to 103 hold the individual tax amounts and row 110 the prior-period
                // income, each copied as the stored text.
                sprOI_Sheet1.Cells[96, 4].Text = b.Rows[0]["ExciseDuty"].ToString();
                sprOI_Sheet1.Cells[97, 4].Text = b.Rows[0]["ServiceTax"].ToString();
                sprOI_Sheet1.Cells[98, 4].Text = b.Rows[0]["VAT"].ToString();
                sprOI_Sheet1.Cells[99, 4].Text = b.Rows[0]["CGST"].ToString();
                sprOI_Sheet1.Cells[100, 4].Text = b.Rows[0]["SGST"].ToString();
                sprOI_Sheet1.Cells[101, 4].Text = b.Rows[0]["IGST"].ToString();
                sprOI_Sheet1.Cells[102, 4].Text = b.Rows[0]["UTGST"].ToString();
                sprOI_Sheet1.Cells[103, 4].Text = b.Rows[0]["OtherTax"].ToString();
                sprOI_Sheet1.Cells[110, 4].Text = b.Rows[0]["IncomePriorPeriod"].ToString();
            }
            else
            {
                // Without a BussOtherInfo row, both liability combos show "No" and the due date
                // falls back to the first list entry.
                cboSec44AAYesNo.Text = "No";
                cboSec44ABabYesNo.Text = "No";
                cboITRDueDate.SelectedIndex = 0;
                cboITRDueDate.Text = "31/07/2025";
            }

            // b is disposed here before the variable is reused for the next query.
            b.Dispose();

            //AUDIT SECTION 92E CBDT 88/2018------------------------------------------------
            strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + intAssesseeNo.ToString() +
                     " And AY='" + Strings.Replace(strAY, "'", "''") + "'";
            // The freshly created DataTable is replaced at once by the one GetTable returns.
            b = new DataTable();
            b = Connect.GetTable(strsql);
            int n;
            if (b.Rows.Count > 0)
            {
                n = b.Rows.Count - 1;
                for (int i = 0; i <= n; i++)
                {
                    // The grid grows by one row only when i passes its last row. For example, with
                    // RowCount 1 and three records: i=1 gives 2 rows, i=2 gives 3. The grid then
                    // has exactly as many rows as needed, with no spare.
                    if (i > (int)(this.sprAuditSec_Sheet1.RowCount - 1))
                        sprAuditSec_Sheet1.RowCount += 1;

                    // These assignments repeat on every record, so the acknowledgement box ends up
                    // with the last record's OtherAuditAckNo.
                    cbo92E.Text = "Yes";
                    txt92EAckNo.Text = b.Rows[i]["OtherAuditAckNo"].ToString();
                    // This overrides the 44AB due date set above, so a 92E audit takes precedence
                    // whenever both apply.
                    cboITRDueDate.SelectedIndex = 2;
                    cboITRDueDate.Text = "30/11/2025";

                    // Column order in this grid is section, flag, date, acknowledgement, which
                    // differs from the order the cells are written.
                    sprAuditSec_Sheet1.Cells[i, 0].Text = b.Rows[i]["AuditSection"].ToString();
                    sprAuditSec_Sheet1.Cells[i, 2].Text = b.Rows[i]["AuditDate"].ToString();
                    sprAuditSec_Sheet1.Cells[i, 1].Text = b.Rows[i]["AuditFlag"].ToString();
                    sprAuditSec_Sheet1.Cells[i, 3].Text = b.Rows[i]["OtherAuditAckNo"].ToString();
                }
            }
            else
                cbo92E.Text = "No";

            //AUDIT REPORT OF OTHER AUDIT CBDT NOV 26 2021 VER 1.6.2--------------------------
            strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + intAssesseeNo.ToString() +
                     " and AY='" + Strings.Replace(strAY, "'", "''") + "'";
            // dt1 is reused for this query, replacing the auditor-name table loaded at the start.
            dt1 = new DataTable();
            dt1 = Connect.GetTable(strsql);
            if (dt1.Rows.Count > 0)
            {
                int j = 0;
                for (intM = 0; intM <= (short)(dt1.Rows.Count - 1); intM++)
                {
                    // Unlike the 92E grid, this test uses >=, so one empty row always stays below
                    // the last filled one. With RowCount 1 and one record: j=0 meets 0>=0, giving
                    // 2 rows.
                    if (j >= (int)(this.sprAuditReport_Sheet1.RowCount - 1))
                        sprAuditReport_Sheet1.RowCount += 1;

                    sprAuditReport_Sheet1.Cells[j, 0].Text = dt1.Rows[intM]["AuditAct"].ToString();
                    // When AuditAct is empty, column 0 gets the value 19 instead of blank text.
                    if (sprAuditReport_Sheet1.Cells[j, 0].Text == "")
                    {
                        sprAuditReport_Sheet1.Cells[j, 0].Value = 19;
                        sprAuditReport_Sheet1.Cells[j, 3].Text = dt1.Rows[intM]["AuditAct"].ToString();
                    }

                    sprAuditReport_Sheet1.Cells[j, 1].Text = dt1.Rows[intM]["AuditSection"].ToString();
                    sprAuditReport_Sheet1.Cells[j, 2].Text = dt1.Rows[intM]["AuditDate"].ToString();
                    sprAuditReport_Sheet1.Cells[j, 3].Text = dt1.Rows[intM]["AuditFlag"].ToString();
                    sprAuditReport_Sheet1.Cells[j, 4].Text = dt1.Rows[intM]["OtherDescription"].ToString();
                    // j advances in step with intM, so each record lands on the grid row of the
                    // same index.
                    j += 1;
                }
            }

            // ITRGenInfo is stored as name/value rows. DescDtls picks the target control and
            // DescValue becomes its text. Names with no case are skipped, and a repeated name
            // leaves the last row's value.
            strsql = "select * from ITRGenInfo where AssesseeNo=" + intAssesseeNo.ToString() +
                     " and AY='" + Strings.Replace(strAY, "'", "''") + "'";
            b = new DataTable();
            b = Connect.GetTable(strsql);
            for (int i = 0; i <= b.Rows.Count - 1; i++)
            {
                switch (b.Rows[i]["DescDtls"].ToString())
                {
                    case "ForeignExchangeFlag":
                        {
                            cboForeignExchangeFlag.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "NRIPE":
                        {
                            cboNRIPE.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "StartUpDPIITFlag":
                        {
                            cboStartUpDPIITFlag.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "Sec115UB":
                        {
                            cboSec115UB.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "BusinessTrustFlag":
                        {
                            cboBusinessTrustFlag.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "RecgnNumAllottedByDPIIT":
                        {
                            txtRecgnNumAllottedByDPIIT.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "InterMinisterialCertFlag":
                        {
                            cboInterMinisterialCertFlag.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "CertificationNumber":
                        {
                            txtCertificationNumber.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustShareFlg":
                        {
                            // These flags fill column 1 of sprSec160 at rows 0 to 2 and 4 to 7;
                            // row 3 is not written by any case.
                            sprSec160_Sheet1.Cells[0, 1].Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustBusIncFlg":
                        {
                            sprSec160_Sheet1.Cells[1, 1].Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustWillFlg":
                        {
                            sprSec160_Sheet1.Cells[2, 1].Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustBasicFlg":
                        {
                            sprSec160_Sheet1.Cells[4, 1].Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustReceivableFlg":
                        {
                            sprSec160_Sheet1.Cells[5, 1].Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustRelativesFlg":
                        {
                            sprSec160_Sheet1.Cells[6, 1].Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustBusProfFlg":
                        {
                            sprSec160_Sheet1.Cells[7, 1].Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    // The MSME answer and registration number are separate rows, so either can
                    // load without the other.
                    case "RecognizedasMSME":
                        {
                            cboWhetherMSME.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "MSMERegistrationNo":
                        {
                            txtMSMERegNo.Text = b.Rows[i]["DescValue"].ToString();
                            break;
                        }
                }
            }

            // Disposing b releases the ITRGenInfo table once every row has been mapped to its
            // control.
            b.Dispose();
        }
    }
}
