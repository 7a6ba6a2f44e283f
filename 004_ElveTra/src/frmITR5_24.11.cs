/*
 * Event handlers for a Windows Forms tax-return screen built on FarPoint Spread grids. Most grids
 * share one pattern: the Advance handler adds a row when the user moves forward past the end, and
 * the Change handler re-sums non-empty rows into read-only total text boxes. The MouseDown
 * handlers record the grid in TPITRMod1.activeSpread. TextChanged handlers on those totals copy or
 * combine them into summary boxes, so one cell edit can ripple through several controls. Totals
 * are stored as text and parsed back with Conversion.Val, so blank or non-numeric text counts as
 * 0.
 */
using System;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
    [DesignerGenerated()]
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Records this grid as TPITRMod1.activeSpread; the other MouseDown handlers below do the
        /// same for their own grids.
        /// </summary>
        private void spr80GD_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }

        private void sprDeduction_Advance(object sender, AdvanceEventArgs e)
        {
            // Only a forward advance (AdvanceNext) grows the sheet, by one row each time; moving
            // backward leaves RowCount unchanged.
            if (e.AdvanceNext)
            {
                sprDeduction_Sheet1.RowCount += 1;
            }
        }

        private void sprDeduction_Change(object sender, ChangeEventArgs e)
        {

            // All four totals are reset before re-summing, so each Change recomputes from scratch
            // instead of adding onto earlier results.
            txtTotalDeduction.Text = Conversions.ToString(0);
            txtTotalDeductionAllowable.Text = Conversions.ToString(0);
            txtDeductVIAI.Text = Conversions.ToString(0);
            txtDeductVIAII.Text = Conversions.ToString(0);

            // With an empty sheet the bound is -1, the loop body never runs, and the four totals
            // stay at "0".
            var loopTo = sprDeduction_Sheet1.NonEmptyRowCount - 1;

            for (int I = 0, loopTo1 = loopTo; I <= loopTo1; I++)
            {
                // Section codes are trimmed and compared case-sensitively; only 80G, 80GGA and
                // 80GGC go to VIAI, and every other code, blank included, goes to VIAII. Example
                // rows ("80G", 1000, 500) and ("80C", 150000, 150000) give VIAI 500, VIAII 150000,
                // total 151000 and allowable 150500.
                string text = sprDeduction_Sheet1.Cells[I, 0].Text.Trim();
                if (string.Compare(text, "80G", false) == 0 || string.Compare(text, "80GGA", false) == 0 || string.Compare(text, "80GGC", false) == 0)
                {
                    txtDeductVIAI.Text = Conversions.ToString(Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[I, 2].Value));
                }
                else
                {
                    txtDeductVIAII.Text = Conversions.ToString(Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[I, 2].Value));
                }

                // Column 1 feeds only the overall total, while column 2 feeds both the allowable
                // total and the VIAI/VIAII split above.
                txtTotalDeduction.Text = Conversions.ToString(Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[I, 1].Value));
                txtTotalDeductionAllowable.Text = Conversions.ToString(Conversion.Val(txtTotalDeductionAllowable.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[I, 2].Value));
            }

        }

        private void sprDeduction_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduction;
        }

        private void sprSchAMTC_Change(object sender, ChangeEventArgs e)
        {
            // Row 20 column 1 receives row 0 minus row 1 of column 5, floored at zero: 5000 and
            // 3000 give 2000, while 3000 and 5000 give 0.
            if (Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value))
            {
                sprSchAMTC_Sheet1.Cells[20, 1].Text = Conversions.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value));
            }
            else
            {
                sprSchAMTC_Sheet1.Cells[20, 1].Text = Conversions.ToString(0);
            }

            // Row 22 column 5 is copied as a number, so an empty cell shows as 0.
            txtTaxPaid115JD.Text = Conversions.ToString(Conversion.Val(sprSchAMTC_Sheet1.Cells[22, 5].Value));
        }
        private void sprIncChargebleIT3_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprIncChargebleIT3_Sheet1.RowCount += 1;
            }
        }

        private void sprIncChargebleIT3_Change(object sender, ChangeEventArgs e)
        {

            // Clearing to "" works because Val("") is 0, but with no rows these boxes stay blank
            // instead of showing 0.
            txtSchdSITotal.Text = "";
            txtSITAXTotal.Text = "";

            var loopTo = sprIncChargebleIT3_Sheet1.NonEmptyRowCount - 1;

            for (int I = 0, loopTo1 = loopTo; I <= loopTo1; I++)
            {
                // Column 2 is added through Operators.AddObject on the raw cell value, using VB
                // late-bound conversion, while column 3 goes through Val of the cell text.
                txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[I, 2].Value));
                txtSITAXTotal.Text = Conversions.ToString(Conversion.Val(txtSITAXTotal.Text) + Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[I, 3].Text));
            }
        }

        /// <summary>
        /// When a non-empty selection closes in column 0, the chosen label is mapped to a
        /// percentage and written as a fraction into column 1 of the same row.
        /// </summary>
        private void sprIncChargebleIT3_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            int TaxRate = 0;

            // The non-short-circuit & evaluates both operands; both are plain reads, so this has
            // no side effect.
            if (string.Compare(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) != 0 & e.Column == 0)
            {
                // Labels must match exactly, case and punctuation included; any unlisted label
                // falls through and leaves TaxRate at 0.
                switch (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text ?? "")
                {
                    case "111A (STCG on shares where STT paid)":
                        {
                            TaxRate = 15;
                            break;
                        }
                    case "115AD (STCG for FIIs on securities where STT not paid)":
                        {
                            TaxRate = 30;
                            break;
                        }
                    case "112 proviso (LTCG on listed securities/ units without indexation)":
                        {
                            TaxRate = 10;
                            break;
                        }
                    case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                        {
                            TaxRate = 10;
                            break;
                        }
                    case "115AC (LTCG for non-resident on bonds/GDR)":
                        {
                            TaxRate = 10;
                            break;
                        }
                    case "115ACA (LTCG for an employee of specified company on GDR)":
                        {
                            TaxRate = 10;
                            break;
                        }
                    case "115AD (LTCG for FIIs on securities)":
                        {
                            TaxRate = 10;
                            break;
                        }
                    case "115E(b) - Income by way of long term capital gains":
                        {
                            TaxRate = 10;
                            break;
                        }
                    case "112 (LTCG on others)":
                        {
                            TaxRate = 20;
                            break;
                        }
                    case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                        {
                            TaxRate = 30;
                            break;
                        }
                    case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                        {
                            TaxRate = 10;
                            break;
                        }
                    case "115B - Profits and gains of life insurance business":
                        {
                            TaxRate = 12;
                            break;
                        }
                }

                // Dividing by 100d keeps the result fractional: 15 becomes "0.15", 12 becomes
                // "0.12", and an unmatched label writes "0".
                sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString(TaxRate / 100d);
            }
        }

        private void sprIncChargebleIT3_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }

        private void txtSchdSITotal_TextChanged(object sender, EventArgs e)
        {
            // The special-income total is mirrored into two boxes; setting their Text raises their
            // own TextChanged events in turn.
            txtSplIncome.Text = txtSchdSITotal.Text;
            txtSchSITotalIncome.Text = txtSchdSITotal.Text;
        }

        private void txtSITAXTotal_TextChanged(object sender, EventArgs e)
        {
            // The special-rate tax total is mirrored the same way.
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }

        private void txtGrossAgri_TextChanged(object sender, EventArgs e)
        {
              // Agricultural income is the net figure floored at zero: -2000 gives 0 and 5000
              // gives 5000. IIf evaluates both branches, which here are only reads.
              txtAgriIncome.Text = Conversions.ToString(RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0d, 0, Conversion.Val(txtNetAgriIncome.Text))));
              // The exempt-income total uses the net agricultural figure without the floor, so
              // interest 1000 with net agriculture -2000 and no other exempt income gives -1000.
              txtISchEITotal.Text = Conversions.ToString(Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtNetAgriIncome.Text));
           }
        private void sprAdvanceTax_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprAdvanceTax_Sheet1.RowCount += 1;
            }
        }

        private void sprAdvanceTax_Change(object sender, ChangeEventArgs e)
        {
            txtTotalAdvanceTax.Text = "";

            var loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;

            // Column 4 of every row is summed whatever the payment type in column 0.
            for (int I = 0, loopTo1 = loopTo; I <= loopTo1; I++)
                txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[I, 4].Value));
            // The split into advance tax and self-assessment tax runs only when blnAutoCalculate
            // is set; otherwise those two boxes keep their previous values.
            if (blnAutoCalculate)
            {

                txtAdvTaxPaid.Text = Conversions.ToString(0);
                txtSATaxPaid.Text = Conversions.ToString(0);

                var loopTo2 = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;

                for (int I = 0, loopTo3 = loopTo2; I <= loopTo3; I++)
                {
                    // Only an exact, case-sensitive "Advance Tax" counts as advance tax, and any
                    // other text, blank included, counts as self-assessment. Rows ("Advance Tax",
                    // 10000) and ("Self Assessment Tax", 2000) give 10000 and 2000, with a total
                    // of 12000.
                    if (string.Compare(sprAdvanceTax_Sheet1.Cells[I, 0].Text, "Advance Tax", false) == 0)
                    {

                        txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[I, 4].Value));
                    }
                    else
                    {

                        txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[I, 4].Value));
                    }
                }
            }
        }

        private void sprAdvanceTax_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        private void sprTDS16A_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS16A_Sheet1.RowCount += 1;
            }
        }

        private void sprTDS16A_Change(object sender, ChangeEventArgs e)
        {
            // Column 9 of each row is summed; this total is one of the two inputs to txtTDSPaid.
            txtTotalTDS2.Text = Conversions.ToString(0);

            var loopTo = sprTDS16A_Sheet1.NonEmptyRowCount - 1;

            for (int I = 0, loopTo1 = loopTo; I <= loopTo1; I++)
                txtTotalTDS2.Text = Conversions.ToString(Conversion.Val(txtTotalTDS2.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[I, 9].Value));
        }

        private void sprEIagri_Enter(object sender, EventArgs e)
        {
            // Focus entering the grid expands it with MaximiseSpread, and the matching Leave
            // handler restores it with MinimisedSprad.
            MaximiseSpread(sprEIagri);
        }

        private void sprEIagri6A_Leave(object sender, EventArgs e)
        {
            // Restores sprEIagri, the grid expanded in sprEIagri_Enter.
            MinimisedSprad(sprEIagri);
        }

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

        private void sprTDS16A_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }

        private void sprTDS26QB_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTDS26QB_Sheet1.RowCount += 1;
            }
        }

        private void sprTDS26QB_Change(object sender, ChangeEventArgs e)
        {

            txtTotalTDS3.Text = Conversions.ToString(0);

            var loopTo = sprTDS26QB_Sheet1.NonEmptyRowCount - 1;

            // Column 10 of each row is summed into the second TDS total.
            for (int I = 0, loopTo1 = loopTo; I <= loopTo1; I++)
                txtTotalTDS3.Text = Conversions.ToString(Conversion.Val(txtTotalTDS3.Text) + Conversion.Val(sprTDS26QB_Sheet1.Cells[I, 10].Value));
        }

        /// <summary>
        /// Column 16 of the edited row is recomputed on each edit. For "O - Other PAN" it is column
        /// 9 minus column 10, for example 50000 - 500 = 49500. Any other code uses columns 6 + 7 -
        /// 10, for example 30000 + 20000 - 500 = 49500.
        /// </summary>
        private void sprTDS26QB_EditChange(object sender, EditorNotifyEventArgs e)
        {
            if (string.Compare(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
        }

        /// <summary>
        /// Same rule with columns shifted one to the left: "O - Other PAN" gives column 8 minus 9,
        /// and any other code gives 5 + 6 - 9, written to column 15.
        /// </summary>
        private void sprTDS16A_EditChange(object sender, EditorNotifyEventArgs e)
        {
            if (string.Compare(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
        }

        private void sprTDS26QB_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        private void txtTotalTDS3_TextChanged(object sender, EventArgs e)
        {
            // The combined TDS paid is the sum of both grid totals and is rewritten whenever the
            // second total's text changes.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTDS2.Text) + Conversion.Val(txtTotalTDS3.Text));
        }

        private void sprTCS_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprTCS_Sheet1.RowCount += 1;
            }
        }

        private void sprTCS_Change(object sender, ChangeEventArgs e)
        {

            txtTotalTCS.Text = "";

            var loopTo = sprTCS_Sheet1.NonEmptyRowCount - 1;

            for (int I = 0, loopTo1 = loopTo; I <= loopTo1; I++)
            {
                // The running total adds columns 7 and 8 before column 10 of the row is rederived,
                // so the clamp below never alters the total.
                txtTotalTCS.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[I, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[I, 8].Value));

                // "S - Self" rows get columns 4 + 5 - 7 - 8, "O - Other Person" rows get 6 - 7,
                // and any other code leaves column 10 as entered.
                if (string.Compare(sprTCS_Sheet1.Cells[I, 0].Text, "S - Self", false) == 0)
                {
                    sprTCS_Sheet1.Cells[I, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[I, 4].Value) + Conversion.Val(sprTCS_Sheet1.Cells[I, 5].Value) - Conversion.Val(sprTCS_Sheet1.Cells[I, 7].Value) - Conversion.Val(sprTCS_Sheet1.Cells[I, 8].Value);
                }

                if (string.Compare(sprTCS_Sheet1.Cells[I, 0].Text, "O - Other Person", false) == 0)
                {
                    sprTCS_Sheet1.Cells[I, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[I, 6].Value) - Conversion.Val(sprTCS_Sheet1.Cells[I, 7].Value);
                }

                // A negative result is floored at zero: a self row with 1000 + 0 - 1200 - 0 gives
                // -200, stored as 0.
                if (Conversion.Val(sprTCS_Sheet1.Cells[I, 10].Value) < 0d)
                {
                    sprTCS_Sheet1.Cells[I, 10].Value = 0;
                }
            }
        }

        private void sprTCS_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void txtTotalTCS_TextChanged(object sender, EventArgs e)
        {
            // Passing through Val turns the blank total left by an empty grid into "0".
            txtTCSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTCS.Text));
        }

        private void sprITR2SchdFSI_Advance(object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                // This grid inserts the new row at index NonEmptyRowCount, right after the data,
                // instead of raising RowCount at the end like the other grids.
                sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchdFSI_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            string ConutryOsCode = "";
            // A combo entry of the form "AB - Name" is split on "-": the trimmed first part goes
            // to column 0 and the second to column 1, giving "AB" and "Name". Parts after a second
            // hyphen are dropped.
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                ConutryOsCode = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(ConutryOsCode, "-", -1, CompareMethod.Binary)[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(ConutryOsCode, "-", -1, CompareMethod.Binary)[1]);
            }

        }

        /// <summary>
        /// Typing in column 0 splits the same way but swaps the targets: part 0 goes to column 1
        /// and part 1 to column 0, so "AB - Name" leaves "Name" in column 0 and "AB" in column 1.
        /// </summary>
        private void sprITR2SchdFSI_KeyDown(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string ConutryOsCode = "";
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    ConutryOsCode = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(ConutryOsCode, "-", -1, CompareMethod.Binary)[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(ConutryOsCode, "-", -1, CompareMethod.Binary)[1]);

                }
            }
        }

        private void sprITR2SchdFSI_KeyUp(object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // Same swap as KeyDown. Once KeyDown has rewritten column 0 it usually no longer holds
            // a hyphen, so this pass then finds nothing to split.
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string ConutryOsCode = "";
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    ConutryOsCode = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(ConutryOsCode, "-", -1, CompareMethod.Binary)[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(ConutryOsCode, "-", -1, CompareMethod.Binary)[1]);
                }
            }
        }

        private void sprITR2SchdFSI_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }
        /// <summary>
        /// Merely moving the mouse over this grid also makes it the active spread, without a click.
        /// </summary>
        private void sprITR2SchdFSI_MouseMove(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprITR2SchdTR_Advance(object sender, AdvanceEventArgs e)
        {

            // Grows the sheet by one row on a forward advance, like the other grids.
            if (e.AdvanceNext)
            {
                sprITR2SchdTR_Sheet1.RowCount += 1;
            }
        }
    }
}
