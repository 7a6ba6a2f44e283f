using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System.Net;
using System.Net.Sockets;
using System.Diagnostics;
using System.Windows.Forms;
using System.Runtime.CompilerServices;

namespace ElveTra
{
	public partial class frmITR1_26 : Form
	{
        internal virtual TextBox txtMedicalExpParentsSrCtzn { get; set; }
        internal virtual TextBox txtPrevHlthChckUpParentsSrCtzn { get; set; }
        internal virtual TextBox txtHlthInsPremParentsSrCtzn { get; set; }
        internal virtual TextBox txtPrevHlthChckUpParents { get; set; }
        internal virtual TextBox txtHlthInsPremParents { get; set; }
        internal virtual TextBox txtMedicalExpSlfFamSrCtzn { get; set; }
        internal virtual TextBox txtPrevHlthChckUpSlfFamSrCtzn { get; set; }
        internal virtual TextBox txtHlthInsPremSlfFamSrCtzn { get; set; }
        internal virtual TextBox txtPrevHlthChckUpSlfFam { get; set; }
        internal virtual TextBox txtHealthInsPremSlfFam { get; set; }
        internal virtual TextBox txtEligibleAmountOfDedn { get; set; }
        internal virtual ComboBox cboParentsSeniorCitizenFlag { get; set; }
        internal virtual ComboBox cboSeniorCitizenFlag { get; set; }
        internal virtual TextBox txtSelfAndFamily { get; set; }
        internal virtual TextBox txtSelfAndFamilySeniorCitizen { get; set; }
        internal virtual TextBox txtParentsSeniorCitizen { get; set; }
        internal virtual TextBox txtParents { get; set; }
        internal virtual ComboBox cboclauseiv7provisio139i { get; set; }

        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001d)
            {
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
            }

            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001d)
            {
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
            }
        }

        private void txtHlthInsPremParents_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001d)
            {
                txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
            }

            txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
            if (Conversion.Val(txtParents.Text) >= 25001d)
            {
                txtParents.Text = Conversions.ToString(25000);
            }
        }

        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001d)
            {
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
            }

            txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
            if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001d)
            {
                txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
            }
        }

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
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text))
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text));
            }

            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001d)
            {
                txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
            }
        }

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

        public void ITR_V_Word()
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", MsgBoxStyle.OkOnly);
            }
            else
            {
                Cursor = Cursors.WaitCursor;
                string DocTemplate = Application.StartupPath + "\\Report\\ITR-V";

                WordDocument document = new WordDocument(Application.StartupPath + "\\Report\\ITR-V", FormatType.Docx);
                BookmarksNavigator navigator = new BookmarksNavigator(document);
                WCharacterFormat charFormat = new WCharacterFormat(document);
                WCharacterFormat characterFormat2 = new WCharacterFormat(document);

                charFormat.Bold = true;
                charFormat.FontSize = 9f;
                charFormat.FontName = "Times New Roman";

                string BusinessName = txtFirstName.Text;
                if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
                {
                    BusinessName = BusinessName + " " + txtMiddleName.Text;
                }

                if (Operators.CompareString(txtLastName.Text, "", false) != 0)
                {
                    BusinessName = BusinessName + " " + txtLastName.Text;
                }

                string ipString = string.Empty;
                IPAddress[] addressList = Dns.GetHostEntry(Dns.GetHostName()).AddressList;
                for (int j = 0; j < addressList.Length; j = checked(j + 1))
                {
                    IPAddress ipaddress = addressList[j];
                    if (ipaddress.AddressFamily == AddressFamily.InterNetwork)
                    {
                        ipString = ipaddress.ToString();
                    }
                }

                navigator.MoveToBookmark("AY");
                navigator.InsertText(TPITRMod1.strAY).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIName");
                navigator.InsertText(BusinessName).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIPAN");
                navigator.InsertText(txtPAN.Text).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIFilled");
                navigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIFormNo");
                navigator.InsertText("ITR - 1").ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIAckNo");
                navigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIVName");
                navigator.InsertText(BusinessName).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PISon");
                navigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIVAckNo");
                navigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIVCapacity");
                navigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIVACCNo");
                navigator.InsertText(txtPAN.Text).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PIDtOfSubmission");
                navigator.InsertText(DateAndTime.DateString).ApplyCharacterFormat(charFormat);
                navigator.MoveToBookmark("PiSourceAddress");
                navigator.InsertText(ipString).ApplyCharacterFormat(charFormat);
                document.Save(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " FY " + Conversions.ToString(TPITRMod1.strFY) + ".docx");
                if (chkPDF.Checked == true)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " FY " + Conversions.ToString(TPITRMod1.strFY));
                }
                else
                {
                    Process.Start(Application.StartupPath + "\\ITRWord\\ITR-V-" + txtPAN.Text + " FY " + Conversions.ToString(TPITRMod1.strFY) + ".docx");
                }

                Cursor = Cursors.Default;
            }
        }
    }
}
