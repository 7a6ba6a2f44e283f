/*
 * Event handlers for an ITR-5 data-entry form keep its derived figures in step with what the user
 * types. Grid change handlers walk each sheet's non-empty rows, parse cells with Conversion.Val
 * and write running totals into text boxes. Text-changed handlers then combine those boxes into
 * further totals, so a single edit can ripple through several fields. Advance handlers add a row
 * when the user moves forward past a grid's end. Other handlers open helper forms, start a
 * background upload or an external program, look up auditor details, and save the return's data,
 * sharing state through TPITRMod1.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Recomputes column 3 of each row as column 1 minus column 2, and sums columns 1 and 2
        /// into two boxes. For example, a row with 500 and 200 gets 300, adding 500 and 200 to the
        /// totals. Each running total is kept as text and reparsed with Val on every pass. With no
        /// rows, loopTo is -1, the loop is skipped and both totals stay "0". More than 32768 rows
        /// would overflow the checked short cast.
        /// </summary>
        private void sprSchICDS_Change(object sender, ChangeEventArgs e)
        {
            txtSchICDSTotalNegative.Text = Conversions.ToString("0");
            txtSchICDSTotal.Text = Conversions.ToString("0");
            for (short i = 0, loopTo = checked((short)(sprSchICDS_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
            {
                sprSchICDS_Sheet1.Cells[i, 3].Value = Conversion.Val(sprSchICDS_Sheet1.Cells[i, 1].Value) - Conversion.Val(sprSchICDS_Sheet1.Cells[i, 2].Value);
                txtSchICDSTotal.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[i, 1].Value));
                txtSchICDSTotalNegative.Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text) + Conversion.Val(sprSchICDS_Sheet1.Cells[i, 2].Value));
            }

            // Copies the two totals into rows 2 and 3 of column 4 on sprOI. Passing them through
            // Val again turns any non-numeric text into a number first.
            sprOI_Sheet1.Cells[2, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotal.Text));
            sprOI_Sheet1.Cells[3, 4].Text = Conversions.ToString(Conversion.Val(txtSchICDSTotalNegative.Text));
        }

        /// <summary>
        /// Unlike the other Advance handlers, it inserts the new row just after the last row
        /// holding data instead of growing RowCount at the end.
        /// </summary>
        private void sprPTI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprPTI_Sheet1.AddRows(sprPTI_Sheet1.NonEmptyRowCount, 1);
        }

        /// <summary>
        /// Column 7 is derived as column 5 minus column 6 and feeds the income total; column 8 is
        /// summed as the TDS total.
        /// </summary>
        private void sprPTI_Change(object sender, ChangeEventArgs e)
        {
            txtSchPTIIncome.Text = Conversions.ToString("0");
            txtSchPTITDS.Text = Conversions.ToString("0");
            txtExemptPass.Text = Conversions.ToString("0");
            for (short i = 0, loopTo = checked((short)(sprPTI_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
            {
                sprPTI_Sheet1.Cells[i, 7].Value = Conversion.Val(sprPTI_Sheet1.Cells[i, 5].Value) - Conversion.Val(sprPTI_Sheet1.Cells[i, 6].Value);
                txtSchPTIIncome.Text = Conversions.ToString(Conversion.Val(txtSchPTIIncome.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 7].Value));
                txtSchPTITDS.Text = Conversions.ToString(Conversion.Val(txtSchPTITDS.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 8].Value));
                // Non-short-circuit | evaluates all three binary, case-sensitive comparisons. A
                // row adds its column 7 value to txtExemptPass only when column 3 matches one of
                // these codes exactly.
                if (Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "Sec23FBB", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionBIncomeExmptDetails", false) == 0 | Operators.CompareString(sprPTI_Sheet1.Cells[i, 3].Text, "SectionCIncomeExmptDetails", false) == 0)
                    txtExemptPass.Text = Conversions.ToString(Conversion.Val(txtExemptPass.Text) + Conversion.Val(sprPTI_Sheet1.Cells[i, 7].Value));
            }
        }

        /// <summary>
        /// Records this grid in the shared TPITRMod1.activeSpread field on mouse down.
        /// </summary>
        private void sprPTI_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprPTI;
        }

        /// <summary>
        /// Fills labels on the shared frmWebBrowser instance with date of birth, form number 5,
        /// stored password, PAN and name before showing it.
        /// </summary>
        private void lblDITLogin_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmWebBrowser.lblDOB.Text = mskDOB.Text;
            My.MyProject.Forms.frmWebBrowser.lblITR.Text = Conversions.ToString(5);
            My.MyProject.Forms.frmWebBrowser.lblPWD.Text = strefilingPwd;
            My.MyProject.Forms.frmWebBrowser.lblUseID.Text = txtPAN.Text;
            My.MyProject.Forms.frmWebBrowser.lblName.Text = txtOrgName.Text;
            // lblAudited is set to 1 only on "Yes"; otherwise it is not touched, so an earlier
            // value remains.
            if (Operators.CompareString(cboSec44ABabYesNo.Text, "Yes", false) == 0)
                My.MyProject.Forms.frmWebBrowser.lblAudited.Text = Conversions.ToString(1);
            My.MyProject.Forms.frmWebBrowser.Show();
            My.MyProject.Forms.frmWebBrowser.BringToFront();
        }

        /// <summary>
        /// Runs the upload on a BackgroundWorker so the UI thread is not held while the login
        /// object works.
        /// </summary>
        private void lblChrome_Click(object sender, EventArgs e)
        {
            var objWorker = new BackgroundWorker();
            objWorker.DoWork += bwDitLogin_DoWork;
            objWorker.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
            objWorker.RunWorkerAsync();
        }

        private void bwDitLogin_DoWork(object sender, DoWorkEventArgs e)
        {
            // The login object is given the assessee, year, PAN, password and return file path,
            // plus fixed browser, form and task values.
            var clsLogin = new ElvaTec.clsLogin()
            {
                intAssesseeNo = TPITRMod1.intAssesseeNo,
                strAY = TPITRMod1.strAY,
                strPAN = txtPAN.Text,
                strPWD = strefilingPwd,
                strXMLFile = TPITRMod1.strITRFile,
                strWebBrowser = "Chrome",
                strITR = "ITR-5",
                strTask = "Upload"
            };
            clsLogin.DIT_Upload_Return();
        }

        /// <summary>
        /// Runs on the UI thread after DoWork finishes. It does nothing, so an exception captured
        /// in e.Error goes unused here.
        /// </summary>
        private void bwDitLogin_RunWorkerCompleted(object sender, RunWorkerCompletedEventArgs e)
        {
        }

        /// <summary>
        /// The total is the sum of the two surcharge boxes; text that does not parse as a number
        /// counts as 0.
        /// </summary>
        private void txtSurcharge_TextChanged(object sender, EventArgs e)
        {
            txtTotSurcharge.Text = Conversions.ToString(Conversion.Val(txtSurcharge.Text) + Conversion.Val(txtSur25.Text));
        }

        /// <summary>
        /// Grows the sheet by one row at its end when the user advances forward past the last cell.
        /// </summary>
        private void sprSchICDS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprSchICDS_Sheet1.RowCount += 1;
        }

        private void sprSchICDS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchICDS;
        }

        /// <summary>
        /// Adds rows to sprOtherExemptDetails_Sheet1, the sheet that sprExempt_Change totals.
        /// </summary>
        private void sprExempt_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprOtherExemptDetails_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Sums column 2 of every non-empty row into txtOtherExemptIncome, starting from "0".
        /// </summary>
        private void sprExempt_Change(object sender, ChangeEventArgs e)
        {
            txtOtherExemptIncome.Text = Conversions.ToString("0");
            for (short i = 0, loopTo = checked((short)(sprOtherExemptDetails_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtOtherExemptIncome.Text = Conversions.ToString(Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(sprOtherExemptDetails_Sheet1.Cells[i, 2].Value));
        }

        /// <summary>
        /// Starts the executable in the application's startup folder, passing the financial year,
        /// the assessee number and two literal tokens joined by spaces.
        /// </summary>
        private void picFin_Click(object sender, EventArgs e)
        {
            Process.Start(Application.StartupPath + @"\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo + " Fin D");
        }

        /// <summary>
        /// The claimed total is rebuilt from the 54D, 54G, 54GA and 54EC boxes each time this
        /// fires.
        /// </summary>
        private void txtTotalDeduction54B_TextChanged(object sender, EventArgs e)
        {
            txtTotalDeductClaim.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54D.Text) + Conversion.Val(txtTotalDeduction54G.Text) + Conversion.Val(txtTotalDeduction54GA.Text) + Conversion.Val(txtTotalDeduction54EC.Text));
        }

        private void spr80GGA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80GGA_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Columns 6, 7, 8 and 9 feed cash, other-mode, donation and eligible totals in that order.
        /// Note that column 7 goes to the other-mode box and column 8 to the donation box.
        /// </summary>
        private void spr80RA_Change(object sender, ChangeEventArgs e)
        {
            txt80RACash.Text = Conversions.ToString(0);
            txt80RADonation.Text = Conversions.ToString(0);
            txt80RAOthMode.Text = Conversions.ToString(0);
            txt80RAEligibleDon.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = checked((short)(spr80RA_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
            {
                txt80RACash.Text = Conversions.ToString(Conversion.Val(txt80RACash.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 6].Value));
                txt80RAOthMode.Text = Conversions.ToString(Conversion.Val(txt80RAOthMode.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 7].Value));
                txt80RADonation.Text = Conversions.ToString(Conversion.Val(txt80RADonation.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 8].Value));
                txt80RAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80RAEligibleDon.Text) + Conversion.Val(spr80RA_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Same scheme as spr80RA_Change, shifted one column right: columns 7 through 10 map to
        /// cash, other mode, donation and eligible amount.
        /// </summary>
        private void spr80GGA_Change(object sender, ChangeEventArgs e)
        {
            txt80GGACash.Text = Conversions.ToString("0");
            txt80GGADonation.Text = Conversions.ToString("0");
            txt80GGAEligibleDon.Text = Conversions.ToString("0");
            txt80GGAOthMode.Text = Conversions.ToString("0");
            for (short i = 0, loopTo = checked((short)(spr80GGA_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
            {
                txt80GGACash.Text = Conversions.ToString(Conversion.Val(txt80GGACash.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 7].Value));
                txt80GGAOthMode.Text = Conversions.ToString(Conversion.Val(txt80GGAOthMode.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 8].Value));
                txt80GGADonation.Text = Conversions.ToString(Conversion.Val(txt80GGADonation.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 9].Value));
                txt80GGAEligibleDon.Text = Conversions.ToString(Conversion.Val(txt80GGAEligibleDon.Text) + Conversion.Val(spr80GGA_Sheet1.Cells[i, 10].Value));
            }
        }

        /// <summary>
        /// Replaces cell (64, 4) with a button cell whose caption is the typed text, while the
        /// cell's Value holds the parsed number. It then hides the entry panel and calls the
        /// sprSTCG change handler directly, with null arguments, so the new value is picked up.
        /// </summary>
        private void btnSTCG4_Click(object sender, EventArgs e)
        {
            var objbutton = new ButtonCellType();
            objbutton.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[64, 4].CellType = objbutton;
            sprSTCG_Sheet1.Cells[64, 4].Value = Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            sprSTCG_Change(null, null);
        }

        private void btnBussMaster_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmBusinessMasterCode.Show();
            My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

        private void spr80P_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                spr80P_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Column 2 sums into the total and column 3 into the eligible amount.
        /// </summary>
        private void spr80P_Change(object sender, ChangeEventArgs e)
        {
            txt80PTotal.Text = Conversions.ToString(0);
            txt80PEligiAmt.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = checked((short)(spr80P_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
            {
                txt80PTotal.Text = Conversions.ToString(Conversion.Val(txt80PTotal.Text) + Conversion.Val(spr80P_Sheet1.Cells[i, 2].Value));
                txt80PEligiAmt.Text = Conversions.ToString(Conversion.Val(txt80PEligiAmt.Text) + Conversion.Val(spr80P_Sheet1.Cells[i, 3].Value));
            }
        }

        /// <summary>
        /// The total starts as an empty string; Val("") is 0, so the sum still starts at zero. With
        /// no rows, the box is left blank rather than "0". The int counter avoids the short limit
        /// the other loops have.
        /// </summary>
        private void sprCGDeduction54EC_Change(object sender, ChangeEventArgs e)
        {
            txtTotalDeduction54EC.Text = "";
            for (int i = 0, loopTo = checked(sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1); i <= loopTo; i++)
                txtTotalDeduction54EC.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction54EC.Text) + Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value));
        }

        private void sprDeduct9_Advance1(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprDeduct9_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Single quotes in the name are doubled so the name stays inside the SQL literal. The
        /// query text is stored in the shared TPITRMod1.strsql, replacing whatever it held.
        /// </summary>
        private void txtAuditorName_SelectedIndexChanged(object sender, EventArgs e)
        {
            TPITRMod1.strsql = "SELECT * FROM master WHERE Description = 'Auditor' AND Col17 = '" + txtAuditorName.Text.Replace("'", "''") + "'";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // Only the first matching row is used; with no match, the membership number, PAN and
            // firm fields keep their current values.
            if (dt.Rows.Count > 0)
            {
                txtAuditorMembershipNo.Text = dt.Rows[0]["Col11"].ToString();
                mskAuditorPAN.Text = dt.Rows[0]["Col4"].ToString();
                txtAuditorNameProprietorshipFirm.Text = dt.Rows[0]["Col5"].ToString();
            }
        }

        /// <summary>
        /// Persists the checkbox state as the string "True" or "False" under the setting key
        /// "AutoCalculatrDEP".
        /// </summary>
        private void chkAutoCalculatrDEM_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAutoCalculatrDEM.Checked)
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
            else
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
        }

        /// <summary>
        /// For an imported return, it saves at once with no confirmation and no success message.
        /// Otherwise the user must confirm the replacement first.
        /// </summary>
        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.blnImportITR)
            {
                var objSaveData = new clsSaveData();
                objSaveData.SaveToDataBase("5");
                // lnAssNo is read only after SaveToDataBase returns, then converted to text and
                // parsed to long. A value that does not parse as a number would throw here.
                SavePL_BS_DetailsinFin(Conversions.ToLong(objSaveData.lnAssNo.ToString()));
                objSaveData = null;
            }
            else
            {
                if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    var objSaveData = new clsSaveData();
                    objSaveData.SaveToDataBase("5");
                    SavePL_BS_DetailsinFin(Conversions.ToLong(objSaveData.lnAssNo.ToString()));
                    objSaveData = null;
                    Interaction.MsgBox("Data Saved Successfully..");
                }
            }
        }

        /// <summary>
        /// After summing column 1, the value in txtOS562XII is added once on top of the grid total.
        /// </summary>
        private void sprOSOther_Change(object sender, ChangeEventArgs e)
        {
            txtOSOthers.Text = Conversions.ToString("0");
            for (short i = 0, loopTo = checked((short)(sprOSOther_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(sprOSOther_Sheet1.Cells[i, 1].Value));
            txtOSOthers.Text = Conversions.ToString(Conversion.Val(txtOSOthers.Text) + Conversion.Val(txtOS562XII.Text));
        }

        private void sprOSSI_Change(object sender, ChangeEventArgs e)
        {
            txtIncChrgAtSpecialRate.Text = Conversions.ToString(0);
            for (short i = 0, loopTo = checked((short)(sprOSSI_Sheet1.NonEmptyRowCount - 1)); i <= loopTo; i++)
                txtIncChrgAtSpecialRate.Text = Conversions.ToString(Conversion.Val(txtIncChrgAtSpecialRate.Text) + Conversion.Val(sprOSSI_Sheet1.Cells[i, 1].Value));
        }

        private void txtDividendsIncome_TextChanged(object sender, EventArgs e)
        {
            txtOtherGrossIncome.Text = Conversions.ToString(Conversion.Val(txtDividendsIncome.Text) + Conversion.Val(txtInterestIncome.Text) + Conversion.Val(txtRentalIncome.Text) + Conversion.Val(txtTot562x.Text) + Conversion.Val(txtOSOthers.Text));
        }

        private void txtOtherGrossIncome_TextChanged(object sender, EventArgs e)
        {
            // Example: gross 1000, Sec57 200, Ded58 50 and Ded59 0 give 1000 − 200 + 50 + 0 = 850.
            // The 58 and 59 amounts are added, not subtracted.
            txtIncomeFrmOthSrc.Text = Conversions.ToString(Conversion.Val(txtOtherGrossIncome.Text) - Conversion.Val(txtTotalSec57.Text) + Conversion.Val(txtOSDed58.Text) + Conversion.Val(txtOSDed59.Text));
        }

        private void txtOS68_TextChanged(object sender, EventArgs e)
        {
            txtOSTot115BBE.Text = Conversions.ToString(Conversion.Val(txtOS68.Text) + Conversion.Val(txtOS69.Text) + Conversion.Val(txtOS69A.Text) + Conversion.Val(txtOS69B.Text) + Conversion.Val(txtOS69C.Text) + Conversion.Val(txtOS69D.Text));
        }

        private void txtWinningFromLotteries_TextChanged(object sender, EventArgs e)
        {
            txtOSTotSI.Text = Conversions.ToString(Conversion.Val(txtWinningFromLotteries.Text) + Conversion.Val(txtWinningfromgame115BBJ.Text) + Conversion.Val(txtOSTot115BBE.Text) + Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(txtIncChrgAtSpecialRate.Text));
        }

        private void txtOtherIncomeOthSource_TextChanged(object sender, EventArgs e)
        {
            // IIf evaluates both branches and returns object. Race-horse income is the balance
            // floored at zero, so a balance of −300 shows 0 and a balance of 400 shows 400.
            txtRaceHorseIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) < 0d, 0, Conversion.Val(txtBalanceRaceHorseIncome.Text)));
            // AddObject adds the object returned by IIf; only a positive race-horse balance raises
            // other-source income.
            txtOtherSourceIncome.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOtherIncomeOthSource.Text), Interaction.IIf(Conversion.Val(txtBalanceRaceHorseIncome.Text) > 0d, Conversion.Val(txtBalanceRaceHorseIncome.Text), 0)));
        }

        private void txtIncomeFrmOthSrc_TextChanged(object sender, EventArgs e)
        {
            // A positive figure goes to txtOtherIncome and row 11, column 1 of the set-off grid,
            // and the loss is zeroed. Zero or below zeroes both, and the loss takes the negated
            // figure; for example, −250 gives a loss of 250.
            if (Conversion.Val(txtIncomeFrmOthSrc.Text) > 0d)
            {
                txtOtherIncome.Text = Conversions.ToString(Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = Conversion.Val(txtIncomeFrmOthSrc.Text);
                txtOSLoss.Text = Conversions.ToString(0);
            }
            else
            {
                txtOtherIncome.Text = Conversions.ToString(0);
                txtOSLoss.Text = Conversions.ToString(-Conversion.Val(txtIncomeFrmOthSrc.Text));
                sprCurrYearSetoff_Sheet1.Cells[11, 1].Value = 0;
            }

            txtIncSplRate.Text = Conversions.ToString(Conversion.Val(txtOSTotSI.Text));
            // Adds special-rate income to the ordinary figure floored at zero. Writing this Text
            // raises the box's TextChanged event when the text differs.
            txtOtherIncomeOthSource.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOSTotSI.Text), Interaction.IIf(Conversion.Val(txtIncomeFrmOthSrc.Text) < 0d, 0, Conversion.Val(txtIncomeFrmOthSrc.Text))));
        }

        private void sprOSOther_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprOSOther_Sheet1.RowCount += 1;
        }

        private void sprOSSI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprOSSI_Sheet1.RowCount += 1;
        }

        private void sprOS2_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
                sprOS2_Sheet1.RowCount += 1;
        }

        /// <summary>
        /// Sums column 0 of every non-empty row into txtDTAA.
        /// </summary>
        private void sprOS2_Change(object sender, ChangeEventArgs e)
        {
            short i;
            txtDTAA.Text = Conversions.ToString(0);
            var loopTo = checked((short)(sprOS2_Sheet1.NonEmptyRowCount - 1));
            for (i = 0; i <= loopTo; i++)
                txtDTAA.Text = Conversions.ToString(Conversion.Val(txtDTAA.Text) + Conversion.Val(sprOS2_Sheet1.Cells[i, 0].Value));
        }

        /// <summary>
        /// When the chosen text holds a hyphen, the part before the first hyphen stays in column 2
        /// and the part after goes to column 3. For example, "AB - Name" becomes "AB" and "Name".
        /// The text is copied into strTemp first because column 2 is overwritten before the second
        /// piece is read. With more hyphens, only the first two pieces are kept, so "A-B-C" gives
        /// "A" and "B".
        /// </summary>
        private void sprOS2_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string strTemp = "";
            if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                strTemp = sprOS2_Sheet1.Cells[e.Row, 2].Text;
                sprOS2_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(strTemp, "-")[0]);
                sprOS2_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(strTemp, "-")[1]);
            }
        }
    }
}
