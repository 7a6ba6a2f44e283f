/*
 * Event handlers that keep the grids and text boxes of this form in step while the user edits.
 * Combo and key handlers split a cell holding text of the form "code - description" into two
 * adjacent columns. Advance handlers add a row when the user moves forward off a grid, and Change
 * handlers total grid columns into text boxes. The TextChanged handlers form a cascade in which
 * the text boxes hold all the state: writing one total raises that box's own TextChanged handler,
 * so a single edit can ripple down through the subtotals to txtTotal, txtBalanceTotalIncome and
 * txtIncChargeableNormalRate. Values are parsed with Conversion.Val, so blank or non-numeric text
 * counts as 0, and "1,000" reads as 1 because Val stops at the comma.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        /// <summary>
        /// Splits the active row's column 0 on "-": the part before the first dash goes to column 1
        /// and the part after goes back into column 0. For example, "12 - Foo" gives column 1 "12"
        /// and column 0 "Foo". Only pieces [0] and [1] of the split are used, so for "A - B - C"
        /// everything after the second dash is dropped. Text with no dash is left alone.
        /// </summary>
        private void sprITR2SchFAF_KeyUp(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Runs when the combo list closes on row e.Row. Column 0 keeps the trimmed text before the
        /// dash and column 1 receives the text after it. This is the reverse of the placement used
        /// by sprITR2SchFAF_KeyUp.
        /// </summary>
        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                val = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Splits the same way as the close-up handler, but on the active row: column 0 gets the
        /// part before the dash and column 1 gets the part after.
        /// </summary>
        private void sprITR2SchFAG_KeyDown(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Places the parts the other way round from KeyDown: column 1 gets the text before the
        /// dash and column 0 gets the text after. When KeyDown has already split "12 - Foo", column
        /// 0 holds only "12" and has no dash, so this handler changes nothing. It only acts on text
        /// that still contains a dash.
        /// </summary>
        private void sprITR2SchFAG_KeyUp(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Splits the combo text of row e.Row into code (column 0) and description (column 1).
        /// Focus then moves to column 2 of that row whether or not a dash was found.
        /// </summary>
        private void sprSchITR2FAA_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                val = sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
            // Runs outside the dash test, so closing the combo always moves the active cell to
            // column 2 of the edited row.
            sprSchITR2FAA_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// KeyDown split for the active row: column 0 gets the text before the dash and column 1
        /// gets the text after it, matching the close-up handler.
        /// </summary>
        private void sprSchITR2FAA_KeyDown(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }
        /// <summary>
        /// KeyUp writes the parts the other way round from KeyDown: column 1 gets the text before
        /// the dash and column 0 gets the text after it. It has an effect only when column 0 still
        /// contains a dash when the key is released.
        /// </summary>
        private void sprSchITR2FAA_KeyUp(object sender, KeyEventArgs e)
        {
            string val = "";
            if (sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                val = sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text;
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FAA_Sheet1.Cells[sprSchITR2FAA_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
        }

        /// <summary>
        /// Same split as the FAA close-up handler, applied to columns 0 and 1 of this grid,
        /// followed by a move to column 2.
        /// </summary>
        private void sprSchITR2FA2_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                val = sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA2_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FA2_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FA2_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Same split and move to column 2 for this grid.
        /// </summary>
        private void sprSchITR2FA3_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                val = sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA3_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FA3_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FA3_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Same split and move to column 2 for this grid.
        /// </summary>
        private void sprSchITR2FA4_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                val = sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text;
                sprSchITR2FA4_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprSchITR2FA4_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
            sprSchITR2FA4_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Splits the combo text in column 10 into code (column 10) and description (column 11).
        /// The active cell is then set to column 2, not to a column beside the combo.
        /// </summary>
        private void sprITR2SchFAE_ComboCloseUp1(object sender, EditorNotifyEventArgs e)
        {
            string val = "";
            if (sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text.Contains("-"))
            {
                val = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(val, "-", -1, CompareMethod.Binary)[1]);
            }
            sprITR2SchFAE_Sheet1.SetActiveCell(e.Row, 2);
        }
        /// <summary>
        /// Records this grid in the shared TPITRMod1.activeSpread field on mouse down, so code
        /// elsewhere that reads that field acts on this grid.
        /// </summary>
        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }
        /// <summary>
        /// When the Advance event reports forward movement, appends one row so the user can keep
        /// entering data past the current last row.
        /// </summary>
        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16A_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Grows the grid by one row on forward advance, as above.
        /// </summary>
        private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS26QB_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Grows the grid by one row on forward advance, as above.
        /// </summary>
        private void sprTCS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTCS_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Rebuilds the total in txtTotalTCS and the per-row column 10 values over rows 0 to
        /// NonEmptyRowCount-1. With no non-empty rows the loop does not run and the total stays
        /// blank.
        /// </summary>
        private void sprTCS_Change(object sender, ChangeEventArgs e)
        {
            txtTotalTCS.Text = "";
            for (int jRow = 0, loopTo = sprTCS_Sheet1.NonEmptyRowCount - 1; jRow <= loopTo; jRow++)
            {
                // Running total: Val of the box text (0 when blank) plus columns 7 and 8 of this
                // row, written back to the box on every row.
                txtTotalTCS.Text = (Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[jRow, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[jRow, 8].Value)).ToString();
                // For "S - Self" rows, column 10 = column 5 - column 7 - column 8. For example,
                // 1000 - 300 - 200 gives 500. The match is exact, so any other text in column 0
                // skips this branch.
                if ((sprTCS_Sheet1.Cells[jRow, 0].Text ?? "") == "S - Self")
                    sprTCS_Sheet1.Cells[jRow, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[jRow, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[jRow, 7].Value) - Conversion.Val(sprTCS_Sheet1.Cells[jRow, 8].Value);
                // For "O - Other Person" rows, column 10 = column 6 - column 7, and column 8 is
                // not subtracted.
                if ((sprTCS_Sheet1.Cells[jRow, 0].Text ?? "") == "O - Other Person")
                    sprTCS_Sheet1.Cells[jRow, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[jRow, 6].Value) - Conversion.Val(sprTCS_Sheet1.Cells[jRow, 7].Value);
                // Clamps column 10 at zero. For example, 1000 - 300 - 800 = -100 is stored as 0.
                // This also applies to rows whose column 0 matched neither label.
                if (Conversion.Val(sprTCS_Sheet1.Cells[jRow, 10].Value) < 0d)
                    sprTCS_Sheet1.Cells[jRow, 10].Value = 0;
            }
        }

        /// <summary>
        /// Sums column 9 of the non-empty rows into txtTDS16A, starting from blank, which Val reads
        /// as 0.
        /// </summary>
        private void sprTDS16A_Change(object sender, ChangeEventArgs e)
        {
            txtTDS16A.Text = "";
            for (int jRow = 0, loopTo = sprTDS16A_Sheet1.NonEmptyRowCount - 1; jRow <= loopTo; jRow++)
                txtTDS16A.Text = (Conversion.Val(txtTDS16A.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[jRow, 9].Value)).ToString();
        }

        /// <summary>
        /// Sums column 10 into txtSellerTDS, starting from "0". The raw cell value is added with
        /// late-bound VB addition instead of through Val, unlike the other grid totals.
        /// </summary>
        private void sprTDS26QB_Change(object sender, ChangeEventArgs e)
        {
            txtSellerTDS.Text = 0.ToString();
            for (int jRow = 0, loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1; jRow <= loopTo; jRow++)
                txtSellerTDS.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSellerTDS.Text), sprTDS26QB_Sheet1.Cells[jRow, 10].Value));
        }

        /// <summary>
        /// Adds a row on forward advance, as the other Advance handlers do.
        /// </summary>
        private void sprBBSDetail_Advance(object sender, AdvanceEventArgs e)
        {

            if (e.AdvanceNext == true)
            {
                sprBBSDetail_Sheet1.RowCount += 1;
            }
        }

        /// <summary>
        /// Business income is the sum of four boxes. Of those four, only a change to
        /// txtPGFromBusiness triggers this recompute.
        /// </summary>
        private void txtPGFromBusiness_TextChanged(object sender, EventArgs e)
        {
            txtBusinessIncome.Text = (Conversion.Val(txtPGFromBusiness.Text) + Conversion.Val(txtPFFromSpeculativeBusiness.Text) + Conversion.Val(txtPFFromSpecifiedBusiness.Text) + Conversion.Val(txt115BBG.Text)).ToString();
        }

        /// <summary>
        /// Splits house property income by sign. A zero or positive amount goes to txtHPIncome and
        /// setoff cell [1,1], with [0,2] cleared. A negative amount is stored as a positive loss in
        /// [0,2], and the income cells are zeroed. For example, -5000 puts 5000 in [0,2] and 0 in
        /// [1,1] and txtHPIncome.
        /// </summary>
        private void txtHousePropIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtHousePropIncome.Text) >= 0d)
            {
                txtHPIncome.Text = Conversion.Val(txtHousePropIncome.Text).ToString();
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = Conversion.Val(txtHousePropIncome.Text);
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = 0;
            }
            else
            {
                sprCurrYearSetoff_Sheet1.Cells[0, 2].Value = -Conversion.Val(txtHousePropIncome.Text);
                sprCurrYearSetoff_Sheet1.Cells[1, 1].Value = 0;
                txtHPIncome.Text = 0.ToString();
            }
            // Recomputes the setoff grid by calling its Change handler directly with null sender
            // and arguments, so that handler must not read either of them.
            sprCurrYearSetoff_Change((object)null, (ChangeEventArgs)null);
        }

        /// <summary>
        /// Other source income = other income + special rate income + race horse income. The same
        /// formula is repeated in the handlers for the other two inputs, so editing any of the
        /// three updates the total.
        /// </summary>
        private void txtIncSplRate_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = (Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text)).ToString();
        }

        /// <summary>
        /// Copies the value as its Val reading, so "12abc" becomes "12" and blank text becomes "0".
        /// </summary>
        private void txtTotalSch10AA_TextChanged(object sender, EventArgs e)
        {
            txtDeduction10A.Text = Conversion.Val(txtTotalSch10AA.Text).ToString();
        }

        /// <summary>
        /// Total short-term gains: the sum of four boxes, recomputed when txtSTGCAppRate changes.
        /// </summary>
        private void txtSTGCAppRate_TextChanged(object sender, EventArgs e)
        {
            txtTotalSTCG.Text = (Conversion.Val(txtSTCG15Per.Text) + Conversion.Val(txtSTCG30Per.Text) + Conversion.Val(txtSTGCAppRate.Text) + Conversion.Val(txtSTCGDTAARate.Text)).ToString();
        }

        /// <summary>
        /// Long-term gains are the sum of three boxes, floored at 0 when the sum is zero or
        /// negative. For example, 5000 + -8000 + 0 gives 0.
        /// </summary>
        private void txtLTCG15Per_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtLTCG15Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGDTAARate.Text) > 0d)
                txtLTCG.Text = (Conversion.Val(txtLTCG15Per.Text) + Conversion.Val(txtLTCG20Per.Text) + Conversion.Val(txtLTCGDTAARate.Text)).ToString();
            else
                txtLTCG.Text = 0.ToString();
        }

        /// <summary>
        /// Capital gains income = short-term total + long-term total, floored at 0.
        /// </summary>
        private void txtTotalSTCG_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text) > 0d)
                txtCGIncome.Text = (Conversion.Val(txtTotalSTCG.Text) + Conversion.Val(txtLTCG.Text)).ToString();
            else
                txtCGIncome.Text = 0.ToString();
        }

        /// <summary>
        /// Copies the credit amount, normalised through Val.
        /// </summary>
        private void txtAmtTaxCredUs115JAA_TextChanged(object sender, EventArgs e)
        {
            txtTaxPaid115JD.Text = Conversion.Val(txtAmtTaxCredUs115JAA.Text).ToString();
        }

        /// <summary>
        /// Copies the amount, normalised through Val.
        /// </summary>
        private void txtTotIncDTAAppl_TextChanged(object sender, EventArgs e)
        {
            txtRelief90.Text = Conversion.Val(txtTotIncDTAAppl.Text).ToString();
        }

        /// <summary>
        /// Copies the amount, normalised through Val.
        /// </summary>
        private void txtTotIncDTANotAppl_TextChanged(object sender, EventArgs e)
        {
            txtRelief91.Text = Conversion.Val(txtTotIncDTANotAppl.Text).ToString();
        }

        /// <summary>
        /// TDS paid = txtTDS16A + txtSellerTDS. The same formula is repeated in
        /// txtSellerTDS_TextChanged, so either input updates it.
        /// </summary>
        private void txtTDS16A_TextChanged(object sender, EventArgs e)
        {
            txtTDSPaid.Text = (Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text)).ToString();
        }

        /// <summary>
        /// Same sum as txtTDS16A_TextChanged, so a change to the seller amount also updates the
        /// total.
        /// </summary>
        private void txtSellerTDS_TextChanged(object sender, EventArgs e)
        {
            txtTDSPaid.Text = (Conversion.Val(txtTDS16A.Text) + Conversion.Val(txtSellerTDS.Text)).ToString();
        }

        /// <summary>
        /// Same sum as txtIncSplRate_TextChanged.
        /// </summary>
        private void txtOtherIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = (Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text)).ToString();
        }

        /// <summary>
        /// Same sum as txtIncSplRate_TextChanged.
        /// </summary>
        private void txtRaceHorseIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotalOtherSourceIncome.Text = (Conversion.Val(txtOtherIncome.Text) + Conversion.Val(txtIncSplRate.Text) + Conversion.Val(txtRaceHorseIncome.Text)).ToString();
        }

        /// <summary>
        /// txtTotal is the sum of four heads. The same formula is repeated in the handler of each
        /// head, so whichever head changes, the total is rebuilt from all four current values.
        /// </summary>
        private void txtTotalOtherSourceIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotal.Text = (Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text)).ToString();
        }

        /// <summary>
        /// Same four-head sum as above.
        /// </summary>
        private void txtHPIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotal.Text = (Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text)).ToString();
        }

        /// <summary>
        /// Same four-head sum as above.
        /// </summary>
        private void txtBusinessIncome_TextChanged(object sender, EventArgs e)
        {
            txtTotal.Text = (Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text)).ToString();
        }

        /// <summary>
        /// Same four-head sum as above.
        /// </summary>
        private void txtTotalCGTI_TextChanged(object sender, EventArgs e)
        {
            txtTotal.Text = (Conversion.Val(txtHPIncome.Text) + Conversion.Val(txtBusinessIncome.Text) + Conversion.Val(txtTotalCGTI.Text) + Conversion.Val(txtTotalOtherSourceIncome.Text)).ToString();
        }

        /// <summary>
        /// Chapter VIA deduction = part I + part II. The same formula is repeated in
        /// txtDeductVIAII_TextChanged.
        /// </summary>
        private void txtDeductVIAI_TextChanged(object sender, EventArgs e)
        {
            txtDeductionChapVIA.Text = (Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text)).ToString();
        }

        /// <summary>
        /// Same sum as txtDeductVIAI_TextChanged.
        /// </summary>
        private void txtDeductVIAII_TextChanged(object sender, EventArgs e)
        {
            txtDeductionChapVIA.Text = (Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(txtDeductVIAII.Text)).ToString();
        }

        /// <summary>
        /// Balance = gross - 10A deduction - VIA deduction, floored at 0. For example, 500000 - 0 -
        /// 150000 gives 350000. The same logic is repeated in the handlers of both deduction boxes.
        /// </summary>
        private void txtGrossTotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0d)
                txtBalanceTotalIncome.Text = 0.ToString();
            else
                txtBalanceTotalIncome.Text = (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text)).ToString();
        }

        /// <summary>
        /// Same floored balance as txtGrossTotalIncome_TextChanged.
        /// </summary>
        private void txtDeduction10A_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0d)
                txtBalanceTotalIncome.Text = 0.ToString();
            else
                txtBalanceTotalIncome.Text = (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text)).ToString();
        }

        /// <summary>
        /// Same floored balance as txtGrossTotalIncome_TextChanged.
        /// </summary>
        private void txtDeductionChapVIA_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text) < 0d)
                txtBalanceTotalIncome.Text = 0.ToString();
            else
                txtBalanceTotalIncome.Text = (Conversion.Val(txtGrossTotalIncome.Text) - Conversion.Val(txtDeduction10A.Text) - Conversion.Val(txtDeductionChapVIA.Text)).ToString();
        }

        /// <summary>
        /// Replaces its own text with the result of TPITRMod1.RoundNumberToNearest10 before using
        /// it. Writing Text here raises this handler again for the new value.
        /// </summary>
        private void txtBalanceTotalIncome_TextChanged(object sender, EventArgs e)
        {
            txtBalanceTotalIncome.Text = TPITRMod1.RoundNumberToNearest10(Conversion.Val(txtBalanceTotalIncome.Text)).ToString();
            // Income at normal rate = rounded balance - special-rate income, set to 0 unless the
            // difference is positive.
            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > 0d)
                txtIncChargeableNormalRate.Text = (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text)).ToString();
            else
                txtIncChargeableNormalRate.Text = 0.ToString();
        }

        /// <summary>
        /// Same difference as in txtBalanceTotalIncome_TextChanged, so a change to either side
        /// recomputes it.
        /// </summary>
        private void txtSchSITotalIncome_TextChanged(object sender, EventArgs e)
        {
            if (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text) > 0d)
                txtIncChargeableNormalRate.Text = (Conversion.Val(txtBalanceTotalIncome.Text) - Conversion.Val(txtSchSITotalIncome.Text)).ToString();
            else
                txtIncChargeableNormalRate.Text = 0.ToString();
        }

        /// <summary>
        /// Education amount = 4% of (income + surcharge), rounded with Math.Round, which uses
        /// banker's rounding (12.5 becomes 12). For example, 100000 + 10000 gives 4400, and the tax
        /// is 114400. The education box must be written first because the tax line reads it back.
        /// </summary>
        private void txtdeemedIncome_TextChanged(object sender, EventArgs e)
        {
            txtdeemedEducation.Text = Math.Round((Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text)) * 0.04d).ToString();
            txtdeemedTax.Text = (Conversion.Val(txtdeemedIncome.Text) + Conversion.Val(txtDeemedSurcharge.Text) + Conversion.Val(txtdeemedEducation.Text)).ToString();
        }
    }

}
