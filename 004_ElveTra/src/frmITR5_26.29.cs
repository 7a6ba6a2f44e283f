/*
 * Loads a saved return's audit details, business other-information and general flags into this
 * form's controls, for the assessee and assessment year held in TPITRMod1. It runs five queries in
 * a fixed order: auditor names from the master table into the name list, one BussOtherInfo row
 * into the audit controls and the OI sheet, OtherAuditDetail rows into the audit-section grid,
 * OtherAuditReportDetail rows into the audit-report grid, and ITRGenInfo key/value rows sent to
 * controls by key name. It reuses the class fields dt1 and intM, and needs TPITRMod1.intAssesseeNo
 * and strAY set before it is called. The order matters for the due-date combo: a value set from
 * BussOtherInfo is replaced whenever OtherAuditDetail has rows.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        // Procedure to fill Auditor Name,PAN,date of furnishing audit Audit information

        private void FillAuditor_OI_Details()
        {
            // The name list is cleared first so that calling this again does not add the master
            // names a second time.
            txtAuditorName.Items.Clear();
            TPITRMod1.strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            if (dt1.Rows.Count > 0)
            {
                // The upper bound goes through Convert.ToInt16, so the master row count must fit a
                // 16-bit integer or the conversion throws before the loop starts.
                for (intM = 0; intM <= Convert.ToInt16(dt1.Rows.Count - 1); intM++)
                    Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(dt1.Rows[intM]["col17"].ToString())));
            }
            // Get Auditor Name and PAN from Auditor Master
            // For Panel Audit Information or 3CEB
            TPITRMod1.strsql = "Select * From BussOtherInfo Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
            // The AY text has each apostrophe doubled so that a quote in strAY cannot end the SQL
            // string literal; AssesseeNo goes in unquoted as a number.
            var dt5Obj = Connect.GetTable(TPITRMod1.strsql);
            // Only the first returned row is read; any further rows for the same assessee and year
            // are ignored.
            if (dt5Obj.Rows.Count > 0)
            {
                // Flags are matched against the text "True", the string form of a true boolean
                // column; a DBNull value becomes an empty string and falls through to "No".
                if ((dt5Obj.Rows[0]["LiableSec44AA"].ToString() ?? "") == "True")
                {
                    cboSec44AAYesNo.Text = "Yes";
                }
                else
                {
                    cboSec44AAYesNo.Text = "No";
                }
                if ((dt5Obj.Rows[0]["LiableSec44AB"].ToString() ?? "") == "True")
                {
                    cboSec44ABabYesNo.Text = "Yes";
                    TPITRMod1.strTaxAudit44AB = "Yes";
                    // Index 1 and its text are set together; the value stays only if no
                    // OtherAuditDetail rows are found later. When 44AB is not "True" the due date
                    // is left as it was.
                    cboITRDueDate.SelectedIndex = 1;
                    cboITRDueDate.Text = "31/10/2025";
                }
                else
                {
                    cboSec44ABabYesNo.Text = "No";
                }
                // There is no else branch, so cboAccountant keeps whatever text it already had
                // when the flag is not "True".
                if ((dt5Obj.Rows[0]["IsAccAuditByAccountant"].ToString() ?? "") == "True")
                {
                    cboAccountant.Text = "Yes";
                }
                // A DBNull furnishing date becomes an empty string in the mask.
                mskFurnishingDate.Text = dt5Obj.Rows[0]["AuditFurnishDate"].ToString();
                // The stored auditor name is added to the list before it is set as Text, so it can
                // show even when it is not in the master list; it can then appear twice.
                if (!Information.IsDBNull(dt5Obj.Rows[0]["AuditorName"]))
                {
                    Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(dt5Obj.Rows[0]["AuditorName"])));
                    txtAuditorName.Text = dt5Obj.Rows[0]["AuditorName"].ToString();
                }
                txtAuditorNameProprietorshipFirm.Text = dt5Obj.Rows[0]["AuditorFirmName"].ToString();
                mskAuditorPAN.Text = dt5Obj.Rows[0]["AuditorPAN"].ToString();
                // Only the Aadhaar value goes through TPITRMod1.TrimSpaces; the firm name and PAN
                // are copied as stored.
                txtAudFrmAadhaar.Text = TPITRMod1.TrimSpaces(dt5Obj.Rows[0]["AudFrmAadhaar"].ToString());
                // Each presumptive-section checkbox is set in both branches, so ticks left over
                // from a case opened earlier are cleared.
                if ((dt5Obj.Rows[0]["TurnOver44AB"].ToString() ?? "") == "True")
                {
                    chk44ABsales.Checked = true;
                }
                else
                {
                    chk44ABsales.Checked = false;
                }
                // To check correct value while opening case
                if ((dt5Obj.Rows[0]["Sec44AD"].ToString() ?? "") == "True")
                {
                    chk44AD.Checked = true;
                }
                else
                {
                    chk44AD.Checked = false;
                }
                if ((dt5Obj.Rows[0]["Sec44ADA"].ToString() ?? "") == "True")
                {
                    chk44ADA.Checked = true;
                }
                else
                {
                    chk44ADA.Checked = false;
                }
                if ((dt5Obj.Rows[0]["Sec44AE"].ToString() ?? "") == "True")
                {
                    chk44AE.Checked = true;
                }
                else
                {
                    chk44AE.Checked = false;
                }
                if ((dt5Obj.Rows[0]["Sec44BB"].ToString() ?? "") == "True")
                {
                    chk44BB.Checked = true;
                }
                else
                {
                    chk44BB.Checked = false;
                }
                if ((dt5Obj.Rows[0]["OtherOption"].ToString() ?? "") == "True")
                {
                    chk44ABOther.Checked = true;
                }
                else
                {
                    chk44ABOther.Checked = false;
                }
                txtAuditReportAckNo.Text = dt5Obj.Rows[0]["AuditAckNo"].ToString();
                // Method Of Accounting Change Details - START
                sprOI_Sheet1.Cells[0, 4].Text = dt5Obj.Rows[0]["MethodOfAccounting"].ToString();
                // The "Yes" is written only when the flag is "True"; otherwise the cell keeps its
                // current text, and the same holds for row 7.
                if ((dt5Obj.Rows[0]["ChangeInMethodOfAccounting"].ToString() ?? "") == "True")
                    sprOI_Sheet1.Cells[1, 4].Text = "Yes";
                // Every OI value goes to column 4 at a fixed row index, so these row numbers must
                // match the sheet's layout; rows 2–4, 8–10 and 16–95 are not filled here.
                sprOI_Sheet1.Cells[5, 4].Text =  dt5Obj.Rows[0]["RawMaterial"].ToString();
               
                sprOI_Sheet1.Cells[6, 4].Text = dt5Obj.Rows[0]["FinishedGoods"].ToString();
                
                if ((dt5Obj.Rows[0]["ChangeInStockValuation"].ToString() ?? "") == "True")
                    sprOI_Sheet1.Cells[7, 4].Text = "Yes";
              
                //---------- Tax Expenses Paid Deatils START
                sprOI_Sheet1.Cells[11, 4].Text = dt5Obj.Rows[0]["AmtSec28"].ToString();
                sprOI_Sheet1.Cells[12, 4].Text = dt5Obj.Rows[0]["Credits"].ToString();
                sprOI_Sheet1.Cells[13, 4].Text = dt5Obj.Rows[0]["EscalationClaims"].ToString();
                sprOI_Sheet1.Cells[14, 4].Text = dt5Obj.Rows[0]["OtherItem"].ToString();
                sprOI_Sheet1.Cells[15, 4].Text = dt5Obj.Rows[0]["CapitalReceipt"].ToString();
              
                // Rows 96 to 103 take one tax head each, from excise duty through other tax.
                sprOI_Sheet1.Cells[96, 4].Text = dt5Obj.Rows[0]["ExciseDuty"].ToString();
               
                sprOI_Sheet1.Cells[97, 4].Text = dt5Obj.Rows[0]["ServiceTax"].ToString();
                
                sprOI_Sheet1.Cells[98, 4].Text = dt5Obj.Rows[0]["VAT"].ToString();
                sprOI_Sheet1.Cells[99, 4].Text = dt5Obj.Rows[0]["CGST"].ToString();
                sprOI_Sheet1.Cells[100, 4].Text =  dt5Obj.Rows[0]["SGST"].ToString();
                sprOI_Sheet1.Cells[101, 4].Text = dt5Obj.Rows[0]["IGST"].ToString();
                
                sprOI_Sheet1.Cells[102, 4].Text =  dt5Obj.Rows[0]["UTGST"].ToString();
                sprOI_Sheet1.Cells[103, 4].Text = dt5Obj.Rows[0]["OtherTax"].ToString();
                
                // Row 110 takes the prior-period income amount.
                sprOI_Sheet1.Cells[110, 4].Text = dt5Obj.Rows[0]["IncomePriorPeriod"].ToString();
                // Method Of Accounting Change Details - END
            }
            else
            {
                // With no BussOtherInfo row, both liability combos fall back to "No" and the due
                // date to index 0 with its matching text.
                cboSec44AAYesNo.Text = "No";
                cboSec44ABabYesNo.Text = "No";
                cboITRDueDate.SelectedIndex = 0;
                cboITRDueDate.Text = "31/07/2025";
            }

            // dt5Obj is released here because the following queries use dt6 and dt1.
            dt5Obj.Dispose();
            // End of Panel Audit information and Tax Audit Information
            TPITRMod1.strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + TPITRMod1.intAssesseeNo + " And AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
            var dt6 = new DataTable();
            dt6 = Connect.GetTable(TPITRMod1.strsql);
            if (dt6.Rows.Count > 0)
            {
                // One grid row is written per detail row; when i passes the last grid index the
                // grid gains exactly one row, so it grows only as far as the data needs.
                for (int i = 0, loopTo = dt6.Rows.Count - 1; i <= loopTo; i++)
                {
                    if ((i) > (sprAuditSec_Sheet1.RowCount - 1))
                    {
                        // The row count is raised in double arithmetic and cast back to int.
                        sprAuditSec_Sheet1.RowCount = (int)(sprAuditSec_Sheet1.RowCount + 1d);
                    }
                    // These three controls are set on every pass, so after the loop the ack number
                    // shows the last detail row's value, and the due date moves to index 2.
                    cbo92E.Text = "Yes";
                    txt92EAckNo.Text = dt6.Rows[i]["OtherAuditAckNo"].ToString();
                    cboITRDueDate.SelectedIndex = 2;
                    cboITRDueDate.Text = "30/11/2025";
                    // The grid's columns are section (0), flag (1), date (2) and ack number (3);
                    // the field order here differs from the column order.
                    sprAuditSec_Sheet1.Cells[i, 0].Text = dt6.Rows[i]["AuditSection"].ToString();
                    sprAuditSec_Sheet1.Cells[i, 2].Text = dt6.Rows[i]["AuditDate"].ToString();
                    sprAuditSec_Sheet1.Cells[i, 1].Text = dt6.Rows[i]["AuditFlag"].ToString();
                    sprAuditSec_Sheet1.Cells[i, 3].Text = dt6.Rows[i]["OtherAuditAckNo"].ToString();
                }
            }
            else
            {
                // With no detail rows the section-92E combo shows "No", and the due date keeps its
                // earlier value.
                cbo92E.Text = "No";
            }

            TPITRMod1.strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
            dt1 = new DataTable();
            dt1 = Connect.GetTable(TPITRMod1.strsql);
            // Report From Other Auditor Under Provisions of Act, Section
            // Date Of Report, Type Of Report and Description of
            if (dt1.Rows.Count > 0)
            {
                // k counts grid rows; it starts at 0 and rises with intM, so report row n goes to
                // grid row n.
                int k;
                k = 0;
                for (intM = 0; intM <= Convert.ToInt16(dt1.Rows.Count - 1); intM++)
                {
                    // The test uses >= RowCount - 1, so the grid grows when writing into its last
                    // row and keeps one empty row after the data. Example: RowCount 1, k 0 gives 0
                    // >= 0, so RowCount becomes 2; row 0 gets the data and row 1 stays blank.
                    if ((k) >= (sprAuditReport_Sheet1.RowCount - 1))
                    {
                        sprAuditReport_Sheet1.RowCount = (int)(sprAuditReport_Sheet1.RowCount + 1d);
                    }
                    sprAuditReport_Sheet1.Cells[k, 0].Text = dt1.Rows[intM]["AuditAct"].ToString();
                    // When AuditAct is empty, column 0 gets the numeric value 19 instead of text.
                    if ((sprAuditReport_Sheet1.Cells[k, 0].Text ?? "") == "")
                    {
                        sprAuditReport_Sheet1.Cells[k, 0].Value = 19;
                        sprAuditReport_Sheet1.Cells[k, 3].Text = dt1.Rows[intM]["AuditAct"].ToString();
                    }

                    sprAuditReport_Sheet1.Cells[k, 1].Text = dt1.Rows[intM]["AuditSection"].ToString();
                    sprAuditReport_Sheet1.Cells[k, 2].Text = dt1.Rows[intM]["AuditDate"].ToString();
                    // Column 3 is written here on every pass, after the empty-AuditAct branch
                    // above.
                    sprAuditReport_Sheet1.Cells[k, 3].Text = dt1.Rows[intM]["AuditFlag"].ToString();
                    sprAuditReport_Sheet1.Cells[k, 4].Text = dt1.Rows[intM]["OtherDescription"].ToString();
                    k += 1;
                }
            }


            // Fatching Other details from ITRGenInfo
            TPITRMod1.strsql = "select * from ITRGenInfo where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + Strings.Replace(TPITRMod1.strAY, "'", "''") + "'";
            dt6 = new DataTable();
            dt6 = Connect.GetTable(TPITRMod1.strsql);
            // Each ITRGenInfo row is one key/value pair; a table with no rows skips the loop, keys
            // not listed below are ignored, and a key that appears twice leaves the later row's
            // value.
            for (int i = 0, loopTo1 = dt6.Rows.Count - 1; i <= loopTo1; i++)
            {
                switch (dt6.Rows[i]["DescDtls"].ToString())
                {
                    case "ForeignExchangeFlag":
                        {
                            cboForeignExchangeFlag.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "NRIPE":
                        {
                            cboNRIPE.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "StartUpDPIITFlag":
                        {
                            cboStartUpDPIITFlag.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "Sec115UB":
                        {
                            cboSec115UB.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "BusinessTrustFlag":
                        {
                            cboBusinessTrustFlag.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "RecgnNumAllottedByDPIIT":
                        {
                            txtRecgnNumAllottedByDPIIT.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "InterMinisterialCertFlag":
                        {
                            cboInterMinisterialCertFlag.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "CertificationNumber":
                        {
                            txtCertificationNumber.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustShareFlg":
                        {
                            // The Sec160 sheet takes its flags in column 1 at rows 0–2 and 4–7;
                            // row 3 is not filled by any key.
                            sprSec160_Sheet1.Cells[0, 1].Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustBusIncFlg":
                        {
                            sprSec160_Sheet1.Cells[1, 1].Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustWillFlg":
                        {
                            sprSec160_Sheet1.Cells[2, 1].Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustBasicFlg":
                        {
                            sprSec160_Sheet1.Cells[4, 1].Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustReceivableFlg":
                        {
                            sprSec160_Sheet1.Cells[5, 1].Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustRelativesFlg":
                        {
                            sprSec160_Sheet1.Cells[6, 1].Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "PvtDiscTrustBusProfFlg":
                        {
                            sprSec160_Sheet1.Cells[7, 1].Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    // The MSME answer and its registration number arrive as separate keys and fill
                    // separate controls.
                    case "RecognizedasMSME":
                        {
                            cboWhetherMSME.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }

                    case "MSMERegistrationNo":
                        {
                            txtMSMERegNo.Text = dt6.Rows[i]["DescValue"].ToString();
                            break;
                        }
                }
            }

            // dt6 is released at the end, after the ITRGenInfo loop has finished with it.
            dt6.Dispose();
        } // End of FillAudit Details
    }
}
