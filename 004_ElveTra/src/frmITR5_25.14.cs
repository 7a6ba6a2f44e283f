/*
 * Event handlers for the frmITR5_25 form that keep its FarPoint Spread grids and linked text boxes
 * in step. Advance handlers add a row when the user moves forward past the end of a grid.
 * MouseDown handlers record the clicked grid in the shared TPITRMod1.activeSpread field. Change
 * handlers rebuild each total from scratch: they reset a text box, then sum one column over every
 * row up to NonEmptyRowCount. TextChanged handlers copy or combine those totals into further
 * boxes, so one grid edit can ripple through a chain of fields. Combo and key handlers split a
 * chosen text or map it to a rate, and Enter/Leave handlers call MaximiseSpread and
 * MinimisedSprad.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        private void spr80GD_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            // Records this grid as the one last clicked, in a static field shared with the other
            // MouseDown handlers; whichever grid was clicked most recently wins.
            TPITRMod1.activeSpread = spr80GD;
        }


        private void sprDeduction_Advance(System.Object sender, AdvanceEventArgs e)
        {
            // AdvanceNext is true when navigation moves forward past the edge of the sheet. In
            // that case one more row is added at the bottom, so the user can keep typing entries
            // without adding rows by hand.
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argsender = sprDeduction_Sheet1;
                argsender.RowCount = argsender.RowCount + 1;
            }
        }

        private void sprDeduction_Change(System.Object sender, ChangeEventArgs e)
        {
            // All four totals are reset before the loop because each one is built by reading the
            // box's current text back with Val and adding to it. Without the reset, every edit
            // would add onto the previous totals.
            txtTotalDeduction.Text = Conversions.ToString(0);
            txtTotalDeductionAllowable.Text = Conversions.ToString(0);
            txtDeductVIAI.Text = Conversions.ToString(0);
            txtDeductVIAII.Text = Conversions.ToString(0);
            int i = default;
            int loopTo;
            {
                var withBlock = sprDeduction_Sheet1;
                // NonEmptyRowCount reaches up to the last row that holds data, so blank rows in
                // between are still visited and add 0. On an empty sheet loopTo is -1, the loop
                // never runs and all four boxes stay at 0.
                loopTo = withBlock.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    string sectionCode = sprDeduction_Sheet1.Cells[i, 0].Text.Trim();
                    // Column 2, the allowable amount, goes to exactly one of the two boxes: VIAI
                    // for these three section codes, VIAII for every other code, blank rows
                    // included. So VIAI plus VIAII always equals txtTotalDeductionAllowable.
                    // Example: a row coded 80G allowing 5000 and a row coded 80C allowing 1500
                    // give VIAI 5000, VIAII 1500 and an allowable total of 6500.
                    if (sectionCode == "80G" || sectionCode == "80GGA" || sectionCode == "80GGC")
                    {
                        txtDeductVIAI.Text = Conversions.ToString( Conversion.Val(txtDeductVIAI.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                    }
                    else
                    {
                        txtDeductVIAII.Text = Conversions.ToString( Conversion.Val(txtDeductVIAII.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                    }

                    // The claimed total comes from column 1 and the allowable total from column 2,
                    // summed across all rows regardless of section code.
                    txtTotalDeduction.Text = Conversions.ToString( Conversion.Val(txtTotalDeduction.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 1].Value));
                    txtTotalDeductionAllowable.Text = Conversions.ToString( Conversion.Val(txtTotalDeductionAllowable.Text) + Conversion.Val(sprDeduction_Sheet1.Cells[i, 2].Value));
                }
            }
        }

        private void sprDeduction_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprDeduction;
        }

        private void sprSchAMTC_Change(System.Object sender, ChangeEventArgs e)
        {
            // Stores the excess of cell (0,5) over cell (1,5) in cell (21,1), never going below
            // zero. Example: 500 and 300 give 200; 300 and 500 give 0, because the else branch
            // writes 0 instead of -200.
            if (Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) > Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value))
            {
                sprSchAMTC_Sheet1.Cells[21, 1].Text = Conversions.ToString( Conversion.Val(sprSchAMTC_Sheet1.Cells[0, 5].Value) - Conversion.Val(sprSchAMTC_Sheet1.Cells[1, 5].Value));
            }
            else
            {
                sprSchAMTC_Sheet1.Cells[21, 1].Text = Conversions.ToString(0);
            }
            // This is refreshed on every change to the sheet, whatever cell was edited, so
            // txtTaxPaid115JD always mirrors cell (23,5) as a number. Text with no leading digits
            // becomes 0.
            txtTaxPaid115JD.Text = Conversions.ToString( Conversion.Val(sprSchAMTC_Sheet1.Cells[23, 5].Value));

        }



        private void sprIncChargebleIT3_Advance(System.Object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argsender = sprIncChargebleIT3_Sheet1;
                argsender.RowCount = argsender.RowCount + 1;
            }
        }

        private void sprIncChargebleIT3_Change(System.Object sender, ChangeEventArgs e)
        {
            // The totals are cleared to empty text rather than 0. Val reads "" as 0, so the first
            // addition in the loop starts from zero.
            txtSchdSITotal.Text = "";
            txtSITAXTotal.Text = "";
            int i = default;
            int loopTo;
            {
                var withBlock = sprIncChargebleIT3_Sheet1;
                loopTo = withBlock.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    // Column 2 is added through Operators.AddObject on the raw cell value, while
                    // column 3 is read from the cell's display Text through Val. The two columns
                    // are therefore parsed in different ways.
                    txtSchdSITotal.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtSchdSITotal.Text), sprIncChargebleIT3_Sheet1.Cells[i, 2].Value));
                    txtSITAXTotal.Text = Conversions.ToString( Conversion.Val(txtSITAXTotal.Text) + Conversion.Val(sprIncChargebleIT3_Sheet1.Cells[i, 3].Text));
                }
            }
        }

        private void sprIncChargebleIT3_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            int intflag =0;
            // Acts only when the closed combo is in column 0 and a non-empty item was picked. The
            // listed item texts map to a percentage, which is written into column 1 of the same
            // row as a fraction.
            if (Operators.CompareString(sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text, "", false) !=  0 && e.Column == 0)
            {
                switch (sprIncChargebleIT3_Sheet1.Cells[e.Row, e.Column].Text)
                {
                    case "111A (STCG on shares where STT paid)":
                        {
                            intflag = 15;
                            break;
                        }

                    case "115AD (STCG for FIIs on securities where STT not paid)":
                        {
                            intflag = 30;
                            break;
                        }

                    case "112 proviso (LTCG on listed securities/ units without indexation)":
                        {
                            intflag = 10;
                            break;
                        }

                    case "112(1)(c)(iii)(LTCG on unlisted securities in case of non-residents)":
                        {
                            intflag = 10;
                            break;
                        }

                    case "115AC (LTCG for non-resident on bonds/GDR)":
                        {
                            intflag = 10;
                            break;
                        }

                    case "115ACA (LTCG for an employee of specified company on GDR)":
                        {
                            intflag = 10;
                            break;
                        }

                    case "115AD (LTCG for FIIs on securities)":
                        {
                            intflag = 10;
                            break;
                        }

                    case "115E(b) - Income by way of long term capital gains":
                        {
                            intflag = 10;
                            break;
                        }

                    case "112 (LTCG on others)":
                        {
                            intflag = 20;
                            break;
                        }

                    case "115BB (Winnings from lotteries, puzzles, races, games etc.)":
                        {
                            intflag = 30;
                            break;
                        }

                    case "115AC(1)(c) -LTCG arising from the transfer of bonds or GDR purchased in foreign currency - non-resident":
                        {
                            intflag = 10;
                            break;
                        }

                    case "115B - Profits and gains of life insurance business":
                        {
                            intflag = 12;
                            break;
                        }

                }
                // intflag is divided by 100.0 so the rate is written as a fraction. Example: "112
                // (LTCG on others)" sets 20 and column 1 shows 0.2. Any text not listed leaves
                // intflag at 0, so column 1 becomes 0.
                sprIncChargebleIT3_Sheet1.Cells[e.Row, 1].Text = Conversions.ToString( intflag / 100.0);
            }
        }

        private void sprIncChargebleIT3_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }

        private void txtSchdSITotal_TextChanged(System.Object sender, System.EventArgs e)
        {
            // The schedule total is copied verbatim into two other boxes. Because the IT3 Change
            // loop rewrites txtSchdSITotal once per row, these copies follow each running value
            // and finish on the full sum.
            txtSplIncome.Text = txtSchdSITotal.Text;
            txtSchSITotalIncome.Text = txtSchdSITotal.Text;
        }

        private void txtSITAXTotal_TextChanged(System.Object sender, System.EventArgs e)
        {
            txtSplRateTax.Text = txtSITAXTotal.Text;
        }

        private void txtGrossAgri_TextChanged(System.Object sender, System.EventArgs e)
        {
            // Agricultural income is clamped at zero, but the exempt-income total below adds the
            // unclamped net figure. Example: a net agricultural income of -1000 gives
            // txtAgriIncome 0, yet lowers txtISchEITotal by 1000.
            txtAgriIncome.Text = Conversions.ToString(Interaction.IIf(Conversion.Val(txtNetAgriIncome.Text) < 0, 0, Conversion.Val(txtNetAgriIncome.Text)));
            txtISchEITotal.Text = Conversions.ToString( Conversion.Val(txtInterestExmptIncome.Text) + Conversion.Val(txtOtherExemptIncome.Text) + Conversion.Val(txtExemptDTAA.Text) + Conversion.Val(txtExemptPass.Text) + Conversion.Val(txtNetAgriIncome.Text));
        }

        
        private void sprAdvanceTax_Advance(System.Object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argsender = sprAdvanceTax_Sheet1;
                argsender.RowCount = argsender.RowCount + 1;
            }
        }

        private void sprAdvanceTax_Change(System.Object sender, ChangeEventArgs e)
        {
            txtTotalAdvanceTax.Text = "";
            int i = default;
            int loopTo;
            {
                var withBlock = sprAdvanceTax_Sheet1;
                loopTo = withBlock.NonEmptyRowCount - 1;
                // Column 4 holds the amount. Every row up to NonEmptyRowCount is summed into
                // txtTotalAdvanceTax whether or not automatic calculation is on.
                for (i = 0; i <= loopTo; i++)
                    txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i, 4].Value));
            }
            // With blnAutoCalculate set, the same column is split by the type in column 0. Rows
            // reading exactly "Advance Tax" (case-sensitive) go to txtAdvTaxPaid and every other
            // row goes to txtSATaxPaid. Example: rows Advance Tax 10000 and another type 2000 give
            // 10000 and 2000. When the flag is off, both boxes keep whatever they held.
            if (blnAutoCalculate == true)
            {
                txtAdvTaxPaid.Text = Conversions.ToString( 0);
                txtSATaxPaid.Text = Conversions.ToString( 0);
                int i1 = default;
                int loopTo1;
                {
                    var withBlock1 = sprAdvanceTax_Sheet1;
                    loopTo1 = withBlock1.NonEmptyRowCount - 1;
                    for (i1 = 0; i1 <= loopTo1; i1++)
                    {
                        if (Operators.CompareString(sprAdvanceTax_Sheet1.Cells[i1, 0].Text, "Advance Tax", false) == 0)
                        {
                            txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i1, 4].Value));
                        }
                        else
                        {
                            txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(sprAdvanceTax_Sheet1.Cells[i1, 4].Value));
                        }
                    }
                }

            }
        }

        private void sprAdvanceTax_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }

        private void sprTDS16A_Advance(System.Object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argsender = sprTDS16A_Sheet1;
                argsender.RowCount = argsender.RowCount + 1;
            }
        }

        private void sprTDS16A_Change(System.Object sender, ChangeEventArgs e)
        {
            // The TDS total is column 9 summed over all rows. txtTDSPaid is only recomputed from
            // it when txtTotalTDS3 changes, through txtTotalTDS3_TextChanged.
            txtTotalTDS2.Text = Conversions.ToString(0);
            int i = default;
            int loopTo;
            {
                var withBlock = sprTDS16A_Sheet1;
                loopTo = withBlock.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                    txtTotalTDS2.Text = Conversions.ToString(Conversion.Val(txtTotalTDS2.Text) + Conversion.Val(sprTDS16A_Sheet1.Cells[i, 9].Value));
            }
        }

        private void sprEIagri_Enter(System.Object sender, System.EventArgs e)
        {
            // Entering the grid calls MaximiseSpread on it. The matching Leave handler passes the
            // same grid to MinimisedSprad.
            MaximiseSpread(sprEIagri);
        }

        private void sprEIagri6A_Leave(System.Object sender, System.EventArgs e)
        {
            MinimisedSprad(sprEIagri);
        }

        private void sprTDS16A_Enter(System.Object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(System.Object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTDS16A);
        }

        private void sprTDS26QB_Enter(System.Object sender, System.EventArgs e)
        {
            MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(System.Object sender, System.EventArgs e)
        {
            MinimisedSprad(sprTDS26QB);
        }

        private void sprTDS16A_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }

        private void sprTDS26QB_Advance(System.Object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argsender = sprTDS26QB_Sheet1;
                argsender.RowCount = argsender.RowCount + 1;
            }
        }

        private void sprTDS26QB_Change(System.Object sender, ChangeEventArgs e)
        {
            // Sums column 10 of every row into txtTotalTDS3. A changed result then updates
            // txtTDSPaid through txtTotalTDS3_TextChanged.
            txtTotalTDS3.Text = Conversions.ToString( 0);
            int i = default;
            int loopTo;
            {
                var withBlock = sprTDS26QB_Sheet1;
                loopTo = withBlock.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                    txtTotalTDS3.Text = Conversions.ToString(Conversion.Val(txtTotalTDS3.Text) + Conversion.Val(sprTDS26QB_Sheet1.Cells[i, 10].Value));
            }

        }

        private void sprTDS26QB_EditChange(System.Object sender, EditorNotifyEventArgs e)
        {
            // The column-0 text must match "O - Other PAN" exactly, case included. For such rows
            // column 16 is column 9 minus column 10; for every other row it is columns 6 plus 7
            // minus column 10. The result is not clamped, so it can be negative.
            if (Operators.CompareString(sprTDS26QB_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 9].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
            else
            {
                sprTDS26QB_Sheet1.Cells[e.Row, 16].Value = Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 6].Value) + Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 7].Value) - Conversion.Val(sprTDS26QB_Sheet1.Cells[e.Row, 10].Value);
            }
        }

        private void sprTDS16A_EditChange(System.Object sender, EditorNotifyEventArgs e)
        {
            // Same rule as the 26QB grid with the columns shifted by one. For "O - Other PAN" rows
            // column 15 is column 8 minus column 9; otherwise it is columns 5 plus 6 minus column
            // 9. Example: 1000 + 200 - 300 gives 900.
            if (Operators.CompareString(sprTDS16A_Sheet1.Cells[e.Row, 0].Text, "O - Other PAN", false) == 0)
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 8].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
            else
            {
                sprTDS16A_Sheet1.Cells[e.Row, 15].Value = Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 5].Value) + Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 6].Value) - Conversion.Val(sprTDS16A_Sheet1.Cells[e.Row, 9].Value);
            }
        }

        private void sprTDS26QB_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }

        private void txtTotalTDS3_TextChanged(System.Object sender, System.EventArgs e)
        {
            // Combines both TDS totals into txtTDSPaid. Val treats empty or non-numeric text as 0,
            // so one blank total does not block the sum.
            txtTDSPaid.Text = Conversions.ToString(Conversion.Val(txtTotalTDS2.Text) + Conversion.Val(txtTotalTDS3.Text));
        }

        private void sprTCS_Advance(System.Object sender, AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argsender = sprTCS_Sheet1;
                argsender.RowCount = argsender.RowCount + 1;
            }
        }

        private void sprTCS_Change(System.Object sender, ChangeEventArgs e)
        {
            // Besides totalling columns 7 and 8 into txtTotalTCS, the loop recomputes column 10 of
            // each row from that row's own cells.
            txtTotalTCS.Text = "";
            int i = default;
            int loopTo;
            {
                var withBlock = sprTCS_Sheet1;
                loopTo = withBlock.NonEmptyRowCount - 1;
                for (i = 0; i <= loopTo; i++)
                {
                    txtTotalTCS.Text = Conversions.ToString( Conversion.Val(txtTotalTCS.Text) + Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value) + Conversion.Val(sprTCS_Sheet1.Cells[i, 8].Value));
                    // "S - Self" rows take columns 4 plus 5 minus columns 7 and 8. "O - Other
                    // Person" rows take column 6 minus column 7. Rows with any other text keep
                    // their existing column 10 value.
                    if( Operators.CompareString(sprTCS_Sheet1.Cells[i,0].Text,"S - Self",false) == 0)
                    {
                        sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[i, 4].Value) + Conversion.Val(sprTCS_Sheet1.Cells[i, 5].Value) - Conversion.Val( sprTCS_Sheet1.Cells[i,7].Value) - Conversion.Val(sprTCS_Sheet1.Cells[i,8].Value);
                    }
                     
                    else if (Operators.CompareString(sprTCS_Sheet1.Cells[i, 0].Text, "O - Other Person", false) == 0)
                    {
                        sprTCS_Sheet1.Cells[i, 10].Value = Conversion.Val(sprTCS_Sheet1.Cells[i, 6].Value) - Conversion.Val(sprTCS_Sheet1.Cells[i, 7].Value);
                    }
                    // Column 10 is never left negative. Example: for a Self row with 100 + 0 - 150
                    // - 0, the value -50 is replaced by 0.
                    if (Conversion.Val(sprTCS_Sheet1.Cells[i, 10].Value) < 0)
                    {
                        sprTCS_Sheet1.Cells[i, 10].Value = 0;
                    }
                }
            }
        }

        private void sprTCS_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }

        private void txtTotalTCS_TextChanged(System.Object sender, System.EventArgs e)
        {
            // Passing the text through Val and back to a string turns an empty or non-numeric
            // total into "0" in txtTCSPaid.
            txtTCSPaid.Text = Conversions.ToString( Conversion.Val(txtTotalTCS.Text));
        }

        private void sprITR2SchdFSI_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                // Unlike the other Advance handlers, this one inserts one row at NonEmptyRowCount,
                // directly after the last row holding data, instead of raising RowCount at the
                // bottom.
                sprITR2SchdFSI_Sheet1.AddRows(sprITR2SchdFSI_Sheet1.NonEmptyRowCount, 1);
            }
        }

        private void sprITR2SchdFSI_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string mstr = "";
            // When the picked column-0 text contains a hyphen, it is split on "-". The trimmed
            // first piece goes back into column 0 and the second into column 1. Example: "A - B"
            // leaves "A" in column 0 and "B" in column 1. The hyphen check ensures index 1 exists.
            if (sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                mstr = sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(mstr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                sprITR2SchdFSI_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(mstr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchdFSI_KeyDown(System.Object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // Acts only while the active cell is in column 0 and its text contains a hyphen.
            // Trimmed hyphen-separated pieces are then written into columns 1 and 0 of the active
            // row.
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string mstr = "";
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    mstr = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(mstr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(mstr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
                }
            }
        }

        private void sprITR2SchdFSI_KeyUp(System.Object sender, System.Windows.Forms.KeyEventArgs e)
        {
            // Performs the same column-0 hyphen handling as the KeyDown handler, this time when
            // the key is released.
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                string mstr = "";
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    mstr = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(mstr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(mstr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
                }
            }
        }

        private void sprITR2SchdFSI_MouseDown(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprITR2SchdFSI_MouseMove(System.Object sender, System.Windows.Forms.MouseEventArgs e)
        {
            // Moving the mouse over this grid also marks it as the active spread, not just
            // clicking on it.
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }

        private void sprITR2SchdTR_Advance(System.Object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            // Grows the sheet by one row at the bottom when the user advances forward past its
            // last cell.
            if (e.AdvanceNext == true)
            {
                FarPoint.Win.Spread.SheetView argsender = sprITR2SchdTR_Sheet1;
                argsender.RowCount = argsender.RowCount + 1;
            }
        }
    }
}
