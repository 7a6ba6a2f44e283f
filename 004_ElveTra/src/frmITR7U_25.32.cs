/*
 * Manages the ITR-7 return form. It builds the saved-return file paths from the assessee number
 * and assessment year, and on a change of return type it either loads a saved file or offers to
 * refill the form from the computation. Its text-change handlers keep running totals across the
 * income fields. Its grid handlers total the pass-through income rows and grow the member and
 * pass-through sheets. Other handlers pass the PAN and password to the browser form or to a
 * background upload job, and two helpers scan the registration grid for exemption conditions.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// While true, cboReturnType_SelectedIndexChanged still rebuilds the four return-file paths
        /// but skips every prompt, fill and label update.
        /// </summary>
        private bool blnLoadFormITR;

        private string streReturnFile;

        private string streReturnFileRevised;

        private string streReturnFileDefective;

        private string streReturnFileIntimation;

        /// <summary>
        /// Copied into mskRetDate whenever the return type is Revised, Rectification or Defective.
        /// </summary>
        private string strAckDate;

        /// <summary>
        /// E-filing password, handed both to the browser form and to the background login object.
        /// </summary>
        private string strefilingPwd;

        internal virtual TextBox txtIncomFromOtherSources { get; set; }

        internal virtual TextBox txtHPIncome { get; set; }

        internal virtual TextBox txtGrossIncome { get; set; }

        [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The paths are rebuilt on every call, even while loading, so they always match the
            // current assessee and year.
            streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            if (!blnLoadFormITR)
            {
                // Each of the three special return types checks only its own suffixed file, and
                // only the Revised and Defective branches set a return code.
                if (Operators.CompareString(cboReturnType.Text, "Revised", false) == 0)
                {
                    // FileSystem.Dir returns an empty string when no file matches, so a non-empty
                    // result means a saved revised return exists and is loaded.
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        // The form is cleared first so the computation fill does not mix with
                        // leftover values. The click handler is called with null sender and args.
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    // The Revised return code is set after any fill, so the fill cannot overwrite
                    // it.
                    cboReturnCode.Text = "17";
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Rectification", false) == 0)
                {
                    // Rectification shows an explanatory message before filling, and it leaves
                    // cboReturnCode unchanged.
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    txtAssesseeName.Focus();
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    if (Operators.CompareString(FileSystem.Dir(streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
                    {
                        FillITRDetails("");
                        lblFillFrom.Text = "Fill from Saved Data";
                        lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        ClearForm();
                        PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        lblFillFrom.Text = "Fill from Original Data";
                        lblFillFrom.ForeColor = Color.Blue;
                    }
                    // The Defective return code is set after the fill, as in the Revised branch.
                    cboReturnCode.Text = "18";
                    mskRetDate.Text = strAckDate;
                }
                else if (Operators.CompareString(FileSystem.Dir(streReturnFile, FileAttribute.Normal), "", false) != 0)
                {
                    lblFillFrom.Text = "Fill from Saved Data";
                    lblFillFrom.ForeColor = Color.Red;
                }
                else
                {
                    lblFillFrom.Text = "Fill from Computation";
                    lblFillFrom.ForeColor = Color.Blue;
                }
            }
        }

        private void Label411_Click(object sender, EventArgs e)
        {
            // Process.Start with a URL opens the document in the system's default handler.
            Process.Start("http://vendor.example/temp/Instructions_ITR_7_AY_2019-20.pdf");
        }

        private void Label613_Click(object sender, EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-07/Validations.pdf#");
        }

        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            Process.Start("http://vendor.example/temp/ITR7_Checklist.pdf");
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        private void sprPTI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Advancing past a cell adds one row right after the last non-empty row, so keyboard
            // navigation grows the grid.
            if (e.AdvanceNext)
            {
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The three totals are reset to 0 and rebuilt from every non-empty row on each change,
            // so edits and deletions never leave stale sums.
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtPassThroughIncome.Text = Conversions.ToString(0);
            // With an empty sheet the bound is -1 and the loop body never runs, so all totals stay
            // 0.
            short num = (short)checked(sprPTI_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num; i = (short)unchecked(i + 1))
            {
                // Column 7 is derived as column 5 minus column 6, for example 1000 - 200 = 800.
                // Conversion.Val treats a blank cell as 0.
                sprPTI_Sheet1.Cells[i, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 6].Value));
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 7].Value)));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 8].Value)));
                // Rows whose column 3 holds one of these three codes still count toward the
                // schedule income and TDS totals, but they are left out of txtPassThroughIncome.
                // With rows of 800 (Sec23FBB) and 500 (other), the schedule income is 1300 and
                // pass-through income is 500.
                if (!(Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionCIncomeExmptDetails", false) == 0))
                {
                    txtPassThroughIncome.Text = Conversions.ToString(Conversion.Val(txtPassThroughIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[i, 7].Value)));
                }
            }
        }

        private void sprPTI_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this grid in shared module state as the active spread.
            TPITRMod1.activeSpread = sprPTI;
        }

        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            // Copies the login and identity fields onto the shared browser form instance before
            // showing it.
            My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(3);
            My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            My.MyProject.Forms.frmWebBrowser.lblName.Text = txtAssesseeName.Text;
            if (Operators.CompareString(cboAuditYesNo.Text, "Yes", false) == 0)
            {
                // lblAudited is written only when the audit answer is "Yes".
                My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
            }
            My.MyProject.Forms.frmWebBrowser.Show();
            My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        private void lblChrome_Click(object sender, EventArgs e)
        {
            // Each click creates a new worker, so the upload runs off the UI thread. The
            // completion handler does nothing.
            BackgroundWorker backgroundWorker = new BackgroundWorker();
            backgroundWorker.DoWork += bwDitLogin_DoWork;
            backgroundWorker.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            backgroundWorker.RunWorkerAsync();
        }

        private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
        {
            // The login object is set up for an ITR-7 upload through Chrome, using the current
            // assessee, year, PAN, password and XML file path.
            ElvaTec.clsLogin obj = new ElvaTec.clsLogin
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = txtPAN.Text,
                strPWD = strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-7",
                strTask = "Upload"
            };
            obj.DIT_Upload_Return();
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        private void txtHPIncome_TextChanged(object sender, EventArgs e)
        {
            // Gross income is the sum of the four income heads, with each blank or non-numeric
            // field taken as 0. Setting it starts the chain of handlers below, through chargeable
            // total to gross total income.
            txtGrossIncome.Text = Conversions.ToString(Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtProfitGains.Text) + Conversion.Val(txtPartB1CGe.Text) + Conversion.Val(txtIncomFromOtherSources.Text));
        }

        private void txtGrossIncome_TextChanged(object sender, EventArgs e)
        {
            // Negative results are floored at zero. For example, a txt7Total of -500 plus a gross
            // income of 300 gives -200, which is stored as 0.
            txtIncChargbleTotal.Text = Conversions.ToString(Conversion.Val(txt7Total.Text) + Conversion.Val(txtGrossIncome.Text));
            if (Conversion.Val(txtIncChargbleTotal.Text) < 0.0)
            {
                txtIncChargbleTotal.Text = Conversions.ToString(0);
            }
        }

        private void txtIncChargbleTotal_TextChanged(object sender, EventArgs e)
        {
            // Unlike the previous step, this one has no floor. Chargeable 1000 minus a
            // current-year loss of 300 gives 700, and a larger loss gives a negative value.
            txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(txtIncChargbleTotal.Text) - Conversion.Val(txtCurrentYearLoss.Text));
        }

        private void sprMember_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetView = sprMember_Sheet1;
                FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
                // Adds one row at the end of the member sheet. The checked addition throws on
                // overflow instead of wrapping.
                sheetView.RowCount = checked(sheetView2.RowCount + 1);
            }
        }

        private void txtSchAIOthers_TextChanged(object sender, EventArgs e)
        {
            // Sums pass-through income and eight other Schedule AI fields. The total is recomputed
            // only when this handler fires, so a later change to txtPassThroughIncome shows only
            // after it runs again.
            txtSchAITotal.Text = Conversions.ToString(Conversion.Val(txtPassThroughIncome.Text) + Conversion.Val(txtSchAIMainObject.Text) + Conversion.Val(txtSchAIIncidental.Text) + Conversion.Val(txtSchAIRent.Text) + Conversion.Val(txtSchAICommission.Text) + Conversion.Val(txtSchAIDivident.Text) + Conversion.Val(txtSchAIInterest.Text) + Conversion.Val(txtSchAIOthers.Text) + Conversion.Val(txtSchAINetConsdrnTrnsfrCapAsst.Text));
        }

        private void txtGrantsReceivedFormGovt_TextChanged(object sender, EventArgs e)
        {
            txtOthCurpusTotal.Text = Conversions.ToString(Conversion.Val(txtGrantsReceivedFormGovt.Text) + Conversion.Val(txtGrantsReceivedFromCompanie.Text) + Conversion.Val(txtOtherDonation.Text) + Conversion.Val(txtSpecificGrants.Text));
        }

        private void sprSchER_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Rows 15 and 29 act the same way. Adding grbITRDetails to TabPage22 reparents it
            // there, and ITRDetailsTag is taken from the clicked cell's Tag before ITRDetailsSheet
            // runs.
            if (e.Row == 15)
            {
                TabPage22.Controls.Add(grbITRDetails);
                grbITRDetails.BringToFront();
                grbITRDetails.Visible = true;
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
            // The loop does not stop at the first match. The result is true if any row matches and
            // false for an empty grid.
            bool result = false;
            short num = (short)checked(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num; i = (short)unchecked(i + 1))
            {
                // The non-short-circuit operators evaluate every test. A row counts only if its
                // first column is "12A/12AA/12AB" and the return is filed under 139-4A or the
                // claimed section starts with "23C".
                if (Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text, "12A/12AA/12AB", false) == 0 & (Operators.CompareString(cboReturnFurnished.Text, "139-4A", false) == 0 | cboSecExemptionClaimed.Text.StartsWith("23C")))
                {
                    result = true;
                }
            }
            return result;
        }

        private bool ScheduleVCExemption()
        {
            // True when at least one non-empty row has a first column that is neither "10(23AAA)"
            // nor "13B". An empty grid, or one holding only those two codes, gives false.
            bool result = false;
            short num = (short)checked(sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
            for (short i = 0; i <= num; i = (short)unchecked(i + 1))
            {
                if (!(Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text, "10(23AAA)", false) == 0 | Operators.CompareString(sprRegApprUnderITADtls_Sheet1.Cells[i, 0].Text, "13B", false) == 0))
                {
                    result = true;
                }
            }
            return result;
        }

        private void txtSurcharge25_TextChanged(object sender, EventArgs e)
        {
            // Total surcharge is the sum of the two surcharge fields, with blanks taken as 0.
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtSurcharge25.Text));
        }

        private void txtSchAITotal_TextChanged(object sender, EventArgs e)
        {
            // The value passes through Conversion.Val, so "12abc" is stored as 12 and a blank is
            // stored as 0.
            txtPreYrAggrIncome.Text = Conversions.ToString(Conversion.Val(txtSchAITotal.Text));
        }
    }
}
