/*
 * Event handlers for an ITR-4 return-entry form. Clicking a grid records it in the shared
 * TPITRMod1.activeSpread field, and the Preview and Print menus later read that field to print the
 * grid with a header and a total footer that depends on the grid. Text-changed handlers recompute
 * derived boxes from other boxes. Because some of them write boxes that have their own handlers
 * here (txtTotal44AD, txtTotalBP, txtSalNet, txtHPAnnu), one edit can ripple through several
 * totals. Grid Change handlers re-sum a column into a textbox, and Advance handlers grow a grid
 * when the user moves past its end. Uploading either opens a separate form or runs the portal
 * login and upload on a BackgroundWorker.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
    public partial class frmITR4U_24 : Form
    {

        /// <summary>
        /// Prints the grid last recorded in TPITRMod1.activeSpread. A grid becomes active only
        /// after a MouseDown on it, so the user must click a sheet before choosing this menu.
        /// </summary>
        private void mnuPreview_Click(object sender, EventArgs e)
        {
            // Footer keeps its default null unless a case sets it, so the sprSchBA case passes
            // PrintSpreadSheet no footer text.
            string Footer = default;
            if (TPITRMod1.activeSpread is null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // The header joins the assessee name, the assessment year and ActiveControl.Tag. Tag
            // is an object, so the late-bound Operators.AddObject is used to concatenate it. The
            // "/n" sequences are passed through unchanged for PrintSpreadSheet to interpret.
            string strHead = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-4S /n /n", ActiveControl.Tag), "/n"));

            // Matching is by the control's Name. A grid that can become active but has no case,
            // such as sprTDS26QC or sprExemptIncome, matches nothing, so the menu does nothing for
            // it.
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprTDSOnSalary":
                    {
                        // The footer appends the form's running total to fixed formatting codes.
                        // For example, txtTotTaxDeductedFrmSal holding "12500" gives a footer
                        // ending in "Total: 12500".
                        Footer = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "sprTaxPayment":
                    {
                        Footer = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "sprTDSOnOthThanSal":
                    {
                        Footer = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "sprTCS":
                    {
                        Footer = "/fz\"9\"/fb1/rTotal:" + txtTCSTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "spr80GA":
                    {
                        Footer = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "spr80GB":
                    {
                        // Val returns 0 for empty or non-numeric text, so the 80G B, C and D grids
                        // print only when their eligible amount is positive. The 80G A grid prints
                        // regardless.
                        if (Conversion.Val(txtELgAmtDonationB.Text) > 0d)
                        {
                            Footer = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(txtELgAmtDonationC.Text) > 0d)
                        {
                            Footer = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(txtELgAmtDonationD.Text) > 0d)
                        {
                            Footer = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        {
                            // The Schedule BA grid prints only when it has at least one non-empty
                            // row.
                            if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                            }

                            break;
                        }
                    }
            }
        }

        /// <summary>
        /// Builds the same header and footers and calls PrintSpreadSheet with the same arguments as
        /// mnuPreview_Click. When a grid is added to one switch, the other must be updated to
        /// match.
        /// </summary>
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            string Footer = default;
            if (TPITRMod1.activeSpread is null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            string strHead = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-4S /n /n", ActiveControl.Tag), "/n"));

            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprTDSOnSalary":
                    {
                        Footer = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "sprTaxPayment":
                    {
                        Footer = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "sprTDSOnOthThanSal":
                    {
                        Footer = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "sprTCS":
                    {
                        Footer = "/fz\"9\"/fb1/rTotal:" + txtTCSTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "spr80GA":
                    {
                        Footer = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        break;
                    }

                case "spr80GB":
                    {
                        if (Conversion.Val(txtELgAmtDonationB.Text) > 0d)
                        {
                            Footer = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        }

                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(txtELgAmtDonationC.Text) > 0d)
                        {
                            Footer = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        }

                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(txtELgAmtDonationD.Text) > 0d)
                        {
                            Footer = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                            TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                        }

                        break;
                    }

                case "sprSchBA":
                    {
                        {
                            if (sprSchBA_Sheet1.NonEmptyRowCount > 0)
                            {
                                TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strHead, Footer);
                            }

                            break;
                        }
                    }
            }
        }

        /// <summary>
        /// Each MouseDown handler records its grid as the one the Preview and Print menus act on.
        /// </summary>
        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }

        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        private void sprTaxPayment_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTaxPayment;
        }

        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void sprTDSOnSalary_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDSOnSalary;
        }

        /// <summary>
        /// Hands the address string to Process.Start, which opens it with the system's default
        /// handler.
        /// </summary>
        private void Label49_Click(object sender, EventArgs e)
        {
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2024-04/CBDT_e-Filing_ITR%204_Validation%20Rules_AY%202024-25_V1.0.pdf#");
        }

        /// <summary>
        /// The checkbox chooses the route. When it is checked, the shared upload form instance is
        /// shown and raised. Otherwise the portal login and upload run off the UI thread, and each
        /// click creates and starts its own BackgroundWorker.
        /// </summary>
        private void PicUploadReturn_Click(object sender, EventArgs e)
        {
            if (ChkuploadITR.Checked)
            {
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.Show();
                ElveTra.My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            }
            else
            {
                var bwDitLogin = new BackgroundWorker();
                bwDitLogin.DoWork += new DoWorkEventHandler(bwDitLogin_DoWork);
                bwDitLogin.RunWorkerCompleted += new RunWorkerCompletedEventHandler(bwDitLogin_RunWorkerCompleted);
                bwDitLogin.RunWorkerAsync();
            }
        }

        /// <summary>
        /// The tooltip text is assigned when the mouse enters, not when the form loads.
        /// </summary>
        private void picValidateJson_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(picValidateJson, "Validate Json File with Json Validator [F7]");
        }

        private void PicNonEReturnAckno_MouseEnter(object sender, EventArgs e)
        {
            ToolTip1.SetToolTip(PicNonEReturnAckno, "Generate Non e-Return Acknowledgement [F5]");
        }

        /// <summary>
        /// Opens the address with Process.Start through the system's default handler.
        /// </summary>
        private void lblDSCUseManual_Click(object sender, EventArgs e)
        {
            Process.Start("http://incometaxindiaefiling.gov.in/eFiling/Portal/StaticPDF/DSC_Management_Utility_User_Manual.pdf");
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Income from the heavy-vehicles box minus the interest box. For example, 50000 - 8000
        /// writes "42000" into txtTotal44AE.
        /// </summary>
        private void txtSalaryInterestPaid_TextChanged(object sender, EventArgs e)
        {
            txtTotal44AE.Text = Conversions.ToString(Conversion.Val(txtPIncFrmHVehicles.Text) - Conversion.Val(txtSalaryInterestPaid.Text));
        }

        /// <summary>
        /// Business total = 44AD total + 44ADA + 44AE total. The same sum is computed in
        /// txtTotal44AD_TextChanged, so a change to either part refreshes txtTotalBP.
        /// </summary>
        private void txtTotal44AE_TextChanged(object sender, EventArgs e)
        {
            txtTotalBP.Text = Conversions.ToString(Conversion.Val(txtTotal44AD.Text) + Conversion.Val(txt44ADA.Text) + Conversion.Val(txtTotal44AE.Text));
        }

        /// <summary>
        /// Copies the date of birth, the fixed ITR number 4, the stored e-filing password, the PAN
        /// and the name into labels on the shared browser form before showing it. Strings.Trim
        /// removes only the outer spaces, so an empty middle name leaves two spaces between the
        /// first and last names.
        /// </summary>
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(4);
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            ElveTra.My.MyProject.Forms.frmWebBrowser.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
            ElveTra.My.MyProject.Forms.frmWebBrowser.Show();
            ElveTra.My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        /// <summary>
        /// Runs on the BackgroundWorker's thread. It fills a clsLogin object with the assessee
        /// number, year, PAN, password and ITR file path from TPITRMod1, plus fixed browser, form
        /// and task strings, then calls DIT_Upload_Return.
        /// </summary>
        private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
        {
            var frmCaptcha2 = new ElvaTec.clsLogin();
            frmCaptcha2.intAssesseeNo = TPITRMod1.intAssesseeNo;
            frmCaptcha2.strAY = TPITRMod1.strAY;
            frmCaptcha2.strPAN = txtPAN.Text;
            frmCaptcha2.strPWD = strefilingPwd;
            frmCaptcha2.strXMLFile = TPITRMod1.strITRFile;
            frmCaptcha2.strWebBrowser = "Chrome";
            frmCaptcha2.strITR = "ITR-4";
            frmCaptcha2.strTask = "Upload";
            frmCaptcha2.DIT_Upload_Return();
        }

        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        /// <summary>
        /// Adds the two turnover boxes. For example, 300000 + 200000 writes "500000" into
        /// txtTotal44AD, which in turn drives txtTotal44AD_TextChanged.
        /// </summary>
        private void txtGTO6Per_TextChanged(object sender, EventArgs e)
        {
            txtTotal44AD.Text = Conversions.ToString(Conversion.Val(txtGTO6Per.Text) + Conversion.Val(txtGTO8Per.Text));
        }

        /// <summary>
        /// Recomputes the same three-part business total as txtTotal44AE_TextChanged.
        /// </summary>
        private void txtTotal44AD_TextChanged(object sender, EventArgs e)
        {
            txtTotalBP.Text = Conversions.ToString(Conversion.Val(txtTotal44AD.Text) + Conversion.Val(txt44ADA.Text) + Conversion.Val(txtTotal44AE.Text));
        }

        private void txtTotalBP_TextChanged(object sender, EventArgs e)
        {
            // Val reads leading digits and stops at the first character it cannot parse, so
            // "1,200" becomes 1. The business income box receives this normalised number, not the
            // raw text.
            txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtTotalBP.Text));
        }

        private void txtSal_TextChanged(object sender, EventArgs e)
        {
            // Net salary = salary + perquisites + profits in lieu + the two section 89A notified
            // amounts - allowances - 89A relief. For example, 600000 + 20000 + 0 + 0 + 0 - 15000 -
            // 0 = 605000.
            txtSalNet.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(txtSalOthNotified89A.Text) - Conversion.Val(txtSalAllow.Text) - Conversion.Val(txtIncreliefus89A.Text));
        }

        private void txtSalNet_TextChanged(object sender, EventArgs e)
        {
            // The three section 16 boxes are summed into txtDeductionUs16 and also subtracted
            // individually from net salary. Both results refresh only when txtSalNet changes, not
            // when a deduction box alone changes.
            txtDeductionUs16.Text = Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text));
            txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text) - Conversion.Val(txtSal16iaDed.Text) - Conversion.Val(txtSal16iiDed.Text) - Conversion.Val(txtSal16iiiDed.Text));
        }

        private void txtHPRent_TextChanged(object sender, EventArgs e)
        {
            // Annual value = rent received - municipal tax. For example, 120000 - 20000 = 100000.
            txtHPAnnu.Text = Conversions.ToString(Conversion.Val(txtHPRent.Text) - Conversion.Val(txtHPMuncipal.Text));
        }

        private void txtHPAnnu_TextChanged(object sender, EventArgs e)
        {
            // The 30% deduction is rounded with Math.Round, which sends exact .5 midpoints to the
            // even integer. It is written first and read back, so the house income below uses the
            // rounded figure. For example, an annual value of 100000 gives 30000, and with
            // interest 20000 and unrealised rent 0 the house income is 50000.
            txtHP30.Text = Conversions.ToString(Math.Round(Conversion.Val(txtHPAnnu.Text) * 0.3d));
            txtHouseIncome.Text = Conversions.ToString(Conversion.Val(txtHPAnnu.Text) - Conversion.Val(txtHP30.Text) - Conversion.Val(txtHpInterest.Text) + Conversion.Val(txtHPUnrealiseRent.Text));
        }

        private void txtITRUAck_TextChanged(object sender, EventArgs e)
        {
            // The acknowledgement number and the date from the ITR-U boxes are copied to the
            // original-return boxes whenever the number changes. Editing only the date does not
            // copy it.
            txtAcknowNo.Text = txtITRUAck.Text;
            txtRetDate.Text = mskITRUDate.Text;
        }

        private void txtFinPartner_TextChanged(object sender, EventArgs e)
        {
            // Total of capital and liabilities = partner capital + secured loans + unsecured loans
            // + advances + sundry creditors + other liabilities.
            txtFinTotCapi.Text = Conversions.ToString(Conversion.Val(txtFinPartner.Text) + Conversion.Val(txtFinSecured.Text) + Conversion.Val(txtFinUnsecured.Text) + Conversion.Val(txtFinAdvance.Text) + Conversion.Val(txtFinSundryCre.Text) + Conversion.Val(txtFinLia.Text));
        }

        private void txtFinFixed_TextChanged(object sender, EventArgs e)
        {
            // Total assets = fixed assets + inventory + debtors + bank balance + cash + loans +
            // other assets.
            txtFinTotAsset.Text = Conversions.ToString(Conversion.Val(txtFinFixed.Text) + Conversion.Val(txtFinInventory.Text) + Conversion.Val(txtFinDebtors.Text) + Conversion.Val(txtFinBankBalance.Text) + Conversion.Val(txtFinCash.Text) + Conversion.Val(txtFinLoans.Text) + Conversion.Val(txtFinOtherAsset.Text));
        }

        /// <summary>
        /// Entering a grid enlarges it through TPITRMod1, and leaving it restores its size.
        /// </summary>
        private void sprTCS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTCS);
        }

        private void sprTDSOnOthThanSal_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDSOnOthThanSal);
        }

        private void sprTDSOnOthThanSal_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDSOnOthThanSal);
        }

        private void sprTDSOnOthThanSal_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDSOnOthThanSal;
        }

        /// <summary>
        /// AdvanceNext is true when the user moves forward past the grid's end. One row is appended
        /// so entry can continue.
        /// </summary>
        private void sprExemptIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprExemptIncome_Sheet1;
                withBlock.RowCount += 1;
            }
        }

        /// <summary>
        /// The box is reset to 0 and then accumulated row by row in its own Text, over column 2 of
        /// the rows below NonEmptyRowCount. With no data, loopTo is -1, the loop is skipped and the
        /// box stays "0".
        /// </summary>
        private void sprExemptIncome_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptOth.Text = Conversions.ToString(0);
            short iCtr;
            var loopTo = (short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1);
            for (iCtr = 0; iCtr <= loopTo; iCtr = (short)(iCtr + 1))
                txtExemptOth.Text = Conversions.ToString(Conversion.Val(txtExemptOth.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[iCtr, 2].Value)));
        }

        /// <summary>
        /// Sums column 5 of the 26QC grid, as in sprExemptIncome_Change.
        /// </summary>
        private void sprTDS26QC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS26QC.Text = Conversions.ToString(0);
            short iCtr;
            var loopTo = (short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1);
            for (iCtr = 0; iCtr <= loopTo; iCtr = (short)(iCtr + 1))
                txtTDS26QC.Text = Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[iCtr, 5].Value)));
            // Total TDS = TDS on salary + TDS other than salary + the 26QC total just computed.
            // This line must run after the loop.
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
                // Instead of raising RowCount, this inserts one row at index NonEmptyRowCount,
                // directly after the last row that holds data.
                sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void btnBussMaster_Click(object sender, EventArgs e)
        {
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.Show();
            ElveTra.My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

        /// <summary>
        /// Resets both boxes and re-sums them from columns 1 and 2 of the deduction grid, in the
        /// same pass over rows 0 to NonEmptyRowCount - 1.
        /// </summary>
        private void CallDeduction()
        {
            txtDeduction.Text = Conversions.ToString(0);
            txtTotalDeduction.Text = Conversions.ToString(0);
            int iCtr;
            var loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (iCtr = 0; iCtr <= loopTo; iCtr++)
            {
                txtDeduction.Text = Conversions.ToString(Conversion.Val(txtDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[iCtr, 1].Value)));
                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprDeduction_Sheet1.Cells[iCtr, 2].Value)));
            }
        }

        /// <summary>
        /// The GST total is the sum of column 1 over the filled rows, starting from 0.
        /// </summary>
        private void sprGST_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtGSTTot.Text = Conversions.ToString(0);
            short iCtr;
            var loopTo = (short)(sprGST_Sheet1.NonEmptyRowCount - 1);
            for (iCtr = 0; iCtr <= loopTo; iCtr = (short)(iCtr + 1))
                txtGSTTot.Text = Conversions.ToString(Conversion.Val(txtGSTTot.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprGST_Sheet1.Cells[iCtr, 1].Value)));
        }

        private void sprGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprGST_Sheet1;
                withBlock.RowCount += 1;
            }
        }

        /// <summary>
        /// An imported ITR saves at once, with no prompt or message. Otherwise the user must
        /// confirm with Yes before existing computation data is replaced, and a success message
        /// follows. In both branches SaveToDataBase receives "4".
        /// </summary>
        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.blnImportITR)
            {
                var frmNew = new clsSaveData();
                frmNew.SaveToDataBase("4");
            }
            else if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                var frmNew = new clsSaveData();
                frmNew.SaveToDataBase("4");
                Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly);
            }
        }

        private void sprTDS26QC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // On each edit, column 8 of the edited row = column 3 + column 4 - column 5. For
            // example, 10000 + 0 - 1000 = 9000. Column 5 is also the column that sprTDS26QC_Change
            // totals.
            sprTDS26QC_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[e.Row, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[e.Row, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[e.Row, 5].Value));
        }

        private void sprSalAllowance_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // The allowance total written here is one of the amounts txtSal_TextChanged subtracts
            // when computing net salary.
            txtSalAllow.Text = Conversions.ToString(0);
            short iCtr;
            var loopTo = (short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1);
            for (iCtr = 0; iCtr <= loopTo; iCtr = (short)(iCtr + 1))
                txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[iCtr, 2].Value)));
        }

        private void sprOS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                var withBlock = sprOS_Sheet1;
                withBlock.RowCount += 1;
            }
        }

        /// <summary>
        /// Other-source income = the sum of column 2 - the 57(iia) deduction - 89A relief. It is
        /// accumulated in a local double and written once. For example, rows of 40000 and 10000
        /// with deduction 15000 and relief 0 give 35000.
        /// </summary>
        private void sprOS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOtherIncom.Text = Conversions.ToString(0);
            double Total = 0;
            short iCtr;
            var loopTo = (short)(sprOS_Sheet1.NonEmptyRowCount - 1);
            for (iCtr = 0; iCtr <= loopTo; iCtr = (short)(iCtr + 1))
                Total = Total + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[iCtr, 2].Value));
            txtOtherIncom.Text = Conversions.ToString(Total - Conversion.Val(txtDed57iia.Text) - Conversion.Val(txtIncreliefus89AOS.Text));
        }

        /// <summary>
        /// Enlarges the salary allowance grid on entry, and the Leave handler restores it.
        /// </summary>
        private void sprSalAllowance_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSalAllowance);
        }

        private void sprSalAllowance_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSalAllowance);
        }

        /// <summary>
        /// Enlarges the other-sources grid on entry, and the Leave handler restores it.
        /// </summary>
        private void sprOS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOS);
        }

        private void sprOS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOS);
        }

        /// <summary>
        /// Enlarges the exempt-income grid on entry through TPITRMod1.MaximiseSpread.
        /// </summary>
        private void sprExemptIncome_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprExemptIncome);
        }
    }
}
