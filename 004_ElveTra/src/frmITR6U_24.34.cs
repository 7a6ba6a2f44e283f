/*
 * Event handlers and one calculation routine for a form that edits income-tax return schedules
 * held in FarPoint spreadsheets. Button clicks in the balance sheet, profit and loss, and business
 * schedule grids move one shared details group box onto the current tab and load it from the
 * clicked row's cell Tag. Advance handlers grow three item grids, and BPSetOff spreads a business
 * loss over speculative and specified business income. It then copies the results into text boxes
 * and the current-year set-off grid.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static Microsoft.VisualBasic.Conversion;
using FarPoint.Win.Spread;
using System.Windows.Forms;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.DocIO.Rendering;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Controls.Add re-parents the single grbITRDetails instance, so each grid's button handler
        /// moves it onto its own tab page before showing it.
        /// </summary>
        private void sprBalanceSheet_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage24.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // The Tag is read from column 3 of the clicked row and stored before ITRDetailsSheet
            // runs, so that call sees this row's value.
            ITRDetailsTag = Convert.ToString(sprBalanceSheet_Sheet1.Cells[e.Row, 3].Tag);
            ITRDetailsSheet();
        }
        private void btnBSDetails_Click(object sender, EventArgs e)
        {
            double cal = 0;
            // Writes zero into row 14, column 5 of the balance sheet grid.
            sprBalanceSheet_Sheet1.Cells[14, 5].Value = cal;
        }
        private void sprPLAccount_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage25.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Unlike the balance sheet handler, the profit and loss grid keeps its Tag in column
            // 5.
            ITRDetailsTag = Convert.ToString(sprPLAccount_Sheet1.Cells[e.Row, 5].Tag);
            ITRDetailsSheet();
        }
        private void cboHoldingStatus_SelectedIndexChanged(object sender, EventArgs e)
        {
            FillHoldingStatus_NatureOfCompany();
        }
        private void sprGoodsTraded_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Adds one blank row only when the navigation is forward, so the user can keep typing
            // past the last row; backward navigation changes nothing.
            if (e.AdvanceNext)
            {
                sprGoodsTraded_Sheet1.RowCount = sprGoodsTraded_Sheet1.RowCount + 1;
            }
        }
        private void sprRawmaterial_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprRawmaterial_Sheet1.RowCount = sprRawmaterial_Sheet1.RowCount + 1;
            }
        }
        private void sprFinishedProduct_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprFinishedProduct_Sheet1.RowCount = sprFinishedProduct_Sheet1.RowCount + 1;
            }
        }
        /// <summary>
        /// Takes the net business result and, when it is zero or negative, uses the loss first
        /// against speculative income (row 113) and then against specified business income (row
        /// 120). Example: NetProfitLoss -500, speculative 200, specified 400 gives 500 in rows 0
        /// and 3, 200 in row 4, and 300 in row 5, leaving setoff at 0.
        /// </summary>
        private void BPSetOff(double NetProfitLoss)
        {
            double SpeculativeIncome = Val(sprSchBP_Sheet1.Cells[113, 5].Value);
            double specifiedBP = Val(sprSchBP_Sheet1.Cells[120, 5].Value);

            // Profit/Loss is not greater than Zero (0)
            if (NetProfitLoss <= 0)
            {
                // Set-off against Loss
                sprBPSetOff_Sheet1.Cells[0, 3].Value = Val(NetProfitLoss * -1);

                //Set-off
                double setoff = Val(Val(NetProfitLoss) * -1);
                // setoff holds the loss still unabsorbed; each later step takes the smaller of it
                // and the income in that step.
                sprBPSetOff_Sheet1.Cells[3, 3].Value = setoff; // Loss Set-off

                // Set-off against Speculative Income
                if (SpeculativeIncome > 0)
                {
                    sprBPSetOff_Sheet1.Cells[4, 2].Value = Val(SpeculativeIncome);
                    if (setoff >= SpeculativeIncome)
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = SpeculativeIncome;
                        setoff = setoff - SpeculativeIncome;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[4, 3].Value = setoff;
                        setoff = 0;
                    }
                }
                else
                {
                    // With no positive speculative income, both cells are blanked and the whole
                    // loss passes on to the specified business step.
                    sprBPSetOff_Sheet1.Cells[4, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[4, 3].Text = "";
                }
                // Set-off against Specified Businesses
                if (specifiedBP > 0)
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Value = Val(specifiedBP);
                    //if Loss to Set-off is still greater than Zero (0)
                    if (setoff > 0)
                    {
                        // Set-off
                        if (setoff >= specifiedBP)
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = specifiedBP;
                            setoff = setoff - specifiedBP;
                        }
                        else
                        {
                            sprBPSetOff_Sheet1.Cells[5, 3].Value = setoff;
                            setoff = 0;
                        }
                    }
                    else
                    {
                        // Reached when speculative income already absorbed the whole loss; the
                        // specified income still shows in column 2 but nothing is set off.
                        sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[5, 2].Text = "";
                    sprBPSetOff_Sheet1.Cells[5, 3].Text = "";
                }

                // Profit/Loss 
                txtPGFromBusiness.Text = Convert.ToString(Interaction.IIf(Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[107, 5].Value));
                // Set-off against Speculative Income
                if (Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0)
                {
                    // Column 4 of the set-off grid is read but not written in this method, so
                    // these text boxes take whatever values that grid already holds.
                    txtPFFromSpeculativeBusiness.Text = Convert.ToString(Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));
                }
                else
                {
                    txtPFFromSpeculativeBusiness.Text = Convert.ToString(0);
                }
                // Set-off against Specified Businesses
                if (Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0)
                {
                    // This text box is only written when the remaining specified income is
                    // positive.
                    txtPFFromSpecifiedBusiness.Text = Convert.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);

                }
                //Set off against current year income
                if (Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) > 0)
                {
                    // When row 8 of the set-off grid is positive, current-year business income is
                    // zeroed and that amount is put in row 0, column 3.
                    sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Convert.ToString(Val(sprBPSetOff_Sheet1.Cells[8, 3].Value));
                }
            }

            // Profit greater than Zero (0)
            else
            {
                // With a profit there is no loss to set off, so the loss cell is cleared and each
                // income figure is copied with negatives clamped to 0.
                sprBPSetOff_Sheet1.Cells[3, 3].Text = "";

                txtPGFromBusiness.Text = Convert.ToString(Interaction.IIf(Val(sprSchBP_Sheet1.Cells[107, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[107, 5].Value));
                txtPFFromSpeculativeBusiness.Text = Convert.ToString(Interaction.IIf(Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[113, 5].Value));
                txtPFFromSpecifiedBusiness.Text = Convert.ToString(Interaction.IIf(Val(sprSchBP_Sheet1.Cells[120, 5].Value) < 0, 0, sprSchBP_Sheet1.Cells[120, 5].Value));

                // The set-off grid shows the clamped text values, not the raw schedule values.
                sprBPSetOff_Sheet1.Cells[4, 2].Text = txtPFFromSpeculativeBusiness.Text;
                sprBPSetOff_Sheet1.Cells[5, 2].Text = txtPFFromSpecifiedBusiness.Text;

                //Set off against current year income
                if (Val(sprSchBP_Sheet1.Cells[107, 5].Value) > 0)
                {
                    sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Val(sprSchBP_Sheet1.Cells[107, 5].Value);
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Convert.ToString(0);
                }
                else
                {
                    sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
                    // Negating a non-positive row 107 stores the loss as a positive amount, for
                    // example -250 becomes 250.
                    sprCurrYearSetoff_Sheet1.Cells[0, 3].Text = Convert.ToString(-Val(sprSchBP_Sheet1.Cells[107, 5].Value));
                }
            }

            // Sums row 107 as it stands with rows 113 and 120 clamped at zero. Example: -100, 50
            // and -20 give -50.
            txtNetTotalFromBP.Text = Convert.ToString(Val(sprSchBP_Sheet1.Cells[107, 5].Value) + Convert.ToDouble(Interaction.IIf(Val(sprSchBP_Sheet1.Cells[113, 5].Value) < 0, 0, Val(sprSchBP_Sheet1.Cells[113, 5].Value))) + Convert.ToDouble(Interaction.IIf(Val(sprSchBP_Sheet1.Cells[120, 5].Value) < 0, 0, Val(sprSchBP_Sheet1.Cells[120, 5].Value))));
            if (Val(txtPFFromSpeculativeBusiness.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = Val(txtPFFromSpeculativeBusiness.Text);
            }
            else
            {
                // Both Text and Value are set to 0 so the cell holds a numeric zero, not only a
                // displayed one.
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Text = Convert.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[4, 1].Value = 0;
            }

            if (Val(txtPFFromSpecifiedBusiness.Text) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = Val(txtPFFromSpecifiedBusiness.Text);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Text = Convert.ToString(0);
                sprCurrYearSetoff_Sheet1.Cells[5, 1].Value = 0;
            }
        }
        private void txtTotalHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            // Adds the earlier-year rent to the total each time the total box changes; Val turns
            // non-numeric text into 0.
            txtHousePropIncome.Text = Convert.ToString(Val(txtTotalHousePropIncome.Text) + Val(txtRentEarlierYear.Text));
        }
        private void cmdDetailsOfCoOwner_Click(object sender, EventArgs e)
        {
            // Each click toggles the co-owner group: it is shown and brought to the front if
            // hidden, and hidden otherwise.
            if (grpITR2CoOwnProperty.Visible == false)
            {
                grpITR2CoOwnProperty.Visible = true;
                grpITR2CoOwnProperty.BringToFront();
            }
            else
            {
                grpITR2CoOwnProperty.Visible = false;
            }
        }
        private void sprSchBP_ButtonClicked(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            TabPage8.Controls.Add(grbITRDetails);
            grbITRDetails.BringToFront();
            grbITRDetails.Visible = true;
            // Row 6 keeps its Tag in column 4, while every other row of this schedule uses column
            // 3.
            if (e.Row == 6)
            {
                ITRDetailsTag = Convert.ToString(sprSchBP_Sheet1.Cells[6, 4].Tag);
            }
            else
            {
                ITRDetailsTag = Convert.ToString(sprSchBP_Sheet1.Cells[e.Row, 3].Tag);
            }
            ITRDetailsSheet();
        }
    }
}
