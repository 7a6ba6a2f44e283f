using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private void sprExmpIncomeUS1021_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprExmpIncomeUS1021_Sheet1.RowCount += 1;
            }
        }

        private void sprExmptIncomeUS1023C_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprExmptIncomeUS1023C_Sheet1.RowCount += 1;
            }
        }

        private void sprBankForeign_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = (FarPoint.Win.Spread.FpSpread)sprBankForeign;
        }

        private void sprExmpIncomeUS1021_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExmpIncomeUS1021.Text = "";
            var lastRow = sprExmpIncomeUS1021_Sheet1.NonEmptyRowCount - 1;
            for (var i = 0; i <= lastRow; i++)
                txtExmpIncomeUS1021.Text = Conversions.ToString(Conversion.Val(txtExmpIncomeUS1021.Text) + Conversion.Val(sprExmpIncomeUS1021_Sheet1.Cells[i, 1].Value));
        }

        private void sprExmptIncomeUS1023C_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExmptIncomeUS1023C.Text = "";
            var lastRow = sprExmptIncomeUS1023C_Sheet1.NonEmptyRowCount - 1;
            for (var i = 0; i <= lastRow; i++)
                txtExmptIncomeUS1023C.Text = Conversions.ToString(Conversion.Val(txtExmptIncomeUS1023C.Text) + Conversion.Val(sprExmptIncomeUS1023C_Sheet1.Cells[i, 1].Value));
        }

        private void MaximiseSpread(System.Windows.Forms.Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) * 2d);
            sprActiveCintrol.BringToFront();
        }

        private void MinimisedSprad(System.Windows.Forms.Control sprActiveCintrol)
        {
            sprActiveCintrol.Height = (int)Math.Round(Conversion.Val(sprActiveCintrol.Height) / 2d);
        }

        private void sprAuditSec_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprProjectOrInstDtls);
        }

        private void sprAuditSec_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprProjectOrInstDtls);
        }

        private void sprSchKPartB_Enter(object sender, EventArgs e)
        {
        }

        private void sprSchKPartB_Leave(object sender, EventArgs e)
        {
        }

        private void sprSchKPartC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchKPartC);
        }

        private void sprSchKPartC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchKPartC);
        }

        private void sprSchLAuthorName_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchLAuthorName);
        }

        private void sprSchLAuthorName_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchLAuthorName);
        }

        private void sprSchLNamePY_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchLNamePY);
        }

        private void sprSchLNamePY_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchLNamePY);
        }

        private void sprSchLContribution_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchLContribution);
        }

        private void sprSchLContribution_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchLContribution);
        }

        private void sprSchLRelativesName_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprSchLRelativesName);
        }

        private void sprSchLRelativesName_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprSchLRelativesName);
        }

        private void sprTDS16A_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprTDS16A);
        }

        private void sprTDS26QB_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprTDS26QB);
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprTCS);
        }

        private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
        {
            txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text));
        }

        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
        {
            txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
        }

        private void sprOSSI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            var lastRow = sprOSSI_Sheet1.NonEmptyRowCount - 1;
            for (var i = 0; i <= lastRow; i++)
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
        }

        private void sprOSSI_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOSSI_Sheet1.RowCount += 1;
            }
        }

        private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
        {
            txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOSIncDisallwnExmpUs10.Text));
        }

        private void sprOSOther_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOSOthers.Text = Conversions.ToString(0);

            var lastRow = sprOSOther_Sheet1.NonEmptyRowCount - 1;
            for (var i = 0; i <= lastRow; i++)
                txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
        }

        private void txtOS68_TextChanged(object sender, EventArgs e)
        {
            txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
        }

        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtDTAA.Text));
        }

        private void sprOS2_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtDTAA.Text = Conversions.ToString(0);

            var lastRow = sprOS2_Sheet1.NonEmptyRowCount - 1;
            for (var i = 0; i <= lastRow; i++)
            {
                txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(sprOS2_Sheet1.Cells[i, 0].Value));
                if (Conversion.Val(sprOS2_Sheet1.Cells[i, 5].Value) < Conversion.Val(sprOS2_Sheet1.Cells[i, 8].Value))
                {
                    sprOS2_Sheet1.Cells[i, 9].Text = sprOS2_Sheet1.Cells[i, 5].Text;
                }
                else
                {
                    sprOS2_Sheet1.Cells[i, 9].Text = sprOS2_Sheet1.Cells[i, 8].Text;
                }
            }
        }

        private void txtExpensesSec57_TextChanged(object sender, EventArgs e)
        {
            txtTotalSec57.Text = Conversions.ToString(Conversion.Val(txtExpensesSec57.Text) + Conversion.Val(txtDepreciationSec57.Text) + Conversion.Val(txtIntExp57.Text));
        }

        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
        {
            txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text));
        }

        private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0d)
            {
                txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = 0;
            }
            else
            {
                txtOtherIncome.Text = Conversions.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[0, 4].Value = -Conversion.Val(txtIncomeFrmOthSrc.Text);
                sprCurrYearSetoff_Sheet1.Cells[12, 1].Value = 0;
            }
            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0d, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
            sprCurrYearSetoff_Change(null, null);
        }

        private void txtReceiptRaceHorse_TextChanged(object sender, EventArgs e)
        {
            txtBalanceRaceHorseIncome.Text = Conversions.ToString(Conversion.Val(txtReceiptRaceHorse.Text) - Conversion.Val(txtDeductionSec57RaceHorse.Text) + Conversion.Val(txtOSDed58RaceHor.Text) + Conversion.Val(txtOSDed59RaceHor.Text));
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0d, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0d, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
            if (Conversion.Val(txtRaceHorseIncome.Text) >= 0d)
            {
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = Conversion.Val(txtRaceHorseIncome.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[13, 1].Value = 0;
            }
            txtIncomFromOtherSources.Text = Conversions.ToString(Conversion.Val(txtOtherIncomeOthSource.Text));
            Applicability_PartBTIB1();
        }

        private string FormatRoman(int n, byte bytCase)
        {
            // to Convert decimal number to a roman Number.
            // If number is from 1 to 3, add "I".
            // If number is 4 , add "IV"
            // If number is from 5 to 8, add "V",add "I" for number-5 times
            // If number is 9 add "IX"
            // Mapping...
            // Bytcase       Mapped
            // 1              IVXLCDM                     
            // Other          ivxlcdm     
            int c;
            string rn;
            if (n == 0)
            {
                return "0";
            }
            if (bytCase == 1)
            {
                rn = "IVXLCDM";
            }
            else
            {
                rn = "ivxlcdm";
            }

            c = Math.Abs(n);
            string s = "";
            int f = 1;
            // Find roman Numeral for every spot
            do
            {
                int r = c % 10;
                c = c / 10;
                switch (r)
                {
                    case var @case when 0 <= @case && @case <= 3:
                        {
                            s = s.PadLeft(r + Strings.Len(s), Conversions.ToChar(Strings.Mid(rn, f, 1)));
                            break;
                        }
                    case 4:
                        {
                            s = Strings.Mid(rn, f, 2) + s;
                            break;
                        }
                    case var case1 when 5 <= case1 && case1 <= 8:
                        {
                            s = Strings.Mid(rn, f + 1, 1) + s.PadLeft(r - 5 + Strings.Len(s), Conversions.ToChar(Strings.Mid(rn, f, 1)));
                            break;
                        }
                    case 9:
                        {
                            s = Strings.Mid(rn, f, 1) + Strings.Mid(rn, f + 2, 1) + s;
                            break;
                        }
                }
                f = f + 2;   // next two,we need ten's grade 
            }
            while (!(f > 5));
            // Handle last bit for Thousand
            s = s.PadLeft(c + Strings.Len(s), 'M');

            // if number is negative mention minus sign
            if (n < 0)
            {
                s = "-" + s;
            }

            return s;
        }

        private void sprBusinessActivity_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            var strActivityText = sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text;
            if (strActivityText.Contains("|"))
            {
                sprBusinessActivity_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(strActivityText, "|")[2]);
                sprBusinessActivity_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(strActivityText, "|")[1]);
            }
        }

        private void sprSchET_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChrgbleUS13B.Text = Conversions.ToString(Conversion.Val(sprSchET_Sheet1.Cells[13, 2].Value));
        }

        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            ProjectData.ClearProjectError();
            try
            {
                if (Operators.CompareString(txtPAN.Text, "", false) == 0)
                {
                    Interaction.MsgBox("Enter PAN of the Assessee after that click here.", Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
                    return;
                }
                this.Cursor = System.Windows.Forms.Cursors.WaitCursor;
                Syncfusion.DocIO.DLS.WordDocument doc = new Syncfusion.DocIO.DLS.WordDocument(Application.StartupPath + @"\Report\" + "Acknowledgement20U", Syncfusion.DocIO.FormatType.Docx);
                Syncfusion.DocIO.DLS.BookmarksNavigator bmn = new Syncfusion.DocIO.DLS.BookmarksNavigator(doc);
                Syncfusion.DocIO.DLS.WCharacterFormat wCF = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
                Syncfusion.DocIO.DLS.WCharacterFormat wcf = new Syncfusion.DocIO.DLS.WCharacterFormat(doc);
                wCF.Bold = true;
                wCF.FontSize = 11f;
                wCF.FontName = "Times New Roman";
                bmn.MoveToBookmark("AY");
                bmn.InsertText(Strings.Trim(TPITRMod1.strAY));
                bmn.MoveToBookmark("FY");
                bmn.InsertText(Strings.Trim(TPITRMod1.strAY)).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("ReceivedWithanks");
                bmn.InsertText(Strings.Trim(txtAssesseeName.Text));
                bmn.MoveToBookmark("LastName");
                bmn.InsertText(txtAssesseeName.Text);
                bmn.MoveToBookmark("FormNumber");
                bmn.InsertText("ITR-7U");
                bmn.MoveToBookmark("Status");
                bmn.InsertText(cboStatus.Text);
                bmn.MoveToBookmark("filed_us");
                bmn.InsertText(cboReturnCode.Text);
                bmn.MoveToBookmark("eAckNo");
                bmn.InsertText(txtOrgAckNo.Text);
                bmn.MoveToBookmark("PAN1");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 1, 1));
                bmn.MoveToBookmark("PAN2");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 2, 1));
                bmn.MoveToBookmark("PAN3");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 3, 1));
                bmn.MoveToBookmark("PAN4");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 4, 1));
                bmn.MoveToBookmark("PAN5");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 5, 1));
                bmn.MoveToBookmark("PAN6");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 6, 1));
                bmn.MoveToBookmark("PAN7");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 7, 1));
                bmn.MoveToBookmark("PAN8");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 8, 1));
                bmn.MoveToBookmark("PAN9");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 9, 1));
                bmn.MoveToBookmark("PAN10");
                bmn.InsertText(Strings.Mid(txtPAN.Text, 10, 1));
                bmn.MoveToBookmark("FlatDoorBuilding");
                bmn.InsertText(txtAddress1.Text);
                bmn.MoveToBookmark("NameOfPremises");
                bmn.InsertText(txtAddress2.Text);
                bmn.MoveToBookmark("RoadStreet");
                bmn.InsertText(txtAddress3.Text);
                bmn.MoveToBookmark("AreaLocality");
                bmn.InsertText(txtAddress4.Text);
                bmn.MoveToBookmark("TownCity");
                bmn.InsertText(txtCity.Text);
                bmn.MoveToBookmark("State");
                bmn.InsertText(cboState.Text);
                bmn.MoveToBookmark("Country");
                bmn.InsertText(cboCountry.Text);
                bmn.MoveToBookmark("PIN1");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 1, 1));
                bmn.MoveToBookmark("PIN2");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 2, 1));
                bmn.MoveToBookmark("PIN3");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 3, 1));
                bmn.MoveToBookmark("PIN4");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 4, 1));
                bmn.MoveToBookmark("PIN5");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 5, 1));
                bmn.MoveToBookmark("PIN6");
                bmn.InsertText(Strings.Mid(txtPIN.Text, 6, 1));
                string strIPAddress = "";
                var ips = System.Net.Dns.GetHostEntry(System.Net.Dns.GetHostName()).AddressList;
                foreach (var ip in ips)
                {
                    if (ip.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork)
                    {
                        strIPAddress = ip.ToString();
                    }
                }

                bmn.MoveToBookmark("AckDate");
                bmn.InsertText(mskRetDate.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("IPAddress");
                bmn.InsertText(strIPAddress).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("AckPan");
                bmn.InsertText(txtVerfPAN.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("VerifiedPerson");
                bmn.InsertText(txtFullName.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1b");

                bmn.InsertText(txtITRUTotIncPartBTI.Text).ApplyCharacterFormat(wCF);

                bmn.MoveToBookmark("Ack1b1");
                bmn.InsertText(txtITRUtotInconLastValidRet.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1e");
                bmn.InsertText(Conversions.ToString(Conversion.Val(txtITRUAggTaxLiaRefundNotIssue.Text))).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1f");

                bmn.InsertText(txtITRUAddiTaxLia.Text).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1g");
                bmn.InsertText(Conversions.ToString(Conversion.Val(txtITRUNetAmtPayable.Text))).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1h");
                bmn.InsertText(Conversions.ToString(Conversion.Val(txtITRUTax140B.Text))).ApplyCharacterFormat(wCF);
                bmn.MoveToBookmark("Ack1i");
                bmn.InsertText(txtITRUTaxDue.Text).ApplyCharacterFormat(wCF);
                doc.Save(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR7U_Ack.docx");
                if (chkPDF.Checked == true)
                {
                    TPITRMod1.ConvertPDF(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR7U_Ack");
                }
                else
                {
                    System.Diagnostics.Process.Start(Application.StartupPath + @"\ITRWord\" + txtPAN.Text + Strings.Left(TPITRMod1.strAY, 4).ToString() + "_ITR7U_Ack" + ".docx");
                }

                this.Cursor = System.Windows.Forms.Cursors.Default;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                string strProcName = "frmITR7U - PicNonEReturnAckno_Click";
                ClsError.LogError(ref strProcName);
                ClsError.ReportErrors();
                ProjectData.ClearProjectError();
            }
        }

        private void sprBusinessActivity_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = (FarPoint.Win.Spread.FpSpread)sprBusinessActivity;
        }

        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.blnImportITR == true)
            {
                clsSaveData objSave = new clsSaveData();
                objSave.SaveToDataBase("7");
            }
            else if (System.Windows.Forms.MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question) == System.Windows.Forms.DialogResult.Yes)
            {
                clsSaveData objSave = new clsSaveData();
                objSave.SaveToDataBase("7");
                Interaction.MsgBox("Data Saved Successfully..", Microsoft.VisualBasic.MsgBoxStyle.OkOnly);
            }
        }

        private void txtDonationChargable_TextChanged(object sender, EventArgs e)
        {
            txtAnonymousDonations.Text = Conversions.ToString(Conversion.Val(txtDonationChargable.Text));
        }

        private void sprProjectOrInstDtls_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Column == 1)
                ClassificationCode(Convert.ToInt16(e.Row));
        }
    }
}
