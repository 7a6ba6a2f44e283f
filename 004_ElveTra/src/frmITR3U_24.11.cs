/*
 * Event handlers for the form's Spread grids. Advance handlers add one row to their sheet on a
 * forward advance. Combo-close and key handlers split a "code - text" entry at its hyphens into
 * two cells. Two button handlers turn a fixed summary cell into a button cell that shows an
 * entered amount, then rerun that grid's change handler. sprOS2_Change totals a column into
 * txtDTAA. The Delete Row menu works through TPITRMod1 on TPITRMod1.activeSpread, so that must
 * refer to a grid first; it then calls the matching _Change handler with null arguments so
 * dependent totals are refreshed.
 */
namespace ElveTra
{
    public partial class frmITR3U_24 : global::System.Windows.Forms.Form
    {
        /// <summary>
        /// Grid whose Name is matched as a string in the delete-row switch below, where deleting
        /// from it reruns sprOtherExemptDetails_Change.
        /// </summary>
        internal virtual global::FarPoint.Win.Spread.FpSpread sprOtherExemptDetails { get; set; }

        /// <summary>
        /// Runs on key release and only acts when column 0 of the active row still holds a hyphen.
        /// Split breaks the text at every hyphen, so "AB - Foo" puts "AB" in column 1 and "Foo" in
        /// column 0, and "A-B-C" keeps only "A" and "B". After the rewrite column 0 normally has no
        /// hyphen, so later key releases leave the row alone.
        /// </summary>
        private void sprITR2SchFAF_KeyUp(object sender, global::System.Windows.Forms.KeyEventArgs e)
        {
            string s = "";

            if (sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                // The text is read into s before column 0 is overwritten. Both parts are then
                // taken from s, not from the cell being changed.
                s = sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[0]);
                sprITR2SchFAF_Sheet1.Cells[sprITR2SchFAF_Sheet1.ActiveRowIndex, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[1]);
            }
        }

        /// <summary>
        /// On a forward advance the sheet grows by one row so entry can continue on a new row. A
        /// backward advance adds nothing.
        /// </summary>
        private void sprITR2SchFAG_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                global::FarPoint.Win.Spread.SheetView argobj = sprITR2SchFAG_Sheet1;
                
                argobj.RowCount = argobj.RowCount + 1;
            }
        }

        /// <summary>
        /// Splits the other way round from the FAF key handler: the part before the first hyphen
        /// stays in column 0 and the part after it goes to column 1. If the text ends in a hyphen,
        /// column 1 is set to an empty string.
        /// </summary>
        private void sprITR2SchFAG_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string s = "";

            if (sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[1]);
            }
        }

        /// <summary>
        /// Same split as the combo close-up, run on key press for the active row. Once it has
        /// removed the hyphen, the KeyUp handler below finds none and does nothing for that row.
        /// </summary>
        private void sprITR2SchFAG_KeyDown(object sender, global::System.Windows.Forms.KeyEventArgs e)
        {
            string s = "";

            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[1]);
            }
        }

        /// <summary>
        /// Puts the first part in column 1 and the second in column 0, the reverse of KeyDown. It
        /// only takes effect if column 0 still holds a hyphen when the key is released.
        /// </summary>
        private void sprITR2SchFAG_KeyUp(object sender, global::System.Windows.Forms.KeyEventArgs e)
        {
            string s = "";

            if (sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text.Contains("-"))
            {
                s = sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text;
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[0]);
                sprITR2SchFAG_Sheet1.Cells[sprITR2SchFAG_Sheet1.ActiveRowIndex, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[1]);
            }
        }

        /// <summary>
        /// Same row growth as the FAG sheet, applied to sprSTCG4_Sheet1.
        /// </summary>
        private void sprSTCG4_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                global::FarPoint.Win.Spread.SheetView argobj = sprSTCG4_Sheet1;
                
                argobj.RowCount = argobj.RowCount + 1;
            }
        }

        /// <summary>
        /// Splits column 2 into column 2 (before the first hyphen) and column 3 (after it).
        /// </summary>
        private void sprSTCG4_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string s = "";

            if (sprSTCG4_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                s = sprSTCG4_Sheet1.Cells[e.Row, 2].Text;
                sprSTCG4_Sheet1.Cells[e.Row, 2].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[0]);
                sprSTCG4_Sheet1.Cells[e.Row, 3].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[1]);
            }
            // Moves focus to column 1 of the same row on every close-up, whether or not a split
            // happened.
            sprSTCG4_Sheet1.SetActiveCell(e.Row, 1);
        }

        /// <summary>
        /// Forward advance adds one row to spr80RA_Sheet1. Deleting a row from this grid reruns
        /// spr80RA_Change through the menu switch.
        /// </summary>
        private void spr80RA_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                global::FarPoint.Win.Spread.SheetView argobj = spr80RA_Sheet1;
                
                argobj.RowCount = argobj.RowCount + 1;
            }
        }

        private void sprDeduct9_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                global::FarPoint.Win.Spread.SheetView argobj = sprDeduct9_Sheet1;
                
                argobj.RowCount = argobj.RowCount + 1;
            }
        }

        /// <summary>
        /// The first part goes to column 1 and the second part back to column 0. Focus then moves
        /// to column 2 whether or not the text held a hyphen.
        /// </summary>
        private void sprDeduct9_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string s = "";

            if (sprDeduct9_Sheet1.Cells[e.Row, 0].Text.Contains("-"))
            {
                s = sprDeduct9_Sheet1.Cells[e.Row, 0].Text;
                sprDeduct9_Sheet1.Cells[e.Row, 1].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[0]);
                sprDeduct9_Sheet1.Cells[e.Row, 0].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[1]);
            }
            sprDeduct9_Sheet1.SetActiveCell(e.Row, 2);
        }

        /// <summary>
        /// Shows the entered text on cell (57, 4) of sprSTCG as a button caption and stores its
        /// numeric value in the same cell, then hides the entry panel and recalculates.
        /// </summary>
        private void btnSTCG4_Click(object sender, global::System.EventArgs e)
        {
            global::FarPoint.Win.Spread.CellType.ButtonCellType obj = new global::FarPoint.Win.Spread.CellType.ButtonCellType();
            
            obj.Text = txtSTCGNotChargeableToTaxDTAA.Text;
            sprSTCG_Sheet1.Cells[57, 4].CellType = obj;
            // Val reads only a leading number: "12.5 Rs" stores 12.5, "1,200" stores 1 because Val
            // stops at the comma, and text with no leading number stores 0.
            sprSTCG_Sheet1.Cells[57, 4].Value = global::Microsoft.VisualBasic.Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text);
            pnlSTCG4.Visible = false;
            // The handler is called with null sender and null args, so it has to work from the
            // sheet contents and not from the event data.
            sprSTCG_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
        }

        /// <summary>
        /// Same pattern as btnSTCG4_Click for cell (105, 4) of sprLTCG. Here the panel is hidden
        /// before the cell is updated.
        /// </summary>
        private void btnLTCG9_Click(object sender, global::System.EventArgs e)
        {
            pnlLTCG9.Visible = false;
            global::FarPoint.Win.Spread.CellType.ButtonCellType obj = new global::FarPoint.Win.Spread.CellType.ButtonCellType();
            
            obj.Text = txtLTCGNotChargeableTaxDTAA.Text;
            sprLTCG_Sheet1.Cells[105, 4].CellType = obj;
            sprLTCG_Sheet1.Cells[105, 4].Value = global::Microsoft.VisualBasic.Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text);
            sprLTCG_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
        }

        /// <summary>
        /// Forward advance adds one row to sprOSOther_Sheet1.
        /// </summary>
        private void sprOSOther_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                global::FarPoint.Win.Spread.SheetView argobj = sprOSOther_Sheet1;
                
                argobj.RowCount = argobj.RowCount + 1;
            }
        }

        /// <summary>
        /// Forward advance adds one row to sprOSSI_Sheet1.
        /// </summary>
        private void sprOSSI_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                global::FarPoint.Win.Spread.SheetView argobj = sprOSSI_Sheet1;
                
                argobj.RowCount = argobj.RowCount + 1;
            }
        }

        /// <summary>
        /// Forward advance adds one row to sprOSPTI_Sheet1.
        /// </summary>
        private void sprOSPTI_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                global::FarPoint.Win.Spread.SheetView argobj = sprOSPTI_Sheet1;
                
                argobj.RowCount = argobj.RowCount + 1;
            }
        }

        /// <summary>
        /// Forward advance adds one row to sprOS2_Sheet1. sprOS2_Change counts only up to
        /// NonEmptyRowCount, so a blank row added here does not change the total.
        /// </summary>
        private void sprOS2_Advance(object sender, global::FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext == true)
            {
                global::FarPoint.Win.Spread.SheetView argobj = sprOS2_Sheet1;
                
                argobj.RowCount = argobj.RowCount + 1;
            }
        }

        /// <summary>
        /// Rebuilds txtDTAA from column 0 of sprOS2. The running total is kept as text and read
        /// back with Val on each row. It is also called with null arguments from the delete-row
        /// menu for both "sprDTAA" and "sprOS2".
        /// </summary>
        private void sprOS2_Change(object sender, global::FarPoint.Win.Spread.ChangeEventArgs e)
        {
            // Starting from zero stops repeated calls from adding onto the previous total.
            txtDTAA.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);

            short I = default;
            
            // The loop counter is a short, and the loop covers rows 0 through NonEmptyRowCount -
            // 1. With no data rows loopTo is -1, the loop does not run, and txtDTAA stays "0".
            var loopTo = (short)(sprOS2_Sheet1.NonEmptyRowCount - 1);
            for (I = 0; I <= loopTo; I++)
            {
                // For a Non-Resident, a row adds its column 0 amount only when column 6 reads
                // exactly "Yes".
                if (cboResStatus.Text == "Non-Resident" && sprOS2_Sheet1.Cells[(int)I, 6].Text == "Yes")
                {
                    txtDTAA.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtDTAA.Text) + global::Microsoft.VisualBasic.Conversion.Val(sprOS2_Sheet1.Cells[(int)I, 0].Value));
                }
                else if (cboResStatus.Text == "Non-Resident" && sprOS2_Sheet1.Cells[(int)I, 6].Text == "No")
                {
                    // A "No" row for a Non-Resident resets the total and discards the rows above
                    // it. For example, rows (100, Yes), (50, No), (30, Yes) give 100, then 0, then
                    // 30, so txtDTAA shows 30.
                    txtDTAA.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(0);
                }
                else
                {
                    // Taken for any other residential status, and also for a Non-Resident row
                    // whose column 6 is neither "Yes" nor "No", such as a blank cell. In all these
                    // cases column 0 is added.
                    txtDTAA.Text = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString(global::Microsoft.VisualBasic.Conversion.Val(txtDTAA.Text) + global::Microsoft.VisualBasic.Conversion.Val(sprOS2_Sheet1.Cells[(int)I, 0].Value));
                }
            }
        }

        /// <summary>
        /// Splits column 2 into column 2 (code before the first hyphen) and column 3 (text after
        /// it), the same layout as sprSTCG4.
        /// </summary>
        private void sprOS2_ComboCloseUp(object sender, global::FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            string s = "";

            if (sprOS2_Sheet1.Cells[e.Row, 2].Text.Contains("-"))
            {
                s = sprOS2_Sheet1.Cells[e.Row, 2].Text;
                sprOS2_Sheet1.Cells[e.Row, 2].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[0]);
                sprOS2_Sheet1.Cells[e.Row, 3].Text = global::Microsoft.VisualBasic.Strings.Trim(global::Microsoft.VisualBasic.Strings.Split(s, "-")[1]);
            }
        }

        private void mnuInsertRow_Click(object sender, global::System.EventArgs e)
        {
            // Row insertion is handed entirely to TPITRMod1 for whichever grid
            // TPITRMod1.activeSpread refers to. No totals are rerun here.
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void mnuDeleteRow_Click(object sender, global::System.EventArgs e)
        {
            // sprHouseProperty stores its entries as columns, so Delete removes a column there and
            // then relabels the last column header.
            if (TPITRMod1.activeSpread.Name == "sprHouseProperty")
            {
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                // The new label is the remaining column count minus one. For example, with 3
                // columns left the last header reads "2".
                sprHouseProperty_Sheet1.ColumnHeader.Columns.Get(sprHouseProperty_Sheet1.ColumnCount - 1).Label = global::Microsoft.VisualBasic.CompilerServices.Conversions.ToString((double)sprHouseProperty_Sheet1.ColumnCount - global::Microsoft.VisualBasic.CompilerServices.Conversions.ToDouble(1.ToString()));
            }
            else
            {
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            }

            // The "?? ''" makes a null Name match no case. Names are compared as exact,
            // case-sensitive strings, so a grid whose Name differs from every case gets no
            // recalculation after a delete.
            switch (TPITRMod1.activeSpread.Name ?? "")
            {
                // Each case reruns the named grid's change handler with null arguments, so totals
                // built from the sheet reflect the removed row.
                case "sprSalary":
                    {
                        sprSalary_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprOtherAllowanceDetails":
                    {
                        sprOtherAllowanceDetails_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                // "sprDTAA" has no handler of its own here and reuses the sprOS2 total into
                // txtDTAA, the same call as the "sprOS2" case below.
                case "sprDTAA":
                    {
                        sprOS2_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprDeduction":
                    {
                        sprDeduction_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "spr80GA":
                    {
                        spr80GA_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "spr80GB":
                    {
                        spr80GB_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "spr80GC":
                    {
                        spr80GC_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "spr80GD":
                    {
                        spr80GD_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "spr80GGA":
                    {
                        spr80GGA_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprIncChargebleIT3":
                    {
                        sprIncChargebleIT3_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprAdvanceTax":
                    {
                        sprAdvanceTax_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprTDS16":
                    {
                        sprTDS16_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprTDS16A":
                    {
                        sprTDS16A_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprTDS26QB":
                    {
                        sprTDS26QB_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprTCS":
                    {
                        sprTCS_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                // Every case, through sprVDA at the end, calls the handler named after the grid,
                // except "sprDTAA" above.
                case "sprITR2SchdTR":
                    {
                        sprITR2SchdTR_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprOSOther":
                    {
                        sprOSOther_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprOS2":
                    {
                        sprOS2_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprSchUD":
                    {
                        sprSchUD_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprOtherExemptDetails":
                    {
                        sprOtherExemptDetails_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprSch10AA":
                    {
                        sprSch10AA_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprSchIFPartenerDetail":
                    {
                        sprSchIFPartenerDetail_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprCG112A":
                    {
                        sprCG112A_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprCG115AD":
                    {
                        sprCG115AD_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "spr80RA":
                    {
                        spr80RA_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                case "sprPTI":
                    {
                        sprPTI_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }

                // sprVDA is the last grid the switch handles. sprHouseProperty, whose column was
                // deleted above, has no case and gets no recalculation call.
                case "sprVDA":
                    {
                        sprVDA_Change((object)null, (global::FarPoint.Win.Spread.ChangeEventArgs)null);
                        break;
                    }
            }
        }
    }
}
