/*
 * Loads the saved business "other information" for the current assessee (TPITRMod1.intAssesseeNo)
 * and assessment year (TPITRMod1.strAY) into the ITR form. It first fills the auditor drop-down
 * from master rows. It then reads one BussOtherInfo row into the 44AA/44AB choices, auditor
 * fields, section checkboxes and fixed cells of sprOI, or sets defaults when no row exists. Next,
 * OtherAuditDetail rows fill sprAuditSec, OtherAuditReportDetail rows fill sprAuditReport, and
 * ITRGenInfo name/value rows are routed to single controls. Every query reuses the shared
 * TPITRMod1.strsql and the form fields dt1 and intM, and later steps can override the due-date
 * choice made by earlier ones.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR5_24 : Form
{
    private void FillAuditor_OI_Details()
    {
        // Clearing first keeps repeated calls from stacking duplicate auditor names in the list.
        txtAuditorName.Items.Clear();
        TPITRMod1.strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'";

        dt1 = new DataTable();
        dt1 = Connect.GetTable(TPITRMod1.strsql);

        int row;
        DataTable ds;
        if (dt1.Rows.Count > 0)
        {
            // The loop counter is the form-level field intM, cast to short at each step; three
            // master rows give intM values 0, 1 and 2.
            for (intM = 0; intM <= (short)(dt1.Rows.Count - 1); intM = (short)(intM + 1))
            {
                // Strings.Trim's result is not kept, so the item stored is the untrimmed col17
                // text.
                Strings.Trim(Conversions.ToString(this.txtAuditorName.Items.Add(dt1.Rows[intM]["col17"].ToString())));
            }
        }

        // Single quotes are doubled because the year is placed inside the quoted AY literal of
        // each query below.
        string assessmentYear = Conversions.ToString(TPITRMod1.strAY).Replace("'", "''");

        // The assessee number is numeric, so it is appended without quotes; the same assessee and
        // year filter is reused by the later queries.
        TPITRMod1.strsql = "Select * From BussOtherInfo Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + assessmentYear + "'";
        ds = Connect.GetTable(TPITRMod1.strsql);
        // Only the first matching row is read; any further rows are ignored.
        if (ds.Rows.Count > 0)
        {
            // The flag is compared as text with "True" using a case-sensitive binary comparison,
            // so a DBNull (empty string) or any other text selects "No".
            if (Operators.CompareString(ds.Rows[0]["LiableSec44AA"].ToString(), "True", false) == 0)
            {
                cboSec44AAYesNo.Text = "Yes";
            }
            else
            {
                cboSec44AAYesNo.Text = "No";
            }

            // A Yes also records TPITRMod1.strTaxAudit44AB and picks the second due-date entry;
            // the No branch leaves both of those as they were.
            if (Operators.CompareString(ds.Rows[0]["LiableSec44AB"].ToString(), "True", false) == 0)
            {
                cboSec44ABabYesNo.Text = "Yes";
                TPITRMod1.strTaxAudit44AB = "Yes";
                cboITRDueDate.SelectedIndex = 1;
                cboITRDueDate.Text = "31/10/2024";
            }
            else
            {
                cboSec44ABabYesNo.Text = "No";
            }

            // There is no else branch, so cboAccountant keeps its previous text when the flag is
            // not "True".
            if (Operators.CompareString(ds.Rows[0]["IsAccAuditByAccountant"].ToString(), "True", false) == 0)
            {
                cboAccountant.Text = "Yes";
            }

            mskFurnishingDate.Text = ds.Rows[0]["AuditFurnishDate"].ToString();
            // The null check stops an empty item being added. Adding the saved name to the list
            // lets Text show it even when it is not one of the master auditor names.
            if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(ds.Rows[0]["AuditorName"])))
            {
                Strings.Trim(Conversions.ToString(this.txtAuditorName.Items.Add(RuntimeHelpers.GetObjectValue(ds.Rows[0]["AuditorName"]))));
                this.txtAuditorName.Text = ds.Rows[0]["AuditorName"].ToString();
            }

            this.txtAuditorMembershipNo.Text = ds.Rows[0]["AuditorMemNo"].ToString();
            this.mskDateofAuditReport1.Text = ds.Rows[0]["AuditDate"].ToString();
            this.txtAuditorNameProprietorshipFirm.Text = ds.Rows[0]["AuditorFirmName"].ToString();
            this.mskAuditorPAN.Text = ds.Rows[0]["AuditorPAN"].ToString();
            this.txtAuditFirmRegNo.Text = ds.Rows[0]["FirmRegNo"].ToString();
            this.txtAudFrmAadhaar.Text = ds.Rows[0]["AudFrmAadhaar"].ToString();
            // Each of these checkboxes is set in both branches, so a stale check from an earlier
            // load is always overwritten.
            if (Operators.CompareString(ds.Rows[0]["TurnOver44AB"].ToString(), "True", false) == 0)
            {
                this.chk44ABsales.Checked = true;
            }
            else
            {
                this.chk44ABsales.Checked = false;
            }

            if (Operators.CompareString(ds.Rows[0]["Sec44AD"].ToString(), "True", false) == 0)
            {
                this.chk44AD.Checked = true;
            }
            else
            {
                this.chk44AD.Checked = false;
            }

            if (Operators.CompareString(ds.Rows[0]["Sec44ADA"].ToString(), "True", false) == 0)
            {
                this.chk44ADA.Checked = true;
            }
            else
            {
                this.chk44ADA.Checked = false;
            }

            if (Operators.CompareString(ds.Rows[0]["Sec44AE"].ToString(), "True", false) == 0)
            {
                this.chk44AE.Checked = true;
            }
            else
            {
                this.chk44AE.Checked = false;
            }

            if (Operators.CompareString(ds.Rows[0]["Sec44BB"].ToString(), "True", false) == 0)
            {
                this.chk44BB.Checked = true;
            }
            else
            {
                this.chk44BB.Checked = false;
            }

            if (Operators.CompareString(ds.Rows[0]["OtherOption"].ToString(), "True", false) == 0)
            {
                this.chk44ABOther.Checked = true;
            }
            else
            {
                this.chk44ABOther.Checked = false;
            }

            this.txtAuditReportAckNo.Text = ds.Rows[0]["AuditAckNo"].ToString();
            this.txtAuditReportUDIN.Text = ds.Rows[0]["UDINNo"].ToString();
            // Values go into column 4 of sprOI at fixed row indexes, so moving rows in that sheet
            // means changing these indexes as well.
            this.sprOI_Sheet1.Cells[0, 4].Text = ds.Rows[0]["MethodOfAccounting"].ToString();
            // Only "Yes" is written here; when the flag is false the cell keeps its existing text.
            if (Operators.CompareString(ds.Rows[0]["ChangeInMethodOfAccounting"].ToString(), "True", false) == 0)
                this.sprOI_Sheet1.Cells[1, 4].Text = "Yes";
            this.sprOI_Sheet1.Cells[5, 4].Text = ds.Rows[0]["RawMaterial"].ToString();
            this.sprOI_Sheet1.Cells[6, 4].Text = ds.Rows[0]["FinishedGoods"].ToString();
            if (Operators.CompareString(ds.Rows[0]["ChangeInStockValuation"].ToString(), "True", false) == 0)
                this.sprOI_Sheet1.Cells[7, 4].Text = "Yes";
            this.sprOI_Sheet1.Cells[11, 4].Text = ds.Rows[0]["AmtSec28"].ToString();
            this.sprOI_Sheet1.Cells[12, 4].Text = ds.Rows[0]["Credits"].ToString();
            this.sprOI_Sheet1.Cells[13, 4].Text = ds.Rows[0]["EscalationClaims"].ToString();
            this.sprOI_Sheet1.Cells[14, 4].Text = ds.Rows[0]["OtherItem"].ToString();
            this.sprOI_Sheet1.Cells[15, 4].Text = ds.Rows[0]["CapitalReceipt"].ToString();
            // Rows 96 to 103 hold the tax amounts, one column value per row.
            this.sprOI_Sheet1.Cells[96, 4].Text = ds.Rows[0]["ExciseDuty"].ToString();
            this.sprOI_Sheet1.Cells[97, 4].Text = ds.Rows[0]["ServiceTax"].ToString();
            this.sprOI_Sheet1.Cells[98, 4].Text = ds.Rows[0]["VAT"].ToString();
            this.sprOI_Sheet1.Cells[99, 4].Text = ds.Rows[0]["CGST"].ToString();
            this.sprOI_Sheet1.Cells[100, 4].Text = ds.Rows[0]["SGST"].ToString();
            this.sprOI_Sheet1.Cells[101, 4].Text = ds.Rows[0]["IGST"].ToString();
            this.sprOI_Sheet1.Cells[102, 4].Text = ds.Rows[0]["UTGST"].ToString();
            this.sprOI_Sheet1.Cells[103, 4].Text = ds.Rows[0]["OtherTax"].ToString();
            this.sprOI_Sheet1.Cells[110, 4].Text = ds.Rows[0]["IncomePriorPeriod"].ToString();
        }
        else
        {
            // With no saved row, both choices default to "No" and the first due-date entry is
            // selected.
            this.cboSec44AAYesNo.Text = "No";
            this.cboSec44ABabYesNo.Text = "No";
            this.cboITRDueDate.SelectedIndex = 0;
            this.cboITRDueDate.Text = "31/07/2024";
        }

        ds.Dispose();
        TPITRMod1.strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " And AY='" + assessmentYear + "'";

        // The new DataTable is replaced at once by the table that GetTable returns.
        ds = new DataTable();
        ds = Connect.GetTable(TPITRMod1.strsql);
        int row1;
        SheetView mySheet;
        if (ds.Rows.Count > 0)
        {
            // row1 is the last data index, so the while loop visits every returned row.
            row1 = ds.Rows.Count - 1;
            row = 0;
            while (row <= row1)
            {
                // The sheet grows one row at a time when there are more data rows than sheet rows.
                // With a two-row sheet and three records, RowCount becomes 3 when row reaches 2.
                if (row > this.sprAuditSec_Sheet1.RowCount - 1)
                {
                    mySheet = sprAuditSec_Sheet1;
                    mySheet.RowCount = (int)(mySheet.RowCount + 1);
                }

                // Any record sets cbo92E to "Yes" and selects the third due-date entry, overriding
                // the 44AB choice. txt92EAckNo ends up holding the last record's acknowledgement
                // number.
                this.cbo92E.Text = "Yes";
                this.txt92EAckNo.Text = ds.Rows[row]["OtherAuditAckNo"].ToString();
                this.cboITRDueDate.SelectedIndex = 2;
                this.cboITRDueDate.Text = "30/11/2024";
                // Column order in sprAuditSec is section, flag, date, then acknowledgement number,
                // which differs from the order of the assignments.
                this.sprAuditSec_Sheet1.Cells[row, 0].Text = ds.Rows[row]["AuditSection"].ToString();
                this.sprAuditSec_Sheet1.Cells[row, 2].Text = ds.Rows[row]["AuditDate"].ToString();
                this.sprAuditSec_Sheet1.Cells[row, 1].Text = ds.Rows[row]["AuditFlag"].ToString();
                this.sprAuditSec_Sheet1.Cells[row, 3].Text = ds.Rows[row]["OtherAuditAckNo"].ToString();
                row = (int)(row + 1);
            }
        }
        else
            this.cbo92E.Text = "No";

        TPITRMod1.strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + assessmentYear + "'";

        dt1 = new DataTable();
        dt1 = Connect.GetTable(TPITRMod1.strsql);
        if (dt1.Rows.Count > 0)
        {
            row = 0;
            // row tracks the sheet row while intM indexes the data, and both advance together.
            for (intM = 0; intM <= (short)(dt1.Rows.Count - 1); intM = (short)(intM + 1))
            {
                // The sheet grows once row reaches its last row, which leaves one spare row after
                // the loaded data. For example, RowCount 1 becomes 2 while row is still 0.
                if (row >= this.sprAuditReport_Sheet1.RowCount - 1)
                {
                    mySheet = sprAuditReport_Sheet1;
                    mySheet.RowCount = (int)(mySheet.RowCount + 1);
                }

                this.sprAuditReport_Sheet1.Cells[row, 0].Text = dt1.Rows[intM]["AuditAct"].ToString();
                // When the act cell reads back empty, its Value is set to 19 and the act text is
                // copied to column 3. The AuditFlag assignment below then replaces that column 3
                // text.
                if (Operators.CompareString(this.sprAuditReport_Sheet1.Cells[row, 0].Text, "", false) == 0)
                {
                    sprAuditReport_Sheet1.Cells[row, 0].Value = 19;
                    sprAuditReport_Sheet1.Cells[row, 3].Text = dt1.Rows[intM]["AuditAct"].ToString();

                }

                this.sprAuditReport_Sheet1.Cells[row, 1].Text = dt1.Rows[intM]["AuditSection"].ToString();
                this.sprAuditReport_Sheet1.Cells[row, 2].Text = dt1.Rows[intM]["AuditDate"].ToString();
                this.sprAuditReport_Sheet1.Cells[row, 3].Text = dt1.Rows[intM]["AuditFlag"].ToString();
                row = (int)(row + 1);
            }
        }

        // ITRGenInfo stores one row per setting, with DescDtls naming the setting and DescValue
        // holding its text.
        TPITRMod1.strsql = "select * from ITRGenInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + assessmentYear + "'";

        ds = new DataTable();
        ds = Connect.GetTable(TPITRMod1.strsql);
        // loopTo is -1 for an empty table, so the loop body is skipped.
        var loopTo = ds.Rows.Count - 1;
        for (row = 0; row <= loopTo; row++)
        {
            string descName = ds.Rows[row]["DescDtls"].ToString();
            // Names that are not listed are ignored. If a name appears more than once, the later
            // row's value wins because each match overwrites the control.
            switch (descName)
            {
                case "InterMinisterialCertFlag":
                    cboInterMinisterialCertFlag.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "RecognizedasMSME":
                    cboWhetherMSME.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "PvtDiscTrustShareFlg":
                    // The sprSec160 flags go to column 1 at rows 0, 1, 2, 4, 5, 6 and 7; no case
                    // here writes row 3.
                    sprSec160_Sheet1.Cells[0, 1].Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "PvtDiscTrustWillFlg":
                    sprSec160_Sheet1.Cells[2, 1].Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "ForeignExchangeFlag":
                    cboForeignExchangeFlag.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "PvtDiscTrustBusIncFlg":
                    sprSec160_Sheet1.Cells[1, 1].Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "PvtDiscTrustReceivableFlg":
                    sprSec160_Sheet1.Cells[5, 1].Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "MSMERegistrationNo":
                    txtMSMERegNo.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "NRIPE":
                    cboNRIPE.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "BusinessTrustFlag":
                    cboBusinessTrustFlag.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "PvtDiscTrustRelativesFlg":
                    sprSec160_Sheet1.Cells[6, 1].Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "RecgnNumAllottedByDPIIT":
                    txtRecgnNumAllottedByDPIIT.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "StartUpDPIITFlag":
                    cboStartUpDPIITFlag.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "Sec115UB":
                    cboSec115UB.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "CertificationNumber":
                    txtCertificationNumber.Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "PvtDiscTrustBasicFlg":
                    sprSec160_Sheet1.Cells[4, 1].Text = ds.Rows[row]["DescValue"].ToString();
                    break;
                case "PvtDiscTrustBusProfFlg":
                    sprSec160_Sheet1.Cells[7, 1].Text = ds.Rows[row]["DescValue"].ToString();
                    break;
            }
        }

        // Only this last table is disposed here; dt1 stays assigned to the audit report table.
        ds.Dispose();
    }
}
