/*
 * Handlers behind a Windows Forms form built on FarPoint Spread sheets keep total text boxes and
 * helper columns in step with what the user types. Change handlers reset their text boxes, walk
 * rows 0 to NonEmptyRowCount - 1 and add up amounts. Each step parses a box's text with Val and
 * writes the new sum back, so the text itself is the running total. Advance handlers add a row
 * when the user moves forward, and combo close-up and key handlers split hyphenated text in column
 * 0 across columns 0 and 1. Mouse-down handlers store the clicked spread in
 * TPITRMod1.activeSpread, and the schedule change handler ends by calling sprBfCfLosses_Change.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
namespace ElveTra;

public partial class frmITR6U_24 : System.Windows.Forms.Form
{
    /// <summary>
    /// Recomputes two derived columns per row, then sums columns 1 to 7 into seven text boxes, and
    /// last re-runs sprBfCfLosses_Change after the new totals are in place. The boxes are zeroed
    /// first because the totals loop adds onto their current text, and a second change would
    /// otherwise double the sums.
    /// </summary>
    private void sprSchUD_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
    {
        txtUD1.Text = Conversions.ToString(0);
        txtUD2.Text = Conversions.ToString(0);
        txtUD3.Text = Conversions.ToString(0);
        txtUD4.Text = Conversions.ToString(0);
        txtUD5.Text = Conversions.ToString(0);
        txtUD6.Text = Conversions.ToString(0);
        txtUD7.Text = Conversions.ToString(0);
        int i;
        // With no non-empty rows the bound is -1, so neither loop runs and every box stays at 0.
        var loopTo = sprSchUD_Sheet1.NonEmptyRowCount - 1;
        // This loop starts at row 1, so row 0's columns 4 and 7 keep what they hold, while the
        // totals loop below, which starts at row 0, still adds them.
        for (i = 1; i <= loopTo; i++)
        {
            // Column 4 is column 1 minus columns 2 and 3; for example 100, 30 and 20 give 50. Val
            // reads blank or non-numeric text as 0, so an empty cell counts as zero.
            sprSchUD_Sheet1.Cells[i, 4].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 1].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 2].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 3].Value));
            // Column 7 is column 5 minus column 6; 40 and 15 give 25.
            sprSchUD_Sheet1.Cells[i, 7].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 5].Value)) - Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 6].Value));
        }
        var loopTo1 = sprSchUD_Sheet1.NonEmptyRowCount - 1;
        // Runs after the derivation loop so the sums of columns 4 and 7 include the values just
        // written.
        for (i = 0; i <= loopTo1; i++)
        {
            // The boxes do not match the columns in order: txtUD1 takes column 1, txtUD7 takes
            // column 2, and txtUD2 to txtUD6 take columns 3 to 7. Each step parses the box's text,
            // adds the cell and stores the result back as text.
            txtUD1.Text = Conversions.ToString(Conversion.Val(txtUD1.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 1].Value)));
            txtUD7.Text = Conversions.ToString(Conversion.Val(txtUD7.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 2].Value)));
            txtUD2.Text = Conversions.ToString(Conversion.Val(txtUD2.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 3].Value)));
            txtUD3.Text = Conversions.ToString(Conversion.Val(txtUD3.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 4].Value)));
            txtUD4.Text = Conversions.ToString(Conversion.Val(txtUD4.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 5].Value)));
            txtUD5.Text = Conversions.ToString(Conversion.Val(txtUD5.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 6].Value)));
            txtUD6.Text = Conversions.ToString(Conversion.Val(txtUD6.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSchUD_Sheet1.Cells[i, 7].Value)));
        }
        // Null sender and event arguments are passed because this is a direct call rather than a
        // grid event.
        sprBfCfLosses_Change(null, null);
    }

    /// <summary>
    /// Sums column 1 of each row up to NonEmptyRowCount - 1 into txtTotalSch10AA, starting from 0
    /// so a later change does not add onto an old total.
    /// </summary>
    private void sprSch10AA_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
    {
        int i;
        txtTotalSch10AA.Text = Conversions.ToString(0);
        var loopTo = sprSch10AA_Sheet1.NonEmptyRowCount - 1;
        for (i = 0; i <= loopTo; i++)
            txtTotalSch10AA.Text = Conversions.ToString(Conversion.Val(txtTotalSch10AA.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprSch10AA_Sheet1.Cells[i, 1].Value)));
    }

    /// <summary>
    /// Adds one row to the sheet when the user advances forward past the end of the grid, so entry
    /// can go on in a fresh row. Moving backward, with AdvanceNext false, changes nothing.
    /// </summary>
    private void spr80GA_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
    {
        if (eventArgs.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView argo = spr80GA_Sheet1;
            // The count is read before the write, so the new count is exactly one more: 5 rows
            // become 6.
            int argargo = argo.RowCount;
            argo.RowCount = argargo + 1;
        }
    }

    /// <summary>
    /// Grows spr80GB_Sheet1 by one row on forward advance, as the handler above does.
    /// </summary>
    private void spr80GB_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
    {
        if (eventArgs.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView argo1 = spr80GB_Sheet1;
            int argargo1 = argo1.RowCount;
            argo1.RowCount = argargo1 + 1;
        }
    }

    /// <summary>
    /// Grows spr80GC_Sheet1 by one row on forward advance.
    /// </summary>
    private void spr80GC_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
    {
        if (eventArgs.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView argo2 = spr80GC_Sheet1;
            int argargo2 = argo2.RowCount;
            argo2.RowCount = argargo2 + 1;
        }
    }

    /// <summary>
    /// Grows spr80GD_Sheet1 by one row on forward advance.
    /// </summary>
    private void spr80GD_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
    {
        if (eventArgs.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView argo3 = spr80GD_Sheet1;
            int argargo3 = argo3.RowCount;
            argo3.RowCount = argargo3 + 1;
        }

    }

    /// <summary>
    /// Grows sprAdvanceTax_Sheet1 by one row on forward advance, giving the change handler below
    /// another row to total.
    /// </summary>
    private void sprAdvanceTax_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
    {
        if (eventArgs.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView argo4 = sprAdvanceTax_Sheet1;
            int argargo4 = argo4.RowCount;
            argo4.RowCount = argargo4 + 1;
        }
    }

    /// <summary>
    /// Totals column 4 into txtTotalAdvanceTax. Only when blnAutoCalculate is set, it also splits
    /// the same column 4 amounts between txtAdvTaxPaid and txtSATaxPaid by the label in column 0.
    /// </summary>
    private void sprAdvanceTax_Change(System.Object eventSender, FarPoint.Win.Spread.ChangeEventArgs eventArgs)
    {
        // Reset to an empty string rather than 0. Val reads an empty string as 0, so the sum still
        // starts from zero, but with no rows the box stays blank.
        txtTotalAdvanceTax.Text = "";
        int i;
        var loopTo = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
        for (i = 0; i <= loopTo; i++)
            txtTotalAdvanceTax.Text = Conversions.ToString(Conversion.Val(txtTotalAdvanceTax.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
        // While the flag is clear, txtAdvTaxPaid and txtSATaxPaid keep their current values.
        if (blnAutoCalculate)
        {
            txtAdvTaxPaid.Text = Conversions.ToString(0);
            txtSATaxPaid.Text = Conversions.ToString(0);
            var loopTo1 = sprAdvanceTax_Sheet1.NonEmptyRowCount - 1;
            for (i = 0; i <= loopTo1; i++)
            {
                // The comparison is exact and case-sensitive, so only the label "Advance Tax"
                // counts here, and any other text, a blank label included, goes to txtSATaxPaid.
                // Rows of 1000 labelled "Advance Tax" and 500 labelled otherwise give 1000 and
                // 500, together matching the 1500 total above.
                if (Operators.CompareString(sprAdvanceTax_Sheet1.Cells[i, 0].Text, "Advance Tax", false) == 0)
                    txtAdvTaxPaid.Text = Conversions.ToString(Conversion.Val(txtAdvTaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
                else
                    txtSATaxPaid.Text = Conversions.ToString(Conversion.Val(txtSATaxPaid.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprAdvanceTax_Sheet1.Cells[i, 4].Value)));
            }
        }
    }

    /// <summary>
    /// Grows sprITR2SchdTR_Sheet1 by one row on forward advance.
    /// </summary>
    private void sprITR2SchdTR_Advance(System.Object eventSender, FarPoint.Win.Spread.AdvanceEventArgs eventArgs)
    {
        if (eventArgs.AdvanceNext)
        {
            FarPoint.Win.Spread.SheetView argo5 = sprITR2SchdTR_Sheet1;
            int argargo5 = argo5.RowCount;
            argo5.RowCount = argargo5 + 1;
        }
    }

    /// <summary>
    /// Public, so it can be called directly as well as raised by the grid. Sums columns 3 and 4 of
    /// each row, then adds column 4 again into one of two more boxes according to the text in
    /// column 5.
    /// </summary>
    public void sprITR2SchdTR_Change(System.Object sender, FarPoint.Win.Spread.ChangeEventArgs e)
    {
        txtTotTaxOnFSI.Text = Conversions.ToString(0);
        txtTxReliefUS90A.Text = Conversions.ToString(0);
        txtTotIncDTAAppl.Text = Conversions.ToString(0);
        txtTotIncDTANotAppl.Text = Conversions.ToString(0);
        int i;
        var loopTo = sprITR2SchdTR_Sheet1.NonEmptyRowCount - 1;
        for (i = 0; i <= loopTo; i++)
        {
            // Uses late-bound object addition of the parsed box value and the raw cell value
            // instead of Val on the cell, so the conversion follows the cell value's runtime type
            // rather than Val's text parsing.
            txtTotTaxOnFSI.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTotTaxOnFSI.Text), sprITR2SchdTR_Sheet1.Cells[i, 3].Value));
            txtTxReliefUS90A.Text = Conversions.ToString(Operators.AddObject(Conversion.Val(txtTxReliefUS90A.Text), sprITR2SchdTR_Sheet1.Cells[i, 4].Value));
            // Rows marked "90" or "90A" add column 4 into txtTotIncDTAAppl, and rows marked "91"
            // add it into txtTotIncDTANotAppl. Any other marker, blank included, counts only in
            // the first two totals, and since matching is case-sensitive, "90a" falls through.
            if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90", false) == 0 || Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "90A", false) == 0)
                txtTotIncDTAAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTAAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
            else if (Operators.CompareString(sprITR2SchdTR_Sheet1.Cells[i, 5].Text, "91", false) == 0)
                txtTotIncDTANotAppl.Text = Conversions.ToString(Conversion.Val(txtTotIncDTANotAppl.Text) + Conversion.Val(RuntimeHelpers.GetObjectValue(sprITR2SchdTR_Sheet1.Cells[i, 4].Value)));
        }
    }

    /// <summary>
    /// When a column 0 combo closes on a choice that contains a hyphen, column 0 keeps the trimmed
    /// text before the first hyphen and column 1 gets the text between the first and second
    /// hyphens. "12 - Interest" becomes "12" and "Interest"; text after a second hyphen is dropped,
    /// and text with no hyphen is left as chosen.
    /// </summary>
    private void sprITR2SchdTR_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;

        {
            s1 = sprITR2SchdTR_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                // Contains has shown there is a hyphen, so Split yields at least two pieces and
                // index 1 exists.
                sprITR2SchdTR_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchdTR_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
        }
    }

    /// <summary>
    /// Applies the same split as the close-up to the active row whenever a key goes down, whatever
    /// column is active, so typed hyphenated text in column 0 is separated too.
    /// </summary>
    private void sprITR2SchdTR_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;
        if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
        {
            s = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
        }
    }

    /// <summary>
    /// Splits in the reverse direction: text before the hyphen goes to column 1 and text after it
    /// to column 0, so "12 - Interest" gives column 0 "Interest" and column 1 "12". If KeyDown has
    /// already split the text for this keystroke, column 0 holds no hyphen and nothing happens
    /// here.
    /// </summary>
    private void sprITR2SchdTR_KeyUp(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;
        if (sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
        {
            s = sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
            sprITR2SchdTR_Sheet1.Cells[sprITR2SchdTR_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
        }
    }

    /// <summary>
    /// Stores this spread in TPITRMod1.activeSpread when it is clicked. The other mouse-down
    /// handlers here overwrite the same field, so it holds whichever spread was pressed last.
    /// </summary>
    private void sprITR2SchdTR_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
    {
        TPITRMod1.activeSpread = sprITR2SchdTR;
    }

    /// <summary>
    /// Applies the same close-up split as the SchdTR sheet to sprITR2SchdFSI_Sheet1.
    /// </summary>
    private void sprITR2SchdFSI_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;

        {
            s1 = sprITR2SchdFSI_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                sprITR2SchdFSI_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchdFSI_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
        }
    }

    /// <summary>
    /// Stores this spread in TPITRMod1.activeSpread on mouse down, replacing whichever spread was
    /// stored before.
    /// </summary>
    private void sprFrnCompImmediatePrntCompDtls_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
    {
        TPITRMod1.activeSpread = sprFrnCompImmediatePrntCompDtls;
    }

    /// <summary>
    /// Stores this spread in TPITRMod1.activeSpread on mouse down.
    /// </summary>
    private void sprFrnCompUltimatePrntCompDtls_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
    {
        TPITRMod1.activeSpread = sprFrnCompUltimatePrntCompDtls;
    }
    /// <summary>
    /// Unlike the SchdTR version, acts only while column 0 is the active column, so keys pressed in
    /// other columns leave the hyphenated text in column 0 alone.
    /// </summary>
    private void sprITR2SchdFSI_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    s = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
                }
            }
        }
    }

    /// <summary>
    /// Reverse split as in the SchdTR KeyUp, also limited to column 0 being active: text before the
    /// hyphen goes to column 1 and text after it to column 0.
    /// </summary>
    private void sprITR2SchdFSI_KeyUp(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchdFSI_Sheet1.ActiveColumnIndex == 0)
            {
                if (sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
                {
                    s = sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text;
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                    sprITR2SchdFSI_Sheet1.Cells[sprITR2SchdFSI_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
                }
            }
        }
    }

    /// <summary>
    /// Stores the FSI spread in TPITRMod1.activeSpread on mouse down.
    /// </summary>
    private void sprITR2SchdFSI_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
    {
        TPITRMod1.activeSpread = sprITR2SchdFSI;
    }

    /// <summary>
    /// Splits the chosen column 0 text as the other close-up handlers do, then moves the active
    /// cell to column 2 of the same row whether or not a split took place, so entry goes on past
    /// the two filled columns.
    /// </summary>
    private void sprSchITR2FAB_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;

        {
            s1 = sprITR2SchFAB_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                sprITR2SchFAB_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
            sprITR2SchFAB_Sheet1.SetActiveCell(eventArgs.Row, 2);
        }
    }

    /// <summary>
    /// Key-down split on the active row of the FAB sheet, not limited to column 0.
    /// </summary>
    private void sprITR2SchFAB_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }

    /// <summary>
    /// Reverse split on key release for the FAB sheet: text before the hyphen goes to column 1 and
    /// text after it to column 0.
    /// </summary>
    private void sprITR2SchFAB_KeyUp(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;
        if (sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
        {
            s = sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
            sprITR2SchFAB_Sheet1.Cells[sprITR2SchFAB_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
        }
    }

    /// <summary>
    /// Stores the FAB spread in TPITRMod1.activeSpread on mouse down.
    /// </summary>
    private void sprITR2SchFAB_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
    {
        TPITRMod1.activeSpread = sprITR2SchFAB;
    }

    /// <summary>
    /// Close-up split plus the move to column 2, for the FAC sheet.
    /// </summary>
    private void sprSchITR2FAC_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;

        {
            s1 = sprITR2SchFAC_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                sprITR2SchFAC_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
            sprITR2SchFAC_Sheet1.SetActiveCell(eventArgs.Row, 2);
        }
    }

    /// <summary>
    /// Key-down split on the active row of the FAC sheet.
    /// </summary>
    private void sprITR2SchFAC_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }

    /// <summary>
    /// Reverse split on key release for the FAC sheet.
    /// </summary>
    private void sprITR2SchFAC_KeyUp(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;
        if (sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
        {
            s = sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text;
            sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
            sprITR2SchFAC_Sheet1.Cells[sprITR2SchFAC_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
        }
    }

    /// <summary>
    /// Stores the FAC spread in TPITRMod1.activeSpread on mouse down.
    /// </summary>
    private void sprITR2SchFAC_MouseDown(System.Object eventSender, System.Windows.Forms.MouseEventArgs eventArgs)
    {
        TPITRMod1.activeSpread = sprITR2SchFAC;
    }

    /// <summary>
    /// Close-up split plus the move to column 2, for the FAD sheet.
    /// </summary>
    private void sprSchITR2FAD_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;
        {
            s1 = sprITR2SchFAD_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                sprITR2SchFAD_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
            sprITR2SchFAD_Sheet1.SetActiveCell(eventArgs.Row, 2);
        }
    }

    /// <summary>
    /// Key-down split on the active row of the FAD sheet.
    /// </summary>
    private void sprITR2SchFAD_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }

    /// <summary>
    /// Reverse split on key release for the FAD sheet: text before the hyphen goes to column 1 and
    /// text after it to column 0.
    /// </summary>
    private void sprITR2SchFAD_KeyUp(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAD_Sheet1.Cells[sprITR2SchFAD_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }

    /// <summary>
    /// Close-up split plus the move to column 2, for the FAF sheet.
    /// </summary>
    private void sprSchITR2FAF_ComboCloseUp(System.Object eventSender, FarPoint.Win.Spread.EditorNotifyEventArgs eventArgs)
    {
        string s1;

        {
            s1 = sprITR2SchFAF_Sheet1.Cells[eventArgs.Row, 0].Text;
            if (s1.Contains("-"))
            {
                sprITR2SchFAF_Sheet1.Cells[eventArgs.Row, 0].Text = Strings.Trim(Strings.Split(s1, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[eventArgs.Row, 1].Text = Strings.Trim(Strings.Split(s1, "-")[1]);
            }
            sprITR2SchFAF_Sheet1.SetActiveCell(eventArgs.Row, 2);
        }
    }

    /// <summary>
    /// Key-down split on the active row of the FAF sheet, the same as for FAB, FAC and FAD.
    /// </summary>
    private void sprITR2SchFAF_KeyDown(System.Object eventSender, System.Windows.Forms.KeyEventArgs eventArgs)
    {
        string s;

        {
            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = Strings.Trim(Strings.Split(s, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = Strings.Trim(Strings.Split(s, "-")[1]);
            }
        }
    }
}
