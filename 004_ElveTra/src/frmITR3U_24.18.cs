/*
 * Loads saved deduction, audit and stock records for the current assessee and year into the form's
 * grids and controls, and keeps several other-source income totals up to date. Each fill step
 * builds a query from the shared strsql, intAssesseeNo and strAY values, reads it through
 * Connect.GetTable and copies columns into fixed grid cells by position. The audit loader sets the
 * due-date selector more than once, so the order of its blocks decides the final choice. The
 * handlers below it sum grid columns and text boxes with Conversion.Val, so blank or non-numeric
 * text counts as zero.
 */
#region

using System;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.IE;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using FarPoint.Win;
using FarPoint.Win.Spread;
using static ElveTra.TPITRMod1;
using ChromeDriver = OpenQA.Selenium.Chrome.ChromeDriver;
using DataTable = System.Data.DataTable;
using FirefoxDriver = OpenQA.Selenium.Firefox.FirefoxDriver;
using FirefoxOptions = OpenQA.Selenium.Firefox.FirefoxOptions;
using WebClient = System.Net.WebClient;

#endregion

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        /// <summary>
        /// Fills the 80GGC, 80DD and 80U grids one database row per grid row, so grid row i always
        /// mirrors table row i. Each grid keeps one spare row: when i reaches RowCount - 1 the
        /// sheet grows by one, e.g. with RowCount 3, filling row 2 raises it to 4 and leaves row 3
        /// blank for new entry.
        /// </summary>
        public void FillDeduction80GGC_80DD_80U()
        {
            var dt = new DataTable();
            strsql = "select * from Contribution80GGC where AssesseeNo=" + intAssesseeNo + " and AY='" + strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(strsql);
            int loopTo = dt.Rows.Count - 1;
            // i is not declared in this method, so the loop writes to whatever outer variable i
            // names, and its value persists after the method returns.
            for (i = 0; i <= loopTo; i++)
            {
                if (i >= spr80GGC_Sheet1.RowCount - 1)
                    spr80GGC_Sheet1.RowCount += 1;
                // A date that fails IsDate, such as the empty string from a DBNull, is skipped and
                // leaves the cell's earlier text in place rather than clearing it.
                if (Information.IsDate(dt.Rows[i]["ContributionDate"].ToString()))
                    spr80GGC_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ContributionDate"].ToString();
                spr80GGC_Sheet1.Cells[i, 1].Text = dt.Rows[i]["CashContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OthContribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 3].Text = dt.Rows[i]["Totalcontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 4].Text = dt.Rows[i]["Eligiblecontribution"].ToString();
                spr80GGC_Sheet1.Cells[i, 5].Text = dt.Rows[i]["TransactionRefr"].ToString();
                spr80GGC_Sheet1.Cells[i, 6].Text = dt.Rows[i]["IFSCCode"].ToString();
            }

            // Calls the 80GGC grid's Change handler directly with null sender and event arguments,
            // so that handler must not read either one; the 80DD and 80U grids below get no such
            // call.
            spr80GGC_Change(null, null);
            strsql = "select * from Details80DD where AssesseeNo=" + intAssesseeNo + " and AY='" + strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(strsql);
            int loopTo1 = dt.Rows.Count - 1;
            for (i = 0; i <= loopTo1; i++)
            {
                if (i >= spr80DD_Sheet1.RowCount - 1)
                    spr80DD_Sheet1.RowCount += 1;
                spr80DD_Sheet1.Cells[i, 0].Text = dt.Rows[i]["DisableNature"].ToString();
                spr80DD_Sheet1.Cells[i, 1].Text = dt.Rows[i]["DeductionAmount"].ToString();
                spr80DD_Sheet1.Cells[i, 2].Text = dt.Rows[i]["DependType"].ToString();
                spr80DD_Sheet1.Cells[i, 3].Text = dt.Rows[i]["DependPAN"].ToString();
                spr80DD_Sheet1.Cells[i, 4].Text = dt.Rows[i]["DependAadhaar"].ToString();
                // As in the 80GGC grid, a non-date filing date leaves column 5 as it was.
                if (Information.IsDate(dt.Rows[i]["FrmFilingDate"].ToString()))
                    spr80DD_Sheet1.Cells[i, 5].Text = dt.Rows[i]["FrmFilingDate"].ToString();
                spr80DD_Sheet1.Cells[i, 6].Text = dt.Rows[i]["frmAckNo"].ToString();
                spr80DD_Sheet1.Cells[i, 7].Text = dt.Rows[i]["UDIDNo"].ToString();
            }

            strsql = "select * from Details80U where AssesseeNo=" + intAssesseeNo + " and AY='" + strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(strsql);
            var str = "";
            int loopTo2 = dt.Rows.Count - 1;
            for (i = 0; i <= loopTo2; i++)
            {
                if (i >= spr80U_Sheet1.RowCount - 1)
                    spr80U_Sheet1.RowCount += 1;
                spr80U_Sheet1.Cells[i, 0].Text = dt.Rows[i]["DisableNature"].ToString();
                spr80U_Sheet1.Cells[i, 1].Text = dt.Rows[i]["DeductionAmount"].ToString();
                // str is reset for every row, so unlike the two grids above, a non-date filing
                // date writes an empty string and clears column 2.
                str = "";
                if (Information.IsDate(dt.Rows[i]["FrmFilingDate"].ToString()))
                    str = dt.Rows[i]["FrmFilingDate"].ToString();
                spr80U_Sheet1.Cells[i, 2].Text = str;
                spr80U_Sheet1.Cells[i, 3].Text = dt.Rows[i]["frmAckNo"].ToString();
                spr80U_Sheet1.Cells[i, 4].Text = dt.Rows[i]["UDIDNo"].ToString();
            }
        }

        /// <summary>
        /// Loads the auditor name list and then the business audit details, other audit sections,
        /// audit reports and the three stock tables. It runs its blocks in sequence on one
        /// DataTable variable, so each query replaces the previous result before the next block
        /// reads it.
        /// </summary>
        private void FillAuditorDetails_OI_QD()
        {
            txtAuditorName.Items.Clear();
            strsql = "SELECT col17 FROM master WHERE Description = 'Auditor'";
            var dt = Connect.GetTable(strsql);
            var loopTo = dt.Rows.Count - 1;
            for (var i = 0; i <= loopTo; i++)
                Strings.Trim(Conversions.ToString(txtAuditorName.Items.Add(dt.Rows[i][0].ToString())));

            // At most one row is expected per assessee and year; only row 0 is read, and any
            // further rows are ignored.
            strsql = "Select * From BussOtherInfo Where AssesseeNo=" + intAssesseeNo + " And AY='" + strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(strsql);
            int loopTo2;
            string tmp;
            if (dt.Rows.Count > 0)
            {
                // Flags are matched against the exact text "True" with a case-sensitive compare,
                // so DBNull, "False" or any other text all give "No".
                if (Operators.CompareString(dt.Rows[0]["LiableSec44AA"].ToString(), "True", false) == 0)
                    cboSec44AAYesNo.Text = "Yes";
                else
                    cboSec44AAYesNo.Text = "No";
                // A Yes sets strTaxAudit44AB and picks due-date index 1; a No picks index 0 but
                // leaves strTaxAudit44AB as it was, so an earlier "Yes" survives.
                if (Operators.CompareString(dt.Rows[0]["LiableSec44AB"].ToString(), "True", false) == 0)
                {
                    cboSec44ABabYesNo.Text = "Yes";
                    strTaxAudit44AB = "Yes";
                    cboITRDueDate.SelectedIndex = 1;
                }
                else
                {
                    cboSec44ABabYesNo.Text = "No";
                    cboITRDueDate.SelectedIndex = 0;
                }

                // Only a stored True changes the accountant combo; otherwise it keeps whatever
                // text it already had.
                if (Operators.CompareString(dt.Rows[0]["IsAccAuditByAccountant"].ToString(), "True", false) == 0)
                    cboAccountant.Text = "Yes";
                mskFurnishingDate.Text = dt.Rows[0]["AuditFurnishDate"].ToString();
                // A saved auditor name is appended to the list so it can be shown even when the
                // master list lacks it; a name already in the list is added a second time.
                if (!Information.IsDBNull(RuntimeHelpers.GetObjectValue(dt.Rows[0]["AuditorName"])))
                {
                    Strings.Trim(Conversions.ToString(
                        txtAuditorName.Items.Add(dt.Rows[0]["AuditorName"].ToString())));
                    txtAuditorName.Text = dt.Rows[0]["AuditorName"].ToString();
                }

                txtAuditorMembershipNo.Text = dt.Rows[0]["AuditorMemNo"].ToString();
                mskDateofAuditReport1.Text = dt.Rows[0]["AuditDate"].ToString();
                txtAuditorNameProprietorshipFirm.Text = dt.Rows[0]["AuditorFirmName"].ToString();
                mskAudFrmPAN.Text = dt.Rows[0]["AuditorPAN"].ToString();
                txtAuditFirmRegNo.Text = dt.Rows[0]["FirmRegNo"].ToString();
                txtAudFrmAadhaar.Text = dt.Rows[0]["AudFrmAadhaar"].ToString();
                txtAuditReportAckNo.Text = dt.Rows[0]["AuditAckNo"].ToString();
                txtAuditReportUDIN.Text = dt.Rows[0]["UDINNo"].ToString();
                if (Operators.CompareString(dt.Rows[0]["TurnOver44AB"].ToString(), "True", false) == 0)
                    chk44ABsales.Checked = true;
                else
                    chk44ABsales.Checked = false;
                if (Operators.CompareString(dt.Rows[0]["Sec44AD"].ToString(), "True", false) == 0)
                    chk44AD.Checked = true;
                else
                    chk44AD.Checked = false;
                if (Operators.CompareString(dt.Rows[0]["Sec44ADA"].ToString(), "True", false) == 0)
                    chk44ADA.Checked = true;
                else
                    chk44ADA.Checked = false;
                if (Operators.CompareString(dt.Rows[0]["Sec44AE"].ToString(), "True", false) == 0)
                    chk44AE.Checked = true;
                else
                    chk44AE.Checked = false;
                if (Operators.CompareString(dt.Rows[0]["Sec44BB"].ToString(), "True", false) == 0)
                    chk44BB.Checked = true;
                else
                    chk44BB.Checked = false;
                if (Operators.CompareString(dt.Rows[0]["OtherOption"].ToString(), "True", false) == 0)
                    chk44ABOther.Checked = true;
                else
                    chk44ABOther.Checked = false;
                // The OI grid holds one value per fixed row in column 4, so each field lands at a
                // hard-coded row index; moving rows in the grid layout breaks this mapping.
                sprOI_Sheet1.Cells[0, 4].Text = dt.Rows[0]["MethodOfAccounting"].ToString();
                // An empty stored method of accounting defaults to Mercantile, the same default
                // used when no row exists.
                if (Operators.CompareString(sprOI_Sheet1.Cells[0, 4].Text, "", false) == 0)
                    sprOI_Sheet1.Cells[0, 4].Text = "Mercantile";
                if (Operators.CompareString(dt.Rows[0]["ChangeInMethodOfAccounting"].ToString(), "True", false) == 0)
                    sprOI_Sheet1.Cells[1, 4].Text = "Yes";
                else
                    sprOI_Sheet1.Cells[1, 4].Text = "No";
                sprOI_Sheet1.Cells[5, 4].Text = dt.Rows[0]["RawMaterial"].ToString();
                sprOI_Sheet1.Cells[6, 4].Text = dt.Rows[0]["FinishedGoods"].ToString();
                if (Operators.CompareString(dt.Rows[0]["ChangeInStockValuation"].ToString(), "True", false) == 0)
                    sprOI_Sheet1.Cells[7, 4].Text = "Yes";
                else
                    sprOI_Sheet1.Cells[7, 4].Text = "No";
                sprOI_Sheet1.Cells[8, 4].Text = dt.Rows[0]["EffectOnPLFromValuation"].ToString();
                sprOI_Sheet1.Cells[11, 4].Text = dt.Rows[0]["AmtSec28"].ToString();
                sprOI_Sheet1.Cells[12, 4].Text = dt.Rows[0]["Credits"].ToString();
                sprOI_Sheet1.Cells[13, 4].Text = dt.Rows[0]["EscalationClaims"].ToString();
                sprOI_Sheet1.Cells[14, 4].Text = dt.Rows[0]["OtherItem"].ToString();
                sprOI_Sheet1.Cells[15, 4].Text = dt.Rows[0]["CapitalReceipt"].ToString();
                sprOI_Sheet1.Cells[90, 4].Text = dt.Rows[0]["ExciseDuty"].ToString();
                sprOI_Sheet1.Cells[91, 4].Text = dt.Rows[0]["ServiceTax"].ToString();
                sprOI_Sheet1.Cells[92, 4].Text = dt.Rows[0]["VAT"].ToString();
                sprOI_Sheet1.Cells[93, 4].Text = dt.Rows[0]["CGST"].ToString();
                sprOI_Sheet1.Cells[94, 4].Text = dt.Rows[0]["SGST"].ToString();
                sprOI_Sheet1.Cells[95, 4].Text = dt.Rows[0]["IGST"].ToString();
                sprOI_Sheet1.Cells[96, 4].Text = dt.Rows[0]["UTGST"].ToString();
                sprOI_Sheet1.Cells[97, 4].Text = dt.Rows[0]["OtherTax"].ToString();
                sprOI_Sheet1.Cells[103, 4].Text = dt.Rows[0]["IncomePriorPeriod"].ToString();
            }
            else
            {
                // With no saved row the combos and the three Yes/No grid cells get their defaults,
                // while the other text boxes and grid cells keep their current contents.
                cboSec44AAYesNo.Text = "No";
                cboSec44ABabYesNo.Text = "No";
                sprOI_Sheet1.Cells[0, 4].Text = "Mercantile";
                sprOI_Sheet1.Cells[1, 4].Text = "No";
                sprOI_Sheet1.Cells[7, 4].Text = "No";
                cboITRDueDate.SelectedIndex = 0;
            }

            strsql = "Select * From OtherAuditDetail Where AssesseeNo=" + intAssesseeNo + " And AY='" + strAY + "'";
            dt = new DataTable();
            dt = Connect.GetTable(strsql);
            // Any row in OtherAuditDetail marks the audit-section combo Yes; the rows are then
            // split between the dedicated 92E controls and the general grid.
            if (dt.Rows.Count > 0)
            {
                cboAuditSec.Text = "Yes";
                // j counts only the rows written to the grid, so 92E rows leave no gap: rows 3CA,
                // 92E, 10CCB fill grid rows 0 and 1 while the 92E data goes to msk92E and
                // txt92EAckno.
                j = 0;
                loopTo2 = dt.Rows.Count - 1;
                for (var i = 0; i <= loopTo2; i++)
                    if (Operators.CompareString(dt.Rows[i]["AuditSection"].ToString(), "92E", false) == 0)
                    {
                        chk92E.Checked = true;
                        // Index 2 overrides the 0 or 1 set from the 44AB flag above, which is why
                        // this block must run after the BussOtherInfo block. With several 92E
                        // rows, the last one's date and acknowledgement win.
                        cboITRDueDate.SelectedIndex = 2;
                        if (Information.IsDate(dt.Rows[i]["AuditDate"].ToString()))
                            msk92E.Text = dt.Rows[i]["AuditDate"].ToString();
                        txt92EAckno.Text = dt.Rows[i]["OtherAuditAckNo"].ToString();
                    }
                    else
                    {
                        if (j >= sprAuditSec_Sheet1.RowCount - 1)
                            sprAuditSec_Sheet1.RowCount += 1;
                        // Columns are written in the order 0, 2, 1, 4; column 3 is not touched
                        // here.
                        sprAuditSec_Sheet1.Cells[j, 0].Text = dt.Rows[i]["AuditSection"].ToString();
                        sprAuditSec_Sheet1.Cells[j, 2].Text = dt.Rows[i]["AuditDate"].ToString();
                        sprAuditSec_Sheet1.Cells[j, 1].Text = dt.Rows[i]["AuditFlag"].ToString();
                        sprAuditSec_Sheet1.Cells[j, 4].Text = dt.Rows[i]["OtherAuditAckNo"].ToString();
                        j = checked(j + 1);
                    }
            }
            else
            {
                cboAuditSec.Text = "No";
            }

            strsql = "Select * from OtherAuditReportDetail where AssesseeNo=" + intAssesseeNo + " and AY='" + strAY +
                     "'";
            dt = new DataTable();
            dt = Connect.GetTable(strsql);
            int loopTo3 = dt.Rows.Count - 1;
            for (var i = 0; i <= loopTo3; i++)
            {
                if (i >= sprAuditReport_Sheet1.RowCount - 1)
                    sprAuditReport_Sheet1.RowCount += 1;
                sprAuditReport_Sheet1.Cells[i, 0].Text = dt.Rows[i]["AuditAct"].ToString();
                // When the stored act reads back as empty, column 0 gets the value 19 instead, and
                // column 4 receives the same stored act text.
                if (Operators.CompareString(sprAuditReport_Sheet1.Cells[i, 0].Text, "", false) == 0)
                {
                    sprAuditReport_Sheet1.Cells[i, 0].Value = 19;
                    sprAuditReport_Sheet1.Cells[i, 4].Text = dt.Rows[i]["AuditAct"].ToString();
                }

                sprAuditReport_Sheet1.Cells[i, 1].Text = dt.Rows[i]["AuditSection"].ToString();
                sprAuditReport_Sheet1.Cells[i, 2].Text = dt.Rows[i]["AuditFlag"].ToString();
                sprAuditReport_Sheet1.Cells[i, 3].Text = dt.Rows[i]["AuditDate"].ToString();
            }

            dt = new DataTable();
            strsql = "Select * From Form3CDGoodsTraded Where AssesseeNo=" + intAssesseeNo + " And AY='" + strAY + "'";
            dt = Connect.GetTable(strsql);
            int loopTo4 = dt.Rows.Count - 1;
            for (var i = 0; i <= loopTo4; i++)
            {
                // These stock grids use a strict greater-than, so no spare row is kept: with
                // RowCount 3, row 2 is filled in place and the sheet only grows at i = 3.
                if (i > sprGoodsTraded_Sheet1.RowCount - 1)
                    sprGoodsTraded_Sheet1.RowCount += 1;
                tmp = "";
                // The unit is taken as the text after the first hyphen up to any second one, e.g.
                // "12-KGS" gives "KGS" and "A-B-C" gives "B"; without a hyphen the cell is set
                // empty.
                if (dt.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
                    tmp = dt.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
                sprGoodsTraded_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ItemName"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 1].Text = tmp;
                sprGoodsTraded_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OpeningStock"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 3].Text = dt.Rows[i]["PurchasePreviousYr"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 4].Text = dt.Rows[i]["SalesPreviousYr"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 5].Text = dt.Rows[i]["ClosingStock"].ToString();
                sprGoodsTraded_Sheet1.Cells[i, 6].Text = dt.Rows[i]["ShortageOrExcess"].ToString();
            }

            strsql = "Select * From Form3CDRawMaterials Where AssesseeNo=" + intAssesseeNo + " And AY='" + strAY + "'";
            // Clear empties the old table before the variable is pointed at the new query result.
            dt.Clear();
            dt = Connect.GetTable(strsql);
            int loopTo5 = dt.Rows.Count - 1;
            for (var i = 0; i <= loopTo5; i++)
            {
                if (i > sprRawmaterial_Sheet1.RowCount - 1)
                    sprRawmaterial_Sheet1.RowCount += 1;
                tmp = "";
                if (dt.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
                    tmp = dt.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
                sprRawmaterial_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ItemName"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 1].Text = tmp;
                sprRawmaterial_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OpeningStock"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 3].Text = dt.Rows[i]["PurchasePreviousYr"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 4].Text = dt.Rows[i]["ConsumptionPreviousYr"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 5].Text = dt.Rows[i]["SalesPreviousYr"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 6].Text = dt.Rows[i]["ClosingStock"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 7].Text = dt.Rows[i]["FinishedProdYield"].ToString();
                sprRawmaterial_Sheet1.Cells[i, 8].Text = dt.Rows[i]["PercentYield"].ToString();
                // The Text just written is read back as the cell Value; a positive stored percent
                // is turned into a fraction, e.g. 85 becomes 0.85, while zero, negative or blank
                // yields stay as stored.
                if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[i, 8].Value)) > 0d)
                    sprRawmaterial_Sheet1.Cells[i, 8].Text = Conversions.ToString(
                        Conversion.Val(RuntimeHelpers.GetObjectValue(sprRawmaterial_Sheet1.Cells[i, 8].Value)) / 100d);
                sprRawmaterial_Sheet1.Cells[i, 9].Text = dt.Rows[i]["ShortageOrExcess"].ToString();
            }

            strsql = "Select * From Form3CDFinishedProducts Where AssesseeNo=" + intAssesseeNo + " And AY='" + strAY +
                     "'";
            dt.Clear();
            dt = Connect.GetTable(strsql);
            int loopTo6 = dt.Rows.Count - 1;
            for (var i = 0; i <= loopTo6; i++)
            {
                if (i > sprFinishedProduct_Sheet1.RowCount - 1)
                    sprFinishedProduct_Sheet1.RowCount += 1;
                tmp = "";
                if (dt.Rows[i]["UnitOfMeasure"].ToString().Contains("-"))
                    tmp = dt.Rows[i]["UnitOfMeasure"].ToString().Split('-')[1];
                sprFinishedProduct_Sheet1.Cells[i, 0].Text = dt.Rows[i]["ItemName"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 1].Text = tmp;
                sprFinishedProduct_Sheet1.Cells[i, 2].Text = dt.Rows[i]["OpeningStock"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 3].Text = dt.Rows[i]["PurchasePreviousYr"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 4].Text = dt.Rows[i]["QuanMfgPreviousYr"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 5].Text = dt.Rows[i]["SalesPreviousYr"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 6].Text = dt.Rows[i]["ClosingStock"].ToString();
                sprFinishedProduct_Sheet1.Cells[i, 7].Text = dt.Rows[i]["ShortageOrExcess"].ToString();
            }

            // Disposes the last table the variable holds; the earlier tables were only replaced,
            // not disposed.
            dt.Dispose();
        }

        /// <summary>
        /// Only sets the flag to Yes; choosing No later does not reset strTaxAudit44AB.
        /// </summary>
        private void cboSec44ABabYesNo_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
                strTaxAudit44AB = "Yes";
        }

        /// <summary>
        /// Rebuilds the 89A total from zero by adding column 1 of rows 0 through NonEmptyRowCount -
        /// 1, with the running sum kept as text in the box and re-read by Val on each step. An
        /// empty sheet gives a loop bound of -1 and leaves the total at 0.
        /// </summary>
        private void sprOS89A_Change(object sender, ChangeEventArgs e)
        {
            txtOSNotified89A.Text = Conversions.ToString(0);
            // The bound is cast to short under checked arithmetic, so a count above 32767 rows
            // throws an overflow exception instead of wrapping.
            short loopTo = checked((short)(sprOS89A_Sheet1.NonEmptyRowCount - 1));
            for (var i = (short)0; i <= loopTo; i = checked((short)unchecked(i + 1)))
                txtOSNotified89A.Text = Conversions.ToString(Conversion.Val(txtOSNotified89A.Text) +
                                                            Conversion.Val(
                                                                RuntimeHelpers.GetObjectValue(sprOS89A_Sheet1.Cells[i, 1]
                                                                    .Value)));
        }

        /// <summary>
        /// Sums column 1 of the other-income grid the same way, then adds family pension, both 89A
        /// amounts, prior-year 89A income and the 56(xii) and 56(xiii) boxes. txtOSNotified89A
        /// should already hold its grid's total when this runs, or the stale figure is added.
        /// </summary>
        private void sprOSOther_Change(object sender, ChangeEventArgs e)
        {
            txtOSOthers.Text = Conversions.ToString(0);
            short loopTo = checked((short)(sprOSOther_Sheet1.NonEmptyRowCount - 1));
            for (var i = (short)0; i <= loopTo; i = checked((short)unchecked(i + 1)))
                txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) +
                                                        Conversion.Val(RuntimeHelpers.GetObjectValue(
                                                            sprOSOther_Sheet1.Cells[i, 1].Value)));
            txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) +
                                                    Conversion.Val(txtFamilyPension.Text) +
                                                    Conversion.Val(txtOSNotified89A.Text) +
                                                    Conversion.Val(txtOSOthNotified89A.Text) +
                                                    Conversion.Val(txtIncomeNotifiedPrYr89AOS.Text) +
                                                    Conversion.Val(txtBussTrust56xii.Text) +
                                                    Conversion.Val(txtLifeIsur56xiii.Text));
        }

        /// <summary>
        /// Family pension feeds the total built in sprOSOther_Change, so the whole sum is
        /// recomputed rather than adjusted by the change.
        /// </summary>
        private void txtFamilyPension_TextChanged(object sender, EventArgs e)
        {
            sprOSOther_Change(null, null);
        }

        /// <summary>
        /// Rebuilds the special-rate income total from column 1 of the special-income grid, using
        /// the same Val-based running sum as the 89A handler.
        /// </summary>
        private void sprOSSI_Change(object sender, ChangeEventArgs e)
        {
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            short loopTo = checked((short)(sprOSSI_Sheet1.NonEmptyRowCount - 1));
            for (var i = (short)0; i <= loopTo; i = checked((short)unchecked(i + 1)))
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) +
                                                                    Conversion.Val(
                                                                        RuntimeHelpers.GetObjectValue(sprOSSI_Sheet1
                                                                            .Cells[i, 1].Value)));
        }

        /// <summary>
        /// Gross other-source income is the plain sum of five boxes, e.g. 10000 dividends + 25000
        /// interest + 0 rent + 0 + 5000 others gives 40000.
        /// </summary>
        private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
        {
            txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) +
                                                            Conversion.Val(txtInterestIncome.Text) +
                                                            Conversion.Val(txtRentalIncome.Text) +
                                                            Conversion.Val(txtTot562x.Text) +
                                                            Conversion.Val(txtOSOthers.Text));
        }

        /// <summary>
        /// Net other-source income subtracts section 57 deductions, DTAA and 89A relief but adds
        /// the 58 and 59 boxes, e.g. 100000 - 20000 + 0 + 0 - 5000 - 0 gives 75000.
        /// </summary>
        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
        {
            txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) -
                                                           Conversion.Val(txtTotalSec57.Text) +
                                                           Conversion.Val(txtOSDed58.Text) +
                                                           Conversion.Val(txtOSDed59.Text) -
                                                           Conversion.Val(txtDTAA.Text) -
                                                           Conversion.Val(txtIncreliefus89AOS.Text));
        }

        /// <summary>
        /// Totals the six section 68 to 69D amounts into the 115BBE figure, which is one input of
        /// the special-income total below.
        /// </summary>
        private void txtOS68_TextChanged(object sender, EventArgs e)
        {
            txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) +
                                                       Conversion.Val(txtOS69.Text) +
                                                       Conversion.Val(txtOS69A.Text) +
                                                       Conversion.Val(txtOS69B.Text) +
                                                       Conversion.Val(txtOS69C.Text) +
                                                       Conversion.Val(txtOS69D.Text));
        }

        /// <summary>
        /// The special-rate total adds lottery winnings, the 115BBE total, the PF income,
        /// pass-through income, the grid's special-rate total, DTAA income and online game
        /// winnings; any box that changes after this handler runs leaves the total stale until it
        /// fires again.
        /// </summary>
        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) +
                                                   Conversion.Val(txtOSTot115BBE.Text) +
                                                   Conversion.Val(txtOSPFIncome.Text) +
                                                   Conversion.Val(txtOS_SI_PassIncome.Text) +
                                                   Conversion.Val(txtIncChrgAtSpecialRate.Text) +
                                                   Conversion.Val(txtDTAA.Text) +
                                                   Conversion.Val(txtWinningonlinegame.Text));
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            // A negative race-horse balance is shown as 0, e.g. -3000 becomes 0 while 4000 stays
            // 4000.
            txtRaceHorseIncome.Text = Conversions.ToString(
                RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0d, 0,
                    Conversion.Val(txtBalanceRaceHorseIncome.Text))));
            // Only a positive race-horse balance is added to other income: with 50000 other income
            // and a balance of 4000 the result is 54000, and with -3000 it stays 50000. IIf
            // returns either a double or the integer 0, so the addition is late-bound through
            // Operators.AddObject.
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text),
                RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0d,
                    Conversion.Val(txtBalanceRaceHorseIncome.Text), 0))));
        }
    }
}
