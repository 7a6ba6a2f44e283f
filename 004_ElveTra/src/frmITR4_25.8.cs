/*
 * Event handlers for a Windows Forms form that keep derived totals in text boxes and grid cells in
 * step with what the user types. Amounts are read with Visual Basic `Val`, which takes the leading
 * number of the text and gives 0 for blank or non-numeric text, and results are written back as
 * strings. Assigning a text box's Text raises its TextChanged event, so one edit can flow through
 * a chain such as txtGTO6Per → txtTotal44AD → txtTotalBP → txtBusinessIncome, wherever the handler
 * of the same name is attached. Grid Change handlers re-total a column over the non-empty rows,
 * Advance handlers grow a grid when the user moves past its end, and Enter, Leave and MouseDown
 * handlers pass grids to TPITRMod1 helpers and its shared activeSpread field. The save button
 * hands the form's data to clsSaveData.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR4_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Sets the first link of the business-income chain: txtTotal44AD = txtGTO6Per +
		/// txtGTO8Per, e.g. 100000 and 50000 give "150000".
		/// </summary>
		private void txtGTO6Per_TextChanged(object sender, EventArgs e)
		{
			// A cleared box reads as 0 through Val, so the total stays numeric while the user is
			// deleting digits.
			txtTotal44AD.Text = Conversions.ToString(Conversion.Val(txtGTO6Per.Text) + Conversion.Val(txtGTO8Per.Text));
		}
		
		/// <summary>
		/// txtTotalBP adds txtTotal44AD, txt44ADA and txtTotal44AE; only a change to txtTotal44AD
		/// reruns it here, so edits to the other two boxes must reach this sum by another path.
		/// </summary>
		private void txtTotal44AD_TextChanged(object sender, EventArgs e)
		{
			txtTotalBP.Text = Conversions.ToString(Conversion.Val(txtTotal44AD.Text) + Conversion.Val(txt44ADA.Text) + Conversion.Val(txtTotal44AE.Text));
		}
		
		private void txtTotalBP_TextChanged(object sender, EventArgs e)
		{
			// Copies the total through Val and ToString, which also strips trailing non-numeric
			// text, e.g. "1500abc" becomes "1500".
			txtBusinessIncome.Text = Conversions.ToString(Conversion.Val(txtTotalBP.Text));
		}

		private void txtSal_TextChanged(object sender, EventArgs e)
		{
			// Net = txtSal + txtSalPer + txtSalLieu + both notified-89A amounts − txtSalAllow −
			// txtIncreliefus89A; e.g. 600000 + 0 + 0 + 20000 + 0 − 50000 − 0 = 570000. txtSalAllow
			// and txtSalNotified89A are filled from grids further down, but this sum is only
			// redone when this handler runs.
			txtSalNet.Text = Conversions.ToString(Conversion.Val(txtSal.Text) + Conversion.Val(txtSalPer.Text) + Conversion.Val(txtSalLieu.Text) + Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(txtSalOthNotified89A.Text) - Conversion.Val(txtSalAllow.Text) - Conversion.Val(txtIncreliefus89A.Text));
		}

		private void txtSalNet_TextChanged(object sender, EventArgs e)
		{
			txtDeductionUs16.Text = Conversions.ToString(Conversion.Val(txtSal16iaDed.Text) + Conversion.Val(txtSal16iiDed.Text) + Conversion.Val(txtSal16iiiDed.Text));
			// E.g. net 570000 with deductions 50000, 0 and 2500 gives txtDeductionUs16 = 52500 and
			// txtSalIncome = 517500.
			txtSalIncome.Text = Conversions.ToString(Conversion.Val(txtSalNet.Text) - Conversion.Val(txtSal16iaDed.Text) - Conversion.Val(txtSal16iiDed.Text) - Conversion.Val(txtSal16iiiDed.Text));
		}

		private void txtHPRent_TextChanged(object sender, EventArgs e)
		{
			// Annual value is rent minus the municipal amount; writing it raises txtHPAnnu's
			// TextChanged and so drives the next handler.
			txtHPAnnu.Text = Conversions.ToString(Conversion.Val(txtHPRent.Text) - Conversion.Val(txtHPMuncipal.Text));
		}

		private void txtHPAnnu_TextChanged(object sender, EventArgs e)
		{
			// 30% of the annual value, rounded with Math.Round's default banker's rounding (halves
			// go to the even whole number).
			txtHP30.Text = Conversions.ToString(Math.Round(Conversion.Val(txtHPAnnu.Text) * 0.3));
			// Reads txtHP30 back just after it was written, so the 30% figure set on the line
			// above is the one used; e.g. annual 100000, interest 20000, unrealised 5000 gives
			// 100000 − 30000 − 20000 + 5000 = 55000.
			txtHouseIncome.Text = Conversions.ToString(Conversion.Val(txtHPAnnu.Text) - Conversion.Val(txtHP30.Text) - Conversion.Val(txtHpInterest.Text) + Conversion.Val(txtHPUnrealiseRent.Text));
		}

		private void txtFinPartner_TextChanged(object sender, EventArgs e)
		{
			// Totals six liability-side boxes; the result is redone only when txtFinPartner
			// changes, not when any of the other five changes through this handler.
			txtFinTotCapi.Text = Conversions.ToString(Conversion.Val(txtFinPartner.Text) + Conversion.Val(txtFinSecured.Text) + Conversion.Val(txtFinUnsecured.Text) + Conversion.Val(txtFinAdvance.Text) + Conversion.Val(txtFinSundryCre.Text) + Conversion.Val(txtFinLia.Text));
		}

		private void txtFinFixed_TextChanged(object sender, EventArgs e)
		{
			// Totals seven asset-side boxes, likewise recomputed only from txtFinFixed's
			// TextChanged here.
			txtFinTotAsset.Text = Conversions.ToString(Conversion.Val(txtFinFixed.Text) + Conversion.Val(txtFinInventory.Text) + Conversion.Val(txtFinDebtors.Text) + Conversion.Val(txtFinBankBalance.Text) + Conversion.Val(txtFinCash.Text) + Conversion.Val(txtFinLoans.Text) + Conversion.Val(txtFinOtherAsset.Text));
		}

		/// <summary>
		/// Grid focus handlers come in pairs: Enter passes the grid to TPITRMod1.MaximiseSpread and
		/// Leave passes the same grid to TPITRMod1.MinimisedSprad, so each grid that has one also
		/// has the other.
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
		
		/// <summary>
		/// Stores the clicked grid in the shared TPITRMod1.activeSpread field; the most recently
		/// clicked grid among those with this handler overwrites the earlier one.
		/// </summary>
		private void sprTDSOnOthThanSal_MouseDown(object sender, MouseEventArgs e)
		{
			TPITRMod1.activeSpread = sprTDSOnOthThanSal;
		}

		private void sprExemptIncome_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
		{
			// Only forward advance (AdvanceNext) past the sheet's end adds a row, so the user can
			// keep typing down the grid; moving backward changes nothing.
			if (e.AdvanceNext)
			{
				sprExemptIncome_Sheet1.RowCount = (sprExemptIncome_Sheet1.RowCount + 1);
			}
		}
		
		private void sprExemptIncome_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtExemptOth.Text = Conversions.ToString(0);
			// The last index is NonEmptyRowCount − 1; an empty sheet gives −1, the loop never runs
			// and the total stays "0". The checked cast throws OverflowException if the count
			// exceeds what a short can hold.
			short rCnt = checked((short)(sprExemptIncome_Sheet1.NonEmptyRowCount - 1));
			short i = 0;
			while (i <= rCnt)
			{
				// Column 2 is the amount column summed; the running total goes through the text
				// box each pass, so the box ends holding the full sum.
				txtExemptOth.Text = Conversions.ToString(Conversion.Val(txtExemptOth.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprExemptIncome_Sheet1.Cells[(int)i, 2].Value)));
				i = (short)unchecked(i + 1);
			}
		}
		
		private void sprTDS26QC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
		{
			txtTDS26QC.Text = Conversions.ToString(0);
			// Same row-count rule as in sprExemptIncome_Change: no non-empty rows means a total of
			// 0.
			short rCnt = checked((short)(sprTDS26QC_Sheet1.NonEmptyRowCount - 1));
			short i = 0;
			while (i <= rCnt)
			{
				// Column 5 is summed into txtTDS26QC.
				txtTDS26QC.Text = Conversions.ToString(Conversion.Val(txtTDS26QC.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[(int)i, 5].Value)));
				i = (short)unchecked(i + 1);
			}
			// After the grid total is refreshed, the paid figure adds it to the salary and claimed
			// TDS boxes, e.g. 12000 + 3000 + 1500 = 16500.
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
				// Inserts one row at NonEmptyRowCount, i.e. directly after the last row holding
				// data, rather than raising RowCount to append at the sheet's end as the other
				// grids do.
				sprTDS26QC_Sheet1.AddRows(sprTDS26QC_Sheet1.NonEmptyRowCount, 1);
			}
		}

        private void btnBussMaster_Click(object sender, EventArgs e)
        {
            My.MyProject.Forms.frmBusinessMasterCode.Show();
            My.MyProject.Forms.frmBusinessMasterCode.BringToFront();
        }

        /// <summary>
        /// Resets both totals to 0, then adds column 1 of each non-empty deduction row into
        /// txtDeduction and column 2 into txtTotalDeduction; the int counter means no short
        /// overflow here.
        /// </summary>
        private void CallDeduction()
        {
            txtDeduction.Text = Conversions.ToString(0);
            txtTotalDeduction.Text = Conversions.ToString(0);

            int rCnt = sprDeduction_Sheet1.NonEmptyRowCount - 1;
            for (int i = 0; i <= rCnt; i++)
            {
                txtDeduction.Text = Conversions.ToString(Conversion.Val(txtDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
            }
        }

        private void sprGST_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtGSTTot.Text = Conversions.ToString(0);
            // Sums column 1 of the non-empty GST rows into txtGSTTot; an empty sheet leaves "0".
            short rCnt = checked((short)(sprGST_Sheet1.NonEmptyRowCount - 1));
            short i = 0;
            while (i <= rCnt)
            {
                txtGSTTot.Text = Conversions.ToString(Conversion.Val(txtGSTTot.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprGST_Sheet1.Cells[(int)i, 1].Value)));
                i = (short)unchecked(i + 1);
            }
        }

        private void sprGST_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprGST_Sheet1.RowCount = (sprGST_Sheet1.RowCount + 1);
            }
        }

        private void btnSaveToComputation_Click(object sender, EventArgs e)
        {
            // When TPITRMod1.blnImportITR is set, the save runs straight away with no question
            // asked and no success message.
            if (TPITRMod1.blnImportITR)
            {
                var _with1 = new clsSaveData();
                _with1.SaveToDataBase("4");
            }

            else
            {
                // Otherwise the user must confirm that existing computation incomes and tax
                // details will be replaced; only Yes saves and then reports success, while No does
                // nothing.
                if (MessageBox.Show("Are you sure want to Delete existing Incomes and Tax Details in Computation and Add New as per ITR Data Showing.' ", "GalreRen IT", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    var _with2 = new clsSaveData();
                    _with2.SaveToDataBase("4");
                    Interaction.MsgBox("Data Saved Successfully..", MsgBoxStyle.OkOnly);
                }
            }
        }

        private void sprTDS26QC_EditChange(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            // Recomputes the edited row on each edit: column 8 = column 3 + column 4 − column 5,
            // e.g. 10000 + 500 − 2000 = 8500.
            sprTDS26QC_Sheet1.Cells[e.Row, 8].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[e.Row, 3].Value)) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[e.Row, 4].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprTDS26QC_Sheet1.Cells[e.Row, 5].Value));
        }

        private void sprSalAllowance_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSalAllow.Text = Conversions.ToString(0);
            // Sums column 2 of the non-empty allowance rows into txtSalAllow, which
            // txtSal_TextChanged subtracts from salary.
            short rCnt = checked((short)(sprSalAllowance_Sheet1.NonEmptyRowCount - 1));
            short i = 0;
            while (i <= rCnt)
            {
                txtSalAllow.Text = Conversions.ToString(Conversion.Val(txtSalAllow.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSalAllowance_Sheet1.Cells[(int)i, 2].Value)));
                i = (short)unchecked(i + 1);
            }
        }

        private void sprOS_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprOS_Sheet1.RowCount = (sprOS_Sheet1.RowCount + 1);
            }
        }

        private void sprOS_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOtherIncom.Text = Conversions.ToString(0);
            // Unlike the other totals, this one collects into a local double and writes the text
            // box once at the end.
            var IncAmt = 0d;

            short rCnt = checked((short)(sprOS_Sheet1.NonEmptyRowCount - 1));
            short i = 0;
            while (i <= rCnt)
            {
                IncAmt = IncAmt + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[(int)i, 2].Value));
                i = (short)unchecked(i + 1);
            }

            // Other income = grid column-2 total − txtDed57iia − txtIncreliefus89AOS, e.g. 80000 −
            // 15000 − 0 = 65000; this may go negative, as no floor is applied.
            txtOtherIncom.Text = Conversions.ToString((IncAmt - Conversion.Val(txtDed57iia.Text)) - Conversion.Val(txtIncreliefus89AOS.Text));
        }

        private void sprSalAllowance_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprSalAllowance);
        }

        private void sprSalAllowance_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprSalAllowance);
        }

        private void sprOS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprOS);
        }

        private void sprOS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprOS);
        }

        private void sprExemptIncome_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprExemptIncome);
        }

        private void sprExemptIncome_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprExemptIncome);
        }

        private void sprDeduction_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprDeduction);
        }

        private void sprDeduction_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprDeduction);
        }

        private void txtCashDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalCashDonat80G.Text = Conversions.ToString(Conversion.Val(txtCashDonationA.Text) + Conversion.Val(txtCashDonationB.Text) + Conversion.Val(txtCashDonationC.Text) + Conversion.Val(txtCashDonationd.Text));
        }

        private void txtOthDonationA_TextChanged(object sender, EventArgs e)
        {
            txtTotalOthDonat80G.Text = Conversions.ToString(Conversion.Val(txtOthDonationA.Text) + Conversion.Val(txtOthDonationB.Text) + Conversion.Val(txtOthDonationC.Text) + Conversion.Val(txtOthDonationD.Text));
        }

        /// <summary>
        /// Repeats sprOS_Change's calculation so the result also updates when the deduction box is
        /// edited, not only when the grid changes.
        /// </summary>
        private void txtDed57iia_TextChanged(object sender, EventArgs e)
        {
            txtOtherIncom.Text = Conversions.ToString(0);
            var IncAmt = 0d;

            short rCnt = checked((short)(sprOS_Sheet1.NonEmptyRowCount - 1));
            short i = 0;
            while (i <= rCnt)
            {
                IncAmt = IncAmt + Conversion.Val(RuntimeHelpers.GetObjectValue(sprOS_Sheet1.Cells[(int)i, 2].Value));
                i = (short)unchecked(i + 1);
            }

            txtOtherIncom.Text = Conversions.ToString((IncAmt - Conversion.Val(txtDed57iia.Text)) - Conversion.Val(txtIncreliefus89AOS.Text));
        }

        private void sprSalAllowance_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSalAllowance_Sheet1.RowCount = (sprSalAllowance_Sheet1.RowCount + 1);
            }
        }

        private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
        }

        private void sprSal89A_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprSal89A_Sheet1.RowCount = (sprSal89A_Sheet1.RowCount + 1);
            }
        }

        private void sprSal89A_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtSalNotified89A.Text = Conversions.ToString(0);
            // Sums column 1 of the non-empty rows into txtSalNotified89A, one of the amounts added
            // in txtSal_TextChanged.
            short rCnt = checked((short)(sprSal89A_Sheet1.NonEmptyRowCount - 1));
            short i = 0;
            while (i <= rCnt)
            {
                txtSalNotified89A.Text = Conversions.ToString(Conversion.Val(txtSalNotified89A.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSal89A_Sheet1.Cells[(int)i, 1].Value)));
                i = (short)unchecked(i + 1);
            }
        }

        private void sprHRACalculation_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            var Amt10Per = 0d;
            // Works only on column 1 of fixed rows: row 3 is set to row 4 + row 5 before anything
            // else reads it, so rows 6 and 7 below use the fresh figure.
            sprHRACalculation_Sheet1.Cells[3, 1].Text = Conversions.ToString(Conversion.Val(sprHRACalculation_Sheet1.Cells[4, 1].Text) + Conversion.Val(sprHRACalculation_Sheet1.Cells[5, 1].Text));
            // The 10% figure stays 0 unless the row-3 sum is positive.
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) > 0d)
            {
                Amt10Per = Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.1);
            }
            // Row 6 = row 2 − 10% of row 3, and the next test floors it at 0, e.g. row 2 = 120000,
            // row 3 = 360000 gives 120000 − 36000 = 84000.
            sprHRACalculation_Sheet1.Cells[6, 1].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprHRACalculation_Sheet1.Cells[2, 1].Value)) - Amt10Per;
            if (Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text) < 0d)
            {
                sprHRACalculation_Sheet1.Cells[6, 1].Text = Conversions.ToString(0);
            }
            // A binary, case-sensitive match on the text "Metro" in row 0 picks 50% of row 3; any
            // other text, blank included, picks 40%.
            if (Operators.CompareString(sprHRACalculation_Sheet1.Cells[0, 1].Text, "Metro", false) == 0)
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.5));
            }
            else
            {
                sprHRACalculation_Sheet1.Cells[7, 1].Text = Conversions.ToString(Math.Round(Conversion.Val(sprHRACalculation_Sheet1.Cells[3, 1].Text) * 0.4));
            }
            // Row 8 is the least of row 1, row 6 and row 7; e.g. 100000, 84000 and 180000 (Metro
            // with row 3 = 360000) give 84000.
            sprHRACalculation_Sheet1.Cells[8, 1].Text = Conversions.ToString(GetMinimum(Conversion.Val(sprHRACalculation_Sheet1.Cells[1, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[6, 1].Text), Conversion.Val(sprHRACalculation_Sheet1.Cells[7, 1].Text)));
        }

        /// <summary>
        /// Returns the smallest of the three values; with ties the earlier argument is kept, which
        /// gives the same number.
        /// </summary>
        private double GetMinimum(double a, double b, double c)
        {
            double result;
            result = a;
            if (b < result)
            {
                result = b;
            }
            if (c < result)
            {
                result = c;
            }
            return result;
        }

        private void Button1_Click(object sender, EventArgs e)
        {
        }

        private void cboOutNewTax_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Highlights one of the three labels in yellow and clears the other two to
            // transparent; indexes with no case leave the colours as they were.
            switch (cboOutNewTax.SelectedIndex)
            {
                case 0:
                    {
                        lbl10IEA_A.BackColor = Color.Yellow;
                        lbl10IEA_B.BackColor = Color.Transparent;
                        lbl10IEA_C.BackColor = Color.Transparent;
                        break;
                    }

                case 1:
                    {
                        lbl10IEA_B.BackColor = Color.Yellow;
                        lbl10IEA_A.BackColor = Color.Transparent;
                        lbl10IEA_C.BackColor = Color.Transparent;
                        break;
                    }

                case 3:
                    {
                        lbl10IEA_C.BackColor = Color.Yellow;
                        lbl10IEA_A.BackColor = Color.Transparent;
                        lbl10IEA_B.BackColor = Color.Transparent;
                        break;
                    }
            }
        }

        private void sprGST_AnnotationModeEnding(object sender, FarPoint.Win.Spread.AnnotationModeEventArgs e)
        {
        }

        private void piclocknewregime_Click(object sender, EventArgs e)
        {
            // Both regime combo boxes are enabled only when the dialog returns Yes; any other
            // answer leaves them as they were.
            if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true;
                cboOutNewTax.Enabled = true;
            }
        }

        private void spr80DD_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DD_Sheet1.RowCount = (spr80DD_Sheet1.RowCount + 1);
            }
        }

        private void spr80DD_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80DD);
        }

        private void spr80DD_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80DD);
        }

        private void spr80DD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        private void spr80U_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80U_Sheet1.RowCount = (spr80U_Sheet1.RowCount + 1);
            }
        }

        private void spr80U_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80U);
        }

        private void spr80U_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80U);
        }

        private void spr80U_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80U;
        }

        private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80GGC_Sheet1.RowCount = (spr80GGC_Sheet1.RowCount + 1);
            }
        }

        private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(spr80GGC);
        }

        private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);

            // Same empty-sheet rule as the other grid totals: all four boxes stay "0" when no row
            // has data.
            short rCnt = checked((short)(spr80GGC_Sheet1.NonEmptyRowCount - 1));
            for (short i = 0; i <= rCnt; i = checked((short)unchecked(i + 1)))
            {
                // Column 3 of each row is set to column 1 + column 2 with late-bound Visual Basic
                // addition, so the result follows the runtime types of the two cell values.
                spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
                txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 1].Value)));
                txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 2].Value)));
                txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 3].Value)));
                // Column 4 is summed as entered; it is not derived from the other columns here.
                txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(spr80GGC_Sheet1.Cells[i, 4].Value)));
            }
        }

        private void txtGTOother_TextChanged(object sender, EventArgs e)
        {
            // Adds the account, cash and other boxes into txtGTO44AD, redone only when the "other"
            // box changes.
            txtGTO44AD.Text = Conversions.ToString(Conversion.Val(txtGTOaccount.Text) + Conversion.Val(txtGTOCash.Text) + Conversion.Val(txtGTOother.Text));
        }

        private void txtGTO44ADAOther_TextChanged(object sender, EventArgs e)
        {
            // Same three-part sum for the 44ADA turnover, again redone only from its "other" box.
            txtGTO44ADA.Text = Conversions.ToString(Conversion.Val(txtGTO44ADAaccount.Text) + Conversion.Val(txtGTO44ADACash.Text) + Conversion.Val(txtGTO44ADAOther.Text));
        }

        private void spr80DHealthIns1a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // The 80D grids grow the same way as the others on forward advance; their MouseDown
            // handlers also register them as TPITRMod1.activeSpread.
            if (e.AdvanceNext)
            {
                spr80DHealthIns1a_Sheet1.RowCount = (spr80DHealthIns1a_Sheet1.RowCount + 1);
            }
        }

        private void spr80DHealthIns1a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1a;
        }

        private void spr80DHealthIns1b_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns1b_Sheet1.RowCount = (spr80DHealthIns1b_Sheet1.RowCount + 1);
            }
        }

        private void spr80DHealthIns1b_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns1b;
        }

        private void spr80DHealthIns2a_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                spr80DHealthIns2a_Sheet1.RowCount = (spr80DHealthIns2a_Sheet1.RowCount + 1);
            }
        }

        private void spr80DHealthIns2a_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DHealthIns2a;
        }
    }
}
