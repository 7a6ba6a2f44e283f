using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_26 : Form
    {
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            if(TPITRMod1.activeSpread == null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // < ---------- PRINT OPTIONS --------->
            object strHeader = "/n /n Assessee Name : " + this.txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 /n /n" + this.ActiveControl.Tag + "/n";
            string strFooter = "";


            string str = TPITRMod1.activeSpread.Name;
            if (str == "sprTDS16AB")
            {

                strFooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotTaxDeductedFrmSal.Text;
            }
            else if (str == "sprTxPayment")
            {
                strFooter = "/fz\"9\"/fb1/rTotal: " + this.txtTotAdvTxAmt.Text;
            }
            else if (str == "sprTDS16A")
            {
                strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtTotAmtClaimed.Text;
            }
            else if (str == "spr80GA")
            {
                strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationA.Text;
            }
            else if (str == "spr80GB")
            {
                if (Conversion.Val(this.txtELgAmtDonationB.Text) <= 0.0)
                {
                    return;
                }
                strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationB.Text;
            }
            else if (str == "spr80GC")
            {
                if (Conversion.Val(this.txtELgAmtDonationC.Text) <= 0.0)
                {
                    return;
                }
                strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationC.Text;
            }
            else if (str == "spr80GD")
            {
                if (Conversion.Val(this.txtELgAmtDonationD.Text) <= 0.0)
                {
                    return;
                }
                strFooter = "/fz\"9\"/fb1/rTotal:" + this.txtELgAmtDonationD.Text;
            }
            else if (str == "sprSchBA")
            {
                if (this.sprSchBA_Sheet1.NonEmptyRowCount <= 0)
                {
                    return;
                }
            }
            else
            {
                return;
            }
            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, Conversions.ToString(strHeader), strFooter);
        }
        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprTDS16A;
        }

        private void sprTDS16AB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprTDS16AB;
        }

        private void mnuPreview_MouseDown(object sender, MouseEventArgs e)
        {
        }

    #region Chapter VIA Events for Excel Sheet ()
        //8. Chapter VIA Events (3)
        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);

            int num4 = this.spr80GB_Sheet1.NonEmptyRowCount - 1;
            int i = 0;
            while (i <= num4)
            {
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), this.spr80GB_Sheet1.Cells[i, 7].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), this.spr80GB_Sheet1.Cells[i, 8].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), this.spr80GB_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), this.spr80GB_Sheet1.Cells[i, 10].Value));
               
                i++;
            }
        }

        private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
                this.spr80GB_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(this.spr80GB_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(this.spr80GB_Sheet1.Cells[e.Row, 8].Value);
        }
        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GB;
        }
        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            
            int num4 = this.spr80GC_Sheet1.NonEmptyRowCount - 1;
            int i = 0;
            while (i <= num4)
            {
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), this.spr80GC_Sheet1.Cells[i, 7].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), this.spr80GC_Sheet1.Cells[i, 8].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), this.spr80GC_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), this.spr80GC_Sheet1.Cells[i, 10].Value));
                
                i++;
            }
        }

        private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
                this.spr80GC_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(this.spr80GC_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(this.spr80GC_Sheet1.Cells[e.Row, 8].Value);
        }
        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GC;
        }
        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            
            int num4 = this.spr80GD_Sheet1.NonEmptyRowCount - 1;
            int i = 0;
            while (i <= num4)
            {
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), this.spr80GD_Sheet1.Cells[i, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), this.spr80GD_Sheet1.Cells[i, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), this.spr80GD_Sheet1.Cells[i, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), this.spr80GD_Sheet1.Cells[i, 10].Value));
                
                i++;
            }
        }

        private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
                this.spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(this.spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(this.spr80GD_Sheet1.Cells[e.Row, 8].Value);
        }
        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80GD;
        }
        #endregion

        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSchBA;
        }

        private void sprTDS16A_CellClick(object sender, FarPoint.Win.Spread.CellClickEventArgs e)
        {
        }

        private void sprDeduction_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprDeduction;
        }

        private void sprTxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprTxPayment;
        }

        #region Validation Link
        //----------------------------Validation Check----------------------------------
        private void Label92_Click(object sender, EventArgs e)
        {
            System.Diagnostics.Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2025-05/CBDT_e-Filing_ITR%201_Validation%20Rules_AY%202025-26_V0.1.pdf#");
        }

        private void btnPrev_Click(object sender, EventArgs e)
        {
            if (this.ITRTab.SelectedIndex > 0)
            {
                this.ITRTab.SelectTab(this.ITRTab.SelectedIndex - 1);
            }
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            if (this.ITRTab.SelectedIndex < ITRTab.TabCount - 1)
            {
                this.ITRTab.SelectTab(this.ITRTab.SelectedIndex + 1);
            }
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
            
        }

        #endregion Validation Link

        #region ITD Web login and Utility

        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = this.mskDOB.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(1);
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = this.strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = this.txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(this.txtFirstName.Text + " " + this.txtMiddleName.Text + " " + this.txtLastName.Text);
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }
        
        private void lblChrome_Click(object sender, EventArgs e)
        {
            BackgroundWorker bwDitLogin = new BackgroundWorker();
            bwDitLogin.DoWork += new DoWorkEventHandler(this.bwDitLogin_DoWork);
            bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            bwDitLogin.RunWorkerAsync();
        }

        private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
        {
            ElvaTec.clsLogin objclsLogin = new ElvaTec.clsLogin();
            objclsLogin.intAssesseeNo = TPITRMod1.intAssesseeNo;
            objclsLogin.strAY = TPITRMod1.strAY;
            objclsLogin.strPAN = this.txtPAN.Text;
            objclsLogin.strPWD = this.strefilingPwd;
            objclsLogin.strXMLFile = TPITRMod1.strITRFile;
            objclsLogin.strWebBrowser = "Chrome";
            objclsLogin.strITR = "ITR-1";
            objclsLogin.strTask = "Upload";
            objclsLogin.DIT_Upload_Return();
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        #endregion

        #region Exempt Income
        private void sprExemptIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprExemptIncome_Sheet1.RowCount++;
            }
        }

        private void sprExemptIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprExemptIncome;
        }
        #endregion Exempt Income

        #region Sal Income
        private void txtSal_TextChanged(object sender, EventArgs e)
        {
            this.txtSalNet.Text = Conversions.ToString(Conversion.Val(this.txtSal.Text) + Conversion.Val(this.txtSalPer.Text) + Conversion.Val(this.txtSalLieu.Text) - Conversion.Val(this.txtSalAllow.Text));
        }

        private void txtSalNet_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(this.txtSalNet.Text) < Conversion.Val(this.txtSal16iaDed.Text))
            {
                this.txtSal16iaDed.Text = Conversions.ToString(Conversion.Val(this.txtSalNet.Text));
            }
            this.txtSalIncome.Text = Conversions.ToString(Conversion.Val(this.txtSalNet.Text) - Conversion.Val(this.txtSal16iaDed.Text) - Conversion.Val(this.txtSal16iiDed.Text) - Conversion.Val(this.txtSal16iiiDed.Text));
        }
        #endregion

        #region TCS Events
        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprTCS_Sheet1.AddRows(this.sprTCS_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtTotalTCS.Text = Conversions.ToString(0.0);
            short num4 = (short)(this.sprTCS_Sheet1.NonEmptyRowCount - 1);
            short i;
            for (i = 0; i <= num4; i = Conversions.ToShort(Operators.AddObject(i, 1)))
            {
                this.txtTotalTCS.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text) + Conversion.Val(this.sprTCS_Sheet1.Cells[i, 5].Value));
            }
            this.txtTCSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text));
        }

        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprTCS;
        }

        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            this.txtTCSPaid.Text = Conversions.ToString(Conversion.Val(this.txtTotalTCS.Text));
        }

        #endregion TCS Events

        #region Return Acknowledgement
        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            AcknowledgementPreview();
        }
        #endregion

        #region TDS 26QC Events
        
        private void sprTDS26QC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS26QC.Text = Conversions.ToString(0.0);
            
            short num4 = (short)(this.sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
            short i = 0;
            while (i <= num4)
            {
                txtTDS26QC.Text = Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(this.sprTDS26QC_Sheet1.Cells[i, 6].Value));

                i = Conversions.ToShort(Operators.AddObject(i, 1));
            }

            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprTDS26QC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprTDS26QC;
        }

        private void sprTDS26QC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprTDS26QC_Sheet1.AddRows(this.sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
            }
        }
        #endregion

        private void sprExemptIncome_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtExemptOth.Text = Conversions.ToString(0.0);
            short num4 = (short)(this.sprExemptIncome_Sheet1.NonEmptyRowCount - 1);
            short i = 0;
            while (i <= num4)
            {
                this.txtExemptOth.Text = Conversions.ToString(Conversion.Val(this.txtExemptOth.Text) + Conversion.Val(this.sprExemptIncome_Sheet1.Cells[i, 2].Value));

                i = Conversions.ToShort(Operators.AddObject(i, 1));
            }
        }

        private void CallDeduction()
        {
            this.txtDeduction.Text = Conversions.ToString(0.0);
            this.txtTotalDeduction.Text = Conversions.ToString(0.0);
            int num4 = this.sprDeduction_Sheet1.NonEmptyRowCount - 1;
            int i = 0;
            while (i <= num4)
            {
                this.txtDeduction.Text = Conversions.ToString(Conversion.Val(this.txtDeduction.Text) + Conversion.Val(this.sprDeduction_Sheet1.Cells[i, 1].Value));
                this.txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(this.txtTotalDeduction.Text) + Conversion.Val(this.sprDeduction_Sheet1.Cells[i, 2].Value));
                i++;
            }
        }

        /// <summary>
        /// Save formatted ITR(XML) to Tax Computation...         
        /// </summary>        
        #region Save Formatted PartB-TI to Computation Sheet

        /// <summary>
        /// Save final data in TaxComputation sheet...        
        /// </summary>
        /// <param name="sender"></param>
        /// <param name="e"></param>
        private void btnSaveToComputation_Click(object sender, EventArgs e)
        { 
            if(TPITRMod1.blnImportITR)
            {                
                clsSaveData objSaveData = new clsSaveData();
                string strITRType = "1";
                objSaveData.SaveToDataBase(Conversions.ToString(strITRType));                
            }
            else
            {
                if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    clsSaveData objSaveData = new clsSaveData();
                    string strITRType = "1";
                    objSaveData.SaveToDataBase(Conversions.ToString(strITRType));
                    Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly, null);
                }
            }  
        }

        #endregion

        #region Salary Allowance
        private void sprSalAllowance_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtSalAllow.Text = Conversions.ToString(0.0);

            short num4 = (short)(this.sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
            short i = 0;
            while (i <= num4)
            {
                this.txtSalAllow.Text = Conversions.ToString(Conversion.Val(this.txtSalAllow.Text) + Conversion.Val(this.sprSalAllowance_Sheet1.Cells[i, 2].Value));

                i = Conversions.ToShort(Operators.AddObject(i, 1));
            }
        }

        #endregion

        #region 80GGA Allowance
        private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.spr80GGA_Sheet1.RowCount++;
            }
        }

        private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txt80GGACash.Text = Conversions.ToString(0.0);
            this.txt80GGADonation.Text = Conversions.ToString(0.0);
            this.txt80GGAEligibleDon.Text = Conversions.ToString(0.0);
            this.txt80GGAOthMode.Text = Conversions.ToString(0.0);

            short num4 = (short)(this.spr80GGA_Sheet1.NonEmptyRowCount - 1);
            short i = 0;
            while (i <= num4)
            {
                this.txt80GGACash.Text = Conversions.ToString(Conversion.Val(this.txt80GGACash.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 7].Value));
                this.txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(this.txt80GGAOthMode.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 8].Value));
                this.txt80GGADonation.Text = Conversions.ToString(Conversion.Val(this.txt80GGADonation.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 9].Value));
                this.txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(this.txt80GGAEligibleDon.Text) + Conversion.Val(this.spr80GGA_Sheet1.Cells[i, 10].Value));                

                i = Conversions.ToShort(Operators.AddObject(i, 1));
            }
        }
        #endregion

        #region Show and Hide Spread while MouseEnter and MouseLeave

        private void sprSalAllowance_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(this.sprSalAllowance);
        }

        private void sprSalAllowance_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(this.sprSalAllowance);
        }

        private void sprSalAllowance_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprSalAllowance;
        }

        private void sprOS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(this.sprOS);
        }

        private void sprOS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(this.sprOS);
        }

        private void sprOS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprOS;
        }

        private void sprExemptIncome_Enter(object sender, EventArgs e)
        {
        }

        private void sprExemptIncome_Leave(object sender, EventArgs e)
        {
        }
        #endregion

        #region Other Income

        private void sprOS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            this.txtOtherIncome.Text = Conversions.ToString(0.0);
            double num4 = default;
            short num2 = (short)(this.sprOS_Sheet1.NonEmptyRowCount - 1);
            short i = 0;
            while (i <= num2)
            {
                num4 = num4 + Conversion.Val(this.sprOS_Sheet1.Cells[i, 2].Value);

                i = Conversions.ToShort(Operators.AddObject(i, 1));
            }
            this.txtOtherIncome.Text = Conversions.ToString( num4 - Conversion.Val(this.txtDed57iia.Text));

        }

        private void sprOS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprOS_Sheet1.RowCount++;
            }
        }
        private void sprSalAllowance_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                this.sprSalAllowance_Sheet1.RowCount++;
            }
        }

        private void spr80GGA_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            this.spr80GGA_Sheet1.Cells[e.Row, 9].Value =
                Conversion.Val(this.spr80GGA_Sheet1.Cells[e.Row, 7].Value) +
                Conversion.Val(this.spr80GGA_Sheet1.Cells[e.Row, 8].Value);
        }
        #endregion
    }
}
