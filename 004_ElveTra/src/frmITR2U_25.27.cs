/*
 * Code-behind for a tax return entry form that recomputes derived cells and summary text boxes
 * whenever one of its FarPoint spread grids changes. The change handlers follow one pattern: clear
 * the target text boxes, then walk the non-empty rows or columns and add each numeric cell into
 * them through Conversion.Val. HPCalculation works down one house-property column at a time and
 * then re-totals every column into the summary boxes. Other handlers fill a rate from a combo
 * choice, work out carried-forward losses per column, or copy one total into another box. The
 * Paint handlers of two grids rerun their Change handlers, so those totals refresh on every
 * repaint.
 */
using System;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Computes derived rows 12 to 19 of one house-property column from its input rows. Then it
		/// rebuilds the summary text boxes from columns 1 onward. Example: rows 9, 10 and 11 hold
		/// 100000, 20000 and 10000, row 4 is "True", row 5 is 0.5, and rows 16 and 18 are empty.
		/// That gives row 12 = 30000, row 13 = 70000, row 14 = 35000, row 15 = 10500, row 17 =
		/// 10500 and row 19 = 24500.
		/// </summary>
		void HPCalculation(short intCol)
		{
			double lngMunicipalTaxPayable = 0;
			// Conversion.Val yields 0 for empty or non-numeric text, so blank cells count as zero
			// throughout this method.
			lngMunicipalTaxPayable = System.Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[9, intCol].Value)));
			double lngInterestOnLoan = 0;
			lngInterestOnLoan = System.Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[10, intCol].Value)));
			double lngPreConstructionInterest = 0;
			lngPreConstructionInterest = System.Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[11, intCol].Value)));
			double lngTotalBPluc = 0;
			lngTotalBPluc = lngInterestOnLoan + lngPreConstructionInterest;
			sprHouseProperty_Sheet1.Cells[12, intCol].Value = lngTotalBPluc;
			// Row 13 is row 9 less the combined deductions in row 12. It is floored at zero just
			// below, so deductions larger than row 9 never produce a negative balance here.
			sprHouseProperty_Sheet1.Cells[13, intCol].Value = lngMunicipalTaxPayable - lngTotalBPluc;
			if (System.Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[13, intCol].Value))) < 0.0)
			{
				sprHouseProperty_Sheet1.Cells[13, intCol].Value = 0;
			}
			// Row 4 acts as a flag compared against the literal "True". Only then is row 13 scaled
			// by the factor in row 5; otherwise row 13 is only rounded and row 5 is ignored.
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, intCol].Value, "True", false))
			{
				sprHouseProperty_Sheet1.Cells[14, intCol].Text = Convert.ToString(System.Math.Round(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[5, intCol].Value)) * Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[13, intCol].Value))));
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[14, intCol].Text = Convert.ToString(System.Math.Round(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[13, intCol].Value))));
			}
			// Row 15 is 30 percent of row 14, rounded. It is forced to 0 when row 14 is zero or
			// negative.
			if (Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) > 0)
			{
				sprHouseProperty_Sheet1.Cells[15, intCol].Text = Convert.ToString(System.Math.Round(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[14, intCol].Value)) * 0.3));
			}
			else
			{
				sprHouseProperty_Sheet1.Cells[15, intCol].Value = 0;
			}
			sprHouseProperty_Sheet1.Cells[17, intCol].Text = Convert.ToString(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[15, intCol].Value)) + Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[16, intCol].Value)));
			// Row 19 = row 14 - row 17 + row 18, read from the text just written to those rows.
			sprHouseProperty_Sheet1.Cells[19, intCol].Text = Convert.ToString(Conversion.Val(sprHouseProperty_Sheet1.Cells[14, intCol].Text) - Conversion.Val(sprHouseProperty_Sheet1.Cells[17, intCol].Text) + Conversion.Val(sprHouseProperty_Sheet1.Cells[18, intCol].Text));
			// Emptying the boxes first makes each running sum below start from Val("") = 0. The
			// totals are therefore rebuilt from scratch rather than added on top of earlier
			// values.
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
            // Column 0 is skipped; the loop runs over columns 1 through NonEmptyColumnCount - 1,
            // and each box sums one row, 9 through 19.
            int iEndG = (int)checked(sprHouseProperty_Sheet1.NonEmptyColumnCount - 1);
			for (int y = 1; y <= iEndG; y++)
            {
				txtTotalAnnualLetableValue.Text = Convert.ToString(Conversion.Val(txtTotalAnnualLetableValue.Text) + Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[9, y].Value)));
				txtRentUnrealised.Text = Convert.ToString(Conversion.Val(txtRentUnrealised.Text) + Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[10, y].Value)));
				txtTaxesPaidToLA.Text = Convert.ToString(Conversion.Val(txtTaxesPaidToLA.Text) + Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[11, y].Value)));
				txtTotalBPlusC.Text = Convert.ToString(Conversion.Val(txtTotalBPlusC.Text) + Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[12, y].Value)));
				txtTotalBalance.Text = Convert.ToString(Conversion.Val(txtTotalBalance.Text) + Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[13, y].Value)));
                // Rows 14, 18 and 19 are rounded per column before being added; the other rows are
                // added unrounded.
                txTownedPropertyValue.Text = Convert.ToString(Conversion.Val(txTownedPropertyValue.Text) + Math.Round(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[14, y].Value))));
                txtTotal30Perct.Text = Convert.ToString(Conversion.Val(txtTotal30Perct.Text) + Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[15, y].Value)));
				txtTotalInterestPayable.Text = Convert.ToString(Conversion.Val(txtTotalInterestPayable.Text) + Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[16, y].Value)));
				txtTotalHPIncome.Text = Convert.ToString(Conversion.Val(txtTotalHPIncome.Text) + Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[17, y].Value)));
                txtHPArrears.Text = Convert.ToString(Conversion.Val(txtHPArrears.Text) + Math.Round(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[18, y].Value))));
                txtTotalHousePropIncome.Text = Convert.ToString(Conversion.Val(txtTotalHousePropIncome.Text) + Math.Round(Conversion.Val(System.Convert.ToString(sprHouseProperty_Sheet1.Cells[19, y].Value))));
            }
		}
		/// <summary>
		/// Applies the amount typed in the panel to row 156, column 4 of the LTCG sheet. The cell
		/// shows the text as a button caption and stores its numeric value, and capital-gain totals
		/// are recalculated afterwards.
		/// </summary>
		private void btnLTCG8_Click(System.Object eventSender, System.EventArgs eventArgs)
        {
            pnlLTCG8.Visible = false;

            FarPoint.Win.Spread.CellType.ButtonCellType cellType = new FarPoint.Win.Spread.CellType.ButtonCellType(); 
            cellType.Text= txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[156, 4].CellType = cellType;
            // The cell value is set before CalculateTotalCG runs, so the recalculation reads the
            // new amount.
            sprLTCG_Sheet1.Cells[156, 4].Value = Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);

            CalculateTotalCG();
            pnlLTCG8.Visible = false;
        }
		/// <summary>
		/// Rebuilds two totals from the TDS grid: column 2 goes into the chargeable-salary box and
		/// column 3 into the total-TDS box. The loop covers rows 0 to NonEmptyRowCount - 1.
		/// </summary>
		private void sprTDS16_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
			txtIncChargableSal.Text = "";
			txtTotalTDS16.Text = "";
            for (int h = 0; h <= sprTDS16_Sheet1.NonEmptyRowCount - 1; h++)
            {
                double lngSalaryIncome = 0;
                lngSalaryIncome = System.Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprTDS16_Sheet1.Cells[h, 2].Value)));
                double lngTaxDed = 0;
                lngTaxDed = System.Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprTDS16_Sheet1.Cells[h, 3].Value)));
                txtIncChargableSal.Text = Convert.ToString(Conversion.Val(txtIncChargableSal.Text) + lngSalaryIncome);
                txtTotalTDS16.Text = Convert.ToString(Conversion.Val(txtTotalTDS16.Text) + lngTaxDed);
            }
        }
		/// <summary>
		/// Totals column 9 of every non-empty row into the box, starting from an emptied box so
		/// earlier totals are not carried over.
		/// </summary>
		private void sprTDS16A_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
			txtTDS16A.Text = "";
			for (int h = 0; h <= sprTDS16A_Sheet1.NonEmptyRowCount - 1; h++)
			{
				double lngTDS = 0;
				lngTDS = System.Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprTDS16A_Sheet1.Cells[h, 9].Value)));
				txtTDS16A.Text = Convert.ToString(Conversion.Val(txtTDS16A.Text) + lngTDS);
			}
		}
		/// <summary>
		/// Adds columns 7 and 8 of each row into the TCS total. It also works out column 10 per row
		/// from the party chosen in column 0.
		/// </summary>
		private void sprTCS_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
			txtTotalTCS.Text = "";
            for (int h = 0; h <= sprTCS_Sheet1.NonEmptyRowCount - 1; h++)
            {
                double lngTCStotal = 0;
                lngTCStotal = System.Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprTCS_Sheet1.Cells[h, 7].Value)) + Conversion.Val(System.Convert.ToString(sprTCS_Sheet1.Cells[h, 8].Value)));
                txtTotalTCS.Text = Convert.ToString(Conversion.Val(txtTotalTCS.Text) + lngTCStotal);

                // For "1 - Self" the row's column 10 is 4 + 5 - 7 - 8. For example, 1000 + 500 -
                // 200 - 100 gives 1200.
                if (sprTCS_Sheet1.Cells[h, 0].Text == "1 - Self")
                {
                    sprTCS_Sheet1.Cells[h, 10].Value = Conversion.Val(System.Convert.ToString(sprTCS_Sheet1.Cells[h, 4].Value)) + Conversion.Val(System.Convert.ToString(sprTCS_Sheet1.Cells[h, 5].Value)) - Conversion.Val(System.Convert.ToString(sprTCS_Sheet1.Cells[h, 7].Value)) - Conversion.Val(System.Convert.ToString(sprTCS_Sheet1.Cells[h, 8].Value));
                }
                // For "2 - Spouse or Other Person" column 10 is column 6 less column 7. Any other
                // column-0 text leaves column 10 as it was, apart from the zero floor below.
                if (sprTCS_Sheet1.Cells[h, 0].Text == "2 - Spouse or Other Person")
                {
                    sprTCS_Sheet1.Cells[h, 10].Value = Conversion.Val(System.Convert.ToString(sprTCS_Sheet1.Cells[h, 6].Value)) - Conversion.Val(System.Convert.ToString(sprTCS_Sheet1.Cells[h, 7].Value));
                }
                // Column 10 never stays negative; a result such as 100 - 300 is stored as 0.
                if (Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprTCS_Sheet1.Cells[h, 10].Value))) < 0.0)
                {
                    sprTCS_Sheet1.Cells[h, 10].Value = 0;
                }
            }
        }
		/// <summary>
		/// Sums column 4 over the non-empty rows into the advance-tax total, rebuilt from an empty
		/// box each time.
		/// </summary>
		private void sprAdvanceTax_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            txtTotalAdvanceTax.Text = "";
            for (int h = 0; h <= sprAdvanceTax_Sheet1.NonEmptyRowCount - 1; h++)
            {
                double lngAdvTax = 0;
                lngAdvTax = System.Convert.ToDouble(Conversion.Val(System.Convert.ToString(sprAdvanceTax_Sheet1.Cells[h, 4].Value)));
                txtTotalAdvanceTax.Text = Convert.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + lngAdvTax);
            }
        }
		/// <summary>
		/// Each repaint of the grid reruns its Change handler with event arguments built for the
		/// active cell. Its totals are therefore recomputed whenever the control draws, not only
		/// after an edit.
		/// </summary>
		private void spr80GC_Paint(System.Object sender, System.Windows.Forms.PaintEventArgs e)
		{
			spr80GC_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(spr80GC), spr80GC_Sheet1.ActiveRowIndex, spr80GC_Sheet1.ActiveColumnIndex));
		}
		/// <summary>
		/// Same repaint-driven recalculation as above, for the other grid.
		/// </summary>
		private void spr80GD_Paint(System.Object sender, System.Windows.Forms.PaintEventArgs e)
		{
			spr80GD_Change(RuntimeHelpers.GetObjectValue(sender), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(spr80GD), spr80GD_Sheet1.ActiveRowIndex, spr80GD_Sheet1.ActiveColumnIndex));
		}
		/// <summary>
		/// When a combo in column 0 closes with a non-empty choice, the matching tax rate is
		/// written into column 1 of that row as a fraction. For example, 15 becomes "0.15".
		/// </summary>
		private void sprIncChargebleIT3_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
		{
			// Stays 0 when the chosen text matches none of the cases, so an unlisted choice writes
			// "0" into column 1.
			int intRate = 0;
			if (sprIncChargebleIT3_Sheet1.Cells[eventArgs.Row, eventArgs.Column].Text != "" && eventArgs.Column == 0)

            {
                switch (sprIncChargebleIT3_Sheet1.Cells[eventArgs.Row, eventArgs.Column].Text ?? "")
				{
					case "111A (STCG on shares where STT paid)":
						intRate = 15;
						break;
					case "115AD (STCG for FIIs on securities where STT not paid)":
						intRate = 30;
						break;
					case "112 proviso (LTCG on listed securities/ units without indexation)":
						intRate = 10;
						break;
					case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
						intRate = 10;
						break;
					case "115AC (LTCG for non-resident on bonds/GDR)":
						intRate = 10;
						break;
					case "115ACA (LTCG for an employee of specified company on GDR)":
						intRate = 10;
						break;
					case "115AD (LTCG for FIIs on securities)":
						intRate = 10;
						break;
					default:
						if (sprIncChargebleIT3_Sheet1.Cells[eventArgs.Row, eventArgs.Column].Text == "115E(b) - Income by way of long term capital gains")
						{
							intRate = 10;
						}
                        else if (sprIncChargebleIT3_Sheet1.Cells[eventArgs.Row, eventArgs.Column].Text == "112 (LTCG on others)")
						{
							intRate = 20;
						}
						else if (sprIncChargebleIT3_Sheet1.Cells[eventArgs.Row, eventArgs.Column].Text == "115BBDA -Dividend income from domestic company")
						{
							intRate = 10;
                        }
						else if (sprIncChargebleIT3_Sheet1.Cells[eventArgs.Row, eventArgs.Column].Text == "115BB (Winnings from lotteries, puzzles, races, games etc.)")
						{
							intRate = 30;
						}
						else if (sprIncChargebleIT3_Sheet1.Cells[eventArgs.Row, eventArgs.Column].Text == "115AC(1)(c)-LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident")
						{
							intRate = 10;
						}
						else if (sprIncChargebleIT3_Sheet1.Cells[eventArgs.Row, eventArgs.Column].Text == "115BBH-Income from transfer of Virtual digital asset")
						{
							intRate = 30;
						}
						break;
				}
				// Dividing by 100.0 rather than 100 keeps the fraction; integer division would
				// turn 15 into 0.
				sprIncChargebleIT3_Sheet1.Cells[eventArgs.Row, 1].Text = Convert.ToString(intRate / 100.0);
			}
		}
		private void txtTotalLTCG_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
		}
		/// <summary>
		/// Re-totals columns 2, 3 and 4 of the special-income grid into three boxes. Each cell
		/// object is added to the box's numeric value with Operators.AddObject instead of being
		/// passed through Val.
		/// </summary>
		private void sprIncChargebleIT3_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
        {
            txtSchdSITotal.Text = "";
            txtSIincTot.Text = "";
            txtSITAXTotal.Text = "";
            for (int h = 0; h <= sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1; h++)
            {
                // Within each row the income box is updated before the tax box. When the tax box
                // change fires its TextChanged handler, the income box already includes that row.
                txtSIincTot.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtSIincTot.Text), sprIncChargebleIT3_Sheet1.Cells[h, 2].Value));
                txtSchdSITotal.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[h, 3].Value));
                txtSITAXTotal.Text = Convert.ToString(Operators.AddObject(Conversion.Val(txtSITAXTotal.Text), sprIncChargebleIT3_Sheet1.Cells[h, 4].Value));
            }
        }
		/// <summary>
		/// Works out row 11 of each loss column from 2 to ColumnCount - 1. It then totals row 10
		/// across the non-empty columns.
		/// </summary>
		private void sprBfCfLosses_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
            for (short a = (short)(sprBfCfLosses_Sheet1.ColumnCount - 1), i = 2; i <= a; i++)
            {
                // Column 5 measures row 9 against row 4; every other column measures it against
                // row 0.
                if (i == 5)
                {
                    if (Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[9, i].Value)) > Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[4, i].Value)))
                    {
                        // Used when row 9 exceeds the comparison row: row 11 = row 8 - row 9 + row
                        // 10.
                        sprBfCfLosses_Sheet1.Cells[11, i].Text = Convert.ToString(Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[8, i].Value)) - Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[9, i].Value)) + Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[10, i].Value)));
                    }
                    else
                    {
                        double dblTransferedBScnewHP = Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[4, i].Value)) - Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[9, i].Value));
                        // Subtracting the gap (comparison row - row 9) reduces this to row 8 + row
                        // 10 - comparison row.
                        sprBfCfLosses_Sheet1.Cells[11, i].Text = Convert.ToString(Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[8, i].Value)) - Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[9, i].Value)) + Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[10, i].Value)) - dblTransferedBScnewHP);
                    }
                }
                else if (Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[9, i].Value)) > Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[0, i].Value)))
                {
                    sprBfCfLosses_Sheet1.Cells[11, i].Text = Convert.ToString(Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[8, i].Value)) - Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[9, i].Value)) + Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[10, i].Value)));
                }
                else
                {
                    // Example: row 8 = 500, row 9 = 100, row 10 = 0 and row 0 = 300. The gap is
                    // 200 and row 11 becomes 500 - 100 + 0 - 200 = 200.
                    double dblTransferedBScnewHP = Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[0, i].Value)) - Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[9, i].Value));
                    sprBfCfLosses_Sheet1.Cells[11, i].Text = Convert.ToString(Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[8, i].Value)) - Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[9, i].Value)) + Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[10, i].Value)) - dblTransferedBScnewHP);
                }
            }
            txtLossesOfCrYear.Text = Convert.ToString(0);
            // This total uses NonEmptyColumnCount, while the loop above uses ColumnCount. Trailing
            // empty columns get row 11 computed but add nothing here.
            for (int b = sprBfCfLosses_Sheet1.NonEmptyColumnCount - 1, i = 2; i <= b; i++)
            {
                txtLossesOfCrYear.Text = Convert.ToString(Conversion.Val(txtLossesOfCrYear.Text) + Conversion.Val(System.Convert.ToString(sprBfCfLosses_Sheet1.Cells[10, i].Value)));
            }
        }
		/// <summary>
		/// Mirrors the special-rate tax total into txtSplRateTax with a floor of zero: -50 shows as
		/// 0 and 120 stays 120. The income total is copied in numeric form alongside it.
		/// </summary>
		private void txtSITAXTotal_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
            txtSplRateTax.Text = Convert.ToString( Interaction.IIf(Conversion.Val(txtSITAXTotal.Text)<0,0,Conversion.Val(txtSITAXTotal.Text)));
            txtSplIncome.Text = Convert.ToString(Conversion.Val(txtSIincTot.Text));
		}
		/// <summary>
		/// Keeps the relief box as an exact text copy of the DTAA-not-applicable income total.
		/// </summary>
		private void txtTotIncDTANotAppl_TextChanged(System.Object eventSender, System.EventArgs eventArgs)
		{
			txtRelief91.Text = txtTotIncDTANotAppl.Text;
		}
		/// <summary>
		/// Recomputes the edited house-property column, then handles the row-4 flag for that
		/// column.
		/// </summary>
		private void sprHouseProperty_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
		{
			// Column 0 is excluded from HPCalculation, matching its totals loop, which starts at
			// column 1. Convert.ToInt16 throws OverflowException for a column index above 32767.
			if (eventArgs.Column > 0)
			{
				HPCalculation(System.Convert.ToInt16(eventArgs.Column));
			}
			// When row 4 is "False" the row-5 factor is reset to 1. This runs after HPCalculation,
			// which ignores row 5 in that case, so the reset does not alter the values just
			// computed.
			if (Operators.ConditionalCompareObjectEqual(sprHouseProperty_Sheet1.Cells[4, eventArgs.Column].Value, "False", false))
			{
				sprHouseProperty_Sheet1.Cells[5, eventArgs.Column].Value = 1;
			}
		}
	}
}
