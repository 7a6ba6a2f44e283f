/*
 * Copies the general Part A section of a parsed ITR3 return object into this form's controls:
 * audit flags and auditor details first, then the audit section and audit report grids, nature of
 * business, and GST turnover rows. Most "Y" flags become "Yes" in a combo box and any other value
 * becomes "No". Each grid is filled through the shared counter i, which is reset to 0 before each
 * list. A grid gains one row whenever the write index reaches its last existing row, so one blank
 * row stays below the data.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using ElveTra;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR3U_25
    {

        /// <summary>
        /// Only reads from ITR3 and writes to the form's controls. When the audit info or a list is
        /// null, those controls keep whatever they already held.
        /// </summary>
        public void ImportPartA_GEN2(ref ITR3U_25MainJson.ITRJSon.ITR3JSon ITR3)
        {


            //'Part A General tab--General------------------ 
            if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo) == false)
            {
                // Only this flag is screened for null. A null value here leaves the combo
                // unchanged, while the flags below that are null compare unequal to "Y" and so
                // show "No".
                if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg) == false)
                {
                    if (ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg == "Y")
                    {
                        cboSec44AAYesNo.Text = "Yes";
                    }
                    else
                    {
                        cboSec44AAYesNo.Text = "No";
                    }
                }
                if (ITR3.PartA_GEN2.AuditInfo.IncDclrdUs == "Y")
                {
                    cboIncDclrdUs.Text = "Yes";
                }
                else
                {
                    cboIncDclrdUs.Text = "No";
                }
                // This flag is set by position, not text: "Y" selects index 0, "N" index 1 and "M"
                // index 2. The combo's items must stay in that order, and any other value leaves
                // the current selection untouched.
                if (ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr == "Y")
                {
                    cboTotalSalesExcOneCr.SelectedIndex = 0;
                }
                else if (ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr == "N")
                {
                    cboTotalSalesExcOneCr.SelectedIndex = 1;
                }
                else if (ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr == "M")
                {
                    cboTotalSalesExcOneCr.SelectedIndex = 2;
                }

                if (ITR3.PartA_GEN2.AuditInfo.AgrOFAllAmtsRcvd == "Y")
                {
                    cboAgrOFAllAmtsRcvd.Text = "Yes";
                }
                else
                {
                    cboAgrOFAllAmtsRcvd.Text = "No";
                }
                if (ITR3.PartA_GEN2.AuditInfo.AgrOFAllPayMade == "Y")
                {
                    cboAgrOFAllPayMade.Text = "Yes";
                }
                else
                {
                    cboAgrOFAllPayMade.Text = "No";
                }

                if (ITR3.PartA_GEN2.AuditInfo.LiableSec44ABflg == "Y")
                {
                    cboSec44ABabYesNo.Text = "Yes";
                }
                else
                {
                    cboSec44ABabYesNo.Text = "No";
                }
                if (ITR3.PartA_GEN2.AuditInfo.AuditAccountantFlg == "Y")
                {
                    cboAccountant.Text = "Yes";
                }
                else
                {
                    cboAccountant.Text = "No";
                }
                // Only null is screened out here, so a non-null value is expected to parse as a
                // date; the result is shown as day/month/year.
                if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate) == false)
                {
                    mskFurnishingDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate), "dd/MM/yyyy");
                }
                txtAuditorName.Text = ITR3.PartA_GEN2.AuditInfo.AuditorName;
                txtAuditorMembershipNo.Text = ITR3.PartA_GEN2.AuditInfo.AuditorMemNo;
                txtAuditorNameProprietorshipFirm.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmName;
                txtAuditFirmRegNo.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmRegNo;
                mskAudFrmPAN.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmAadhaar;
                // IsDate is checked first, so a value that cannot be parsed as a date is skipped
                // instead of being converted.
                if (Information.IsDate(ITR3.PartA_GEN2.AuditInfo.AuditDate))
                {
                    mskDateofAuditReport1.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditDate), "dd/MM/yyyy");
                }
                txtAuditReportAckNo.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AckNum44AB);
                txtAuditReportUDIN.Text = ITR3.PartA_GEN2.AuditInfo.UDIN;
                // Each of the three conditions drives its own check box, and a box is cleared when
                // the condition is something else. The four bii boxes are set only when the
                // condition is "bii"; otherwise they keep their previous state. When the condition
                // is null, every box is left as it was.
                if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB) == false)
                {
                    if (ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB == "bi")
                    {
                        chk44ABsales.Checked = true;
                    }
                    else
                        chk44ABsales.Checked = false;

                    if (ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB == "bii")
                    {
                        // BiiDetails is read without a null check, so it is expected whenever the
                        // condition is "bii".
                        if (ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AD == "Y")
                        {
                            chk44AD.Checked = true;
                        }
                        else
                            chk44AD.Checked = false;

                        if (ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44ADA == "Y")
                        {
                            chk44ADA.Checked = true;
                        }
                        else
                            chk44ADA.Checked = false;

                        if (ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AE == "Y")
                        {
                            chk44AE.Checked = true;
                        }
                        else
                            chk44AE.Checked = false;

                        if (ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44BB == "Y")
                        {
                            chk44BB.Checked = true;
                        }
                        else
                            chk44BB.Checked = false;
                    }

                    if (ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB == "biii")
                    {
                        chk44ABOther.Checked = true;
                    }
                    else
                        chk44ABOther.Checked = false;
                }

                // Checked only for an exact "Y"; null or any other value clears the box.
                chk92E.Checked = ITR3.PartA_GEN2.AuditInfo.LiableSec92Eflg == "Y" ? true : false;
                // The 92E date and acknowledgement number are read only when the details object
                // exists. The date is still null-checked separately.
                if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E) == false)
                {
                    if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit) == false)
                    {
                        msk92E.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit), "dd/MM/yyyy");
                    }
                    txt92EAckno.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.AckNum92E);
                }

                //  For 44AB
                i = 0;
                if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails) == false)
                {
                    // An entry with an empty AuditedSection writes no row and does not advance i,
                    // but it sets the combo to "No". The combo therefore reflects the last entry.
                    // For example, entries (section A, empty) fill row 0 and leave the combo at
                    // "No". CompareString with binary comparison treats a null string as empty.
                    foreach (ITR3U_25MainJson.ITRJSon.AuditdetailJSon AuditDetail in ITR3.PartA_GEN2.AuditInfo.AuditDetails)
                    {
                        if (Operators.CompareString(AuditDetail.AuditedSection, "", false) != 0)
                        {
                            cboAuditSec.Text = "Yes";
                            // With RowCount 1 and i 0, the test 0 >= 0 adds a row, giving 2. At i
                            // 1 the test 1 >= 1 adds another, so one spare row always remains
                            // after the last written row.
                            if (i >= sprAuditSec_Sheet1.RowCount - 1)
                                sprAuditSec_Sheet1.RowCount += 1;
                            sprAuditSec_Sheet1.Cells[i, 0].Text = AuditDetail.AuditedSection;
                            sprAuditSec_Sheet1.Cells[i, 1].Value = AuditDetail.AuditFlag;
                            if (Information.IsDate(AuditDetail.DateOfAudit))
                            {
                                sprAuditSec_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(AuditDetail.DateOfAudit), "dd/MM/yyyy");
                            }
                            sprAuditSec_Sheet1.Cells[i, 3].Value = AuditDetail.OthAuditDtls;
                            sprAuditSec_Sheet1.Cells[i, 4].Text = Conversions.ToString(AuditDetail.AckNumOth);
                            // The checked addition throws OverflowException instead of wrapping if
                            // the counter ever passes int.MaxValue.
                            i = checked(i + 1);
                        }
                        else
                            cboAuditSec.Text = "No";
                    }
                }

                //  For 3cd
                i = 0;
                if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo) == false)
                {
                    if (Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportDetails) == false)
                    {
                        foreach (ITR3U_25MainJson.ITRJSon.AuditReportDetailsJSon AuditDetail in ITR3.PartA_GEN2.AuditInfo.AuditReportDetails)
                        {
                            // A non-empty AuditedSection sets the combo to "Yes" and advances i.
                            // An empty one sets it to "No" and leaves i alone, so again the last
                            // entry decides the combo.
                            if (Operators.CompareString(AuditDetail.AuditedSection, "", false) != 0)
                            {
                                cboAuditAct.Text = "Yes";
                                // Cells are written only when AuditReportAct is also non-empty,
                                // yet i advances for every non-empty section. For example, the
                                // entries (act X, section S), (empty act, section T), (act Y,
                                // section U) fill rows 0 and 2 and leave row 1 blank.
                                if (Operators.CompareString(AuditDetail.AuditReportAct, "", false) != 0)
                                {
                                    if (i >= sprAuditReport_Sheet1.RowCount - 1)
                                        sprAuditReport_Sheet1.RowCount += 1;

                                    sprAuditReport_Sheet1.Cells[i, 0].Value = AuditDetail.AuditReportAct;
                                    sprAuditReport_Sheet1.Cells[i, 1].Value = AuditDetail.AuditedSection;
                                    // Column 2 is set through Text and column 5 through Value.
                                    // Both show "Yes" only for an exact "Y" and "No" for anything
                                    // else, including null.
                                    if (Operators.CompareString(AuditDetail.OtherITActFlag, "Y", false) == 0)
                                    {
                                        sprAuditReport_Sheet1.Cells[i, 2].Text = "Yes";
                                    }
                                    else
                                        sprAuditReport_Sheet1.Cells[i, 2].Text = "No";
                                    if (Information.IsDate(AuditDetail.DateOfAudit))
                                    {
                                        sprAuditReport_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(AuditDetail.DateOfAudit), "dd/MM/yyyy");
                                    }
                                    sprAuditReport_Sheet1.Cells[i, 4].Value = AuditDetail.AuditReportActOthers;
                                    if (Operators.CompareString(AuditDetail.OthAuditDtlsOthThanITAct, "Y", false) == 0)
                                    {
                                        sprAuditReport_Sheet1.Cells[i, 5].Value = "Yes";
                                    }
                                    else
                                        sprAuditReport_Sheet1.Cells[i, 5].Value = "No";
                                }
                                // Advances for every entry with a section, whether or not its row
                                // was written above.
                                i = checked(i + 1);
                            }
                            else
                                cboAuditAct.Text = "No";
                        }
                    }
                }
            }

            i = 0;
            // No entry is filtered out here: every nature of business item takes a row, with its
            // code, trade name and description in columns 0 to 2.
            if (Information.IsNothing(ITR3.PartA_GEN2.NatOfBus) == false)
            {
                foreach (ITR3U_25MainJson.ITRJSon.NatureofbusinessJSon Nat in ITR3.PartA_GEN2.NatOfBus.NatureOfBusiness)
                {
                    if (i >= sprBusinessActivity_Sheet1.RowCount - 1)
                        sprBusinessActivity_Sheet1.RowCount += 1;

                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = Nat.Code;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = Nat.TradeName1;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = Nat.Description;

                    i = checked(i + 1);
                }
            }
            // i is reset inside this block, so it keeps its previous value when there is no GST
            // schedule.
            if (Information.IsNothing(ITR3.ScheduleGST) == false)
            {
                i = 0;
                foreach (ITR3U_25MainJson.ITRJSon.ScheduleGSTJson.TurnoverGrsRcptForGSTINJson GSTIn in ITR3.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    if (i >= sprGST_Sheet1.RowCount - 1)
                        sprGST_Sheet1.RowCount += 1;
                    sprGST_Sheet1.Cells[i, 0].Text = GSTIn.GSTINNo;
                    // The turnover amount goes in through Value, so the cell receives the object
                    // itself rather than a formatted string.
                    sprGST_Sheet1.Cells[i, 1].Value = GSTIn.AmtTurnGrossRcptGSTIN;
                    i = checked(i + 1);
                }
            }

        }
    }
}
