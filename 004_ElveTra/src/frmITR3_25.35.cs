/*
 * Handles events and calculations on a Windows Forms tax-return form that edits schedules held in
 * FarPoint Spread grids. It turns exemption codes into display text, enlarges and shrinks the
 * TDS/TCS grids as focus moves, and records the last grid clicked in the shared
 * TPITRMod1.activeSpread field. It resizes grids to fit their tab pages and adds a row when the
 * user moves past the end of some grids. Interest totals, 56(2)(x) totals, the AMT credit schedule
 * and the donation schedules are rebuilt from their inputs whenever these change. Saving asks for
 * confirmation and then writes the balance sheet, the P&L and the detail records in that order for
 * TPITRMod1.intAssesseeNo.
 */
namespace ElveTra
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.CodeDom.Compiler;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using FarPoint.Win.Spread;
    using MySql.Data.MySqlClient;
    using OpenQA.Selenium;
    using OpenQA.Selenium.Chrome;
    using OpenQA.Selenium.Edge;
    using OpenQA.Selenium.Firefox;
    using OpenQA.Selenium.Support.UI;

    public partial class frmITR3_25 : Form
    {

        /// <summary>
        /// Looks up the display text for an exemption code with an exact, case-sensitive match on
        /// each case label. A code that is not listed, or null, falls through the switch and
        /// returns an empty string. The value is declared as object but is always a string.
        /// </summary>
        private object GetOtherAllowanceNatureDesc(string strCode)
        {
            object result;
            string strDesc = "";

            switch (strCode)
            {
                case "10(5)":
                    {
                        strDesc = "Sec 10(5)-Leave Travel allowance";
                        break;
                    }

                case "10(6)":
                    {
                        strDesc = "Sec 10(6)-Remuneration received as an official, by whatever name called, of an embassy, high commission etc";
                        break;
                    }

                case "10(7)":
                    {
                        strDesc = "Sec 10(7)-Allowances or perquisites paid or allowed as such outside India by the Government to a citizen of India for rendering service outside India";
                        break;
                    }

                case "10(10)":
                    {
                        strDesc = "Sec 10(10)-Death-cum-retirement gratuity received";
                        break;
                    }

                case "10(10A)":
                    {
                        strDesc = "Sec 10(10A)-Commuted value of pension received";
                        break;
                    }

                case "10(10AA)":
                    {
                        strDesc = "Sec 10(10AA)-Earned leave encashment";
                        break;
                    }

                case "10(10B)":
                    {
                        strDesc = "Sec 10(10B)-Retrenchment Compensation received";
                        break;
                    }

                case "10(10C)":
                    {
                        strDesc = "Sec 10(10C)-Amount received on voluntary retirement or termination of service";
                        break;
                    }

                case "10(10CC)":
                    {
                        strDesc = "Sec 10(10CC)-Tax paid by employer on non-monetary perquisite";
                        break;
                    }

                case "10(11)":
                    {
                        strDesc = "Sec 10(11)-Statuory Provident Fund received";
                        break;
                    }

                case "10(12)":
                    {
                        strDesc = "Sec 10(12)-Recognised Provident Fund received";
                        break;
                    }

                case "10(13)":
                    {
                        strDesc = "Sec 10(13)-Approved superannuation fund received";
                        break;
                    }

                case "10(13A)":
                    {
                        strDesc = "Sec 10(13A)-House Rent Allowance";
                        break;
                    }

                // Sub-clauses (i) and (ii) of 10(14) return the same text, so the description
                // alone does not tell them apart.
                case "10(14)(i)":
                    {
                        strDesc = "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted and incurred in performance of duties of office or employment";
                        break;
                    }

                case "10(14)(ii)":
                    {
                        strDesc = "Sec 10(14)-Allowances or benefits not in a nature of perquisite specifically granted and incurred in performance of duties of office or employment";
                        break;
                    }

                case "10(16)":
                    {
                        strDesc = "Sec 10(16)-Scholarships granted to meet the cost of education";
                        break;
                    }

                case "10(17)":
                    {
                        strDesc = "Sec 10(17)-Allownace MP/MLA/MLC";
                        break;
                    }

                case "10(17A)":
                    {
                        strDesc = "Sec 10(17A)-Award instituted by Government";
                        break;
                    }

                case "10(18)":
                    {
                        strDesc = "Sec 10(18)-Pension received by winner of Param Vir Chakra or Maha Vir Chakra or Vir Chakra or such other gallantry award";
                        break;
                    }

                case "DMDP":
                    {
                        strDesc = "Defense medical disability pension";
                        break;
                    }

                case "OTH":
                    {
                        strDesc = "Any Other";
                        break;
                    }


            }

            // strDesc starts as an empty string, so an unmatched code returns empty text rather
            // than null.
            result = strDesc;
            return result;
        }

        /// <summary>
        /// Each of the three TDS/TCS grids calls MaximiseSpread when it gains focus and
        /// MinimisedSprad when it loses it, so the pair runs once for every visit of focus to that
        /// grid.
        /// </summary>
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

        /// <summary>
        /// Clicking one of these three grids stores it in the shared TPITRMod1.activeSpread field,
        /// so code that works on the active spread acts on the grid clicked most recently.
        /// </summary>
        private void sprOtherExemptDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherExemptDetails;
        }

        private void sprOtherAllowanceDetails_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprOtherAllowanceDetails;
        }

        private void spr80RA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80RA;
        }

        /// <summary>
        /// Fits grids to the tab page whose index is passed in: the size is the page's size minus a
        /// fixed margin. The margin is 50 in most cases, 30 for index 11 and 80 for index 23.
        /// Indexes that have no case leave all grids unchanged.
        /// </summary>
        private void SetSpreadWidth(short intSheetNo)
        {
            switch (intSheetNo)
            {
                case 0:
                    {
                        this.sprUnlisted.Width = checked(TabPage1.Width - 50);
                        break;
                    }
                case 2:
                    {
                        // Indexes 2, 3, 4 and 11 set the grid height instead of the width, so
                        // these grids grow vertically with their page.
                        this.sprBalanceSheet.Height = checked(this.TabPage24.Height - 50);
                        break;
                    }
                case 3:
                    {
                        // The manufacturing and trading grids share TabPage29 and both get the
                        // same height.
                        this.sprManuAc.Height = checked(this.TabPage29.Height - 50);
                        this.sprTrading.Height = checked(this.TabPage29.Height - 50);
                        break;
                    }
                case 4:
                    {
                        this.sprPLAccount.Height = checked(this.TabPage25.Height - 50);
                        break;
                    }
                case 9:
                    {
                        this.sprSalary.Width = checked(this.TabPage4.Width - 50);
                        break;
                    }
                case 11:
                    {
                        this.sprSchBP.Height = checked(this.TabPage8.Height - 30);
                        break;
                    }
                case 20:
                    {
                        this.spr80GGA.Width = checked(this.TabPage10.Width - 50);
                        break;
                    }
                case 23:
                    {
                        this.sprPTI.Width = checked(this.TabPage11.Width - 80);
                        break;
                    }
                case 24:
                    {
                        // All three grids on TabPage12 get the same width; for example, a page 900
                        // wide gives each grid a width of 850.
                        this.sprTDS26QB.Width = checked(this.TabPage12.Width - 50);
                        this.sprTDS16A.Width = checked(this.TabPage12.Width - 50);
                        this.sprTCS.Width = checked(this.TabPage12.Width - 50);
                        break;
                    }
                case 26:
                    {
                        // Ten foreign-asset grids on TabPage18 are sized the same, so every one of
                        // them has to be listed here to follow the page.
                        this.sprSchITR2FAA.Width = checked(this.TabPage18.Width - 50);
                        this.sprSchITR2FA2.Width = checked(this.TabPage18.Width - 50);
                        this.sprSchITR2FA3.Width = checked(this.TabPage18.Width - 50);
                        this.sprSchITR2FA4.Width = checked(this.TabPage18.Width - 50);
                        this.sprITR2SchFAB.Width = checked(this.TabPage18.Width - 50);
                        this.sprITR2SchFAC.Width = checked(this.TabPage18.Width - 50);
                        this.sprITR2SchFAD.Width = checked(this.TabPage18.Width - 50);
                        this.sprITR2SchFAE.Width = checked(this.TabPage18.Width - 50);
                        this.sprITR2SchFAF.Width = checked(this.TabPage18.Width - 50);
                        this.sprITR2SchFAG.Width = checked(this.TabPage18.Width - 50);
                        break;
                    }
                case 27:
                    {
                        // The immovable-asset and AOP grids share TabPage19 and are given the same
                        // width.
                        this.sprImmovableAsset.Width = checked(this.TabPage19.Width - 50);
                        this.sprAOPDetails.Width = checked(this.TabPage19.Width - 50);
                        break;
                    }
                case 28:
                    {
                        this.sprCG112A.Width = checked(this.TabPage30.Width - 50);
                        break;
                    }
                case 29:
                    {
                        this.sprCG115AD.Width = checked(this.TabPage31.Width - 50);
                        break;
                    }
                case 30:
                    {
                        this.sprVDA.Width = checked(this.TabPage32.Width - 50);
                        break;
                    }
            }
        }

        /// <summary>
        /// Advance fires when the user moves past the edge of the grid. Moving forward (AdvanceNext
        /// true) appends one empty row so data entry can go on; moving backward does nothing. Both
        /// local variables point to the same sheet, so the new count is the old count plus one.
        /// </summary>
        private void sprOtherAllowanceDetails_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argsheet1 = sprOtherAllowanceDetails_Sheet1;
                FarPoint.Win.Spread.SheetView argsheet = argsheet1;
                argsheet1.RowCount = checked(argsheet.RowCount + 1);
            }
        }

        /// <summary>
        /// Rebuilds total interest income as the sum of nine boxes each time, not by adding a
        /// difference, so the total stays correct whichever box changed. Conversion.Val reads the
        /// leading number and gives 0 for blank or non-numeric text. For example, "1200", "300.5"
        /// and seven blank boxes give 1500.5.
        /// </summary>
        private void txtOSbnksaving_TextChanged(object sender, EventArgs e)
        {
            txtInterestIncome.Text = Conversions.ToString(Conversion.Val(txtOSbnksaving.Text) + Conversion.Val(txtOSTermDeposit.Text) + Conversion.Val(txtOSTaxRefund.Text) + Conversion.Val(txtOSotherinterest.Text) + Conversion.Val(txtOSPassInc.Text) + Conversion.Val(txtIntrstSec10XIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XISecondProviso.Text) + Conversion.Val(txtIntrstSec10XIIFirstProviso.Text) + Conversion.Val(txtIntrstSec10XIISecondProviso.Text));
        }

        /// <summary>
        /// Sums the five property and aggregate-value amounts into txtTot562x. Blank boxes count as
        /// zero through Conversion.Val.
        /// </summary>
        private void txtOSaggrtvaluewithoutcons562x_TextChanged(object sender, EventArgs e)
        {
            txtTot562x.Text = Conversions.ToString(Conversion.Val(txtOSaggrtvaluewithoutcons562x.Text) + Conversion.Val(txtimmovpropwithoutcons562x.Text) + Conversion.Val(txtimmovpropinadeqcons562x.Text) + Conversion.Val(txtanyotherpropwithoutcons562x.Text) + Conversion.Val(txtanyotherpropinadeqcons562x.Text));
        }

        /// <summary>
        /// Runs only after the user answers Yes. The balance sheet is saved first, then the
        /// P&amp;L, then SavePL_BS_DetailsinFin, all for the same assessee number. The
        /// balance-sheet call receives the number converted to a string, while the P&amp;L call
        /// receives it as it is.
        /// </summary>
        private void btnSavePL_Click(object sender, EventArgs e)
        {
            if (MessageBox.Show("Are you sure want to Save data in Financial Desktop", "GalreRen ITeR", MessageBoxButtons.YesNo) == DialogResult.Yes)
            {
                //> Save B/S of Entity in Financial Desktop
                clsSaveData objClsSaveData = new clsSaveData();
                objClsSaveData.SaveBSIndOrHUF25(Conversions.ToString(TPITRMod1.intAssesseeNo));

                //> Save P&L of Entity in Financial Desktop
                objClsSaveData.SavePLIndOrHUF25(TPITRMod1.intAssesseeNo);

                SavePL_BS_DetailsinFin(TPITRMod1.intAssesseeNo);
            }
        }

        /// <summary>
        /// Stores the checkbox state as the string "True" or "False" under the key
        /// AutoCalculatrDEP, spelled exactly as in this code. Code that reads the setting back must
        /// use the same key.
        /// </summary>
        private void chkAutoCalculatrDEM_CheckedChanged(object sender, EventArgs e)
        {
            if (chkAutoCalculatrDEM.Checked == true)
            {
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "True");
            }
            else
            {
                TPITRMod1.AddUpdateApplicationSetting("AutoCalculatrDEP", "False");
            }
        }

        /// <summary>
        /// Recalculates the AMT credit schedule on every cell change. Row 19 column 1 gets column 5
        /// of row 0 minus column 5 of row 1, but never below zero. For example, 5000 and 3200 give
        /// 1800, while 3000 and 3200 give 0.
        /// </summary>
        private void sprSchAMTC16_Change(object sender, ChangeEventArgs e)
        {

            if (Conversion.Val(sprSchAMTC16_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC16_Sheet1.Cells[1, 5].Value))
            {
                sprSchAMTC16_Sheet1.Cells[19, 1].Text = Conversions.ToString(Conversion.Val(sprSchAMTC16_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC16_Sheet1.Cells[1, 5].Value));
            }
            else
            {
                sprSchAMTC16_Sheet1.Cells[19, 1].Text = Conversions.ToString(0);
            }

            // CompareString with TextCompare false is a binary, case-sensitive comparison, so only
            // the exact text "Yes" selects the new-regime branch.
            if (Operators.CompareString(cboNewTaxRegime.Text, "Yes", false) == 0)
            {
                // Under the new regime, column 5 of rows 7 to 20 is forced to 0 and the other
                // columns are left as they are.
                for (short i = 7; i <= 20; i++)
                    sprSchAMTC16_Sheet1.Cells[i, 5].Value = 0;
            }
            else
            {
                for (short i = 7; i <= 20; i++)
                {
                    // Column 3 is written before column 5 reads it, so this order must be kept.
                    // For example, values 10000, 2000 and 3000 in columns 1, 2 and 4 give 8000 in
                    // column 3 and 5000 in column 5.
                    sprSchAMTC16_Sheet1.Cells[i, 3].Value = Operators.SubtractObject(sprSchAMTC16_Sheet1.Cells[i, 1].Value, sprSchAMTC16_Sheet1.Cells[i, 2].Value);
                    sprSchAMTC16_Sheet1.Cells[i, 5].Value = Operators.SubtractObject(sprSchAMTC16_Sheet1.Cells[i, 3].Value, sprSchAMTC16_Sheet1.Cells[i, 4].Value);
                }
            }

            // Row 21 is not recalculated in this handler, so the text box takes whatever value
            // that cell holds when the handler runs.
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(sprSchAMTC16_Sheet1.Cells[21, 5].Value));
        }

        /// <summary>
        /// Rebuilds the section 80G donation totals for this grid. The four text boxes are reset to
        /// 0, and then each row sets column 8 to cash (column 6) plus other (column 7). The cash,
        /// other, total and eligible (column 9) amounts are added into the boxes.
        /// </summary>
        private void spr80GA_Change(object sender, ChangeEventArgs e)
        {
            int n;
            short I;
            txtAmtDonationA.Text = Conversions.ToString(0);
            txtELgAmtDonationA.Text = Conversions.ToString(0);
            txtCashDonationA.Text = Conversions.ToString(0);
            txtOthDonationA.Text = Conversions.ToString(0);
            // When there are no non-empty rows, n is -1, the loop does not run and all four totals
            // stay at 0.
            n = checked(spr80GA_Sheet1.NonEmptyRowCount - 1);
            for (I = 0; I <= n; I = (short)unchecked(I + 1))
            {
                // Column 8 is filled before it is added to the total a few lines below, so the
                // total uses the sum for the current row.
                spr80GA_Sheet1.Cells[I, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[I, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[I, 7].Value);

                // Each running total is read back from its text box with Val and the cell value is
                // added to it. For example, rows with cash 1000 and 400 end with "1400" in
                // txtCashDonationA.
                txtCashDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationA.Text), spr80GA_Sheet1.Cells[I, 6].Value));
                txtOthDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationA.Text), spr80GA_Sheet1.Cells[I, 7].Value));
                txtAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationA.Text), spr80GA_Sheet1.Cells[I, 8].Value));
                txtELgAmtDonationA.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationA.Text), spr80GA_Sheet1.Cells[I, 9].Value));
            }
        }

        /// <summary>
        /// Refreshes the edited row's column 8 while the user types, so the row total is correct
        /// before the Change handler rebuilds the grand totals.
        /// </summary>
        private void spr80GA_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GA_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GA_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Works the same way as the first donation grid: the totals are reset and then rebuilt
        /// from columns 6 to 9 of every non-empty row.
        /// </summary>
        private void spr80GB_Change(object sender, ChangeEventArgs e)
        {
            int n;
            int I;

            txtAmtDonationB.Text = Conversions.ToString(0);
            txtELgAmtDonationB.Text = Conversions.ToString(0);
            txtCashDonationB.Text = Conversions.ToString(0);
            txtOthDonationB.Text = Conversions.ToString(0);
            n = checked(spr80GB_Sheet1.NonEmptyRowCount - 1);
            for (I = 0; I <= n; I = checked(I + 1))
            {
                spr80GB_Sheet1.Cells[I, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[I, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[I, 7].Value);

                txtCashDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationB.Text), spr80GB_Sheet1.Cells[I, 6].Value));
                txtOthDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationB.Text), spr80GB_Sheet1.Cells[I, 7].Value));
                txtAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationB.Text), spr80GB_Sheet1.Cells[I, 8].Value));
                txtELgAmtDonationB.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationB.Text), spr80GB_Sheet1.Cells[I, 9].Value));
            }
        }

        /// <summary>
        /// Updates the row total in column 8 as the user types in this grid.
        /// </summary>
        private void spr80GB_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GB_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GB_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// Works the same way as the first donation grid, writing into the totals that end in C.
        /// </summary>
        private void spr80GC_Change(object sender, ChangeEventArgs e)
        {
            int n;
            int I;

            txtAmtDonationC.Text = Conversions.ToString(0);
            txtELgAmtDonationC.Text = Conversions.ToString(0);
            txtCashDonationC.Text = Conversions.ToString(0);
            txtOthDonationC.Text = Conversions.ToString(0);
            n = checked(spr80GC_Sheet1.NonEmptyRowCount - 1);
            for (I = 0; I <= n; I = checked(I + 1))
            {
                spr80GC_Sheet1.Cells[I, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[I, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[I, 7].Value);

                txtCashDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationC.Text), spr80GC_Sheet1.Cells[I, 6].Value));
                txtOthDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationC.Text), spr80GC_Sheet1.Cells[I, 7].Value));
                txtAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationC.Text), spr80GC_Sheet1.Cells[I, 8].Value));
                txtELgAmtDonationC.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationC.Text), spr80GC_Sheet1.Cells[I, 9].Value));
            }
        }

        /// <summary>
        /// Updates the row total in column 8 as the user types in this grid.
        /// </summary>
        private void spr80GC_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GC_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(spr80GC_Sheet1.Cells[e.Row, 7].Value);
        }

        /// <summary>
        /// This grid has one more column in front, so every column is shifted by one. Cash is
        /// column 7, other is column 8, the row total is column 9 and the eligible amount is column
        /// 10. The cash total goes to txtCashDonationd, spelled as in this code.
        /// </summary>
        private void spr80GD_Change(object sender, ChangeEventArgs e)
        {
            int n;
            int I;

            txtAmtDonationD.Text = Conversions.ToString(0);
            txtELgAmtDonationD.Text = Conversions.ToString(0);
            txtCashDonationd.Text = Conversions.ToString(0);
            txtOthDonationD.Text = Conversions.ToString(0);
            n = checked(spr80GD_Sheet1.NonEmptyRowCount - 1);
            for (I = 0; I <= n; I = checked(I + 1))
            {
                spr80GD_Sheet1.Cells[I, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[I, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[I, 8].Value);
                txtCashDonationd.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtCashDonationd.Text), spr80GD_Sheet1.Cells[I, 7].Value));
                txtOthDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtOthDonationD.Text), spr80GD_Sheet1.Cells[I, 8].Value));
                txtAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtAmtDonationD.Text), spr80GD_Sheet1.Cells[I, 9].Value));
                txtELgAmtDonationD.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtELgAmtDonationD.Text), spr80GD_Sheet1.Cells[I, 10].Value));
            }
        }

        /// <summary>
        /// Uses column 7 plus column 8 written into column 9, matching the shifted layout of the
        /// Change handler above.
        /// </summary>
        private void spr80GD_EditChange(object sender, EditorNotifyEventArgs e)
        {
            spr80GD_Sheet1.Cells[e.Row, 9].Value = Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 7].Value) + Conversion.Val(spr80GD_Sheet1.Cells[e.Row, 8].Value);
        }

        /// <summary>
        /// Moving forward past the end of the 80GGA grid appends one row, the same way as the
        /// other-allowance grid.
        /// </summary>
        private void spr80GGA_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argsheet1 = spr80GGA_Sheet1;
                FarPoint.Win.Spread.SheetView argsheet = argsheet1;
                argsheet1.RowCount = checked(argsheet.RowCount + 1);
            }
        }
    }
}
