/*
 * Handles events for the ITR-3 form. When a grid changes, it recalculates the derived cells and
 * totals. When the user advances past a grid's end, it adds a row. A grid's height doubles while
 * it has focus and halves when focus leaves. Each change handler rebuilds its totals from zero,
 * reading rows 0 to NonEmptyRowCount - 1 and writing into text boxes or other sheets' cells, and
 * TextChanged handlers on some of those boxes react to the writes. Other handlers set shortcut
 * tooltips, route uploads, fill the browser form with login details, run an upload on a background
 * worker and start external documents or programs.
 */
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR3_26
    {


        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            // A checked upload box sends the user to the upload form and skips the login path
            // below. Otherwise TPITRMod1.DITLogin runs.
            if (ChkuploadITR.Checked == true)
            {
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
                My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
                return;
            }

            TPITRMod1.DITLogin();
        }

        private void txtRefund_TextChanged(object sender, EventArgs e)
        {
            // Parses the typed text with Val, so non-numeric text gives 0. The value then goes
            // through TPITRMod1.RoundNumberToNearest10 and Math.Round before being written back.
            // Writing the same string again does not raise TextChanged, so the handler settles
            // after one rewrite.
            txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
        }

        private void txtTaxPayable_TextChanged(object sender, EventArgs e)
        {
            // Same rewrite as txtRefund_TextChanged: Val, then RoundNumberToNearest10, then
            // Math.Round, written back into the box that raised the event.
            txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
        }

        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            // Each hover handler below sets its tooltip again on every MouseEnter. The bracketed
            // key in each text is the shortcut shown to the user.
            ToolTip1.SetToolTip(PicFillFrmComputation, "Fill from Computation [F2]");
        }

        private void PicGenerateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicGenerateXML, "Generate Json [F6]");
        }

        private void PicImportXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicImportJson, "Import Json File [F10]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        private void PicPreview_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPreview, "Preview [F8]");
        }

        private void PicPrint_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicPrint, "Print [F9]");
        }

        private void PicSave_MouseEnter(object sender, EventArgs e)
        {
            // The path is read from TPITRMod1.DBPath at hover time, so the tooltip shows the
            // current value each time the pointer enters.
            ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + "\\ITR) [F3]");
        }

        private void PicUploadReturn_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicUploadReturn, "Upload Return [F11]");
        }

        private void PicValidateData_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicValidateData, "Validate Data [F4]");
        }

        private void picValidateXML_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateXML, "Validate Json File with Json Validator [F7]");
        }

        private void sprDEP_Change(object sender, ChangeEventArgs e)
        {
            // Copies only while blnAutoCalculate is set. Cell (14,2) of the DEP sheet is parsed
            // with Val and stored as a number in cell (44,5) of the BP schedule.
            if (blnAutoCalculate)
            {
                sprSchBP_Sheet1.Cells[44, 5].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprDEP_Sheet1.Cells[14, 2].Value));
            }
        }

        /// <summary>
        /// Builds a Roman numeral. Digit groups go right to left: units, tens, hundreds. Each group
        /// uses a one-based window of strRoman starting at i = 1, 3, 5, i.e. the one, five and ten
        /// letters for that place. Whatever stays in number after three passes is the thousands
        /// count and becomes that many 'M'. 'M' is uppercase even when bytCase asks for lowercase.
        /// Example: 1994 gives IV, then XC, then CM, then one M, so the result is MCMXCIV.
        /// </summary>
        private string FormatRoman(int n, byte bytCase)
        {
            // Zero is returned as the digit "0" because the loop would otherwise yield an empty
            // string.
            if (n == 0)
            {
                return "0";
            }

            string strRoman;

            if (bytCase == 1)
            {
                strRoman = "IVXLCDM";
            }
            else
            {
                strRoman = "ivxlcdm";
            }

            // The sign is dropped here and restored as a leading "-" at the end, so -14 becomes
            // "-XIV".
            int number = Math.Abs(n);
            string s = "";

            int i = 1;

            int unitsDigit;

            do
            {
                unitsDigit = number % 10;
                number = number / 10;
                switch (unitsDigit)
                {
                    case var case1 when case1 >= 0 && case1 <= 3:
                        {
                            // For digits 0 to 3, PadLeft prepends that many copies of the place's
                            // one letter. A digit of 0 leaves s unchanged.
                            s = s.PadLeft(unitsDigit + Strings.Len(s), Conversions.ToChar(Strings.Mid(strRoman, i, 1)));
                            break;
                        }

                    case 4:
                        {
                            s = Strings.Mid(strRoman, i, 2) + s;
                            break;
                        }

                    case var case2 when case2 >= 5 && case2 <= 8:
                        {
                            // For digits 5 to 8, this prepends the five letter followed by (digit
                            // - 5) one letters, so 7 in the tens place gives LXX.
                            s = Strings.Mid(strRoman, i + 1, 1) + s.PadLeft((unitsDigit - 5) + Strings.Len(s), Conversions.ToChar(Strings.Mid(strRoman, i, 1)));
                            break;
                        }

                    case 9:
                        {
                            // For 9, this prepends the one letter followed by the ten letter two
                            // positions further on, so 9 in the hundreds place gives CM.
                            s = Strings.Mid(strRoman, i, 1) + Strings.Mid(strRoman, i + 2, 1) + s;
                            break;
                        }
                }

                i = i + 2;
            }
            while (i <= 5);
            // number now holds n / 1000. For 3000 that is 3, giving MMM in front of the empty
            // lower places.
            s = s.PadLeft(number + Strings.Len(s), 'M');
            if (n < 0)
            {
                s = "-" + s;
            }

            return s;
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
        }

        private void Label112_Click(object sender, EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-05/CBDT_e-Filing_ITR%203_Validation%20Rules_V%201.0.pdf#");
        }

        private void MaximiseSpread(System.Windows.Forms.Control sprActiveCintrol)
        {
            // Doubles the height on focus. MinimisedSprad halves it on leave. Each Enter must be
            // paired with a Leave, or the grid keeps its doubled height. Because a doubled height
            // is always even, halving it restores the original: 151 becomes 302 and then 151
            // again.
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2d);
            sprActiveCintrol.BringToFront();
        }

        private void MinimisedSprad(System.Windows.Forms.Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2d);
        }

        private void sprSchITR2FAA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FAA);
        }

        private void sprEIagri_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // A forward advance appends one empty row at the end of the sheet, so entry can
                // continue below.
                sprEIagri_Sheet1.RowCount += 1;
            }
        }

        private void sprEIagri_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprEIagri);
        }

        private void sprEIagri_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprEIagri);
        }

        private void sprITR2SchFAB_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAB);
        }

        private void sprITR2SchFAB_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAB);
        }

        private void sprITR2SchFAC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAC);
        }

        private void sprITR2SchFAC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAC);
        }

        private void sprITR2SchFAD_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAD);
        }

        private void sprITR2SchFAD_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAD);
        }

        private void sprITR2SchFAE_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAE);
        }

        private void sprITR2SchFAE_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAE);
        }

        private void sprITR2SchFAF_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAF);
        }

        private void sprITR2SchFAF_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAF);
        }

        private void sprSchBA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchBA);
        }

        private void sprSchBA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchBA);
        }

        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprUnlisted);
        }

        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprUnlisted);
        }

        private void sprAOPDetails_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprAOPDetails);
        }

        private void sprAOPDetails_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprAOPDetails);
        }

        private void sprITR2SchFAG_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprITR2SchFAG);
        }

        private void sprITR2SchFAG_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprITR2SchFAG);
        }

        private void sprSchITR2FA2_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA2);
        }

        private void sprSchITR2FA2_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA2);
        }

        private void sprSchITR2FA3_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA3);
        }

        private void sprSchITR2FA3_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA3);
        }

        private void sprSchITR2FA4_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchITR2FA4);
        }

        private void sprSchITR2FA4_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchITR2FA4);
        }

        private void sprOSOther_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOSOther);
        }

        private void sprOSOther_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOSOther);
        }

        private void sprOS2_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOS2);
        }

        private void sprOS2_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOS2);
        }

        private void sprOSSI_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOSSI);
        }

        private void sprOSSI_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOSSI);
        }

        private void sprOSPTI_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprOSPTI);
        }

        private void sprOSPTI_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprOSPTI);
        }

        private void sprPTI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Unlike the other grids, this inserts the new row directly after the last
                // non-empty row instead of raising RowCount at the end.
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprPTI_Change(object sender, ChangeEventArgs e)
        {
            // All three totals restart at 0 and are summed again over every filled row. An empty
            // sheet therefore leaves them at 0.
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtExemptPass.Text = Conversions.ToString(0);

            for (int acrdRow = 0, loopTo = (int)Math.Round(sprPTI_Sheet1.NonEmptyRowCount - 1d); acrdRow <= loopTo; acrdRow++)
            {
                // Column 7 is derived as column 5 minus column 6. For example, 1000 and 200 give
                // 800. Columns 7 and 8 feed the income and TDS totals, which accumulate through
                // the text boxes' own text.
                sprPTI_Sheet1.Cells[acrdRow, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[acrdRow, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[acrdRow, 6].Value));
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[acrdRow, 7].Value)));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[acrdRow, 8].Value)));

                // Only rows whose column 3 text exactly matches one of the three codes count
                // toward the exempt total. The comparison is case-sensitive. Non-short-circuit |
                // evaluates all three comparisons.
                if (Operators.CompareString(sprPTI_Sheet1.Cells[acrdRow, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[acrdRow, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[acrdRow, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                {
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprPTI_Sheet1.Cells[acrdRow, 7].Value)));
                }
            }
        }

        private void sprPTI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            // Records this grid in the module-level TPITRMod1.activeSpread field when it is
            // clicked.
            TPITRMod1.activeSpread = sprPTI;
        }

        private void sprSchICDS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSchICDS_Sheet1.RowCount += 1;
            }
        }

        private void sprSchICDS_Change(object sender, ChangeEventArgs e)
        {
            // Both boxes start at 0. The sums are built in local doubles and written once after
            // the loop.
            txtSchICDSTotalNegative.Text = Conversions.ToString(0);
            txtSchICDSTotal.Text = Conversions.ToString(0);

            double sngSchIcdsTotal = 0;
            double sngSchIcdsTotalNegative = 0;

            for (int acrdRow = 0, loopTo = (int)Math.Round(sprSchICDS_Sheet1.NonEmptyRowCount - 1d); acrdRow <= loopTo; acrdRow++)
            {
                // Column 3 of each row becomes column 1 minus column 2, stored as text. Columns 1
                // and 2 are summed separately into the two totals.
                sprSchICDS_Sheet1.Cells[acrdRow, 3].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[acrdRow, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[acrdRow, 2].Value)));
                sngSchIcdsTotal = sngSchIcdsTotal + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[acrdRow, 1].Value));
                sngSchIcdsTotalNegative = sngSchIcdsTotalNegative + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchICDS_Sheet1.Cells[acrdRow, 2].Value));
            }

            txtSchICDSTotal.Text = Conversions.ToString(sngSchIcdsTotal);
            txtSchICDSTotalNegative.Text = Conversions.ToString(sngSchIcdsTotalNegative);

            // Copies both totals into cells (2,4) and (3,4) of the OI sheet. They are re-parsed
            // from the boxes, so the OI cells always match the displayed totals.
            sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
            sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
        }

        private void sprSchICDS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchICDS;
        }

        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            // Copies the assessee's details into labels on the browser form before showing it.
            My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;

            if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
            {
                // The browser form gets "3" for status HUF and "4" for every other status.
                My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(3);
            }
            else
            {
                My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(4);
            }

            My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            // Trim removes only outer spaces. An empty middle name leaves a double space between
            // the first and last names.
            My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);


            // lblAudited is set to "1" only on Yes. On any other answer the label keeps whatever
            // text it already holds.
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
            {
                My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
            }

            My.MyProject.Forms.frmWebBrowser.Show();
            My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            // Runs as BackgroundWorker work. It builds a login object from module state and form
            // fields with task "Upload" for ITR-3, then starts the upload with DIT_Upload_Return.
            var _DITUtility_clsLogin = new ElvaTec.clsLogin()
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = txtPAN.Text,
                strPWD = strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-3",
                strTask = "Upload"
            };

            _DITUtility_clsLogin.DIT_Upload_Return();
        }

        private void sprImmovableAsset_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprImmovableAsset_Sheet1.RowCount += 1;
            }
        }

        private void sprBankForeign_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprBankForeign;
        }

        private void picFin_Click(object sender, EventArgs e)
        {
            // Starts a program from the application's folder. The arguments are space-separated:
            // strFY, intAssesseeNo and "Fin D". For strFY "F" and assessee 12, they are "F 12 Fin
            // D".
            Process.Start(System.Windows.Forms.Application.StartupPath + @"\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo.ToString() + " Fin D");
        }

        private void btnBussMaster_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmBusinessMasterCode.Show();
            My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

        private void sprSTCG_CellClick(object sender, CellClickEventArgs e)
        {
        }

        private void txtSTCGSpecialRateIndiaDTAA_TextChanged(object sender, EventArgs e)
        {
            // Not-chargeable is re-derived as the total minus the special-rate amount on every
            // change to this box. Within sprSTCG4_Change, a special-rate row therefore replaces
            // the Yes-row sum built up before it. The special-rate amount is also mirrored into
            // the rate box.
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) - Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
            txtSTCGDTAARate.Text = txtSTCGSpecialRateIndiaDTAA.Text;
        }

        private void txtLTCGSpecialRateIndiaDTAA_TextChanged(object sender, EventArgs e)
        {
            // LTCG counterpart: not-chargeable equals total LTCG minus the special-rate amount,
            // and the special amount is copied into the LTCG rate box.
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGDTAA.Text) - Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
            txtLTCGDTAARate.Text = txtLTCGSpecialRateIndiaDTAA.Text;
        }

        private void sprSTCG4_Change(object sender, ChangeEventArgs e)
        {
            // Resets the three STCG boxes to 0. Each row's column 0 is added to the total. It is
            // also added to not-chargeable when column 6 is "Yes", or to special-rate when column
            // 6 is "No" and column 9 is greater than 0.
            txtTotalSTCGDTAA.Text = Conversions.ToString(0);
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);

            for (int acrdRow = 0, loopTo = (int)Math.Round(sprSTCG4_Sheet1.NonEmptyRowCount - 1d); acrdRow <= loopTo; acrdRow++)
            {
                txtTotalSTCGDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[acrdRow, 0].Value)));

                if (Operators.CompareString(sprSTCG4_Sheet1.Cells[acrdRow, 6].Text, "Yes", false) == 0)
                {
                    txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[acrdRow, 0].Value)));
                }
                else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprSTCG4_Sheet1.Cells[acrdRow, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[acrdRow, 9].Value, 0, false))))
                {
                    txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG4_Sheet1.Cells[acrdRow, 0].Value)));
                }
            }
        }

        private void sprDeduct9_Change(object sender, ChangeEventArgs e)
        {
            double sngLtcgNetAmt = 0d;

            for (int acrdRow = 0, loopTo = (int)Math.Round(sprDeduct9_Sheet1.NonEmptyRowCount - 1d); acrdRow <= loopTo; acrdRow++)
            {
                // Column 9 is set to the smaller of columns 5 and 8. For 500 and 300 it becomes
                // 300. IIf evaluates both branches before choosing.
                sprDeduct9_Sheet1.Cells[acrdRow, 9].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[acrdRow, 5].Value)) > Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[acrdRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[acrdRow, 8].Value)), Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[acrdRow, 5].Value))));
                sngLtcgNetAmt += Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduct9_Sheet1.Cells[acrdRow, 0].Value));
            }

            // The column 0 sum is rounded with Math.Round's default banker's rounding, so 2.5
            // becomes 2. Not-chargeable is then re-derived from the current special-rate box.
            txtTotalLTCGDTAA.Text = Conversions.ToString(Math.Round(sngLtcgNetAmt, 0));
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGDTAA.Text) - Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
        }

        private void sprCGDeduction54_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Each capital-gains deduction grid grows by one row at the end when the user
                // advances forward from its last cell.
                sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54B_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54D_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54D_Sheet1.RowCount = sprCGDeduction54D_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54F_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54G_Sheet1.RowCount = sprCGDeduction54G_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction54GA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction54GA_Sheet1.RowCount = sprCGDeduction54GA_Sheet1.RowCount + 1;
            }
        }

        private void sprCGDeduction115F_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1;
            }
        }


        private void sprCGDeduction54_Change(object sender, ChangeEventArgs e)
        {
            // The total starts as an empty string, which Val reads as 0. An empty grid therefore
            // leaves the box blank instead of showing "0". Column 4 of each filled row is added.
            txtTotalDeduction54.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54_Sheet1.Cells[acrdRow, 4].Value)));
        }

        private void sprCGDeduction54B_Change(object sender, ChangeEventArgs e)
        {
            // Same summation for the 54B grid: the box is cleared, then column 4 of rows 0 to
            // NonEmptyRowCount - 1 is added.
            txtTotalDeduction54B.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54B.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54B.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54B_Sheet1.Cells[acrdRow, 4].Value)));
        }

        private void sprCGDeduction54D_Change(object sender, ChangeEventArgs e)
        {
            // Same summation for the 54D grid. The box stays blank when no row is filled.
            txtTotalDeduction54D.Text = "";
            for (int acrdRow = 0, loopTo = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; acrdRow <= loopTo; acrdRow++)
                txtTotalDeduction54D.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprCGDeduction54D_Sheet1.Cells[acrdRow, 4].Value)));
        }

    }
}
