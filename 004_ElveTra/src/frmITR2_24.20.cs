/*
 * Recalculates derived cells and running totals on a tax-return form whenever its spreadsheet
 * grids change, covering house-property columns, TDS, TCS and advance-tax rows, special-rate
 * income rows and brought-forward losses. Most handlers first blank their total text boxes and
 * then loop over the grid's non-empty rows or columns. Each pass adds Conversion.Val of the box's
 * own text to a cell value, so every box is both the accumulator and the shown result.
 * Conversion.Val reads only a leading number, so blank or non-numeric text counts as 0. The
 * house-property change handler funnels into HPCalculation, and the special-rate totals feed
 * txtSplRateTax and txtSplIncome through a text-changed handler.
 */
using System;
using System.Linq;
using System.Net.Mail;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Firefox;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using BriteRex;

namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Recomputes one property column intCol from its input rows, then re-adds every property
        /// column into the form totals. For example, with row 9 = 100000, row 10 = 5000, row 11 = 0
        /// and row 4 not "True": row 12 = 5000, row 13 = 95000, row 14 = 95000, row 15 = 28500, and
        /// with row 16 = 20000 and row 18 = 0, row 17 = 48500 and row 19 = 46500.
        /// </summary>
        private void HPCalculation(short intCol)
        {
            double houseIncome = Conversion.Val(sprHouseProperty_Sheet1.Cells[9, intCol].Value);
            double propertyTax = Conversion.Val(sprHouseProperty_Sheet1.Cells[10, intCol].Value);
            double insurancePremium = Conversion.Val(sprHouseProperty_Sheet1.Cells[11, intCol].Value);

            // Row 12 is the sum of rows 10 and 11, and row 13 is row 9 less that sum.
            double totalDeductions = propertyTax + insurancePremium;
            sprHouseProperty_Sheet1.Cells[12, intCol].Value = totalDeductions;

            sprHouseProperty_Sheet1.Cells[13, intCol].Value = houseIncome - totalDeductions;
            // A negative balance is floored at 0, so deductions larger than row 9 give 0 instead
            // of a loss.
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value) < 0)
            {
                sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
            }

            // This is a late-bound, case-sensitive comparison with "True". When it matches, row 5
            // scales the balance, so row 5 = 0.5 and row 13 = 95000 give row 14 = 47500. Otherwise
            // row 5 is ignored.
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
            {
                // Math.Round with no mode rounds halves to the even neighbour, so 2.5 becomes 2
                // and 3.5 becomes 4.
                sprHouseProperty_Sheet1.Cells[14, intCol].Text =
                    Convert.ToString(
                        Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[5, intCol].Value) *
                                   Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[14, intCol].Text =
                    Convert.ToString(
                        Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[13, intCol].Value)));
            }

            // Only a positive row 14 earns the 30 percent amount in row 15. Zero or negative
            // leaves row 15 at 0.
            if (Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) > 0)
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Text =
                    Convert.ToString(
                        Math.Round(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Value) *
                                   0.3));
            }
            else
            {
                sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
            }

            sprHouseProperty_Sheet1.Cells[17, intCol].Text =
                Convert.ToString(
                    Conversion.Val(sprHouseProperty_Sheet1.Cells[15, intCol].Value) +
                    Conversion.Val(sprHouseProperty_Sheet1.Cells[16, intCol].Value));

            // Row 19 reads the Text of rows 14, 17 and 18, which were just written as text above.
            sprHouseProperty_Sheet1.Cells[19, intCol].Text =
                Convert.ToString(
                    Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Text) -
                    Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Text) +
                    Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intCol].Text));


            // Every total is blanked first because the loop adds onto the box's current text.
            // Without this, each call would pile the grid on top of the previous totals.
            txtTotalAnnualLetableValue.Text = "";
            txtRentUnrealised.Text = "";
            txtTaxesPaidToLA.Text = "";
            txtTotalBPlusC.Text = "";
            txtTotalBalance.Text = "";
            txTownedPropertyValue.Text = "";
            txtTotal30Perct.Text = "";
            txtTotalInterestPayable.Text = "";
            txtTotalHPIncome.Text = "";
            txtTotalHousePropIncome.Text = "";
            txtHPArrears.Text = "";

            // Column 0 is never summed, and neither is any column past NonEmptyColumnCount - 1.
            // The boxes take rows 9, 10, 11, 12, 13, 14, 15, 16, 17, 18 and 19 in the order they
            // appear below.
            for (int i = 1; i <= sprHouseProperty_Sheet1.NonEmptyColumnCount - 1; i++)
            {
                txtTotalAnnualLetableValue.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotalAnnualLetableValue.Text) +
                        Conversion.Val(sprHouseProperty_Sheet1.Cells[9, i].Value));

                txtRentUnrealised.Text =
                    Convert.ToString(
                        Conversion.Val(txtRentUnrealised.Text) +
                        Conversion.Val(sprHouseProperty_Sheet1.Cells[10, i].Value));

                txtTaxesPaidToLA.Text =
                    Convert.ToString(
                        Conversion.Val(txtTaxesPaidToLA.Text) +
                        Conversion.Val(sprHouseProperty_Sheet1.Cells[11, i].Value));

                txtTotalBPlusC.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotalBPlusC.Text) +
                        Conversion.Val(sprHouseProperty_Sheet1.Cells[12, i].Value));

                txtTotalBalance.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotalBalance.Text) +
                        Conversion.Val(sprHouseProperty_Sheet1.Cells[13, i].Value));

                // Rows 14, 18 and 19 are rounded per column before being added. The other rows are
                // added unrounded.
                txTownedPropertyValue.Text =
                    Convert.ToString(
                        Conversion.Val(txTownedPropertyValue.Text) + Math.Round(
                            Conversion.Val(sprHouseProperty_Sheet1.Cells[14, i].Value)));

                txtTotal30Perct.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotal30Perct.Text) +
                        Conversion.Val(sprHouseProperty_Sheet1.Cells[15, i].Value));

                txtTotalInterestPayable.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotalInterestPayable.Text) +
                        Conversion.Val(sprHouseProperty_Sheet1.Cells[16, i].Value));

                txtTotalHPIncome.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotalHPIncome.Text) +
                        Conversion.Val(sprHouseProperty_Sheet1.Cells[17, i].Value));

                txtHPArrears.Text =
                    Convert.ToString(
                        Conversion.Val(txtHPArrears.Text) + Math.Round(
                            Conversion.Val(sprHouseProperty_Sheet1.Cells[18, i].Value)));

                txtTotalHousePropIncome.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(
                            Conversion.Val(sprHouseProperty_Sheet1.Cells[19, i].Value)));
            }
        }

        /// <summary>
        /// Copies the amount typed in the panel into LTCG cell [99, 4], both as the caption of a
        /// new button cell type and as the cell's numeric value, then recomputes the capital-gains
        /// total. A fresh ButtonCellType replaces the cell's type on every click.
        /// </summary>
        private void btnLTCG8_Click(object sender, EventArgs e)
        {
            pnlLTCG8.Visible = false;
            ButtonCellType btnTaux = new ButtonCellType();
            btnTaux.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[99, 4].CellType = btnTaux;
            // The caption keeps the raw text, while Value holds Conversion.Val of it, so "1500abc"
            // shows as typed but stores 1500.
            sprLTCG_Sheet1.Cells[99, 4].Value =
                Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);

            CalculateTotalCG();
            pnlLTCG8.Visible = false;
        }
        
        /// <summary>
        /// Rebuilds two totals from the TDS grid: column 2 goes into txtIncChargableSal and column
        /// 3 into txtTotalTDS16. Only rows below NonEmptyRowCount are read.
        /// </summary>
        private void sprTDS16_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtIncChargableSal.Text = "";
            txtTotalTDS16.Text = "";
            for (int i = 0; i <= sprTDS16_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtIncChargableSal.Text =
                    Convert.ToString(
                        Conversion.Val(txtIncChargableSal.Text) +
                        Conversion.Val(sprTDS16_Sheet1.Cells[i, 2].Value));
                txtTotalTDS16.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotalTDS16.Text) +
                        Conversion.Val(sprTDS16_Sheet1.Cells[i, 3].Value));
            }
        }

        /// <summary>
        /// Sums column 9 of every non-empty row into txtTDS16A, starting from blank so repeated
        /// edits don't double the total.
        /// </summary>
        private void sprTDS16A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTDS16A.Text = "";
            for (int i = 0; i <= sprTDS16A_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtTDS16A.Text =
                    Convert.ToString(
                        Conversion.Val(txtTDS16A.Text) +
                        Conversion.Val(sprTDS16A_Sheet1.Cells[i, 9].Value));
            }
        }

        /// <summary>
        /// Sums columns 7 and 8 of each row into txtTotalTCS and derives column 10 per row from the
        /// text chosen in column 0.
        /// </summary>
        private void sprTCS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalTCS.Text = "";
            for (int i = 0; i <= sprTCS_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtTotalTCS.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotalTCS.Text) +
                        (Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value)) +
                        (Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value)));

                // Only these two exact texts drive column 10. Any other text leaves the existing
                // column 10 value in place apart from the floor at 0 below. For "1 - Self" with
                // columns 4 = 1000, 5 = 200, 7 = 800 and 8 = 100, column 10 becomes 300.
                if (sprTCS_Sheet1.Cells[i, 0].Text == "1 - Self")
                {
                    sprTCS_Sheet1.Cells[i, 10].Value =
                        Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value) +
                        Conversion.Val(sprTCS_Sheet1.Cells[i, 5].Value) -
                        Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value) -
                        Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value);
                }

                if (sprTCS_Sheet1.Cells[i, 0].Text == "2 - Spouse or Other Person")
                {
                    // For this option, column 10 is column 6 less column 7. Columns 4, 5 and 8
                    // play no part.
                    sprTCS_Sheet1.Cells[i, 10].Value =
                        (Conversion.Val(sprTCS_Sheet1.Cells[i, 6].Value) -
                         Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value));
                }

                // A negative result is clamped to 0, so taking more than is available gives 0
                // instead of a negative balance.
                if (Conversion.Val(sprTCS_Sheet1.Cells[i, 10].Value) < 0)
                {
                    sprTCS_Sheet1.Cells[i, 10].Value = 0;
                }
            }
        }

        /// <summary>
        /// Totals column 4 of the advance-tax grid into txtTotalAdvanceTax from a blank start.
        /// </summary>
        private void sprAdvanceTax_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalAdvanceTax.Text = "";
            for (int i = 0; i <= sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; i++)
            {
                txtTotalAdvanceTax.Text =
                    Convert.ToString(
                        Conversion.Val(txtTotalAdvanceTax.Text) +
                        Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
            }
        }

        /// <summary>
        /// Builds a change event for the active cell and passes it to spr80GC_Change, so that
        /// grid's recalculation also runs on every repaint and not only after an edit.
        /// </summary>
        private void spr80GC_Paint(object sender, PaintEventArgs e)
        {
            spr80GC_Change(
                RuntimeHelpers.GetObjectValue(sender),
                new FarPoint.Win.Spread.ChangeEventArgs(
                    new SpreadView(spr80GC),
                    spr80GC_Sheet1.ActiveRowIndex,
                    spr80GC_Sheet1.ActiveColumnIndex));
        }

        /// <summary>
        /// Same pattern for the 80GD grid: each repaint replays its change handler for the active
        /// cell.
        /// </summary>
        private void spr80GD_Paint(object sender, PaintEventArgs e)
        {
            spr80GD_Change(
                RuntimeHelpers.GetObjectValue(sender),
                new FarPoint.Win.Spread.ChangeEventArgs(
                    new SpreadView(spr80GD),
                    spr80GD_Sheet1.ActiveRowIndex,
                    spr80GD_Sheet1.ActiveColumnIndex));
        }

        /// <summary>
        /// After a combo choice closes in column 0, writes the matching rate as a fraction into
        /// column 1 of the same row. For example, "111A ..." gives 0.15. A blank choice or a change
        /// in any other column does nothing.
        /// </summary>
        private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            if (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text != "" && e.Column == 0)
            {
                var cellValue = sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text;
                // Matching is exact and case-sensitive on the full option text. Any text that
                // isn't listed falls to the default rate of 0.
                switch (cellValue)
                {
                    case "111A (STCG on shares where STT paid)":
                        // Dividing by 100.0 keeps the arithmetic in double, so 15 / 100.0 is 0.15.
                        // Convert.ToString then formats it with the current culture.
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                        Convert.ToString(15 / 100.0);
                        break;
                    case "115AD (STCG for FIIs on securities where STT not paid)":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(30 / 100.0);
                        break;
                    case "112 proviso (LTCG on listed securities/ units without indexation)":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(10 / 100.0);
                        break;
                    case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(10 / 100.0);
                        break;
                    case "115AC (LTCG for non-resident on bonds/GDR)":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(10 / 100.0);
                        break;
                    case "115ACA (LTCG for an employee of specified company on GDR)":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(10 / 100.0);
                        break;
                    case "115AD (LTCG for FIIs on securities)":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(10 / 100.0);
                        break;
                    case "115E(b) - Income by way of long term capital gains":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(10 / 100.0);
                        break;
                    case "112 (LTCG on others)":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(20 / 100.0);
                        break;
                    case "115BBDA -Dividend income from domestic company":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(10 / 100.0);
                        break;
                    case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(30 / 100.0);
                        break;
                    case "115AC(1)(c)-LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(10 / 100.0);
                        break;
                    case "115BBH-Income from transfer of Virtual digital asset":
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(30 / 100.0);
                        break;
                    default:
                        sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text =
                            Convert.ToString(0 / 100.0);
                        break;
                }
            }
        }

        private void txtTotalLTCG_TextChanged(object sender, EventArgs e)
        {
        }

        /// <summary>
        /// Rebuilds three totals from the special-rate income grid: column 2 into txtSIincTot,
        /// column 3 into txtSchdSITotal and column 4 into txtSITAXTotal.
        /// </summary>
        private void sprIncChargebleIT3_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSchdSITotal.Text = "";
            txtSIincTot.Text = "";
            // Blanking txtSITAXTotal here also changes its text, so any handler watching it sees
            // an empty value before the loop refills it.
            txtSITAXTotal.Text = "";
            for (int i = 0; i <= sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1; i++)
            {
                // Unlike the other handlers, the raw cell object goes to late-bound VB addition
                // instead of through Conversion.Val. txtSIincTot is updated before txtSITAXTotal
                // in each pass, so a reaction to the tax box reads an income sum that covers the
                // same rows.
                txtSIincTot.Text =
                    Convert.ToString(
                        Operators.AddObject(Conversion.Val(txtSIincTot.Text),
                        sprIncChargebleIT3_Sheet1
                            .Cells[i, 2].Value));
                txtSchdSITotal.Text =
                    Convert.ToString(
                        Operators.AddObject(Conversion.Val(txtSchdSITotal.Text),
                        sprIncChargebleIT3_Sheet1
                            .Cells[i, 3].Value));
                txtSITAXTotal.Text =
                    Convert.ToString(
                        Operators.AddObject(Conversion.Val(txtSITAXTotal.Text),
                        sprIncChargebleIT3_Sheet1
                            .Cells[i, 4].Value));
            }
        }

        /// <summary>
        /// Recomputes row 11 for each column from 2 up to ColumnCount - 1, then totals row 10
        /// across the non-empty columns. The variable irow holds a column index.
        /// </summary>
        private void sprBfCfLosses_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            for (short irow = 2, loopTo = (short)(sprBfCfLosses_Sheet1.ColumnCount - 1); irow <= loopTo; irow++)
            {
                // Column 5 compares row 9 with row 4. Every other column compares row 9 with row
                // 0.
                if (irow == 5)
                {
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, irow].Value) >
                        Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, irow].Value))
                    {
                        // When row 9 exceeds the reference row, row 11 is row 8 - row 9 + row 10.
                        sprBfCfLosses_Sheet1.Cells[11, irow].Text =
                            Convert.ToString(
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, irow].Value) -
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, irow].Value) +
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, irow].Value));
                    }
                    else
                    {
                        // Otherwise the unused part of the reference, reference - row 9, is also
                        // taken off.
                        var remainingLoss = Conversion.Val(sprBfCfLosses_Sheet1.Cells[4, irow].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, irow].Value);
                        sprBfCfLosses_Sheet1.Cells[11, irow].Text =
                            Convert.ToString(
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, irow].Value) -
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, irow].Value) +
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, irow].Value) - remainingLoss);
                    }
                }
                else
                {
                    if (Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, irow].Value) >
                        Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, irow].Value))
                    {
                        sprBfCfLosses_Sheet1.Cells[11, irow].Text =
                            Convert.ToString(
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, irow].Value) -
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, irow].Value) +
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, irow].Value));
                    }
                    else
                    {
                        // For example, with row 0 = 1000, row 8 = 5000, row 9 = 400 and row 10 =
                        // 0, remainingLoss is 600 and row 11 becomes 5000 - 400 + 0 - 600 = 4000.
                        var remainingLoss = Conversion.Val(sprBfCfLosses_Sheet1.Cells[0, irow].Value) - Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, irow].Value);
                        sprBfCfLosses_Sheet1.Cells[11, irow].Text =
                            Convert.ToString(
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[8, irow].Value) -
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[9, irow].Value) +
                                Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, irow].Value) - remainingLoss);
                    }
                }
            }

            txtLossesOfCrYear.Text = Convert.ToString(0);
            // This loop is bounded by NonEmptyColumnCount, while the loop above uses ColumnCount,
            // so trailing empty columns get row 11 written but add nothing here.
            for (int i = 2, loopTo1 = sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1; i <= loopTo1; i++)
            {
                txtLossesOfCrYear.Text =
                    Convert.ToString(
                        Conversion.Val(txtLossesOfCrYear.Text) +
                        Conversion.Val(sprBfCfLosses_Sheet1.Cells[10, i].Value));
            }
        }

        /// <summary>
        /// Floors the special-rate tax total at 0 for txtSplRateTax and copies the income total as
        /// a number. A blank txtSIincTot therefore shows as "0".
        /// </summary>
        private void txtSITAXTotal_TextChanged(object sender, EventArgs e)
        {
            // IIf evaluates both branches before choosing one. Both branches here are plain Val
            // calls.
            txtSplRateTax.Text =
                Convert.ToString(
                    Interaction.IIf(Conversion.Val(txtSITAXTotal.Text) < 0, 0,
                        Conversion.Val(txtSITAXTotal.Text)));
            txtSplIncome.Text = Convert.ToString(Conversion.Val(txtSIincTot.Text));
        }

        private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
        {
            // Copies the text as it stands, with no numeric conversion, so non-numeric input
            // passes through unchanged.
            txtRelief91.Text = txtTotIncDTANotAppl.Text;
        }

        /// <summary>
        /// Recalculates the edited property column, but not for an edit in column 0.
        /// </summary>
        private void sprHouseProperty_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            if (e.Column > 0)
                HPCalculation((short)e.Column);

            // When row 4 holds "False", row 5 is reset to 1. HPCalculation has already run by
            // then, but it ignores row 5 in that case. The reset keeps a neutral factor ready if
            // row 4 later becomes "True".
            if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, e.Column].Value, "False", false))
                sprHouseProperty_Sheet1.Cells[5, e.Column].Value = 1;
        }
    }
}
