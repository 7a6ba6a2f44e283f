/*
 * Holds part of the ITR-7 return form's event logic. Choosing a return type builds four saved-file
 * paths from the shared assessee number, assessment year and data folder, then loads saved data,
 * refills from the computation, or only relabels the source. Text-changed handlers and spread
 * events keep running totals in sync, and each writes a result box that other handlers read. Two
 * actions hand the PAN, password and return file to a browser-login form or to a background
 * upload. The blnLoadFormITR flag silences the return-type handler while it is true.
 */
using ElvaTec;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra.My;
namespace ElveTra
{
    public partial class frmITR7U_24 : Form
    {
        /// <summary>
        /// While true, cboReturnType_SelectedIndexChanged still rebuilds the file paths but skips
        /// all loading, prompting and labelling.
        /// </summary>
        private bool blnLoadFormITR;
        private string streReturnFile;
        private string streReturnFileRevised;
        private string streReturnFileDefective;
        private string streReturnFileIntimation;
        /// <summary>
        /// Acknowledgement date copied into mskRetDate whenever a revised, rectification or
        /// defective return type is chosen.
        /// </summary>
        private string strAckDate;
        /// <summary>
        /// e-Filing password passed both to the browser-login form and to the background upload.
        /// </summary>
        private string strefilingPwd;
        /// <summary>
        /// Rebuilds the saved-file paths, then picks the data source for the chosen return type.
        /// For example, assessee 5 and strAY value S give DBPath\ITR\ITR-7 5 S, and the revised
        /// file adds R to that path. FileSystem.Dir returns an empty string when no such file
        /// exists, so a non-empty result means saved data is present.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoOptimization | MethodImplOptions.NoInlining)]
        private void cboReturnType_SelectedIndexChanged(object sender, EventArgs e)
        {
            // The paths are rebuilt on every call, even while loading, so they always follow the
            // current assessee and year.
            this.streReturnFile = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY;
            this.streReturnFileRevised = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "R";
            this.streReturnFileIntimation = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "I";
            this.streReturnFileDefective = TPITRMod1.DBPath + "\\ITR\\ITR-7 " + Conversions.ToString(TPITRMod1.intAssesseeNo) + " " + TPITRMod1.strAY + "D";
            if (!this.blnLoadFormITR)
            {
                // A revised return loads its R file if one exists. Otherwise, after a Yes, it
                // clears the form and refills from the computation; after a No it keeps what is on
                // screen. Either way it sets return code 17.
                if (Operators.CompareString(this.cboReturnType.Text, "Revised", false) == 0)
                {
                    if (Operators.CompareString(FileSystem.Dir(this.streReturnFileRevised, FileAttribute.Normal), "", false) != 0)
                    {
                        this.FillITRDetails("");
                        this.lblFillFrom.Text = "Fill from Saved Data";
                        this.lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        this.ClearForm();
                        this.PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        this.lblFillFrom.Text = "Fill from Original Data";
                        this.lblFillFrom.ForeColor = Color.Blue;
                    }
                    this.cboReturnCode.Text = "17";
                    this.mskRetDate.Text = this.strAckDate;
                }
                else if (Operators.CompareString(this.cboReturnType.Text, "Rectification", false) == 0)
                {
                    TPITRMod1.ShowMessage("A request for rectification can be submitted on the e-Filing portal if there is any mistake apparent from record, in an Intimation issued u/s 143(1) or in an order u/s 154 passed by the CPC. A rectification request can be submitted only for returns that are already processed by CPC.");
                    this.txtAssesseeName.Focus();
                    if (Operators.CompareString(FileSystem.Dir(this.streReturnFileIntimation, FileAttribute.Normal), "", false) != 0)
                    {
                        this.FillITRDetails("");
                        this.lblFillFrom.Text = "Fill from Saved Data";
                        this.lblFillFrom.ForeColor = Color.Blue;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        this.ClearForm();
                        this.PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        this.lblFillFrom.Text = "Fill from Original Data";
                        this.lblFillFrom.ForeColor = Color.Blue;
                    }
                    this.mskRetDate.Text = this.strAckDate;
                }
                else if (Operators.CompareString(this.cboReturnType.Text, "Defective Return u/s139(9)", false) == 0)
                {
                    if (Operators.CompareString(FileSystem.Dir(this.streReturnFileDefective, FileAttribute.Normal), "", false) != 0)
                    {
                        this.FillITRDetails("");
                        this.lblFillFrom.Text = "Fill from Saved Data";
                        this.lblFillFrom.ForeColor = Color.Red;
                    }
                    else if (Interaction.MsgBox("This will clear the  existing ITR data and fill new data from Computation in the ITR.Do You want to fill Data from computation?", MsgBoxStyle.YesNo, "GalreRen IT") == MsgBoxResult.Yes)
                    {
                        this.ClearForm();
                        this.PicFillFrmComputation_Click(null, null);
                    }
                    else
                    {
                        this.lblFillFrom.Text = "Fill from Original Data";
                        this.lblFillFrom.ForeColor = Color.Blue;
                    }
                    this.cboReturnCode.Text = "18";
                    this.mskRetDate.Text = this.strAckDate;
                }
                else if (Operators.CompareString(FileSystem.Dir(this.streReturnFile, FileAttribute.Normal), "", false) != 0)
                {
                    this.lblFillFrom.Text = "Fill from Saved Data";
                    this.lblFillFrom.ForeColor = Color.Red;
                }
                else
                {
                    this.lblFillFrom.Text = "Fill from Computation";
                    this.lblFillFrom.ForeColor = Color.Blue;
                }
            }
        }
        /// <summary>
        /// Opens a fixed instructions PDF in whatever program the system uses for that address.
        /// </summary>
        private void Label411_Click(object sender, EventArgs e)
        {
            Process.Start("http://downloads.example/temp/Instructions_ITR_7_AY_2019-20.pdf");
        }
        private void Label613_Click(object sender, EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-07/Validations.pdf#");
        }
        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            Process.Start("http://downloads.example/temp/ITR7_Checklist.pdf");
        }
        private void PicDSC_Click(object sender, EventArgs e)
        {
        }
        /// <summary>
        /// When the user advances past the end, inserts one row right after the last non-empty row
        /// instead of appending at the sheet's end.
        /// </summary>
        private void sprPTI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprPTI_Sheet1.AddRows(this.sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }
        /// <summary>
        /// Recomputes the pass-through schedule from scratch on every edit. The three totals are
        /// zeroed first and then built up row by row. For each row, column 7 = column 5 − column 6
        /// (for example 1000 − 200 = 800). That net amount goes into txtSchPTIIncome, and column 8
        /// goes into txtSchPTITDS.
        /// </summary>
        private void sprPTI_Change(object sender, ChangeEventArgs e)
        {
            this.txtSchPTIIncome.Text = Conversions.ToString(0);
            this.txtSchPTITDS.Text = Conversions.ToString(0);
            this.txtPassThroughIncome.Text = Conversions.ToString(0);
            checked
            {
                // An empty sheet gives -1, so the loop is skipped and the totals stay 0. The
                // checked cast throws OverflowException if the row count exceeds the short range.
                short lastRow = (short)(this.sprPTI_Sheet1.NonEmptyRowCount - 1);
                for (short row = 0; row <= lastRow; row++)
                {
                    this.sprPTI_Sheet1.Cells[row, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[row, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[row, 6].Value));
                    this.txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(this.txtSchPTIIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[row, 7].Value)));
                    this.txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(this.txtSchPTITDS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[row, 8].Value)));
                    // Rows whose column 3 is Sec23FBB or one of the two exempt-details codes still
                    // count toward income and TDS but are left out of txtPassThroughIncome.
                    if (!(Operators.CompareString(this.sprPTI_Sheet1.Cells[row, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[row, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(this.sprPTI_Sheet1.Cells[row, 3].Text, "SectionCIncomeExmptDetails", false) == 0))
                    {
                        this.txtPassThroughIncome.Text = Conversions.ToString(Conversion.Val(this.txtPassThroughIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.sprPTI_Sheet1.Cells[row, 7].Value)));
                    }
                }
            }
        }
        private void sprPTI_MouseDown(object sender, MouseEventArgs e)
        {
            // Records this spread in the shared activeSpread field so other code knows which grid
            // the user last clicked.
            TPITRMod1.activeSpread = this.sprPTI;
        }
        /// <summary>
        /// Copies the date of birth, password, PAN and name into labels on the shared browser form,
        /// then shows it.
        /// </summary>
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = this.mskDOB.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(3);
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = this.strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = this.txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = this.txtAssesseeName.Text;
            // lblAudited is written only when audit is Yes; otherwise it keeps whatever text it
            // already had.
            if (Operators.CompareString(this.cboAuditYesNo.Text, "Yes", false) == 0)
            {
                ElveTra.My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
            }
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }
        private void lblChrome_Click(object sender, EventArgs e)
        {
            // A new worker is created on each click, so the upload runs off the UI thread and the
            // form stays responsive.
            BackgroundWorker backgroundWorker = new BackgroundWorker();
            backgroundWorker.DoWork += new DoWorkEventHandler(this.bwDitLogin_DoWork);
            backgroundWorker.RunWorkerCompleted += new RunWorkerCompletedEventHandler(this.bwDitLogin_RunWorkerCompleted);
            backgroundWorker.RunWorkerAsync();
        }
        private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
        {
            // Builds a login object from the shared assessee, year and return-file values plus the
            // on-form PAN and password, then asks it to upload the return through Chrome.
            new clsLogin
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = this.txtPAN.Text,
                strPWD = this.strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-7",
                strTask = "Upload"
            }.DIT_Upload_Return();
        }
        /// <summary>
        /// Nothing is reported when the upload finishes or fails.
        /// </summary>
        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }
        private void txtHPIncome_TextChanged(object sender, EventArgs e)
        {
            // Gross income is the sum of house property, business, capital gains and other-source
            // income. Conversion.Val turns blank or non-numeric text into 0.
            this.txtGrossIncome.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtHPIncome.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtProfitGains.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtPartB1CGe.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtIncomFromOtherSources.Text)));
        }
        private void txtGrossIncome_TextChanged(object sender, EventArgs e)
        {
            // Adds txt7Total to gross income and floors the result at zero. For example, 500 +
            // (−800) = −300, which is shown as 0.
            this.txtIncChargbleTotal.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.txt7Total.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtGrossIncome.Text)));
            if (Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtIncChargbleTotal.Text)) < 0.0)
            {
                this.txtIncChargbleTotal.Text = Conversions.ToString(0);
            }
        }
        private void txtIncChargbleTotal_TextChanged(object sender, EventArgs e)
        {
            // Gross total income is chargeable income minus current-year loss. Negative results
            // are kept here.
            this.txtGrossTotalIncome.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtIncChargbleTotal.Text)) - Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtCurrentYearLoss.Text)));
        }
        private void sprOtherAudit_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Appends one empty row when the user advances past the last row.
                // sprMember_Advance below does the same for its sheet.
                this.sprOtherAudit_Sheet1.RowCount++;
            }
        }
        private void sprMember_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprMember_Sheet1.RowCount++;
            }
        }
        private void txtSchAIOthers_TextChanged(object sender, EventArgs e)
        {
            // Schedule AI total adds nine parts, including txtPassThroughIncome, which
            // sprPTI_Change keeps up to date.
            this.txtSchAITotal.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtPassThroughIncome.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSchAIMainObject.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSchAIIncidental.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSchAIRent.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSchAICommission.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSchAIDivident.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSchAIInterest.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSchAIOthers.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSchAINetConsdrnTrnsfrCapAsst.Text)));
        }
        private void txtGrantsReceivedFormGovt_TextChanged(object sender, EventArgs e)
        {
            // Other-corpus total is the sum of government grants, company grants, other donations
            // and specific grants.
            this.txtOthCurpusTotal.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtGrantsReceivedFormGovt.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtGrantsReceivedFromCompanie.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtOtherDonation.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSpecificGrants.Text)));
        }
        /// <summary>
        /// Only rows 15 and 29 react, and both do the same thing. They move the shared details
        /// group box onto TabPage22, bring it to the front, and pass the clicked cell's Tag through
        /// ITRDetailsTag before ITRDetailsSheet runs. Clicks on other rows are ignored.
        /// </summary>
        private void sprSchER_ButtonClicked(object sender, EditorNotifyEventArgs e)
        {
            if (e.Row == 15)
            {
                this.TabPage22.Controls.Add(this.grbITRDetails);
                this.grbITRDetails.BringToFront();
                this.grbITRDetails.Visible = true;
                this.ITRDetailsTag = Conversions.ToString(this.sprSchER_Sheet1.Cells[e.Row, e.Column].Tag);
                this.ITRDetailsSheet();
            }
            else if (e.Row == 29)
            {
                this.TabPage22.Controls.Add(this.grbITRDetails);
                this.grbITRDetails.BringToFront();
                this.grbITRDetails.Visible = true;
                this.ITRDetailsTag = Conversions.ToString(this.sprSchER_Sheet1.Cells[e.Row, e.Column].Tag);
                this.ITRDetailsSheet();
            }
        }
        private void txtAccumulatedAmount_TextChanged(object sender, EventArgs e)
        {
        }
        /// <summary>
        /// Returns true if at least one registration row reads 12A/12AA/12AB while the return is
        /// furnished under 139-4A or the exemption section starts with 23C. Once set, the result is
        /// never reset to false. An empty sheet returns false.
        /// </summary>
        private bool CorpusFundExempt()
        {
            bool result = false;
            checked
            {
                short lastRow = (short)(this.sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
                for (short row = 0; row <= lastRow; row++)
                {
                    // The non-short-circuit & and | operators mean every comparison is evaluated
                    // on each row.
                    if (Operators.CompareString(this.sprRegApprUnderITADtls_Sheet1.Cells[row, 0].Text, "12A/12AA/12AB", false) == 0 & (Operators.CompareString(this.cboReturnFurnished.Text, "139-4A", false) == 0 | this.cboSecExemptionClaimed.Text.StartsWith("23C")))
                    {
                        result = true;
                    }
                }
                return result;
            }
        }
        /// <summary>
        /// Returns true if any registration row is neither 10(23AAA) nor 13B. For example, rows 13B
        /// and 12A give true, while rows holding only those two codes give false. An empty sheet
        /// returns false.
        /// </summary>
        private bool ScheduleVCExemption()
        {
            bool result = false;
            checked
            {
                short lastRow = (short)(this.sprRegApprUnderITADtls_Sheet1.NonEmptyRowCount - 1);
                for (short row = 0; row <= lastRow; row++)
                {
                    if (!(Operators.CompareString(this.sprRegApprUnderITADtls_Sheet1.Cells[row, 0].Text, "10(23AAA)", false) == 0 | Operators.CompareString(this.sprRegApprUnderITADtls_Sheet1.Cells[row, 0].Text, "13B", false) == 0))
                    {
                        result = true;
                    }
                }
                return result;
            }
        }
        private void txtSurcharge25_TextChanged(object sender, EventArgs e)
        {
            // Total surcharge is the base surcharge plus the 25 surcharge box.
            this.txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSurcharge.Text)) + Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSurcharge25.Text)));
        }
        private void txtSchAITotal_TextChanged(object sender, EventArgs e)
        {
            // Copies the Schedule AI total into the previous-year aggregate income box, normalised
            // through Val so blank text becomes 0.
            this.txtPreYrAggrIncome.Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(this.txtSchAITotal.Text)));
        }
    }
}
