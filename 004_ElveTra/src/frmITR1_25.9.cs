/*
 * Keeps the ITR-1 form's derived figures in step with its grids and text boxes, and routes
 * printing, tab navigation and e-filing login. Each grid's MouseDown handler stores that grid in
 * the shared TPITRMod1.activeSpread, and mnuPrint_Click reads it to pick a header total and print
 * through TPITRMod1.PrintSpreadSheet, so a grid must be clicked before printing. Grid Change
 * handlers reset their total boxes to zero and add up every non-empty row again. TextChanged
 * handlers form chains: writing one box's Text fires the next box's handler, so salary and
 * house-property figures cascade without further calls.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ElveTra.My;

namespace ElveTra
{
    public partial class frmITR1_25 : Form
    {
        /// <summary>
        /// Prints whichever grid was last clicked, with a footer naming the assessee, assessment
        /// year and return type, and a header built from format codes plus the matching total box.
        /// </summary>
        private void mnuPrint_Click(object sender, EventArgs e)
        {
            string strHeaderPrint = null;

            // Stays null until some grid's MouseDown handler has run, so printing first asks the
            // user to click a sheet.
            if (TPITRMod1.activeSpread is null)
            {
                MessageBox.Show("Click on sheet after that Click here.");
                return;
            }

            // ActiveControl.Tag is an object, so the footer is joined with Operators.AddObject and
            // then turned back into a string.
            string strFooterPrint = Conversions.ToString(Operators.AddObject(Operators.AddObject("/n /n Assessee Name : " + txtFullName.Text + "/n /n A. Y.  : " + TPITRMod1.strAY + "/n /n Return of Income : ITR-1 /n /n", ActiveControl.Tag), "/n"));
            // A null Name becomes an empty string and matches no case. Grids not listed here, such
            // as sprDeduction, sprTCS or sprOS, fall through and nothing is printed.
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                case "sprTxPayment":
                    {
                        strHeaderPrint = "/fz\"9\"/fb1/rTotal: " + txtTotAdvTxAmt.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFooterPrint, strHeaderPrint);
                        break;
                    }

                case "sprTDS16A":
                    {
                        strHeaderPrint = "/fz\"9\"/fb1/rTotal:" + txtTotAmtClaimed.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFooterPrint, strHeaderPrint);
                        break;
                    }

                case "spr80GA":
                    {
                        strHeaderPrint = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationA.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFooterPrint, strHeaderPrint);
                        break;
                    }

                case "spr80GB":
                    {
                        // Prints only when the eligible total is above zero. Val of an empty or
                        // non-numeric box gives 0, so such a box also skips printing.
                        if (Conversion.Val(txtELgAmtDonationB.Text) <= 0)
                            break;
                        strHeaderPrint = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationB.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFooterPrint, strHeaderPrint);
                        break;
                    }

                case "spr80GC":
                    {
                        if (Conversion.Val(txtELgAmtDonationC.Text) <= 0)
                            break;
                        strHeaderPrint = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationC.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFooterPrint, strHeaderPrint);
                        break;
                    }

                case "spr80GD":
                    {
                        if (Conversion.Val(txtELgAmtDonationD.Text) <= 0)
                            break;
                        strHeaderPrint = "/fz\"9\"/fb1/rTotal:" + txtELgAmtDonationD.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFooterPrint, strHeaderPrint);
                        break;
                    }

                case "sprTDS16AB":
                    {
                        strHeaderPrint = "/fz\"9\"/fb1/rTotal: " + txtTotTaxDeductedFrmSal.Text;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFooterPrint, strHeaderPrint);
                        break;
                    }

                case "sprSchBA":
                    {
                        // This grid is printed only if it has at least one non-empty row, and
                        // strHeaderPrint is still null here, so no total header is passed.
                        if (sprSchBA_Sheet1.NonEmptyRowCount <= 0)
                            break;
                        TPITRMod1.PrintSpreadSheet(TPITRMod1.activeSpread, strFooterPrint, strHeaderPrint);
                        break;
                    }
            }
        }

        /// <summary>
        /// The MouseDown handlers in this file only record their grid as the print target; they
        /// change no data.
        /// </summary>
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

        /// <summary>
        /// Recomputes the four 80G-B totals from scratch. Column 7 feeds cash, 8 other modes, 9 the
        /// donation total and 10 the eligible amount. Only rows 0 to NonEmptyRowCount-1 are read,
        /// and an empty sheet leaves all four at 0.
        /// </summary>
        private void spr80GB_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            {
                var withBlock = spr80GB_Sheet1;
                for (int i = 0, loopTo = checked(withBlock.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    // The running text goes through Val and the raw cell value is added with
                    // Operators.AddObject. For example, cash cells 500 and 1000 give "500", then
                    // "1500".
                    txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), withBlock.Cells[i, 7].Value));
                    txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), withBlock.Cells[i, 8].Value));
                    txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), withBlock.Cells[i, 9].Value));
                    txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), withBlock.Cells[i, 10].Value));
                }
            }
        }

        /// <summary>
        /// Keeps column 9 of the edited row equal to column 7 plus column 8. For example, 200 cash
        /// and 300 other gives 500. Change then adds column 9 into txtAmtDonationB.
        /// </summary>
        private void spr80GB_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            {
                var withBlock = spr80GB_Sheet1;
                withBlock.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 8].Value));
            }
        }

        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }

        /// <summary>
        /// Same summing as the 80G-B grid, writing into the C-section boxes.
        /// </summary>
        private void spr80GC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            {
                var withBlock = spr80GC_Sheet1;
                for (int i = 0, loopTo = checked(withBlock.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), withBlock.Cells[i, 7].Value));
                    txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), withBlock.Cells[i, 8].Value));
                    txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), withBlock.Cells[i, 9].Value));
                    txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), withBlock.Cells[i, 10].Value));
                }
            }
        }

        /// <summary>
        /// Column 9 of the edited C-row becomes Val(column 7) + Val(column 8); empty cells count as
        /// 0.
        /// </summary>
        private void spr80GC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            {
                var withBlock = spr80GC_Sheet1;
                withBlock.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 8].Value));
            }
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }

        /// <summary>
        /// Same summing as the 80G-B grid, writing into the D-section boxes, whose cash box is
        /// txtCashDonationd.
        /// </summary>
        private void spr80GD_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            {
                var withBlock = spr80GD_Sheet1;
                for (int i = 0, loopTo = checked(withBlock.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), withBlock.Cells[i, 7].Value));
                    txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), withBlock.Cells[i, 8].Value));
                    txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), withBlock.Cells[i, 9].Value));
                    txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), withBlock.Cells[i, 10].Value));
                }
            }
        }

        /// <summary>
        /// Column 9 of the edited D-row becomes the sum of its columns 7 and 8.
        /// </summary>
        private void spr80GD_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            {
                var withBlock = spr80GD_Sheet1;
                withBlock.Cells[e.Row, 9].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 7].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[e.Row, 8].Value));
            }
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
            // Opens the published ITR-1 validation rules PDF through the shell's default handler
            // for the link.
            Process.Start("https://www.incometax.gov.in/iec/foportal/sites/default/files/2025-05/CBDT_e-Filing_ITR%201_Validation%20Rules_AY%202025-26_V0.1.pdf#");
        }

        private void btnPrev_Click(object sender, EventArgs e)
        {
            // Stops at the first tab, so SelectTab is never given -1.
            if (ITRTab.SelectedIndex > 0)
            {
                ITRTab.SelectTab(checked(ITRTab.SelectedIndex - 1));
            }
        }

        private void btnNext_Click(object sender, EventArgs e)
        {
            // Stops at the last tab, so the index never passes TabCount - 1.
            if (ITRTab.SelectedIndex < checked(ITRTab.TabCount - 1))
            {
                ITRTab.SelectTab(checked(ITRTab.SelectedIndex + 1));
            }
        }

        private void PicDSC_Click(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Fills the shared default instance of frmWebBrowser with login details and shows it. The
        /// ITR label gets "1", the user ID is the PAN, and the password comes from strefilingPwd.
        /// </summary>
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            {
                var withBlock = My.MyProject.Forms.frmWebBrowser;
                withBlock.lblDOB.Text = mskDOB.Text;
                withBlock.lblITR.Text = Conversions.ToString(1);
                withBlock.lblPWD.Text = strefilingPwd;
                withBlock.lblUseID.Text = txtPAN.Text;
                // Trim removes only the outer spaces. A missing middle name leaves two spaces
                // inside, for example "A" "" "B" gives "A  B".
                withBlock.lblName.Text = Strings.Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text);
                withBlock.Show();
                withBlock.BringToFront();
            }
        }

        private void lblChrome_Click(object sender, EventArgs e)
        {
            // Each click creates a new worker, so repeated clicks start separate uploads that run
            // at the same time.
            var bwDitLogin = new BackgroundWorker();
            bwDitLogin.DoWork += bwDitLogin_DoWork;
            bwDitLogin.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            bwDitLogin.RunWorkerAsync();
        }

        /// <summary>
        /// Runs on a worker thread. It builds a clsLogin from the assessee number, assessment year,
        /// PAN, stored password and the ITR file path, set for a Chrome upload of ITR-1, and then
        /// starts the upload.
        /// </summary>
        private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
        {
            var objlogin = new ElvaTec.clsLogin()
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
            objlogin.DIT_Upload_Return();
        }

        /// <summary>
        /// Nothing is done on completion, so the form receives no result from the upload.
        /// </summary>
        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }
        private void sprExemptIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // AdvanceNext is set when the user moves forward past the grid's last cell. Growing
            // RowCount by one then appends a blank row at the bottom.
            if (e.AdvanceNext)
            {
                sprExemptIncome_Sheet1.RowCount += 1;
            }
        }
        private void sprExemptIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprExemptIncome;
        }
        private void txtSal_TextChanged(object sender, EventArgs e)
        {
            // Net salary = salary + perquisites + profits in lieu + both 89A notified amounts −
            // exempt allowances − 89A relief. For example, 500000 + 20000 − 10000 gives 510000.
            // Writing txtSalNet fires txtSalNet_TextChanged.
            txtSalNet.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(txtSalOthNotified89A.Text) - Conversion.Val(txtSalAllow.Text) - Conversion.Val(txtIncreliefus89A.Text));
        }

        private void txtSalNet_TextChanged(object sender, EventArgs e)
        {
            // Limits the 16(ia) deduction to the net salary. For example, net 40000 with 50000
            // entered sets the deduction to 40000, so the income below cannot go negative through
            // this deduction.
            if (Conversion.Val(txtSalNet.Text) < Conversion.Val(txtSal16iaDed.Text))
            {
                txtSal16iaDed.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text));
            }

            // Income from salary = net salary minus the 16(ia), 16(ii) and 16(iii) deductions, all
            // read through Val, so blank boxes count as 0.
            txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text) - Conversion.Val(txtSal16iaDed.Text) - Conversion.Val(txtSal16iiDed.Text) - Conversion.Val(txtSal16iiiDed.Text));
        }
        private void txtHPRent_TextChanged(object sender, EventArgs e)
        {
            // Annual value = rent − municipal tax. Writing txtHPAnnu fires txtHPAnnu_TextChanged,
            // which works out the house income.
            txtHPAnnu.Text = Conversions.ToString(Conversion.Val(txtHPRent.Text) - Conversion.Val(txtHPMuncipal.Text));
        }

        private void txtHPAnnu_TextChanged(object sender, EventArgs e)
        {
            // Math.Round uses round-half-to-even by default. For example, 10001 × 0.3 = 3000.3
            // gives 3000.
            txtHP30.Text = Conversions.ToString(Math.Round(Conversion.Val(txtHPAnnu.Text) * 0.3d));
            // House income = annual value − 30% − interest + unrealised rent. For example, 100000
            // − 30000 − 20000 + 0 gives 50000.
            txtHouseIncome.Text = Conversions.ToString(Conversion.Val(txtHPAnnu.Text) - Conversion.Val(txtHP30.Text) - Conversion.Val(txtHpInterest.Text) + Conversion.Val(txtHPUnrealiseRent.Text));
        }

        private void sprTCS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Unlike the RowCount growth used elsewhere, this inserts one row at index
                // NonEmptyRowCount, just after the last non-empty row.
                sprTCS_Sheet1.AddRows(sprTCS_Sheet1.NonEmptyRowCount, 1);
            }
        }
        /// <summary>
        /// Recomputes the total TCS from column 5 of each non-empty row. The loop index is a short,
        /// and the checked cast throws OverflowException if the row count minus one exceeds
        /// short.MaxValue.
        /// </summary>
        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTCS.Text = Conversions.ToString(0);
            {
                var withBlock = sprTCS_Sheet1;
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                    txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 5].Value)));
            }

            // Setting txtTotalTCS already fires txtTotalTCS_TextChanged, which makes this same
            // copy, so txtTCSPaid ends with the same value either way.
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }
        /// <summary>
        /// Keeps the TCS paid box equal to the TCS total whenever that total changes, including
        /// when it is typed directly.
        /// </summary>
        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        private void PicNonEReturnAckno_Click(object sender, EventArgs e)
        {
            // AcknowledgementPreview belongs to this form class.
            AcknowledgementPreview();
        }
        /// <summary>
        /// Sums column 6 into the 26QC box, then rebuilds TDS paid. For example, 12000 salary TDS +
        /// 3000 other TDS + 1500 from 26QC gives 16500.
        /// </summary>
        private void sprTDS26QC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS26QC.Text = Conversions.ToString(0);
            {
                var withBlock = sprTDS26QC_Sheet1;
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                    txtTDS26QC.Text = Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 6].Value)));
            }

            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotTaxDeductedFrmSal.Text) + Conversion.Val(txtTotAmtClaimed.Text) + Conversion.Val(txtTDS26QC.Text));
        }

        private void sprTDS26QC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QC;
        }
        private void sprTDS26QC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Adds one row right after the last non-empty row, in the same way as the TCS grid.
            if (e.AdvanceNext)
            {
                sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
            }
        }
        /// <summary>
        /// The "other exempt income" box is the sum of column 2 over the non-empty rows, reset to 0
        /// first so that removed rows drop out.
        /// </summary>
        private void sprExemptIncome_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtExemptOth.Text = Conversions.ToString(0);
            {
                var withBlock = sprExemptIncome_Sheet1;
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                    txtExemptOth.Text = Conversions.ToString(Conversion.Val(txtExemptOth.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 2].Value)));
            }
        }

        /// <summary>
        /// Sums column 1 into txtDeduction and column 2 into txtTotalDeduction across the non-empty
        /// deduction rows. Both boxes start at 0, so an empty grid yields 0 and 0.
        /// </summary>
        private void CallDeduction()
        {
            txtDeduction.Text = Conversions.ToString(0);
            txtTotalDeduction.Text = Conversions.ToString(0);
            {
                var withBlock = sprDeduction_Sheet1;
                for (int i = 0, loopTo = checked(withBlock.NonEmptyRowCount - 1); i <= loopTo; i++)
                {
                    txtDeduction.Text = Conversions.ToString(Conversion.Val(txtDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 1].Value)));
                    txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 2].Value)));
                }
            }
        }

        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            // While an imported ITR is being processed, the data is saved straight away, with no
            // confirmation or success message.
            if (TPITRMod1.blnImportITR == true)
            {
                var objSave = new clsSaveData();
                objSave.SaveToDataBase("1");
                return;
            }

            // In normal use, the user must confirm before existing computation data is replaced.
            // Choosing No saves nothing.
            if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
            {
                var objSave = new clsSaveData();
                objSave.SaveToDataBase("1");
                Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly);
            }
        }

        /// <summary>
        /// The exempt allowance total is the sum of column 2. txtSal_TextChanged subtracts this box
        /// from the net salary.
        /// </summary>
        private void sprSalAllowance_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSalAllow.Text = Conversions.ToString(0);
            {
                var withBlock = sprSalAllowance_Sheet1;
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                    txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 2].Value)));
            }
        }

        private void spr80GGA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // Appends a blank row at the bottom when the user moves past the last cell of the
                // 80GGA grid.
                spr80GGA_Sheet1.RowCount += 1;
            }
        }
        /// <summary>
        /// Recomputes the 80GGA totals. Column 7 feeds cash, 8 other modes, 9 the donation total
        /// and 10 the eligible amount. The same checked short-index overflow rule as the TCS loop
        /// applies.
        /// </summary>
        private void spr80GGA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGACash.Text = Conversions.ToString(0);
            txt80GGADonation.Text = Conversions.ToString(0);
            txt80GGAEligibleDon.Text = Conversions.ToString(0);
            txt80GGAOthMode.Text = Conversions.ToString(0);
            {
                var withBlock = spr80GGA_Sheet1;
                for (short i = 0, loopTo = checked((short)(withBlock.NonEmptyRowCount - 1)); i <= (int)loopTo; i++)
                {
                    txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 7].Value)));
                    txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 8].Value)));
                    txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 9].Value)));
                    txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(withBlock.Cells[i, 10].Value)));
                }
            }
        }

        /// <summary>
        /// Entering these grids enlarges them through TPITRMod1.MaximiseSpread, and leaving them
        /// calls TPITRMod1.MinimisedSprad, so every enlarge is paired with a shrink when focus
        /// moves on.
        /// </summary>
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
