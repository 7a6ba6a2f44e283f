/*
 * Tracks which spreadsheet grid the user last touched by storing it in the shared
 * TPITRMod1.activeSpread field, which the mnuInsertRow and mnuDeleteRow handlers then act on, so
 * the menu commands work on whatever grid was last recorded. Enter and Leave pairs hand a grid to
 * TPITRMod1 to be enlarged while it has focus and shrunk when focus moves away. A combo close-up
 * handler on sprITR2SchFAE copies part of the chosen text into the next column. After rows are
 * deleted, the handler re-runs the Change handler that matches the grid's name, passing null
 * sender and arguments.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Recording the grid on mouse down means a later insert-row or delete-row menu click
        /// applies to this grid. Each MouseDown handler below does the same for its own grid.
        /// </summary>
        private void spr80GA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GA;
        }
        
        private void spr80GB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GB;
        }
        
        private void spr80GC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GC;
        }
        
        private void spr80GD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GD;
        }
        private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprIncChargebleIT3;
        }
        
        private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprAdvanceTax;
        }
        
        private void sprTDS16_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16;
        }
        
        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS16A;
        }
        
        private void sprTCS_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTCS;
        }
        
        private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdTR;
        }
        
        private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTDS26QB;
        }
        
        private void sprSchBA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchBA;
        }
        
        private void sprMinorIncome_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprMinorIncome;
        }
       
        /// <summary>
        /// This grid is recorded on mouse movement rather than on a button press, so just moving
        /// the pointer across it makes it the target of later row commands.
        /// </summary>
        private void sprITR2SchdFSI_MouseMove(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchdFSI;
        }
        
        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FAA;
        }
       
        private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA2;
        }
        
        private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA3;
        }
        
        private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprSchITR2FA4;
        }
        
        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAB;
        }
        
        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAC;
        }
        
        private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAD;
        }
      
        private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAG;
        }
        /// <summary>
        /// Runs when a dropdown in sprITR2SchFAE closes and fills column 11 from the value picked
        /// in column 10.
        /// </summary>
        private void sprITR2SchFAE_ComboCloseUp(object sender, EditorNotifyEventArgs e)
        {
            // Dropdowns in other columns close without any follow-up action.
            if (e.Column == 10)
            {
                string strSubType;
                strSubType = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;

                // The text after the first hyphen is taken and trimmed. For example, "AB -
                // Deposit" splits into "AB " and " Deposit", so column 11 gets "Deposit". For
                // "A-B-C" only the second piece, "B", is used.
                if (strSubType.Contains("-") == true)
                {
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(strSubType, "-")[1]);
                }
                else
                {
                    // Clearing the cell when there is no hyphen stops a value from an earlier pick
                    // in the same row from staying next to the new choice.
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = "";
                }

                // Simulates a Tab keystroke to the focused control so input moves on from the
                // dropdown once a choice is made.
                SendKeys.Send("{Tab}");
            }
        }
        /// <summary>
        /// MaximiseSpread and MinimisedSprad are called as a pair on focus entry and exit, so the
        /// grid returns to its smaller size once the user leaves it. The TDS, TCS and 26QB grids
        /// below follow the same pairing.
        /// </summary>
        private void sprITR2SchFAE_Enter(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAE);
        }
        
        private void sprITR2SchFAE_Leave(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAE);
        }
        
        private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAE;
        }
        
        private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAF;
        }
       
        /// <summary>
        /// Row insertion goes to whichever grid was last recorded by a mouse handler, not
        /// necessarily the grid that currently has focus.
        /// </summary>
        private void mnuInsertRow_Click(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }
      
        private void sprTDS16_Enter(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS16);
        }
        
        private void sprTDS16_Leave(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16);
        }
        
        private void sprTDS16A_Enter(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS16A);
        }
        
        private void sprTDS16A_Leave(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16A);
        }
        
        private void sprTDS26QB_Enter(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS26QB);
        }
        
        private void sprTDS26QB_Leave(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS26QB);
        }
        
        private void sprTCS_Enter(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTCS);
        }
       
        private void sprTCS_Leave(System.Object sender, System.EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTCS);
        }
       
        /// <summary>
        /// Removes the selected entries from the last recorded grid, then calls that grid's own
        /// Change handler so whatever it does on an edit also runs after a deletion.
        /// </summary>
        private void mnuDeleteRow_Click(System.Object sender, System.EventArgs e)
        {
            // CompareString with false as the third argument compares case-sensitively, so only
            // the exact name "sprHouseProperty" takes this branch.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                // The house-property grid has its columns removed instead of rows, so its entries
                // run across columns.
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                // Calling the handler with null arguments relies on sprHouseProperty_Change not
                // reading its sender or event arguments.
                sprHouseProperty_Change(null, null);
            }
            else
            {
                // Every grid other than sprHouseProperty loses rows here, whether or not the
                // switch below has a case for it.
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
                // The null-coalescing fallback turns a missing Name into an empty string, which
                // matches no case, so the rows are still deleted but no handler runs.
                switch (TPITRMod1.activeSpread.Name ?? "")
                {
                    case "sprSalary":
                        {
                            sprSalary_Change(null, null);
                            break;
                        }

                    case "sprOtherAllowanceDetails":
                        {
                            sprOtherAllowanceDetails_Change(null, null);
                            break;
                        }

                    case "sprOSOther":
                        {
                            sprOSOther_Change(null, null);
                            break;
                        }

                    // sprDTAA has no handler of its own in this switch. Deletions in it run
                    // spros2_Change, the same handler used for sprOS2.
                    case "sprDTAA":
                        {
                            spros2_Change(null, null);
                            break;
                        }

                    case "spr80GA":
                        {
                            spr80GA_Change(null, null);
                            break;
                        }

                    case "sprOS2":
                        {
                            spros2_Change(null, null);
                            break;
                        }

                    case "spr80GB":
                        {
                            spr80GB_Change(null, null);
                            break;
                        }

                    case "spr80GC":
                        {
                            spr80GC_Change(null, null);
                            break;
                        }

                    case "spr80GD":
                        {
                            spr80GD_Change(null, null);
                            break;
                        }

                    case "sprIncChargebleIT3":
                        {
                            sprIncChargebleIT3_Change(null, null);
                            break;
                        }

                    case "sprAdvanceTax":
                        {
                            sprAdvanceTax_Change(null, null);
                            break;
                        }

                    case "sprTDS16":
                        {
                            sprTDS16_Change(null, null);
                            break;
                        }

                    case "sprTDS16A":
                        {
                            sprTDS16A_Change(null, null);
                            break;
                        }

                    case "sprTDS26QB":
                        {
                            sprTDS26QB_Change(null, null);
                            break;
                        }

                    case "sprITR2SchdTR":
                        {
                            sprITR2SchdTR_Change(null, null);
                            break;
                        }

                    // Apart from sprDTAA, each case maps a grid name to the Change handler with
                    // the same prefix, and each gets null arguments as above.
                    case "sprCG112A":
                        {
                            sprCG112A_Change(null, null);
                            break;
                        }

                    case "sprCG115AD":
                        {
                            sprCG115AD_Change(null, null);
                            break;
                        }

                    case "sprCGDeduction54":
                        {
                            sprCGDeduction54_Change(null, null);
                            break;
                        }

                    case "sprCGDeduction54B":
                        {
                            sprCGDeduction54B_Change(null, null);
                            break;
                        }

                    case "sprCGDeduction54F":
                        {
                            sprCGDeduction54F_Change(null, null);
                            break;
                        }

                    case "sprCGDeduction115F":
                        {
                            sprCGDeduction115F_Change(null, null);
                            break;
                        }

                    case "sprPTI":
                        {
                            sprPTI_Change(null, null);
                            break;
                        }

                    case "sprVDA":
                        {
                            sprVDA_Change(null, null);
                            break;
                        }

                    case "spr80GGC":
                        {
                            spr80GGC_Change(null, null);
                            break;
                        }

                    case "sprOtherExemptDetails":
                        {
                            sprOtherExemptDetails_Change(null, null);
                            break;
                        }

                    case "sprEmtDTAA":
                        {
                            sprEmtDTAA_Change(null, null);
                            break;
                        }

                    case "sprHPInterest":
                        {
                            sprHPInterest_Change(null, null);
                            break;
                        }

                    case "sprInt80E":
                        {
                            sprInt80E_Change(null, null);
                            break;
                        }

                    case "sprInt80EE":
                        {
                            sprInt80EE_Change(null, null);
                            break;
                        }

                    case "sprInt80EEA":
                        {
                            sprInt80EEA_Change(null, null);
                            break;
                        }

                    case "sprInt80EEB":
                        {
                            sprInt80EEB_Change(null, null);
                            break;
                        }

                    case "spr80CDetails":
                        {
                            spr80CDetails_Change(null, null);
                            break;
                        }

                    // Grids with no case here, such as sprTCS, sprSchBA, sprMinorIncome and the
                    // Schedule FA grids, have their rows deleted with no follow-up call.
                    case "sprITRDetails":
                        {
                            sprITRDetails_Change(null, null);
                            break;
                        }
                }
            }
            
        }

    }
}
