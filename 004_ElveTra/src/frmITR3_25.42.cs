/*
 * Fills the ITR-3 form's general-information controls from a parsed ITR-3 JSON object, copying the
 * Part A GEN2 audit details, the business-activity codes and the GST turnover list into combos,
 * checkboxes, masked date boxes and FarPoint Spread grids. Y/N style codes from the JSON become
 * "Yes"/"No" text or checkbox states, and date strings are rewritten as dd/MM/yyyy. Each grid is
 * filled through the class-level counter i, which is reset to 0 before each list and also drives
 * grid growth. The method only reads the ITR3 object, even though it is passed by ref.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Forms;
using static BriteRex.API21.ITR3_25MainJson;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Copies one ITR3 object into the form; the audit block is skipped when AuditInfo is null,
        /// but the business-activity and GST grids are still filled from NatOfBus and ScheduleGST.
        /// </summary>
        public void ImportPartA_GEN2(ref BriteRex.API21.ITR3_25MainJson.ITRJSon.ITR3JSon ITR3)
        {

            if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo))    // Tax audit applicability under Section 44AB
            {
                if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg))
                {
                    // Only an exact, case-sensitive "Y" shows Yes; any other value shows No. The
                    // same mapping is used for the flags that follow, but those are not
                    // null-checked the way this one is.
                    if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.LiableSec44AAflg, "Y", false) == 0)
                    {
                        cboSec44AAYesNo.Text = "Yes";
                    }
                    else
                    {
                        cboSec44AAYesNo.Text = "No";
                    }
                }
             
                if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.IncDclrdUs, "Y", false) == 0)
                {
                    cboIncDclrdUs.Text = "Yes";
                }
                else
                {
                    cboIncDclrdUs.Text = "No";
                }
                // The three codes map to fixed combo positions: Y to item 0, N to item 1, M to
                // item 2. Any other code leaves the current selection as it was.
                if(Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr, "Y", false) == 0)
                {
                    cboTotalSalesExcOneCr.SelectedIndex = 0;
                }
                else if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr, "N", false) == 0)
                {
                    cboTotalSalesExcOneCr.SelectedIndex = 1;
                }
                else if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.TotalSalesExcOneCr, "M", false) == 0)
                {
                    cboTotalSalesExcOneCr.SelectedIndex = 2;
                }
                if(Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.AgrOFAllAmtsRcvd, "Y", false) == 0)
                {
                    cboAgrOFAllAmtsRcvd.Text = "Yes";
                }
                else
                {
                    cboAgrOFAllAmtsRcvd.Text = "No";
                }
                if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.AgrOFAllPayMade, "Y", false) == 0)
                {
                    cboAgrOFAllPayMade.Text = "Yes";
                }
                else
                {
                    cboAgrOFAllPayMade.Text = "No";
                }
                if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.LiableSec44ABflg, "Y", false) == 0)
                {
                    cboSec44ABabYesNo.Text = "Yes";
                }
                else
                {
                    cboSec44ABabYesNo.Text = "No";
                }

                if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.AuditAccountantFlg, "Y", false) == 0)
                {
                    cboAccountant.Text = "Yes";
                }
                else
                {
                    cboAccountant.Text = "No";
                }
                // Only null is screened before conversion here; the audit date below is screened
                // with IsDate instead, so a non-date string there leaves its box unchanged.
                if (! Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate))
                {
                    mskFurnishingDate.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditReportFurnishDate), "dd/MM/yyyy");
                }
                txtAuditorName.Text = ITR3.PartA_GEN2.AuditInfo.AuditorName;
                txtAuditorMembershipNo.Text = ITR3.PartA_GEN2.AuditInfo.AuditorMemNo;
                txtAuditorNameProprietorshipFirm.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmName;
                txtAuditFirmRegNo.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmRegNo;
                mskAudFrmPAN.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmPAN;
                txtAudFrmAadhaar.Text = ITR3.PartA_GEN2.AuditInfo.AudFrmAadhaar;
                if (Information.IsDate(ITR3.PartA_GEN2.AuditInfo.AuditDate))
                {
                    mskDateofAuditReport1.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditDate), "dd/MM/yyyy");
                }
                txtAuditReportAckNo.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AckNum44AB);
                txtAuditReportUDIN.Text = ITR3.PartA_GEN2.AuditInfo.UDIN;
                // Cndnfor44AB selects one 44AB condition: "bi" ticks the sales box, "biii" ticks
                // the other box, and only "bii" reads BiiDetails. When the code is not "bii", the
                // four presumptive-scheme boxes keep their previous state. When the code is null,
                // none of these checkboxes is touched.
                if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB))
                {
                    if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB, "bi", false) == 0)
                    {
                        chk44ABsales.Checked = true;
                    }
                    else
                    {
                        chk44ABsales.Checked = false;
                    }
                    if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB, "bii", false) == 0)
                    {
                        if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AD, "Y", false) == 0)
                        {
                            chk44AD.Checked = true;
                        }
                        else
                        {
                            chk44AD.Checked = false;
                        }
                        if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44ADA, "Y", false) == 0)
                        {
                            chk44ADA.Checked = true;
                        }
                        else
                        {
                            chk44ADA.Checked = false;
                        }
                        if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44AE, "Y", false) == 0)
                        {
                            chk44AE.Checked = true;
                        }
                        else
                        {
                            chk44AE.Checked = false;
                        }
                        if (Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.BiiDetails.Us44BB, "Y", false) == 0)
                        {
                            chk44BB.Checked = true;
                        }
                        else
                        {
                            chk44BB.Checked = false;
                        }
                    }
                    if(Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.Cndnfor44AB, "biii", false) == 0)
                    {
                        chk44ABOther.Checked = true;
                    }
                    else
                    {
                        chk44ABOther.Checked = false;
                    }
                }
                // The 92E checkbox is set from its flag on its own, and its date and
                // acknowledgement fields are filled whenever AuditDetails92E is present, whatever
                // the flag says.
                chk92E.Checked = Operators.CompareString(ITR3.PartA_GEN2.AuditInfo.LiableSec92Eflg, "Y", false) == 0;
                if (! Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E))
                {
                    if (! Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit))
                    {
                        msk92E.Text = Strings.Format(Conversions.ToDate(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.DateOfAudit), "dd/MM/yyyy");
                    }

                    txt92EAckno.Text = Conversions.ToString(ITR3.PartA_GEN2.AuditInfo.AuditDetails92E.AckNum92E);
                }
                // i is a class field shared by every grid loop below, so it must be reset before
                // each list or rows would start where the previous list stopped.
                i = 0;
                //  Details of audited others section
                if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditDetails))
                {
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.AuditdetailJSon AuditDetailsInformation in ITR3.PartA_GEN2.AuditInfo.AuditDetails)
                    {
                        // Only entries with a non-blank section are written and advance i, so
                        // blank entries leave no gap in the grid.
                        if (Operators.CompareString(AuditDetailsInformation.AuditedSection, "", false) != 0)
                        {
                            cboAuditSec.Text = "Yes";
                            // The grid is kept one row ahead of the data. The expression works out
                            // to RowCount + 1; for example, with RowCount 1 and i 0, the test 0 >=
                            // 0 raises it to 2 before row 0 is written. This leaves a spare empty
                            // row after the last filled one.
                            if (i >= checked(sprAuditSec_Sheet1.RowCount - 1))
                            {
                                FarPoint.Win.Spread.SheetView argSrow2 = sprAuditSec_Sheet1;
                                argSrow2.RowCount = checked(checked(checked(sprAuditSec_Sheet1.RowCount - 1) + 1) + 1);
                            }

                            sprAuditSec_Sheet1.Cells[i, 0].Text = AuditDetailsInformation.AuditedSection;
                            sprAuditSec_Sheet1.Cells[i, 1].Value = AuditDetailsInformation.AuditFlag;

                            if (Information.IsDate(AuditDetailsInformation.DateOfAudit))
                            {
                                sprAuditSec_Sheet1.Cells[i, 2].Text = Strings.Format(Conversions.ToDate(AuditDetailsInformation.DateOfAudit), "dd/MM/yyyy");
                            }
                            
                            sprAuditSec_Sheet1.Cells[i, 3].Value = AuditDetailsInformation.OthAuditDtls;
                            sprAuditSec_Sheet1.Cells[i, 4].Text = Conversions.ToString(AuditDetailsInformation.AckNumOth);

                            i = checked(i + 1);
                        }
                        else
                        {
                            // Data found is Blank thus taking it as No.
                            cboAuditSec.Text = "No";
                        }
                    }
                }
                i = 0;
                if (!Information.IsNothing(ITR3.PartA_GEN2.AuditInfo) && !Information.IsNothing(ITR3.PartA_GEN2.AuditInfo.AuditReportDetails))
                {
                    foreach (ITRJSon.AuditReportDetailsJSon AuditReportDetailsInformation in ITR3.PartA_GEN2.AuditInfo.AuditReportDetails ) 
                    {
                        if (Operators.CompareString(AuditReportDetailsInformation.AuditedSection, "", false) != 0)
                        {
                            cboAuditAct.Text = "Yes";

                            if (Operators.CompareString(AuditReportDetailsInformation.AuditReportAct, "", false) != 0)
                            {
                                // Growth here compares the list's fixed Count, not i, with the row
                                // count. The grid therefore gains a row on each written entry for
                                // as long as Count stays at least RowCount - 1.
                                if (ITR3.PartA_GEN2.AuditInfo.AuditReportDetails.Count >= checked(sprAuditReport_Sheet1.RowCount - 1))
                                {
                                    FarPoint.Win.Spread.SheetView argSrow4 = sprAuditReport_Sheet1;
                                    argSrow4.RowCount = checked(checked(checked(sprAuditReport_Sheet1.RowCount - 1) + 1) + 1);
                                }

                                // Columns are, in order: act, section, other-IT-act Yes/No, audit
                                // date, other act name, and other-than-IT-act details Yes/No.
                                sprAuditReport_Sheet1.Cells[i, 0].Value = AuditReportDetailsInformation.AuditReportAct;
                                sprAuditReport_Sheet1.Cells[i, 1].Value = AuditReportDetailsInformation.AuditedSection;
                                if (Operators.CompareString(AuditReportDetailsInformation.OtherITActFlag, "Y", false) == 0)
                                    sprAuditReport_Sheet1.Cells[i, 2].Text = "Yes";
                                else

                                    sprAuditReport_Sheet1.Cells[i, 2].Text = "No";
                                if (Information.IsDate(AuditReportDetailsInformation.DateOfAudit))
                                {
                                    sprAuditReport_Sheet1.Cells[i, 3].Text = Strings.Format(Conversions.ToDate(AuditReportDetailsInformation.DateOfAudit), "dd/MM/yyyy");
                                }
                                sprAuditReport_Sheet1.Cells[i, 4].Value = AuditReportDetailsInformation.AuditReportActOthers;
                                if (Operators.CompareString(AuditReportDetailsInformation.OthAuditDtlsOthThanITAct, "Y", false) == 0)
                                    sprAuditReport_Sheet1.Cells[i, 5].Value = "Yes";
                                else
                                    sprAuditReport_Sheet1.Cells[i, 5].Value = "No";
                            }
                            // i advances even when AuditReportAct is blank, so that entry's grid
                            // row is left untouched rather than reused by the next entry.
                            i = checked(i + 1);
                        }
                        else
                        {
                            // Data found is Blank thus taking it as No
                            cboAuditAct.Text = "No";
                        }
                    }
                }
            }

            // The business-activity grid is filled even when AuditInfo was absent. Every
            // NatureOfBusiness entry gets a row, with no blank-entry filter.
            i = 0;
            // Business Activity Information
            if (!Information.IsNothing(ITR3.PartA_GEN2.NatOfBus))
            {
                //Business Activity information

                foreach (ITRJSon.NatureofbusinessJSon NatureOfBusinessInformation in ITR3.PartA_GEN2.NatOfBus.NatureOfBusiness)
                {
                    // This uses the same one-spare-row growth rule as the audit grids, with row i
                    // set to code, trade name and description.
                    if (i >= checked(sprBusinessActivity_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView argSrow9 = sprBusinessActivity_Sheet1;
                        argSrow9.RowCount = checked(checked(checked(sprBusinessActivity_Sheet1.RowCount - 1) + 1) + 1);
                    }
                    sprBusinessActivity_Sheet1.Cells[i, 0].Text = NatureOfBusinessInformation.Code;
                    sprBusinessActivity_Sheet1.Cells[i, 1].Text = NatureOfBusinessInformation.TradeName1;
                    sprBusinessActivity_Sheet1.Cells[i, 2].Text = NatureOfBusinessInformation.Description;
                    i = checked(i + 1);
                }
            }
            // The GST grid lists each GSTIN with its turnover or gross-receipt amount. The amount
            // goes in through Value, so the cell keeps the amount as it is rather than formatted
            // text.
            if(!Information.IsNothing(ITR3.ScheduleGST))
            {
                i = 0;
                foreach (ITRJSon.ScheduleGSTJson.TurnoverGrsRcptForGSTINJson TurnoverGrsRcptForGSTINInformation in ITR3.ScheduleGST.TurnoverGrsRcptForGSTIN)
                {
                    // If RowCount is 3 and i reaches 2, the grid grows to 4 before row 2 is
                    // written, again keeping one empty row after the data.
                    if (i >= checked(sprGST_Sheet1.RowCount - 1))
                    {
                        FarPoint.Win.Spread.SheetView argSrow10 = sprGST_Sheet1;
                        argSrow10.RowCount = checked(checked(checked(sprGST_Sheet1.RowCount - 1) + 1) + 1);
                    }
                    sprGST_Sheet1.Cells[i, 0].Text = TurnoverGrsRcptForGSTINInformation.GSTINNo;
                    sprGST_Sheet1.Cells[i, 1].Value = TurnoverGrsRcptForGSTINInformation.AmtTurnGrossRcptGSTIN;
                    i = checked(i + 1);
                }
            }
        }
    }
}
