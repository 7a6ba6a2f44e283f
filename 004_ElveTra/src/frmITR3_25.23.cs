/*
 * Event handlers for a tax return entry form built from FarPoint spread grids and text boxes.
 * Mouse-down handlers record the last clicked grid in the shared TPITRMod1.activeSpread field.
 * Enter/Leave pairs double a grid's height while it has focus and halve it again afterwards.
 * Advance handlers add a row when the user moves past the end of a grid. Change handlers rebuild
 * totals from every non-empty row and write them to text boxes, and some also write into other
 * grids; the STCG totals feed the special-rate box, whose own handler recomputes the
 * not-chargeable amount. Toolbar pictures get tooltips naming their function keys, and several
 * clicks open other forms, an external program or a document.
 */
using System;
using System.Data.SqlClient;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR3_25 : Form
    {
        /// <summary>
        /// Each MouseDown handler in this group stores its own grid in the module-wide activeSpread
        /// field, so after a click that field refers to whichever of these grids was pressed most
        /// recently.
        /// </summary>
        private void sprRawmaterial_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprRawmaterial;
        }

        private void sprSalary_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprSalary;
        }

        private void sprSch10AA_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprSch10AA;
        }

        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprSchBA;
        }

        private void sprSchIFPartenerDetail_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprSchIFPartenerDetail;
        }

        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }

        private void sprSchUD_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprSchUD;
        }

        private void sprSTCG4_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprSTCG4;
        }

        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprTDS16_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprTDS16;
        }

        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprTDS16A;
        }

        private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprTenantDetails;
        }

        private void sprITR2SchdFSI_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        /// <summary>
        /// Advance fires when the user navigates off the edge of the sheet. AdvanceNext is true for
        /// forward movement, and raising RowCount by one gives the user a fresh row to keep typing
        /// in. The checked block makes an int overflow throw instead of wrapping.
        /// </summary>
        private void sprSchBA_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprSchBA_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            // Logon to DIT
            var bwDitLogin = new System.ComponentModel.BackgroundWorker();
            // With the upload box ticked, the separate upload form is shown and raised to the top;
            // otherwise the login routine in TPITRMod1 is called directly.
            if (ChkuploadITR.Checked)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
                TPITRMod1.DITLogin();
        }

        private void txtRefund_TextChanged(object sender, EventArgs e)
        {
            // Conversion.Val reads only the leading numeric part of the text, so "1234abc" becomes
            // 1234 and blank or non-numeric text becomes 0. The result passes through
            // RoundNumberToNearest10 and Math.Round and is written back into the same box, which
            // re-enters this handler whenever the string changes.
            txtRefund.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtRefund.Text))));
        }

        private void txtTaxPayable_TextChanged(object sender, EventArgs e)
        {
            // Works like the refund box: the payable amount is parsed with Val, rounded, and
            // written back into itself, so after each edit the box shows the rounded figure.
            txtTaxPayable.Text = Conversions.ToString(Math.Round(TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtTaxPayable.Text))));
        }



        private void PicFillFrmComputation_MouseEnter(object sender, EventArgs e)
        {
            // Tooltips are assigned when the pointer enters each picture; every text names the
            // action and, in brackets, the function key for it.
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
            // The save tooltip is rebuilt on every hover from TPITRMod1.DBPath with \ITR appended,
            // so it shows the path as it is at that moment.
            ToolTip1.SetToolTip(PicSave, "Data Saved in ( " + TPITRMod1.DBPath + @"\ITR) [F3]");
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

        private void sprDEP_Change(object eventSender, ChangeEventArgs eventArgs)
        {
            // Copies the value in row 13, column 2 of the DEP sheet into row 28, column 5 of
            // Schedule BP, but only while blnAutoCalculate is on; with it off, Schedule BP keeps
            // its earlier value. Val turns a blank cell into 0.
            if (blnAutoCalculate)
                sprSchBP_Sheet1.Cells[28, 5].Value = Conversion.Val(sprDEP_Sheet1.Cells[13, 2].Value);
        }

        /// <summary>
        /// Converts an int to Roman numerals, in uppercase when bytCase is 1 and lowercase for any
        /// other value. Zero returns "0" and negatives get a leading minus. Thousands are written
        /// as repeated M with no upper bound, so 5000 gives MMMMM. int.MinValue makes Math.Abs
        /// throw an OverflowException.
        /// </summary>
        private string FormatRoman(int n, byte bytCase)
        {
            string FormatRomanRet;
            if (n == 0)
            {
                FormatRomanRet = "0"; return FormatRomanRet;
            }

            string rnLtrs;
            // rnLtrs holds the seven letters in ascending value. P points at the unit letter for
            // the current decimal place (1 = I, 3 = X, 5 = C), P+1 at that place's five letter,
            // and P+2 at the next place's unit letter.
            rnLtrs = bytCase == 1 ? "IVXLCDM" : "ivxlcdm";
            int N;
            N = Math.Abs(n);
            string R;
            R = "";
            int P;
            P = 1;
            var loopTo = 5;
            int i;
            // Three passes take the ones, tens and hundreds digits from the right, and each pass
            // puts its letters in front of R; whatever is left in N afterwards is the thousands
            // count. Trace for 1994: d=4 gives IV; d=9 with P=3 gives XC, so R=XCIV; d=9 with P=5
            // gives CM, so R=CMXCIV; N is left at 1.
            for (i = 1; i <= loopTo; i += 2)
            {
                int d;
                d = N % 10;
                // N is never negative here, so dividing and truncating drops the last digit just
                // as integer division would.
                N = (int)(N / 10d);
                int argnum = d;
                switch (argnum)
                {
                    case var @case when 0 <= @case && @case <= 3:
                        {
                            // PadLeft to d plus the current length puts d copies of the unit
                            // letter in front, so 3 in the tens place adds XXX and 0 adds nothing.
                            R = R.PadLeft(unchecked(d + Strings.Len(R)), Conversions.ToChar(Strings.Mid(rnLtrs, P, 1)));
                            break;
                        }

                    case 4:
                        {
                            // The two adjacent letters starting at P form the subtractive pair:
                            // IV, XL or CD.
                            R = Strings.Mid(rnLtrs, P, 2) + R;
                            break;
                        }

                    case var case1 when 5 <= case1 && case1 <= 8:
                        {
                            // The five letter comes first, followed by d-5 unit letters, so 7 in
                            // the ones place gives V then II, making VII.
                            R = Strings.Mid(rnLtrs, P + 1, 1) + R.PadLeft(unchecked(d - 5 + Strings.Len(R)), Conversions.ToChar(Strings.Mid(rnLtrs, P, 1)));
                            break;
                        }

                    case 9:
                        {
                            // The unit letter is followed by the letter two positions further on,
                            // giving IX, XC or CM.
                            R = Strings.Mid(rnLtrs, P, 1) + Strings.Mid(rnLtrs, checked(P + 2), 1) + R;
                            break;
                        }
                }

                P = checked(P + 2);
            }

            // The leftover N is the thousands count; for 1994 it is 1, so one M is added to give
            // MCMXCIV.
            R = R.PadLeft(unchecked(N + Strings.Len(R)), 'M');
            if (n < 0)
                R = "-" + R;
            FormatRomanRet = R;
            return FormatRomanRet;
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            // Passes the address of the DSC utility manual to Process.Start.
            Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
        }

        private void Label112_Click(object sender, EventArgs e)
        {
            // Opens the ITR-3 validation rules document in the same way.
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2023-05/CBDT_e-Filing_ITR%203_Validation%20Rules_V%201.0.pdf#");
        }



        // Eenlarge the the size of Spred sheet if Active
        private void MaximiseSpread(Control sprActiveCintrol)
        {
            // The height doubles on focus, and BringToFront lifts the grid above overlapping
            // controls so the enlarged area is not hidden. Enter and Leave must stay paired: a
            // grid at 150 goes to 300 on Enter and back to 150 on Leave. Any resize between the
            // two is not undone.
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2d);
            sprActiveCintrol.BringToFront();
        }

        // Minimise size of Spread if not Active 
        private void MinimisedSprad(Control sprActiveCintrol)
        {
            // Halving undoes MaximiseSpread exactly because the doubled height is even; Math.Round
            // only converts the double back to int. The z-order set by BringToFront is left as it
            // is.
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2d);
        }

        /// <summary>
        /// This Enter/Leave pair, like those below, wires a grid to the enlarge and shrink helpers,
        /// so each grid is shown at double height while it holds focus.
        /// </summary>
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
            var a = sprEIagri_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprEIagri_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprEIagri);
        }

        private void sprEIagri_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprEIagri);
        }



        // Schedule FA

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

        // Schedule BA
        private void sprSchBA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchBA);
        }

        private void sprSchBA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchBA);
        }

        // Unlisted Companies
        private void sprUnlisted_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprUnlisted);
        }

        private void sprUnlisted_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprUnlisted);
        }

        // AOP Detaisl 
        private void sprAOPDetails_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprAOPDetails);
        }

        private void sprAOPDetails_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprAOPDetails);
        }

        // Schedule OS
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
        // PTI

        // Personal Tax Information

        private void sprPTI_Advance(object eventSender, AdvanceEventArgs eventArgs)
        {
            // Unlike the other Advance handlers, this inserts one row at index NonEmptyRowCount,
            // just after the last row holding data, instead of raising RowCount at the end of the
            // sheet.
            if (eventArgs.AdvanceNext == true)
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
        }

        private void sprPTI_Change(object sender, ChangeEventArgs e)
        {
            // All three totals are reset to 0 and rebuilt from every non-empty row on each change,
            // so editing or clearing a row does not leave a stale sum.
            txtSchPTIIncome.Text = Conversions.ToString(0);
            txtSchPTITDS.Text = Conversions.ToString(0);
            txtExemptPass.Text = Conversions.ToString(0);
            // NonEmptyRowCount minus one is the last index visited. With no data it is -1, the
            // loop body does not run, and the totals stay at 0.
            var loopTo = (int)Math.Round(unchecked((double)(sprPTI_Sheet1.NonEmptyRowCount - 1)));
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // Column 7 is derived as column 5 minus column 6, so 1000 and 200 give 800; this
                // derived value is what feeds the income total.
                sprPTI_Sheet1.Cells[(int)i, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[(int)i, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[(int)i, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[(int)i, 7].Value));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[(int)i, 8].Value));
                // Column 3's text is compared case-sensitively against three codes. Because | is
                // used, every comparison is evaluated, and any match also adds the row's column 7
                // amount to the exempt total.
                if (Operators.CompareString(sprPTI_Sheet1.Cells[(int)i, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[(int)i, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[(int)i, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[(int)i, 7].Value));
            }
        }

        private void sprPTI_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active

            TPITRMod1.activeSpread = sprPTI;
        }




        // ICDS

        private void sprSchICDS_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprSchICDS_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprSchICDS_Change(object sender, ChangeEventArgs e)
        {
            // Both ICDS totals start from 0 and are summed fresh from all non-empty rows.
            txtSchICDSTotalNegative.Text = Conversions.ToString(0);
            txtSchICDSTotal.Text = Conversions.ToString(0);
            double dblICDSValueSal = default, dblICDSValueNegSal = default;
            var loopTo = (int)Math.Round(unchecked((double)(sprSchICDS_Sheet1.NonEmptyRowCount - 1)));
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // Column 3 is written as text holding column 1 minus column 2, so 500 and 120 give
                // 380. The totals, however, add up columns 1 and 2 separately rather than column
                // 3.
                sprSchICDS_Sheet1.Cells[(int)i, 3].Text = Conversions.ToString(Conversion.Val(sprSchICDS_Sheet1.Cells[(int)i, 1].Value) - Conversion.Val(sprSchICDS_Sheet1.Cells[(int)i, 2].Value));
                dblICDSValueSal = dblICDSValueSal + Conversion.Val(sprSchICDS_Sheet1.Cells[(int)i, 1].Value);
                dblICDSValueNegSal = dblICDSValueNegSal + Conversion.Val(sprSchICDS_Sheet1.Cells[(int)i, 2].Value);
            }

            txtSchICDSTotal.Text = Conversions.ToString(dblICDSValueSal);
            txtSchICDSTotalNegative.Text = Conversions.ToString(dblICDSValueNegSal);
            // The two totals are copied into column 4 of rows 2 and 3 on the OI sheet, so that
            // sheet follows every ICDS edit.
            sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
            sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
        }

        private void sprSchICDS_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprSchICDS;
        }






        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            // Fills the browser form's labels before showing it: the date of birth, a return
            // number (3 for HUF status, 4 for any other status), the e-filing password, the PAN as
            // user id, and the name parts joined by spaces and trimmed, so a missing first or last
            // name leaves no outer spaces.
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            if (Operators.CompareString(cboStatus.Text, "HUF", false) == 0)
                ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(3);
            else
                ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(4);

            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            // lblAudited is set to 1 only when the 44AB answer is Yes; otherwise it keeps whatever
            // the browser form already held.
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
                ElveTra.My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            // As a DoWork handler this runs on the worker thread. It builds a login object from
            // the module-wide assessee number, assessment year and return file, plus this form's
            // PAN and password, with Chrome, ITR-3 and the Upload task fixed, and then calls its
            // upload method.
            var objLogin = new ElvaTec.clsLogin() { intAssesseeNo = TPITRMod1.intAssesseeNo, strAY = TPITRMod1.strAY, strPAN = txtPAN.Text, strPWD = strefilingPwd, strXMLFile = TPITRMod1.strITRFile, strWebBrowser = "Chrome", strITR = "ITR-3", strTask = "Upload" };
            objLogin.DIT_Upload_Return();
        }



        private void sprImmovableAsset_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprImmovableAsset_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprBankForeign_MouseDown(object sender, MouseEventArgs e)
        {
            // Track if this speard is active
            TPITRMod1.activeSpread = sprBankForeign;
        }


        private void picFin_Click(object sender, EventArgs e)
        {
            // Starts Financial Desktop.exe from the application folder, passing the financial
            // year, the assessee number and the literal Fin D as one space-separated argument
            // string.
            Process.Start(Application.StartupPath + @"\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo + " Fin D");
        }

        private void btnBussMaster_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.Show();
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

        private void sprSTCG_CellClick(object sender, CellClickEventArgs e)
        {
        }




        // Section 115 A Clause(c) - STCG
        private void txtSTCGSpecialRateIndiaDTAA_TextChanged(object eventSender, EventArgs eventArgs)
        {
            // Not-chargeable is the DTAA total minus the special-rate amount, so 10000 and 4000
            // give 6000; the special-rate amount is also copied into the rate box. This runs on
            // every change to the special-rate box, including changes written by sprSTCG4_Change.
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) - Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
            txtSTCGDTAARate.Text = txtSTCGSpecialRateIndiaDTAA.Text;
        }

        // Section 115 A Clause(b) -- LTCG
        private void txtLTCGSpecialRateIndiaDTAA_TextChanged(object eventSender, EventArgs eventArgs)
        {
            // Does the same for LTCG: not-chargeable is the total minus the special-rate amount,
            // and the special-rate amount is copied into the LTCG rate box.
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGDTAA.Text) - Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
            txtLTCGDTAARate.Text = txtLTCGSpecialRateIndiaDTAA.Text;
        }

        private void sprSTCG4_Change(object sender, ChangeEventArgs e)
        {
            // The three STCG totals restart at 0. Each time the special-rate box changes, here or
            // inside the loop, its TextChanged handler runs and recalculates the not-chargeable
            // box from the current total and special-rate values.
            txtTotalSTCGDTAA.Text = Conversions.ToString(0);
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(0);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(0);
            var loopTo = (int)Math.Round(unchecked((double)(sprSTCG4_Sheet1.NonEmptyRowCount - 1)));
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // 6 has drop down valu - yes/no
                txtTotalSTCGDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalSTCGDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[(int)i, 0].Value));
                // Column 6 is compared case-sensitively. Yes adds the row's column 0 amount to
                // not-chargeable. No adds it to the special rate only when column 9 is above 0,
                // and an empty column 9 counts as 0. Any other text adds it to neither, though the
                // amount still counts in the total.
                if (Operators.CompareString(sprSTCG4_Sheet1.Cells[(int)i, 6].Text, "Yes", false) == 0)
                    txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[(int)i, 0].Value));
                else if (Conversions.ToBoolean(Operators.AndObject(Operators.CompareString(sprSTCG4_Sheet1.Cells[(int)i, 6].Text, "No", false) == 0, Operators.CompareObjectGreater(sprSTCG4_Sheet1.Cells[(int)i, 9].Value, 0, false))))
                    txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text) + Conversion.Val(sprSTCG4_Sheet1.Cells[(int)i, 0].Value));
            }
        }


        // Calculation of Section 115 A LTCG
        private void sprDeduct9_Change(object eventSender, ChangeEventArgs eventArgs)
        {
            // Adds up column 0 of every non-empty row to give the LTCG DTAA total.
            double dblLTCGSection10XIII = default;
            var loopTo = (int)Math.Round(unchecked((double)(sprDeduct9_Sheet1.NonEmptyRowCount - 1)));
            for (int i = 0, loopTo1 = loopTo; i <= loopTo1; i++)
            {
                // Column 9 gets the smaller of columns 5 and 8, so 500 and 300 give 300; when the
                // two are equal, column 5's value is used, which is the same number.
                sprDeduct9_Sheet1.Cells[(int)i, 9].Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 5].Value) > Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 8].Value), Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 5].Value)));
                dblLTCGSection10XIII = dblLTCGSection10XIII + Conversion.Val(sprDeduct9_Sheet1.Cells[(int)i, 0].Value);
            }

            // Math.Round to 0 places uses the default to-even rounding, so 2.5 becomes 2 and 3.5
            // becomes 4. Not-chargeable is then recomputed from the new total and the current
            // special rate.
            txtTotalLTCGDTAA.Text = Conversions.ToString(Math.Round(dblLTCGSection10XIII, 0));
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(Conversion.Val(txtTotalLTCGDTAA.Text) - Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
        }

        // Schedule 54
        private void sprCGDeduction54_Advance(object sender, AdvanceEventArgs e)
        {
            // The Schedule 54 and 115F grids below all follow the same pattern: moving forward
            // past the last cell adds one row to the sheet.
            var a = sprCGDeduction54_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprCGDeduction54B_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction54B_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprCGDeduction54D_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction54D_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprCGDeduction54EC_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction54EC_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprCGDeduction54F_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction54F_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprCGDeduction54G_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction54G_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        private void sprCGDeduction54GA_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction54GA_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }

        // Schedule 115F
        private void sprCGDeduction115F_Advance(object sender, AdvanceEventArgs e)
        {
            var a = sprCGDeduction115F_Sheet1;
            if (e.AdvanceNext)
                a.RowCount = checked(a.RowCount + 1);
        }
    }
}
