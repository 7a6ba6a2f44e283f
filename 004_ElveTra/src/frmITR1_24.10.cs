/*
 * Drives part of an ITR-1 entry form: it keeps the health-insurance deduction boxes totalled and
 * capped, switches which amount fields are editable from Yes/No choices, and produces the ITR-V
 * acknowledgement as a Word file. Each of the four premium handlers caps its preventive check-up
 * amount at 5000, then writes a capped subtotal into a per-category box. The handler named for
 * txtSelfAndFamily adds the four subtotals and limits the result by gross total income and by
 * 100000. The flag handlers zero out the category not in use, so stale amounts drop out of those
 * sums. ITR_V_Word fills bookmarks in a template, saves it under the PAN and financial year, then
 * opens it or hands it to PDF conversion.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR1_24 : Form
    {

        /// <summary>
        /// The regime combos are enabled only when the user answers Yes to the warning. Any other
        /// answer leaves them in their current state.
        /// </summary>
        private void piclocknewregime_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true;
                cboNewregmOUT.Enabled = true;
            }
        }

        /// <summary>
        /// Conversion.Val reads only the leading numeric part of the text, so an empty or
        /// non-numeric box counts as 0. For example, premium 22000 and check-up 7000: the check-up
        /// is reset to 5000, the sum is 27000, and because that is at least 25001 the total becomes
        /// 25000.
        /// </summary>
        private void txtHealthInsPremSlfFam_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001d)
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
            txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
            if (Conversion.Val(txtSelfAndFamily.Text) >= 25001d)
                txtSelfAndFamily.Text = Conversions.ToString(25000);
        }

        /// <summary>
        /// Unlike the non-senior case, medical expenditure is also added, and the cap is 50000. For
        /// example, 30000 + 5000 + 20000 = 55000, which is stored as 50000.
        /// </summary>
        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001d)
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001d)
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
        }

        /// <summary>
        /// This mirrors the self-and-family case for parents: the check-up is capped at 5000 and
        /// the subtotal at 25000.
        /// </summary>
        private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001d)
                txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
            txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
            if (Conversion.Val(txtParents.Text) >= 25001d)
                txtParents.Text = Conversions.ToString(25000);
        }

        /// <summary>
        /// This mirrors the senior self-and-family case for parents: the sum includes medical
        /// expenditure and is capped at 50000.
        /// </summary>
        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001d)
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
            txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
            if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001d)
                txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
        }

        /// <summary>
        /// CompareString with false does a case-sensitive binary match, so only the exact texts
        /// "Yes" and "No" select the first two branches. Clearing the disabled side to 0 keeps its
        /// old values out of the subtotals.
        /// </summary>
        private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = true;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = true;
                txtMedicalExpSlfFamSrCtzn.Enabled = true;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Enabled = true;
                txtPrevHlthChckUpSlfFam.Enabled = true;
            }
            else
            {
                // Any other text, including an empty selection, locks and zeroes both the senior
                // and non-senior fields.
                txtHlthInsPremSlfFamSrCtzn.Enabled = false;
                txtPrevHlthChckUpSlfFamSrCtzn.Enabled = false;
                txtMedicalExpSlfFamSrCtzn.Enabled = false;
                txtHealthInsPremSlfFam.Enabled = false;
                txtPrevHlthChckUpSlfFam.Enabled = false;
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpSlfFamSrCtzn.Text = Conversions.ToString(0);
                txtHealthInsPremSlfFam.Text = Conversions.ToString(0);
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(0);
            }
        }

        /// <summary>
        /// There is no fallback branch here. A selection other than "Yes" or "No" leaves the
        /// parents' fields exactly as they were, unlike the self-and-family flag handler.
        /// </summary>
        private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "Yes", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = true;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = true;
                txtMedicalExpParentsSrCtzn.Enabled = true;
                txtHlthInsPremParents.Enabled = false;
                txtPrevHlthChckUpParents.Enabled = false;
                txtHlthInsPremParents.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParents.Text = Conversions.ToString(0);
            }
            else if (Operators.CompareString(cboParentsSeniorCitizenFlag.Text, "No", false) == 0)
            {
                txtHlthInsPremParentsSrCtzn.Enabled = false;
                txtPrevHlthChckUpParentsSrCtzn.Enabled = false;
                txtMedicalExpParentsSrCtzn.Enabled = false;
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(0);
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(0);
                txtMedicalExpParentsSrCtzn.Text = Conversions.ToString(0);
                txtHlthInsPremParents.Enabled = true;
                txtPrevHlthChckUpParents.Enabled = true;
            }
        }

        private void txtSelfAndFamily_TextChanged(object sender, EventArgs e)
        {
            // The sum is limited first by gross total income and then by 100000. For example,
            // 25000 + 50000 + 25000 + 50000 = 150000; with gross income 120000 it becomes 120000,
            // then 100000. An empty gross income reads as 0, so any positive sum becomes 0.
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncome.Text))
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text));
            }

            if (Conversion.Val(txtEligibleAmountOfDedn.Text) >= 100001d)
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
            }
        }

        /// <summary>
        /// Only the exact text "Yes" unlocks the expense fields. Anything else disables them,
        /// blanks the combos and zeroes the amounts. The clause combo is enabled on both paths.
        /// </summary>
        private void cboSevenProvo_SelectedIndexChanged(object sender, EventArgs e)
        {
            if (Operators.CompareString(cboSevenProvo.Text, "Yes", false) == 0)
            {
                cboTravelExpenses.Enabled = true;
                cboElectric.Enabled = true;
                txtTravelExpenses.Enabled = true;
                txtElectric.Enabled = true;
                cboclauseiv7provisio139i.Enabled = true;
            }
            else
            {
                cboTravelExpenses.Enabled = false;
                cboElectric.Enabled = false;
                txtTravelExpenses.Enabled = false;
                txtElectric.Enabled = false;
                cboTravelExpenses.Text = "";
                cboElectric.Text = "";
                txtTravelExpenses.Text = Conversions.ToString(0);
                txtElectric.Text = Conversions.ToString(0);
                cboclauseiv7provisio139i.Enabled = true;
            }
        }

        private void PicPrint_Click(object sender, EventArgs e)
        {
            ITR_V_Word();
        }

        /// <summary>
        /// Builds the acknowledgement from a template under the startup folder's Report directory
        /// and writes the output under ITRWord. Nothing happens except a message when PAN is empty.
        /// </summary>
        public void ITR_V_Word()
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.");
            }
            else
            {
                // The wait cursor is restored only after the last step below completes.
                Cursor = Cursors.WaitCursor;
                var wordDocument = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + "\\Report\\ITR-V", (Syncfusion.DocIO.FormatType)2);
                var navigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(wordDocument);
                var characterFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(wordDocument);
                characterFormat.Bold = true;
                characterFormat.FontSize = 9f;
                characterFormat.FontName = "Times New Roman";
                // Middle and last names are appended with a space only when non-empty. For
                // example, first "A", no middle name and last "C" give "A C".
                string pName = txtFirstName.Text;
                if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
                    pName = pName + " " + txtMiddleName.Text;
                if (Operators.CompareString(txtLastName.Text, "", false) != 0)
                    pName = pName + " " + txtLastName.Text;
                string strsIPAddress = string.Empty;
                // Every IPv4 address of the local host is visited and the last one wins. The
                // string stays empty when the host reports none.
                var ipHostEntry = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName());
                foreach (var ip in ipHostEntry.AddressList)
                    if (ip.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                        strsIPAddress = ip.ToString();
                // Each bookmark is located and the same bold 9-point Times New Roman format is
                // applied to its text. The name, acknowledgement number and PAN each fill more
                // than one bookmark.
                navigator.MoveToBookmark("AY");
                navigator.InsertText(TPITRMod1.strAY).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIName");
                navigator.InsertText(pName).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIPAN");
                navigator.InsertText(txtPAN.Text).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIFilled");
                navigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIFormNo");
                navigator.InsertText("ITR - 1").ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIAckNo");
                navigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIVName");
                navigator.InsertText(pName).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PISon");
                navigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIVAckNo");
                navigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIVCapacity");
                navigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIVACCNo");
                navigator.InsertText(txtPAN.Text).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PIDtOfSubmission");
                // The submission date is the current system date as a string, not a value entered
                // on the form.
                navigator.InsertText(DateAndTime.DateString).ApplyCharacterFormat(characterFormat);
                navigator.MoveToBookmark("PiSourceAddress");
                navigator.InsertText(strsIPAddress).ApplyCharacterFormat(characterFormat);
                // The output name is built from PAN and financial year, so producing the same
                // return again writes to the same file.
                wordDocument.Save(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                if (chkPDF.Checked == true)
                {
                    // The same base path is passed here, but without the .docx extension.
                    TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString());
                }
                else
                {
                    // Opens the saved document with whatever application the system associates
                    // with .docx.
                    Process.Start(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY.ToString() + ".docx");
                }
                Cursor = Cursors.Default;
            }
        }
    }
}
