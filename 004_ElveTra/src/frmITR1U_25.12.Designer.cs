using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR1U_25 : System.Windows.Forms.Form
    {
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            string EndOfPageSep;
            string aa = "";
            if (TPITRMod1.activeSpread is object)
            {
            }
            else
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            EndOfPageSep = "/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 /n /n" + ActiveControl.Tag + "/n";
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprTxPayment":
                    {
                        aa = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, EndOfPageSep, aa);
                        break;
                    }

                case "sprTDS16A":
                    {
                        aa = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, EndOfPageSep, aa);
                        break;
                    }

                case "sprTDS16AB":
                    {
                        aa = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, EndOfPageSep, aa);
                        break;
                    }

                case "spr80GA":
                    {
                        aa = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, EndOfPageSep, aa);
                        break;
                    }

                case "spr80GB":
                    {
                        if (Conversion.Val(txtELgAmtDonationB.Text) > 0)
                        {
                            aa = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, EndOfPageSep, aa);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(txtELgAmtDonationC.Text) > 0)
                        {
                            aa = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, EndOfPageSep, aa);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(txtELgAmtDonationD.Text) > 0)
                        {
                            aa = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, EndOfPageSep, aa);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                        {
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, EndOfPageSep, aa);
                        }

                        break;
                    }

            }
        }
        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }
        private void sprTDS16AB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16AB;
        }
        private void mnuPreview_MouseDown(object sender, MouseEventArgs e)
        {
        }

        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);

            for (int i = 0, loopTo = spr80GB_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[i, 7].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[i, 8].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[i, 10].Value));
            }
        }

        private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GB_Sheet1.Cells[e.Row, 8].Value));
        }

        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);

            for (int i = 0, loopTo = spr80GC_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[i, 7].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[i, 8].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[i, 10].Value));
            }
        }

        private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GC_Sheet1.Cells[e.Row, 8].Value));
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);

            for (int i = 0, loopTo = spr80GD_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[i, 10].Value));
            }
        }

        private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GD_Sheet1.Cells[e.Row, 8].Value));
        }

        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }
        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }
        private void sprTDS16A_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
        }
        private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduction;
        }
        private void sprTxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTxPayment;
        }
        private void Label92_Click(object sender, EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2025-05/CBDT_e-Filing_ITR%201_Validation%20Rules_AY%202025-26_V0.1.pdf#");
        }
        private void btnPrev_Click(object sender, EventArgs e)
        {
            if (ITRTab.SelectedIndex > 0)
            {
                ITRTab.SelectTab(checked(ITRTab.SelectedIndex - 1));
            }
        }
        private void btnNext_Click(object sender, EventArgs e)
        {
            if (ITRTab.SelectedIndex < checked(ITRTab.TabCount - 1))
            {
                ITRTab.SelectTab(checked(ITRTab.SelectedIndex + 1));
            }
        }
        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(1);
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }
        private void lblChrome_Click(object sender, EventArgs e)
        {
            System.ComponentModel.BackgroundWorker bwDitLogin = new System.ComponentModel.BackgroundWorker();
            bwDitLogin.DoWork += bwDitLogin_DoWork;
            bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            bwDitLogin.RunWorkerAsync();
        }

        private void bwDitLogin_DoWork(object sender, System.ComponentModel.DoWorkEventArgs e)
        {
            var P_clsLogin = new ElvaTec.clsLogin()
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = txtPAN.Text,
                strPWD = strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-1",
                strTask = "Upload"
            };
            P_clsLogin.DIT_Upload_Return();
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, System.ComponentModel.RunWorkerCompletedEventArgs e)
        {
        }
        private void sprExemptIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprExemptIncome_Sheet1.RowCount = checked(sprExemptIncome_Sheet1.RowCount + 1);
            }
        }
        private void sprExemptIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprExemptIncome;
        }

        private void txtSal_TextChanged(object sender, EventArgs e)
        {
            txtSalNet.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(txtSalOthNotified89A.Text) - Conversion.Val(txtSalAllow.Text) - Conversion.Val(txtIncreliefus89A.Text));
        }
        private void txtSalNet_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtSalNet.Text) < Conversion.Val(txtSal16iaDed.Text))
            {
                txtSal16iaDed.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text));
            }

            txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text) - Conversion.Val(txtSal16iaDed.Text) - Conversion.Val(txtSal16iiDed.Text) - Conversion.Val(txtSal16iiiDed.Text));
        }
        private void txtHPRent_TextChanged(object sender, EventArgs e)
        {
            txtHPAnnu.Text = Conversions.ToString(Conversion.Val(txtHPRent.Text) - Conversion.Val(txtHPMuncipal.Text));
        }
        private void txtHPAnnu_TextChanged(object sender, EventArgs e)
        {
            txtHP30.Text = Conversions.ToString(Math.Round(Conversion.Val(txtHPAnnu.Text) * 0.3));
            txtHouseIncome.Text = Conversions.ToString(Conversion.Val(txtHPAnnu.Text) - Conversion.Val(txtHP30.Text) - Conversion.Val(txtHpInterest.Text) + Conversion.Val(txtHPUnrealiseRent.Text));
        }
        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
            }
        }
        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTCS.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = checked((short)(sprTCS_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i = checked((short)unchecked(i + 1)))
                txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTCS_Sheet1.Cells[i, 5].Value)));
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }
        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            AcknowledgementPreview();
        }
        private void sprTDS26QC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS26QC.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = checked((short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i = checked((short)unchecked(i + 1)))
                txtTDS26QC.Text = Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[i, 6].Value)));
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprTDS26QC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QC;
        }

        private void sprTDS26QC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
            }
        }
        private void sprExemptIncome_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptOth.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = checked((short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i = checked((short)unchecked(i + 1)))
                txtExemptOth.Text = Conversions.ToString(Conversion.Val(txtExemptOth.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[i, 2].Value)));
        }
        private void CallDeduction()
        {
            txtDeduction.Text = Conversions.ToString(0);
            txtTotalDeduction.Text = Conversions.ToString(0);

            for (int i = 0, loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1; i <= loopTo; i++)
            {
                txtDeduction.Text = Conversions.ToString(Conversion.Val(txtDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 1].Value)));
                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[i, 2].Value)));
            }
        }
        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.blnImportITR)
            {
                var objclsSaveData = new clsSaveData();
                objclsSaveData.SaveToDataBase("1");
                return;
            }
            if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                var objclsSaveData = new clsSaveData();
                objclsSaveData.SaveToDataBase("1");
                Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly);
            }
        }
        private void sprSalAllowance_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSalAllow.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = checked((short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i = checked((short)unchecked(i + 1)))
                txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[i, 2].Value)));
        }

        private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGA_Sheet1.RowCount = checked(spr80GGA_Sheet1.RowCount + 1);
            }
        }

        private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGACash.Text = Conversions.ToString(0);
            txt80GGADonation.Text = Conversions.ToString(0);
            txt80GGAEligibleDon.Text = Conversions.ToString(0);
            txt80GGAOthMode.Text = Conversions.ToString(0);

            for (short i = 0, loopTo = checked((short)(spr80GGA_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i = checked((short)unchecked(i + 1)))
            {
                txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 7].Value)));
                txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 8].Value)));
                txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 9].Value)));
                txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGA_Sheet1.Cells[i, 10].Value)));
            }
        }

        private void sprSalAllowance_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSalAllowance);
        }

        private void sprSalAllowance_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSalAllowance);
        }

        private void sprSalAllowance_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSalAllowance;
        }

        private void sprOS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOS);
        }

        private void sprOS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOS);
        }

        private void sprOS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOS;
        }
        private void sprExemptIncome_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprExemptIncome);
        }

        private void sprExemptIncome_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprExemptIncome);
        }
    }
}
