/*
 * Recomputes tax-schedule figures held in FarPoint Spread grids on the form and mirrors some of
 * them into text boxes. BPSetOff takes a signed business result; when it is zero or a loss, it
 * sets that loss against the row 116 amount first and then the row 123 amount of the business
 * schedule, and fills the set-off grid, the current-year set-off grid and the summary text boxes.
 * The two Change handlers recalculate the year columns of the sprDPM and sprDOA grids row by row
 * on each call. When the auto-calculate box is ticked they also call DPMCalculation or
 * DOACalculation, and both end with Cal_DEP_DCG. All shared state lives in grid cells and text
 * boxes, so each step reads values that earlier steps in the same pass have just written.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5U_24 : Form
{
    /// <summary>
    /// NetProfitLoss is the signed business result: zero or below takes the loss branch, above zero
    /// the profit branch; Conversion.Val turns each cell value into a double before it is compared
    /// or summed.
    /// </summary>
    private void BPSetOff(double NetProfitLoss)
    {
        // Rows 116 and 123 of column 5 hold the amounts labelled below as speculative and
        // specified loss brought forward; in the loss branch only values above zero are set off.
        var PrevSpecuBussLoss = Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value);
        var PrevSpecifBussLoss = Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value);
        // BPLossForSetoff is the loss still unabsorbed; each set-off step subtracts what it used,
        // so it never drops below zero.
        double BPLossForSetoff;
        if (NetProfitLoss <= 0)
        {
            // The loss is stored as a positive figure, so -1000 becomes 1000 here and in the row 3
            // copy.
            sprBPSetOff_Sheet1.Cells[0, 3].Value = -Conversion.Val(NetProfitLoss); // Current Year Loss
            BPLossForSetoff = Conversion.Val(-Conversion.Val(NetProfitLoss));
            sprBPSetOff_Sheet1.Cells[3, 3].Value = BPLossForSetoff; //Make copy Of Current Year BP Loss For Setoff
            // Worked example: a loss of 1000 with 300 in row 116 and 900 in row 123 sets 300
            // against the first (700 left) and then 700 against the second (0 left), because each
            // step takes the smaller of the remaining loss and the amount.
            if (PrevSpecuBussLoss > 0)
            {
                sprBPSetOff_Sheet1.Cells[4, 2].Value = Conversion.Val(PrevSpecuBussLoss); //Specu. Loss B/F 
                // An equal amount also takes this branch, so it is absorbed in full and leaves
                // zero.
                if (BPLossForSetoff >= PrevSpecuBussLoss)
                {
                    sprBPSetOff_Sheet1.Cells[4, 3].Value = PrevSpecuBussLoss;
                    BPLossForSetoff -= PrevSpecuBussLoss;
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[4, 3].Value = BPLossForSetoff;
                    BPLossForSetoff = 0;
                }
            }
            else
            {
                // Clearing both cells keeps figures written by an earlier call from showing when
                // there is no amount to set off.
                sprBPSetOff_Sheet1.Cells[4, 2].Text = ""; // Specu. Loss B/F 
                sprBPSetOff_Sheet1.Cells[4, 3].Text = ""; // Set Off In Current Year
            }

            if (PrevSpecifBussLoss > 0)
            {
                sprBPSetOff_Sheet1.Cells[5, 2].Value = Conversion.Val(PrevSpecifBussLoss); //Specified Loss B/F 
                // The row 123 amount is only set off while some loss remains after the row 116
                // step; with nothing left, column 3 is cleared but column 2 still shows the
                // amount.
                if (BPLossForSetoff > 0)
                {
                    if (BPLossForSetoff >= PrevSpecifBussLoss)
                    {
                        sprBPSetOff_Sheet1.Cells[5, 3].Value = PrevSpecifBussLoss;
                        BPLossForSetoff -= PrevSpecifBussLoss;
                    }
                    else
                    {
                        sprBPSetOff_Sheet1.Cells[5, 3].Value = BPLossForSetoff;
                        BPLossForSetoff = 0;
                    }
                }
                else
                {
                    sprBPSetOff_Sheet1.Cells[5, 3].Text = ""; // Set Off In Current Year
                }
            }
            else
            {
                sprBPSetOff_Sheet1.Cells[5, 2].Text = ""; // Specified Loss B/F 
                sprBPSetOff_Sheet1.Cells[5, 3].Text = ""; // Set Off In Current Year
            }

            // IIf returns the raw cell value rather than its Val, so a non-negative figure is
            // shown exactly as the cell holds it, while a negative one shows as 0.
            txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0, 0,
                sprSchBP_Sheet1.Cells[110, 5].Value));
            // Column 4 of rows 4 and 5 is only read here; the text boxes are overwritten only when
            // it holds a positive value, and otherwise they keep their current text.
            if (Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value) > 0)
                txtPFFromSpeculativeBusiness.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[4, 4].Value));

            if (Conversion.Val(sprBPSetOff_Sheet1.Cells[5, 4].Value) > 0)
                txtPFFromSpecifiedBusiness.Text = Conversions.ToString(sprBPSetOff_Sheet1.Cells[5, 4].Value);

            // A positive value in row 8, column 3 becomes the business loss shown, and the
            // business cell of the current-year set-off grid is zeroed so the loss is not counted
            // there as well.
            if (Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0; // To Avoid B.P Loss Twice
                txtBPLoss.Text = Conversions.ToString(Conversion.Val(sprBPSetOff_Sheet1.Cells[8, 3].Value));
            }
            else
                txtBPLoss.Text = Conversions.ToString(0);
        }
        else
        {
            // In the profit branch nothing is set off, so the loss copy is cleared and each of the
            // three schedule figures is floored at zero before display.
            sprBPSetOff_Sheet1.Cells[3, 3].Text = "";
            txtPGFromBusiness.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) < 0, 0,
                sprSchBP_Sheet1.Cells[110, 5].Value));
            txtPFFromSpeculativeBusiness.Text =
                Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0, 0,
                    sprSchBP_Sheet1.Cells[116, 5].Value));
            txtPFFromSpecifiedBusiness.Text =
                Conversions.ToString(Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0, 0,
                    sprSchBP_Sheet1.Cells[123, 5].Value));
            // The floored text box values are written back through Val, so a negative schedule
            // amount appears as 0 in column 2.
            sprBPSetOff_Sheet1.Cells[4, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpeculativeBusiness.Text));
            sprBPSetOff_Sheet1.Cells[5, 2].Text = Conversions.ToString(Conversion.Val(txtPFFromSpecifiedBusiness.Text));
            // Row 110 decides the split: 500 puts 500 into the current-year set-off grid and shows
            // a loss of 0, while -200 puts 0 there and shows a loss of 200.
            if (Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value) > 0)
            {
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value);
                txtBPLoss.Text = Conversions.ToString(0);
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
                txtBPLoss.Text = Conversions.ToString(-Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value));
            }
        }

        // Row 110 is added without flooring, while rows 116 and 123 count only when non-negative;
        // AddObject adds late-bound because IIf returns object. For example, 400, -50 and 100 give
        // 500.
        txtNetTotalFromBP.Text = Conversions.ToString(Operators.AddObject(
            Operators.AddObject(Conversion.Val(sprSchBP_Sheet1.Cells[110, 5].Value),
                Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value) < 0, 0,
                    Conversion.Val(sprSchBP_Sheet1.Cells[116, 5].Value))),
            Interaction.IIf(Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value) < 0, 0,
                Conversion.Val(sprSchBP_Sheet1.Cells[123, 5].Value))));


        // This runs after either branch, so the current-year set-off grid takes whatever the text
        // boxes last held; any value not above zero is stored as 0 in both Text and Value.
        if (Conversion.Val(txtPFFromSpeculativeBusiness.Text) > 0)
            sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = Conversion.Val(txtPFFromSpeculativeBusiness.Text);
        else
        {
            sprCurrYearSetoff_Sheet1.Cells[2, 1].Text = Conversions.ToString(0);
            sprCurrYearSetoff_Sheet1.Cells[2, 1].Value = 0;
        }

        if (Conversion.Val(txtPFFromSpecifiedBusiness.Text) > 0)
            sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = Conversion.Val(txtPFFromSpecifiedBusiness.Text);
        else
        {
            sprCurrYearSetoff_Sheet1.Cells[3, 1].Text = Conversions.ToString(0);
            sprCurrYearSetoff_Sheet1.Cells[3, 1].Value = 0;
        }
    }

    private void sprDPM_Change(object sender, ChangeEventArgs e)
    {
        short Year;
        double CurrYearBalance;
        double AdjWDV_;
        // Year is the grid column index, and the do-while recalculates columns 1 to 4 in turn.
        Year = 1;

        do
        {
            // The reset keeps one column's balance from reaching the next column.
            CurrYearBalance = 0;
            // Row 2 is written first because both row 5 and AdjWDV_ read it in this pass.
            sprDPM_Sheet1.Cells[2, Year].Value =
                Conversion.Val(sprDPM_Sheet1.Cells[0, Year].Value) + Conversion.Val(sprDPM_Sheet1.Cells[1, Year].Value);
            sprDPM_Sheet1.Cells[5, Year].Value = (double)(
                Conversion.Val(sprDPM_Sheet1.Cells[2, Year].Value) + Conversion.Val(sprDPM_Sheet1.Cells[3, Year].Value) -
                Conversion.Val(sprDPM_Sheet1.Cells[4, Year].Value));

            // Row 5 is floored at 0; the shortfall it loses is recovered below as AdjWDV_.
            if (Conversion.Val(sprDPM_Sheet1.Cells[5, Year].Value) < 0)
                sprDPM_Sheet1.Cells[5, Year].Value = 0;

            // AdjWDV_ is the amount by which row 4 exceeds rows 2 and 3, that is, the unfloored
            // row 5 negated.
            AdjWDV_ = (double)(Conversion.Val(sprDPM_Sheet1.Cells[4, Year].Value) -
                               Conversion.Val(sprDPM_Sheet1.Cells[3, Year].Value) -
                               Conversion.Val(sprDPM_Sheet1.Cells[2, Year].Value));
            // Row 8 is 0 when row 6 is below row 7, and otherwise row 6 minus row 7, less AdjWDV_
            // when that is positive. For example, rows 2, 3 and 4 of 100, 0 and 150 give row 5 = 0
            // and AdjWDV_ = 50, and rows 6 and 7 of 80 and 10 then give row 8 = 20.
            sprDPM_Sheet1.Cells[8, Year].Value = RuntimeHelpers.GetObjectValue(
                Interaction.IIf(
                    (double)(Conversion.Val(sprDPM_Sheet1.Cells[6, Year].Value) -
                             Conversion.Val(sprDPM_Sheet1.Cells[7, Year].Value)) < 0, 0,
                    AdjWDV_ > 0
                        ? (double)(Conversion.Val(sprDPM_Sheet1.Cells[6, Year].Value) -
                                   Conversion.Val(sprDPM_Sheet1.Cells[7, Year].Value)) - AdjWDV_
                        : (double)(Conversion.Val(sprDPM_Sheet1.Cells[6, Year].Value) -
                                   Conversion.Val(sprDPM_Sheet1.Cells[7, Year].Value))))!;

            // When row 8 is not positive it is stored as 0 and CurrYearBalance becomes row 7 minus
            // row 6, which can be negative: rows 6 and 7 of 30 and 10 with AdjWDV_ = 50 give row 8
            // = -30, stored as 0, and CurrYearBalance = -20.
            if (Conversion.Val(sprDPM_Sheet1.Cells[8, Year].Value) > 0)
                CurrYearBalance = Conversion.Val(sprDPM_Sheet1.Cells[8, Year].Value);
            else
            {
                sprDPM_Sheet1.Cells[8, Year].Value = 0;
                CurrYearBalance = (double)(Conversion.Val(sprDPM_Sheet1.Cells[7, Year].Value) -
                                           Conversion.Val(sprDPM_Sheet1.Cells[6, Year].Value));
            }

            // The call takes the grid's active column, not the loop column, and runs on each of
            // the four passes while the box is ticked; rows 14, 16 and 20 are then computed from
            // the sheet as the call leaves it.
            if (chkAutoCalculatrDEM.Checked && sprDPM_Sheet1.ActiveColumnIndex > 0)
                DPMCalculation(sprDPM_Sheet1.ActiveColumnIndex);

            // Row 14 totals rows 9 to 13, and row 16 subtracts row 15 from that total.
            sprDPM_Sheet1.Cells[14, Year].Value = (double)(
                Conversion.Val(sprDPM_Sheet1.Cells[9, Year].Value) + Conversion.Val(sprDPM_Sheet1.Cells[10, Year].Value) +
                Conversion.Val(sprDPM_Sheet1.Cells[11, Year].Value) + Conversion.Val(sprDPM_Sheet1.Cells[12, Year].Value) +
                Conversion.Val(sprDPM_Sheet1.Cells[13, Year].Value));
            sprDPM_Sheet1.Cells[16, Year].Value = (double)(Conversion.Val(sprDPM_Sheet1.Cells[14, Year].Value) -
                                                           Conversion.Val(sprDPM_Sheet1.Cells[15, Year].Value));

            // A non-zero row 19 forces row 20 to 0; otherwise row 20 is floored at 0. When row 8
            // is 0 it subtracts CurrYearBalance, so row 5 = 0, CurrYearBalance = -20 and row 14 =
            // 5 give 15.
            if (Conversion.Val(sprDPM_Sheet1.Cells[19, Year].Value) == 0)
            {
                if (Conversion.Val(sprDPM_Sheet1.Cells[8, Year].Value) == 0)
                    sprDPM_Sheet1.Cells[20, Year].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(
                        (double)(Conversion.Val(sprDPM_Sheet1.Cells[5, Year].Value) - CurrYearBalance -
                                 Conversion.Val(sprDPM_Sheet1.Cells[14, Year].Value)) < 0, 0,
                        (double)(Conversion.Val(sprDPM_Sheet1.Cells[5, Year].Value) - CurrYearBalance -
                                 Conversion.Val(sprDPM_Sheet1.Cells[14, Year].Value))));
                else
                    sprDPM_Sheet1.Cells[20, Year].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(
                        (double)(Conversion.Val(sprDPM_Sheet1.Cells[5, Year].Value) +
                                 Conversion.Val(sprDPM_Sheet1.Cells[8, Year].Value) -
                                 Conversion.Val(sprDPM_Sheet1.Cells[14, Year].Value)) < 0, 0,
                        (double)(Conversion.Val(sprDPM_Sheet1.Cells[5, Year].Value) +
                                 Conversion.Val(sprDPM_Sheet1.Cells[8, Year].Value) -
                                 Conversion.Val(sprDPM_Sheet1.Cells[14, Year].Value))));
            }
            else
                sprDPM_Sheet1.Cells[20, Year].Value = 0;

            Year = checked((short)(Year + 1));
        } while (Year <= 4);

        // Cal_DEP_DCG runs once, after all four columns are recalculated.
        Cal_DEP_DCG();
    }

    private void sprDOA_Change(object sender, ChangeEventArgs e)
    {
        short Year;
        // Same scheme as sprDPM_Change, over columns 2 to 7 and with shifted rows: row 3 plays the
        // part of row 5 there, row 6 that of row 8, and row 15 that of row 20.
        Year = 2;

        do
        {
            sprDOA_Sheet1.Cells[3, Year].Value =
                (double)(Conversion.Val(sprDOA_Sheet1.Cells[0, Year].Value) + Conversion.Val(sprDOA_Sheet1.Cells[1, Year].Value) -
                         Conversion.Val(sprDOA_Sheet1.Cells[2, Year].Value));

            if (Conversion.Val(sprDOA_Sheet1.Cells[3, Year].Value) < 0)
                sprDOA_Sheet1.Cells[3, Year].Value = 0;

            // AdjWDV_ is how far row 2 exceeds rows 0 and 1 together, and it is taken out of row 4
            // minus row 5 when positive.
            var AdjWDV_ = (double)(Conversion.Val(sprDOA_Sheet1.Cells[2, Year].Value) -
                                   Conversion.Val(sprDOA_Sheet1.Cells[1, Year].Value) -
                                   Conversion.Val(sprDOA_Sheet1.Cells[0, Year].Value));
            sprDOA_Sheet1.Cells[6, Year].Value = RuntimeHelpers.GetObjectValue(
                Interaction.IIf(
                    (double)(Conversion.Val(sprDOA_Sheet1.Cells[4, Year].Value) -
                             Conversion.Val(sprDOA_Sheet1.Cells[5, Year].Value)) < 0, 0,
                    AdjWDV_ > 0
                        ? (double)(Conversion.Val(sprDOA_Sheet1.Cells[4, Year].Value) -
                                   Conversion.Val(sprDOA_Sheet1.Cells[5, Year].Value)) - AdjWDV_
                        : (double)(Conversion.Val(sprDOA_Sheet1.Cells[4, Year].Value) -
                                   Conversion.Val(sprDOA_Sheet1.Cells[5, Year].Value))))!;

            // Here a non-positive row 6 is only floored; no separate balance is kept as in the DPM
            // grid.
            if (Conversion.Val(sprDOA_Sheet1.Cells[6, Year].Value) < 0)
                sprDOA_Sheet1.Cells[6, Year].Value = 0;

            // The guard checks that the active column is past 0, but DOACalculation is passed the
            // event's column.
            if (chkAutoCalculatrDEM.Checked && sprDOA_Sheet1.ActiveColumnIndex > 0)
                DOACalculation(e.Column);

            // Row 9 totals rows 7 and 8, and row 11 subtracts row 10 from that total.
            sprDOA_Sheet1.Cells[9, Year].Value =
                Conversion.Val(sprDOA_Sheet1.Cells[7, Year].Value) + Conversion.Val(sprDOA_Sheet1.Cells[8, Year].Value);

            sprDOA_Sheet1.Cells[11, Year].Value =
                (double)(Conversion.Val(sprDOA_Sheet1.Cells[9, Year].Value) - Conversion.Val(sprDOA_Sheet1.Cells[10, Year].Value));

            // A non-zero row 14 sets row 15 to 0. When row 6 is 0, row 15 uses row 4 minus row 5
            // directly, so rows 3, 4, 5 and 9 of 100, 10, 40 and 20 give 50; otherwise it is row 3
            // + row 6 - row 9, and both results are floored at 0.
            if (Conversion.Val(sprDOA_Sheet1.Cells[14, Year].Value) == 0)
            {
                if (Conversion.Val(sprDOA_Sheet1.Cells[6, Year].Value) == 0)
                    sprDOA_Sheet1.Cells[15, Year].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(
                        (double)((double)(Conversion.Val(sprDOA_Sheet1.Cells[3, Year].Value) +
                                          Conversion.Val(sprDOA_Sheet1.Cells[4, Year].Value) -
                                          Conversion.Val(sprDOA_Sheet1.Cells[5, Year].Value)) -
                                 Conversion.Val(sprDOA_Sheet1.Cells[9, Year].Value)) < 0, 0,
                        (double)((double)(Conversion.Val(sprDOA_Sheet1.Cells[3, Year].Value) +
                                          Conversion.Val(sprDOA_Sheet1.Cells[4, Year].Value) -
                                          Conversion.Val(sprDOA_Sheet1.Cells[5, Year].Value)) -
                                 Conversion.Val(sprDOA_Sheet1.Cells[9, Year].Value))));
                else
                    sprDOA_Sheet1.Cells[15, Year].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(
                        (double)((double)(Conversion.Val(sprDOA_Sheet1.Cells[3, Year].Value) +
                                          Conversion.Val(sprDOA_Sheet1.Cells[6, Year].Value)) -
                                 Conversion.Val(sprDOA_Sheet1.Cells[9, Year].Value)) < 0, 0,
                        (double)((double)(Conversion.Val(sprDOA_Sheet1.Cells[3, Year].Value) +
                                          Conversion.Val(sprDOA_Sheet1.Cells[6, Year].Value)) -
                                 Conversion.Val(sprDOA_Sheet1.Cells[9, Year].Value))));
            }
            else
                sprDOA_Sheet1.Cells[15, Year].Value = 0;

            Year = checked((short)(Year + 1));
        } while (Year <= 7);

        // Column 1 lies outside the loop, and its row 15 simply copies row 0 before Cal_DEP_DCG
        // runs.
        sprDOA_Sheet1.Cells[15, 1].Value = Conversion.Val(sprDOA_Sheet1.Cells[0, 1].Value);
        Cal_DEP_DCG();
    }
}
