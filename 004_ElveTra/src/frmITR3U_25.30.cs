/*
 * Event handlers and helpers for a partial income-tax return entry form built on Windows Forms and
 * FarPoint Spread grids. A lookup turns a Section 10 exemption code into display text. Focus
 * handlers pass grids to MaximiseSpread and MinimisedSprad, and mouse-down handlers record the
 * clicked grid in the shared static TPITRMod1.activeSpread. Text and grid change handlers
 * recompute totals from scratch on every event, each field read through Conversion.Val, and write
 * them back to read-out text boxes or grid cells. A save button persists the balance sheet and P&L
 * for the assessee held in TPITRMod1.intAssesseeNo.
 */
using System;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Maps an exemption code to its description by exact, case-sensitive match, e.g. "10(13A)"
        /// returns "Sec 10(13A)-House Rent Allowance". A null, blank or unknown code matches no
        /// case and returns the empty string. Both "10(14)(i)" and "10(14)(ii)" give the same text,
        /// so the description alone cannot tell them apart. The declared return type is object, but
        /// every path returns a string.
        /// </summary>
        private object GetOtherAllowanceNatureDesc(string strCode)
        {
            string strDesc = "";

            switch (strCode)
            {
                case "10(5)":
                    strDesc = "Sec 10(5)-Leave Travel allowance";
                    break;
                case "10(6)":
                    strDesc = "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc";
                    break;
                case "10(7)":
                    strDesc = "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India";
                    break;
                case "10(10)":
                    strDesc = "Sec 10(10)-Death-cum-retirement gratuity received";
                    break;
                case "10(10A)":
                    strDesc = "Sec 10(10A)-Commuted value of pension received";
                    break;
                case "10(10AA)":
                    strDesc = "Sec 10(10AA)-Earned leave encashment";
                    break;
                case "10(10B)":
                    strDesc = "Sec 10(10B)-Retrenchment Compensation received";
                    break;
                case "10(10C)":
                    strDesc = "Sec 10(10C)-Amount received on voluntary retirement or termination of service";
                    break;
                case "10(10CC)":
                    strDesc = "Sec 10(10CC)-Tax paid by employer on non-monetary perquisite";
                    break;
                case "10(11)":
                    strDesc = "Sec 10(11)-Statuory Provident Fund received";
                    break;
                case "10(12)":
                    strDesc = "Sec 10(12)-Recognised Provident Fund received";
                    break;
                case "10(13)":
                    strDesc = "Sec 10(13)-Approved superannuation fund received";
                    break;
                case "10(13A)":
                    strDesc = "Sec 10(13A)-House Rent Allowance";
                    break;
                case "10(14)(i)":
                    strDesc = "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted and incurred in performance of duties of office or employment";
                    break;
                case "10(14)(ii)":
                    strDesc = "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted and incurred in performance of duties of office or employment";
                    break;
                case "10(16)":
                    strDesc = "Sec 10(16)-Scholarships granted to meet the cost of education";
                    break;
                case "10(17)":
                    strDesc = "Sec 10(17)-Allownace MP/MLA/MLC";
                    break;
                case "10(17A)":
                    strDesc = "Sec 10(17A)-Award instituted by Government";
                    break;
                case "10(18)":
                    strDesc = "Sec 10(18)-Pension received by winner of Param Vir Chakra or Maha Vir Chakra or Vir Chakra or such other gallantry award";
                    break;
                case "DMDP":
                    strDesc = "Defense medical disability pension";
                    break;
                case "OTH":
                    strDesc = "Any Other";
                    break;
            }

            return strDesc;
        }

        /// <summary>
        /// Each grid's Enter handler calls MaximiseSpread and its Leave handler calls
        /// MinimisedSprad with the same grid, so entering and leaving one grid always makes a
        /// matched pair of calls.
        /// </summary>
        private void sprTDS16A_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(this.sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(this.sprTDS16A);
        }

        private void sprTDS26QB_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(this.sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(this.sprTDS26QB);
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(this.sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(this.sprTCS);
        }

        /// <summary>
        /// Clicking any of these three grids overwrites the shared static TPITRMod1.activeSpread,
        /// so code reading it sees whichever grid was clicked last, not the one that has focus.
        /// </summary>
        private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprOtherExemptDetails;
        }

        private void sprOtherAllowanceDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.sprOtherAllowanceDetails;
        }

        private void spr80RA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = this.spr80RA;
        }

        /// <summary>
        /// Fits the grids on one tab page to that page, chosen by sheet number; numbers without a
        /// case, such as 1 or 10, change nothing. Most cases set Width, but sheets 2, 3, 4 and 11
        /// set Height. The margin is 50 pixels except for sheet 11 (30) and sheet 23 (80). For
        /// example, with TabPage4 900 pixels wide, sheet 9 makes sprSalary 850 wide.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 0:
                    this.sprUnlisted.Width = checked(TabPage1.Width - 50);
                    break;
                case 2:
                    this.sprBalanceSheet.Height = checked(TabPage24.Height - 50);
                    break;
                case 3:
                    this.sprManuAc.Height = checked(TabPage29.Height - 50);
                    this.sprTrading.Height = checked(TabPage29.Height - 50);
                    break;
                case 4:
                    this.sprPLAccount.Height = checked(TabPage25.Height - 50);
                    break;
                case 9:
                    this.sprSalary.Width = checked(TabPage4.Width - 50);
                    break;
                case 11:
                    this.sprSchBP.Height = checked(TabPage8.Height - 30);
                    break;
                case 20:
                    this.spr80GGA.Width = checked(TabPage10.Width - 50);
                    break;
                case 23:
                    this.sprPTI.Width = checked(TabPage11.Width - 80);
                    break;
                case 24:
                    this.sprTDS26QB.Width = checked(TabPage12.Width - 50);
                    this.sprTDS16A.Width = checked(TabPage12.Width - 50);
                    this.sprTCS.Width = checked(TabPage12.Width - 50);
                    break;
                case 26:
                    this.sprSchITR2FAA.Width = checked(TabPage18.Width - 50);
                    this.sprSchITR2FA2.Width = checked(TabPage18.Width - 50);
                    this.sprSchITR2FA3.Width = checked(TabPage18.Width - 50);
                    this.sprSchITR2FA4.Width = checked(TabPage18.Width - 50);
                    this.sprITR2SchFAB.Width = checked(TabPage18.Width - 50);
                    this.sprITR2SchFAC.Width = checked(TabPage18.Width - 50);
                    this.sprITR2SchFAD.Width = checked(TabPage18.Width - 50);
                    this.sprITR2SchFAE.Width = checked(TabPage18.Width - 50);
                    this.sprITR2SchFAF.Width = checked(TabPage18.Width - 50);
                    this.sprITR2SchFAG.Width = checked(TabPage18.Width - 50);
                    break;
                case 27:
                    this.sprImmovableAsset.Width = checked(TabPage19.Width - 50);
                    this.sprAOPDetails.Width = checked(TabPage19.Width - 50);
                    break;
                case 28:
                    this.sprCG112A.Width = checked(TabPage30.Width - 50);
                    break;
                case 29:
                    this.sprCG115AD.Width = checked(TabPage31.Width - 50);
                    break;
                case 30:
                    this.sprVDA.Width = checked(TabPage32.Width - 50);
                    break;
            }
        }

        /// <summary>
        /// On a forward advance off the grid, one empty row is added so the user can keep entering
        /// allowance rows. A backward advance leaves the row count unchanged.
        /// </summary>
        private void sprOtherAllowanceDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet = this.sprOtherAllowanceDetails_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }

        /// <summary>
        /// Rebuilds the interest total from all nine interest fields on every change rather than
        /// adjusting it by the edited amount. Conversion.Val reads only a leading number and gives
        /// 0 for blank or non-numeric text. For example, "1200" and "300.5" with the rest blank
        /// give "1500.5", and "12abc" counts as 12.
        /// </summary>
        private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
        {
            this.txtInterestIncome.Text = Conversions.ToString(Conversion.Val(this.txtOSbnksaving.Text) + Conversion.Val(this.txtOSTermDeposit.Text) + Conversion.Val(this.txtOSTaxRefund.Text) + Conversion.Val(this.txtOSotherinterest.Text) + Conversion.Val(this.txtOSPassInc.Text) + Conversion.Val(this.txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(this.txtIntrstSec10XISecondProviso.Text) + Conversion.Val(this.txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(this.txtIntrstSec10XIISecondProviso.Text));
        }

        /// <summary>
        /// Sums the five property and value fields the same way, recomputing from all of them each
        /// time. Blank fields count as 0, so a cleared field simply drops out of the total.
        /// </summary>
        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
        {
            this.txtTot562x.Text = Conversions.ToString(Conversion.Val(this.txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(this.txtimmovpropwithoutcons562x.Text) + Conversion.Val(this.txtimmovpropinadeqcons562x.Text) + Conversion.Val(this.txtanyotherpropwithoutcons562x.Text) + Conversion.Val(this.txtanyotherpropinadeqcons562x.Text));
        }

        /// <summary>
        /// Nothing is saved unless the user answers Yes. The balance sheet is saved first, then the
        /// P&amp;L, then SavePL_BS_DetailsinFin, all for the current TPITRMod1.intAssesseeNo. The
        /// balance-sheet call takes that number as a string and the other two take it as a number.
        /// </summary>
        private void btnSavePL_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                var saveData = new clsSaveData();
                saveData.SaveBSIndOrHUF25(Conversions.ToString(TPITRMod1.intAssesseeNo));
                saveData.SavePLIndOrHUF25(TPITRMod1.intAssesseeNo);
                SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
            }
        }

        /// <summary>
        /// Stores the checkbox state under the setting key "AutoCalculatrDEP" as the literal
        /// strings "True" or "False", not as a boolean.
        /// </summary>
        private void chkAutoCalculatrDEM_CheckedChanged(object sender, EventArgs e)
        {
            if (this.chkAutoCalculatrDEM.Checked)
            {
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
            }
            else
            {
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
            }
        }

        /// <summary>
        /// Cell (19,1) receives (0,5) minus (1,5), floored at zero. For example, 5000 and 3000 give
        /// 2000, while 3000 and 5000 give 0.
        /// </summary>
        private void sprSchAMTC16_Change(object sender, ChangeEventArgs e)
        {
            if (Conversion.Val(sprSchAMTC16_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC16_Sheet1.Cells[1, 5].Value))
                this.sprSchAMTC16_Sheet1.Cells[19, 1].Text = Conversions.ToString(Conversion.Val(sprSchAMTC16_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC16_Sheet1.Cells[1, 5].Value));
            else
                this.sprSchAMTC16_Sheet1.Cells[19, 1].Text = Conversions.ToString(0);

            // CompareString with textCompare false is a binary, case-sensitive comparison, so only
            // the exact text "Yes" selects this branch; "yes" falls to the else branch.
            if (Operators.CompareString(this.cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                // Under the new regime, column 5 of rows 7 through 20 is forced to 0, and columns
                // 3 and 4 are left as they were.
                for (short i = 7; i <= 20; i++)
                    this.sprSchAMTC16_Sheet1.Cells[i, 5].Value = 0;
            }
            else
            {
                // Otherwise each of rows 7 through 20 is computed left to right: column 3 is
                // column 1 minus column 2, then column 5 is the new column 3 minus column 4. For
                // example, 10000, 4000 and 1500 give 6000 and then 4500. Column 5 depends on
                // column 3, so the two assignments cannot be swapped.
                for (short i = 7; i <= 20; i++)
                {
                    this.sprSchAMTC16_Sheet1.Cells[i, 3].Value = Operators.SubtractObject(sprSchAMTC16_Sheet1.Cells[i, 1].Value, this.sprSchAMTC16_Sheet1.Cells[i, 2].Value);
                    this.sprSchAMTC16_Sheet1.Cells[i, 5].Value = Operators.SubtractObject(sprSchAMTC16_Sheet1.Cells[i, 3].Value, this.sprSchAMTC16_Sheet1.Cells[i, 4].Value);
                }
            }

            // Copies whatever value is in cell (21,5) into the 115JD text box, with a blank cell
            // giving "0". This handler never writes that cell.
            this.txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(sprSchAMTC16_Sheet1.Cells[21, 5].Value));
        }

        /// <summary>
        /// Rebuilds the four donation totals from zero on every change, so deleted or edited rows
        /// never leave stale amounts. Each row's column 8 is recomputed as column 6 plus column 7.
        /// Columns 6, 7, 8 and 9 are then added to the cash, other, total and eligible boxes. For
        /// example, one row with 2000 cash and 3000 other sets column 8 to 5000, and the boxes to
        /// 2000, 3000 and 5000.
        /// </summary>
        private void spr80GA_Change(object sender, ChangeEventArgs e)
        {
            this.txtAmtDonationA.Text = Conversions.ToString(0);
            this.txtELgAmtDonationA.Text = Conversions.ToString(0);
            this.txtCashDonationA.Text = Conversions.ToString(0);
            this.txtOthDonationA.Text = Conversions.ToString(0);
            // Rows 0 through NonEmptyRowCount - 1 are visited. On an empty sheet the bound is -1,
            // so the loop body never runs and every total stays at 0.
            short num = checked((short)(spr80GA_Sheet1.NonEmptyRowCount - 1));
            for (short x = 0; x <= num; x++)
            {
                spr80GA_Sheet1.Cells[x, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[x, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[x, 7].Value);
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[x, 6].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[x, 7].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[x, 8].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[x, 9].Value));
            }
        }

        /// <summary>
        /// While a cell is being edited, only this row's column 8 is refreshed. Column 9 and the
        /// text-box totals wait for the Change handler.
        /// </summary>
        private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Same layout and steps as the first donation grid: column 8 is column 6 plus column 7,
        /// and columns 6 to 9 are summed into the B boxes, reset to 0 first.
        /// </summary>
        private void spr80GB_Change(object sender, ChangeEventArgs e)
        {
            this.txtAmtDonationB.Text = Conversions.ToString(0);
            this.txtELgAmtDonationB.Text = Conversions.ToString(0);
            this.txtCashDonationB.Text = Conversions.ToString(0);
            this.txtOthDonationB.Text = Conversions.ToString(0);
            int num = spr80GB_Sheet1.NonEmptyRowCount - 1;
            for (int x = 0; x <= num; x = checked(x + 1))
            {
                spr80GB_Sheet1.Cells[x, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[x, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[x, 7].Value);
                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[x, 6].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[x, 7].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[x, 8].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[x, 9].Value));
            }
        }

        /// <summary>
        /// Refreshes only this row's column 8 during editing. The B totals are rebuilt by the
        /// Change handler.
        /// </summary>
        private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Same steps again for the C grid and its four boxes, using columns 6, 7, 8 and 9.
        /// </summary>
        private void spr80GC_Change(object sender, ChangeEventArgs e)
        {
            this.txtAmtDonationC.Text = Conversions.ToString(0);
            this.txtELgAmtDonationC.Text = Conversions.ToString(0);
            this.txtCashDonationC.Text = Conversions.ToString(0);
            this.txtOthDonationC.Text = Conversions.ToString(0);
            int num = spr80GC_Sheet1.NonEmptyRowCount - 1;
            for (int x = 0; x <= num; x = checked(x + 1))
            {
                spr80GC_Sheet1.Cells[x, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[x, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[x, 7].Value);
                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[x, 6].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[x, 7].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[x, 8].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[x, 9].Value));
            }
        }

        /// <summary>
        /// Row-only refresh of column 8 for the C grid while a cell is being edited.
        /// </summary>
        private void spr80GC_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// This grid's amounts sit one column further right than in the other three donation grids.
        /// Column 9 is column 7 plus column 8, and the eligible amount is read from column 10. For
        /// example, 1000 cash and 500 other give 1500 in column 9. The cash box here is
        /// txtCashDonationd, with a lowercase d.
        /// </summary>
        private void spr80GD_Change(object sender, ChangeEventArgs e)
        {
            this.txtAmtDonationD.Text = Conversions.ToString(0);
            this.txtELgAmtDonationD.Text = Conversions.ToString(0);
            this.txtCashDonationd.Text = Conversions.ToString(0);
            this.txtOthDonationD.Text = Conversions.ToString(0);
            int num = spr80GD_Sheet1.NonEmptyRowCount - 1;
            for (int x = 0; x <= num; x = checked(x + 1))
            {
                spr80GD_Sheet1.Cells[x, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[x, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[x, 8].Value);
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[x, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[x, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[x, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[x, 10].Value));
            }
        }

        /// <summary>
        /// Refreshes column 9 from columns 7 and 8 for the edited row only. The totals wait for the
        /// Change handler.
        /// </summary>
        private void spr80GD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value);
        }

        /// <summary>
        /// As with the allowance grid, a forward advance off this grid appends one empty row, and a
        /// backward advance adds none.
        /// </summary>
        private void spr80GGA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                SheetView sheet = this.spr80GGA_Sheet1;
                sheet.RowCount = checked(sheet.RowCount + 1);
            }
        }
    }
}
