using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_25 : System.Windows.Forms.Form
    {
        private void sprOS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOtherIncome.Text = Conversions.ToString(0);
            double s = 0d;
            for (short i = 0, loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                s = s + Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);
            txtOtherIncome.Text = Conversions.ToString(s - Conversion.Val(txtDed57iia.Text));
        }

        private void sprOS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.sprOS_Sheet1.RowCount = checked(this.sprOS_Sheet1.RowCount + 1);
        }

        private void sprSalAllowance_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.sprSalAllowance_Sheet1.RowCount = checked(this.sprSalAllowance_Sheet1.RowCount + 1);
        }

        private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GGA_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GGA_Sheet1.Cells[e.Row, 8].Value);
        }

        private void spr80GGA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGA;
        }

        private void sprSal89A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSalNotified89A.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = (short)(sprSal89A_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                txtSalNotified89A.Text = Conversions.ToString(Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(sprSal89A_Sheet1.Cells[i, 1].Value));
        }

        private void sprSal89A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.sprSal89A_Sheet1.RowCount = checked(this.sprSal89A_Sheet1.RowCount + 1);
        }

        private void sprOS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.ConditionalCompareObjectEqual(sprOS_Sheet1.Cells[e.Row, 0].Value, "NOT89A", false))
            {
                string strComboCellText = "89A";
                var sprCombo80 = sprOS_Sheet1;
                TPITRMod1.Set80ComboCellTypeText(strComboCellText, checked((short)e.Row), ref sprCombo80);
                sprOS_Sheet1 = sprCombo80;
            }
        }

        private void txtDed57iia_TextChanged(object sender, System.EventArgs e)
        {
            double s = 0d;
            for (short i = 0, loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                s = s + Conversion.Val(sprOS_Sheet1.Cells[i, 2].Value);
            txtOtherIncome.Text = Conversions.ToString(s - Conversion.Val(txtDed57iia.Text) - Conversion.Val(txtIncreliefus89AOS.Text));
        }

        private void sprSal89A_MouseDown(object sender, System.EventArgs e)
        {
            TPITRMod1.activeSpread = sprSal89A;
        }

        private void sprclauseiv7provisio139iType_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprclauseiv7provisio139iType;
        }

        private void spr80CDetails_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.spr80CDetails_Sheet1.RowCount = checked(this.spr80CDetails_Sheet1.RowCount + 1);
        }

        private void spr80CDetails_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTot80C.Text = "";
            for (short i = 0, loopTo = (short)(spr80CDetails_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                txtTot80C.Text = Conversions.ToString(Conversion.Val(txtTot80C.Text) + Conversion.Val(spr80CDetails_Sheet1.Cells[i, 0].Value));
        }

        private void spr80CDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80CDetails;
        }

        private void sprInt80E_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprInt80E);
        }

        private void sprInt80E_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprInt80E);
        }

        private void sprInt80EE_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprInt80EE);
        }

        private void sprInt80EE_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprInt80EE);
        }

        private void sprInt80EEA_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprInt80EEA);
        }

        private void sprInt80EEA_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprInt80EEA);
        }

        private void sprInt80EEB_Enter(object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprInt80EEB);
        }

        private void sprInt80EEB_Leave(object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprInt80EEB);
        }

        private void spr80DHealthIns1a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.spr80DHealthIns1a_Sheet1.RowCount = checked(this.spr80DHealthIns1a_Sheet1.RowCount + 1);
        }

        private void spr80DHealthIns1b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.spr80DHealthIns1b_Sheet1.RowCount = checked(this.spr80DHealthIns1b_Sheet1.RowCount + 1);
        }

        private void spr80DHealthIns2a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.spr80DHealthIns2a_Sheet1.RowCount = checked(this.spr80DHealthIns2a_Sheet1.RowCount + 1);
        }

        private void spr80DHealthIns2b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                this.spr80DHealthIns2b_Sheet1.RowCount = checked(this.spr80DHealthIns2b_Sheet1.RowCount + 1);
        }

        private void spr80DHealthIns1a_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1a;
        }

        private void spr80DHealthIns2a_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2a;
        }

        private void spr80DHealthIns1b_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1b;
        }

        private void spr80DHealthIns2b_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2b;
        }

        private void spr80DHealthIns1a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHealthInsPremSlfFam.Text = "";
            for (short i = 0, loopTo = (short)(spr80DHealthIns1a_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                txtHealthInsPremSlfFam.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(spr80DHealthIns1a_Sheet1.Cells[i, 2].Value));
        }

        private void spr80DHealthIns2a_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremParents.Text = "";
            for (short i = 0, loopTo = (short)(spr80DHealthIns2a_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                txtHlthInsPremParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(spr80DHealthIns2a_Sheet1.Cells[i, 2].Value));
        }

        private void spr80DHealthIns1b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremSlfFamSrCtzn.Text = "";
            for (short i = 0, loopTo = (short)(spr80DHealthIns1b_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                txtHlthInsPremSlfFamSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(spr80DHealthIns1b_Sheet1.Cells[i, 2].Value));
        }

        private void spr80DHealthIns2b_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtHlthInsPremParentsSrCtzn.Text = "";
            for (short i = 0, loopTo = (short)(spr80DHealthIns2b_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i = (short)unchecked(i + 1))
                txtHlthInsPremParentsSrCtzn.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(spr80DHealthIns2b_Sheet1.Cells[i, 2].Value));
        }

        private void Panel1_Paint(object sender, System.Windows.Forms.PaintEventArgs e)
        {
        }

        private void txtLTCG112A_TextChanged(object sender, System.EventArgs e)
        {
            txtGrossTotalIncomeinLTCG112a.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncome.Text) + Conversion.Val(txtLTCG112A.Text));
        }

        private void txtMobileNo1_Leave(object sender, System.EventArgs e)
        {
            if (!Information.IsNumeric(txtMobileNo1.Text))
                TPITRMod1.ShowErrorMessage("Enter the Numeric value only");
        }

        private void txtAadharNo_Leave(object sender, System.EventArgs e)
        {
            if (!Information.IsNumeric(txtAadharNo.Text))
                TPITRMod1.ShowErrorMessage("Enter the Numeric value only");
        }

        private void piclocknewregime_Click(object sender, System.EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == System.Windows.Forms.DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true;
                cboNewregmOUT.Enabled = true;
            }
        }

        private void txtHealthInsPremSlfFam_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFam.Text) >= 5001d)
                txtPrevHlthChckUpSlfFam.Text = Conversions.ToString(5000);
            txtSelfAndFamily.Text = Conversions.ToString(Conversion.Val(txtHealthInsPremSlfFam.Text) + Conversion.Val(txtPrevHlthChckUpSlfFam.Text));
            if (Conversion.Val(txtSelfAndFamily.Text) >= 25001d)
                txtSelfAndFamily.Text = Conversions.ToString(25000);
        }

        private void txtHlthInsPremSlfFamSrCtzn_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) >= 5001d)
                txtPrevHlthChckUpSlfFamSrCtzn.Text = Conversions.ToString(5000);
            txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremSlfFamSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpSlfFamSrCtzn.Text) + Conversion.Val(txtMedicalExpSlfFamSrCtzn.Text));
            if (Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) >= 50001d)
                txtSelfAndFamilySeniorCitizen.Text = Conversions.ToString(50000);
        }

        private void txtHlthInsPremParents_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParents.Text) >= 5001d)
                txtPrevHlthChckUpParents.Text = Conversions.ToString(5000);
            txtParents.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParents.Text) + Conversion.Val(txtPrevHlthChckUpParents.Text));
            if (Conversion.Val(txtParents.Text) >= 25001d)
                txtParents.Text = Conversions.ToString(25000);
        }

        private void txtHlthInsPremParentsSrCtzn_TextChanged(object sender, System.EventArgs e)
        {
            if (Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) >= 5001d)
                txtPrevHlthChckUpParentsSrCtzn.Text = Conversions.ToString(5000);
            txtParentsSeniorCitizen.Text = Conversions.ToString(Conversion.Val(txtHlthInsPremParentsSrCtzn.Text) + Conversion.Val(txtPrevHlthChckUpParentsSrCtzn.Text) + Conversion.Val(txtMedicalExpParentsSrCtzn.Text));
            if (Conversion.Val(txtParentsSeniorCitizen.Text) >= 50001d)
                txtParentsSeniorCitizen.Text = Conversions.ToString(50000);
        }

        private void cboSeniorCitizenFlag_SelectedIndexChanged(object sender, System.EventArgs e)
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

        private void cboParentsSeniorCitizenFlag_SelectedIndexChanged(object sender, System.EventArgs e)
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

        private void txtSelfAndFamily_TextChanged(object sender, System.EventArgs e)
        {
            txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtSelfAndFamily.Text) + Conversion.Val(txtSelfAndFamilySeniorCitizen.Text) + Conversion.Val(txtParents.Text) + Conversion.Val(txtParentsSeniorCitizen.Text));
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text))
                txtEligibleAmountOfDedn.Text = Conversions.ToString(Conversion.Val(txtGrossTotalIncomeinLTCG112a.Text));
            if (Conversion.Val(txtEligibleAmountOfDedn.Text) > 100001d)
                txtEligibleAmountOfDedn.Text = Conversions.ToString(100000);
        }

        private void cboSevenProvo_SelectedIndexChanged(object sender, System.EventArgs e)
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

        private void PicPrint_Click(object sender, System.EventArgs e)
        {
            ITR_V_Word();
        }

        public void ITR_V_Word()
        {
            if (Operators.CompareString(txtPAN.Text, "", false) == 0)
            {
                Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly, null);
            }
            else
            {
                Cursor = System.Windows.Forms.Cursors.WaitCursor;
                Syncfusion.DocIO.DLS.WordDocument doc = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + @"\Report\ITR-V", Syncfusion.DocIO.FormatType.Docx);
                var bNavigator = new Syncfusion.DocIO.DLS.BookmarksNavigator(doc);
                var chFormat = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
                chFormat.Bold = true;
                chFormat.FontSize = 9f;
                chFormat.FontName = "Times New Roman";
                string FullName = txtFirstName.Text;
                if (Operators.CompareString(txtMiddleName.Text, "", false) != 0)
                    FullName = FullName + " " + txtMiddleName.Text;
                if (Operators.CompareString(txtLastName.Text, "", false) != 0)
                    FullName = FullName + " " + txtLastName.Text;
                string strHostname = string.Empty;
                System.Net.IPAddress[] ipaddress = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                foreach (var thisaddress in ipaddress)
                {
                    if (thisaddress.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                    {
                        strHostname = thisaddress.ToString();
                    }
                }

                bNavigator.MoveToBookmark("AY");
                bNavigator.InsertText(TPITRMod1.strAY).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIName");
                bNavigator.InsertText(FullName).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIPAN");
                bNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIFilled");
                bNavigator.InsertText(cboReturnCode.Text).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIFormNo");
                bNavigator.InsertText("ITR - 1").ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIAckNo");
                bNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIVName");
                bNavigator.InsertText(FullName).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PISon");
                bNavigator.InsertText(txtFatherName.Text).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIVAckNo");
                bNavigator.InsertText(txtAcknowNo.Text).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIVCapacity");
                bNavigator.InsertText(cboCapacity.Text).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIVACCNo");
                bNavigator.InsertText(txtPAN.Text).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PIDtOfSubmission");
                bNavigator.InsertText(DateAndTime.DateString).ApplyCharacterFormat(chFormat);
                bNavigator.MoveToBookmark("PiSourceAddress");
                bNavigator.InsertText(strHostname).ApplyCharacterFormat(chFormat);
                doc.Save(Application.StartupPath + @"\ITRWord\ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY + ".docx");
                if (chkPDF.Checked == true)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + "ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY);
                }
                else
                {
                    System.Diagnostics.Process.Start(Application.StartupPath + @"\ITRWord\ITR-V-" + txtPAN.Text + " FY " + TPITRMod1.strFY + ".docx");
                }

                Cursor = System.Windows.Forms.Cursors.Default;
            }
        }
    }
}
