/*
 * Handles the ITR-7 return form's events: choosing a return type, keeping running totals in sync,
 * growing grids, and opening the web-filing helpers. Changing the return type builds four
 * saved-file paths from the shared module's database path, assessee number and assessment year. If
 * a saved file exists for the chosen type, the form fills from it; otherwise it offers to clear
 * the form and refill from computation. Several TextChanged handlers write into boxes whose own
 * TextChanged handlers then fire, so one edit can ripple through gross income, chargeable total
 * and gross total income. Conversion.Val treats blank or non-numeric text as 0 throughout.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {
        #region "Events"
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            streReturnFile = TPITRMod1.DBPath + "\\ITR\\" + "ITR-7 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\" + "ITR-7 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\" + "ITR-7 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "I";
            streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\" + "ITR-7 " + TPITRMod1.intAssesseeNo + " " + TPITRMod1.strAY + "D";
            // While blnLoadFormITR is true, only the paths are refreshed: nothing is filled,
            // cleared or prompted.
            if (blnLoadFormITR == false)
            {
                if (cboReturnType.Text == "Revised")
                {
                    // FileSystem.Dir returns an empty string when no file matches, so a non-empty
                    // result means revised data was saved earlier.
                    if (FileSystem.Dir(streReturnFileRevised) != "")
                    {
                        FillITRDetails("");
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", Constants.vbYesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        // The click handler is called directly with null sender and arguments,
                        // after ClearForm, so computation data lands in an empty form.
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    // Revised returns get code "17" and defective ones "18". The rectification
                    // branch leaves cboReturnCode as it was.
                    cboReturnCode.Text = "17";
                    mskRetDate.Text = strAckDate; // date
                }
                else if (cboReturnType.Text == "Rectification")
                {
                    // The notice is shown before any file check, so it appears on every switch to
                    // Rectification outside load.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtAssesseeName.Focus();

                    // Rectification looks for the intimation file (suffix I), not a
                    // rectification-specific one.
                    if (FileSystem.Dir(streReturnFileIntimation) != "")
                    {
                        FillITRDetails("");
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", Constants.vbYesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    mskRetDate.Text = strAckDate; // date
                }
                else if (cboReturnType.Text == "Defective Return u/s139(9)")
                {
                    if (FileSystem.Dir(streReturnFileDefective) != "")
                    {
                        FillITRDetails("");
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", Constants.vbYesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                    }
                    cboReturnCode.Text = "18";
                    mskRetDate.Text = strAckDate; // date
                }
                else if (FileSystem.Dir(streReturnFile) != "")
                    {
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = System.Drawing.Color.Red;
                }
                else
                {
                    lblFillFrom.Text = "Fill from Computation";
                    lblFillFrom.ForeColor = System.Drawing.Color.Blue;
                }
            }
        }
        private void Label411_Click(object sender, EventArgs e)
        {
            // Each of these label handlers opens a reference document through the shell's default
            // handler.
            System.Diagnostics.Process.Start("http://downloads.example/temp/Instructions_ITR_7_AY_2019-20.pdf");
        }
        private void Label613_Click(object sender, EventArgs e)
        {
            System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-07/Validations.pdf#");
        }
        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            System.Diagnostics.Process.Start("http://downloads.example/temp/ITR7_Checklist.pdf");
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Inserts one blank row right after the last non-empty row whenever the user
                // advances past the end.
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Recomputes every pass-through total from scratch on each cell change. The three
            // boxes are reset to 0 first so that rows removed since the last change no longer
            // count.
            var rows = default(short);
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtPassThroughIncome.Text = Conversions.ToString(0);
            // With an empty sheet, loopTo is -1 and the loop does not run, leaving all three
            // totals at 0.
            var loopTo = (short)(sprPTI_Sheet1.NonEmptyRowCount - 1);
            for (rows = 0; rows <= loopTo; rows++)
            {
                // Column 7 is column 5 minus column 6. For example, 1000 and 200 give 800, which
                // is then added to the schedule income total.
                sprPTI_Sheet1.Cells[rows, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[rows, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[rows, 6].Value));
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[rows, 7].Value)));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[rows, 8].Value)));
                // Rows whose column 3 text exactly matches one of these three codes
                // (case-sensitive) still count toward schedule income and TDS but are left out of
                // txtPassThroughIncome.
                if (Operators.CompareString(sprPTI_Sheet1.Cells[rows, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[rows, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[rows, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                {
                }
                else
                {
                    txtPassThroughIncome.Text = Conversions.ToString(Conversion.Val(txtPassThroughIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[rows, 7].Value)));
                }
            }
        }

        private void sprPTI_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this grid as the shared module's active spread, so module code acting on the
            // active spread targets it.
            TPITRMod1.activeSpread = sprPTI;
        }

        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            // Copies login details into the shared default instance of the browser form before
            // showing it. That instance's labels keep whatever was set earlier.
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(3);
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = txtAssesseeName.Text;
            if (Operators.CompareString(cboAuditYesNo.Text, "Yes", false) == 0)
            {
                // lblAudited is written only for "Yes". Otherwise it keeps its previous value from
                // an earlier call.
                ElveTra.My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
            }
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        private void lblChrome_Click(object sender, EventArgs e)
        {
            // Runs the upload on a background thread so the form stays responsive during the web
            // session.
            var bwDitLogin = new System.ComponentModel.BackgroundWorker();
            bwDitLogin.DoWork += bwDitLogin_DoWork;
            bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            bwDitLogin.RunWorkerAsync();
        }

        private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            // Bundles PAN, password, the module's ITR file path and assessee details into the
            // login object for an ITR-7 upload through Chrome.
            var objHUF = new ElvaTec.clsLogin() { intAssesseeNo = TPITRMod1.intAssesseeNo, strAY = TPITRMod1.strAY, strPAN = txtPAN.Text, strPWD = strefilingPwd, strXMLFile = TPITRMod1.strITRFile, strWebBrowser = "Chrome", strITR = "ITR-7", strTask = "Upload" };
            objHUF.DIT_Upload_Return();
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
        }

        private void txtHPIncome_TextChanged(object sender, EventArgs e)
        {
            // Gross income is the sum of four heads. Setting it triggers
            // txtGrossIncome_TextChanged, which continues the chain.
            txtGrossIncome.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtProfitGains.Text) + Conversion.Val(txtPartB1CGe.Text) + Conversion.Val(txtIncomFromOtherSources.Text));
        }

        private void txtGrossIncome_TextChanged(object sender, EventArgs e)
        {
            // Adds txt7Total to gross income and floors the result at zero. For example, 1000 plus
            // -3000 is -2000, stored as 0.
            txtIncChargbleTotal.Text = Conversions.ToString(Conversion.Val(txt7Total.Text) + Conversion.Val(txtGrossIncome.Text));
            if (Conversion.Val(txtIncChargbleTotal.Text) < 0d)
            {
                // This assignment fires txtIncChargbleTotal_TextChanged again, so gross total
                // income is then recomputed from 0.
                txtIncChargbleTotal.Text = Conversions.ToString(0);
            }
        }

        private void txtIncChargbleTotal_TextChanged(object sender, EventArgs e)
        {
            // Gross total income can go negative here: 0 chargeable minus a 500 current-year loss
            // gives -500.
            txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtIncChargbleTotal.Text) - Conversion.Val(txtCurrentYearLoss.Text));
        }

        private void sprOtherAudit_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView argsprObject = sprOtherAudit_Sheet1;
                FarPoint.Win.Spread.SheetView argsheetObject = argsprObject;
                // The checked addition throws OverflowException instead of wrapping if RowCount is
                // already at int.MaxValue. Both locals refer to the same sheet.
                argsprObject.RowCount = checked(argsheetObject.RowCount + 1);
            }
        }

        private void sprMember_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView argsprObject = sprMember_Sheet1;
                FarPoint.Win.Spread.SheetView argsheetObject = argsprObject;
                argsprObject.RowCount = checked(argsheetObject.RowCount + 1);
            }
        }

        private void txtSchAIOthers_TextChanged(object sender, EventArgs e)
        {
            // Sums nine Schedule AI parts, including pass-through income. The total is recomputed
            // only when txtSchAIOthers changes, so edits to the other parts show up on the next
            // change here.
            txtSchAITotal.Text = Conversions.ToString(Conversion.Val(txtPassThroughIncome.Text) + Conversion.Val(txtSchAIMainObject.Text) + Conversion.Val(txtSchAIIncidental.Text) + Conversion.Val(txtSchAIRent.Text) + Conversion.Val(txtSchAICommission.Text) + Conversion.Val(txtSchAIDivident.Text) + Conversion.Val(txtSchAIInterest.Text) + Conversion.Val(txtSchAIOthers.Text) + Conversion.Val(txtSchAINetConsdrnTrnsfrCapAsst.Text));
        }

        // schedule ER Text change functions
        private void txtGrantsReceivedFormGovt_TextChanged(object sender, EventArgs e)
        {
            // Adds the four grant and donation boxes, but only when the government-grants box
            // changes.
            txtOthCurpusTotal.Text = Conversions.ToString(Conversion.Val(txtGrantsReceivedFormGovt.Text) + Conversion.Val(txtGrantsReceivedFromCompanie.Text) + Conversion.Val(txtOtherDonation.Text) + Conversion.Val(txtSpecificGrants.Text));
        }

        private void sprSchER_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Rows 15 and 29 open the same details panel. Clicks on other rows do nothing.
            if (e.Row == 15)
            {
                // Re-parents the shared group box into TabPage22 and brings it to the front so it
                // covers the grid.
                TabPage22.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                // The clicked cell's Tag is stored before ITRDetailsSheet runs, so ITRDetailsTag
                // holds the current cell's tag during that call.
                ITRDetailsTag = Conversions.ToString(sprSchER_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
            else if (e.Row == 29)
            {
                TabPage22.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
                ITRDetailsTag = Conversions.ToString(sprSchER_Sheet1.Cells[e.Row, e.Column].Tag);
                ITRDetailsSheet();
            }
        }

        private void txtAccumulatedAmount_TextChanged(object sender, EventArgs e)
        {
        }

        private bool CorpusFundExempt()
        {
            bool argCorpusFundExempt = false;
            var rows = default(short);
            var loopTo = (short)(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
            for (rows = 0; rows <= loopTo; rows++)
            {
                // Comparisons are case-sensitive, and & and | evaluate every operand. The result
                // is true when any non-empty row reads exactly "12A/12AA/12AB" and the return is
                // furnished under 139-4A or the exemption section starts with "23C". An empty
                // sheet returns false.
                if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[rows, 0].Text, "12A/12AA/12AB", false) == 0 & (Operators.CompareString(cboReturnFurnished.Text, "139-4A", false) == 0 | cboSecExemptionClaimed.Text.StartsWith("23C")))
                {
                    argCorpusFundExempt = true;
                }
            }

            return argCorpusFundExempt;
        }

        private bool ScheduleVCExemption()
        {
            bool argScheduleVCExemption = false;
            var rows = default(short);
            var loopTo = (short)(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
            for (rows = 0; rows <= loopTo; rows++)
            {
                // Returns true as soon as any row's column 0 is neither "10(23AAA)" nor "13B". It
                // is false for an empty sheet or when every row holds one of those two codes.
                if (!(Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[rows, 0].Text, "10(23AAA)", false) == 0 | Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[rows, 0].Text, "13B", false) == 0))
                {
                    argScheduleVCExemption = true;
                }
            }

            return argScheduleVCExemption;
        }

        private void txtSurcharge25_TextChanged(object sender, EventArgs e)
        {
            // Total surcharge is the sum of both surcharge boxes, refreshed only when the second
            // one changes.
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtSurcharge25.Text));
        }

        private void txtSchAITotal_TextChanged(object sender, EventArgs e)
        {
            // Passing the text through Val normalizes it, so blank text becomes "0" and "1,000"
            // becomes "1", since Val stops at the comma.
            txtPreYrAggrIncome.Text = Conversions.ToString(Conversion.Val(txtSchAITotal.Text));
        }
        #endregion
    }
}
