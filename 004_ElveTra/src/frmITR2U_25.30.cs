/*
 * Mouse handlers on the form's spreadsheets store the grid the user is working in as
 * TPITRMod1.activeSpread, a shared field that the Insert Row and Delete Row menu handlers then act
 * on. Enter and Leave handlers on several grids call TPITRMod1.MaximiseSpread and MinimisedSprad
 * in pairs. The combo close-up handler for sprITR2SchFAE fills column 11 from the text after a
 * hyphen in the column-10 choice. Delete Row removes rows from the active grid and then, by
 * matching the grid's Name, calls that grid's Change handler directly with null arguments. A grid
 * must have set activeSpread before a menu command runs, since the menu handlers never look at
 * which control has focus.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2U_25 : Form
    {
        /// <summary>
        /// Each of these MouseDown handlers does only one thing: it makes its grid the target of
        /// the next Insert Row or Delete Row command, because the menu handlers read activeSpread
        /// instead of asking which grid was clicked.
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
        /// This one is wired to MouseMove, not MouseDown, so activeSpread switches to
        /// sprITR2SchdFSI as soon as the pointer passes over it, with no click needed.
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
        /// Only closing the combo in column 10 does anything. If the chosen text has a hyphen, the
        /// trimmed second piece goes into column 11. For example, "AB - Name" splits into "AB " and
        /// " Name" and becomes "Name", while "A - B - C" gives "B" because only element 1 is used.
        /// </summary>
        private void sprITR2SchFAE_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (e.Column == 10)
            {
                // The cell text is read after the combo closes. An empty or hyphen-free choice
                // takes the else branch, which clears column 11 so it never keeps an old value.
                string st = sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                if (st.Contains("-"))
                {
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(st, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
                }
                else
                {
                    sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = "";
                }

                // A Tab keystroke is sent to the focused control only after column 11 has been
                // written, so moving on cannot happen before the dependent cell is updated.
                SendKeys.Send("{Tab}");
            }
        }

        /// <summary>
        /// Focus entering the grid calls MaximiseSpread. The matching Leave handler below calls
        /// MinimisedSprad, so each Enter is undone by its Leave.
        /// </summary>
        private void sprITR2SchFAE_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprITR2SchFAE);
        }

        private void sprITR2SchFAE_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprITR2SchFAE);
        }

        /// <summary>
        /// Unlike the other grids, sprITR2SchFAE has both the focus pair and the MouseDown hook, so
        /// it responds both to focus changes and to menu targeting.
        /// </summary>
        private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprITR2SchFAF;
        }

        /// <summary>
        /// Rows are inserted into whichever grid last set activeSpread. That may not be the grid
        /// with keyboard focus, because tabbing into a grid does not change the field.
        /// </summary>
        private void mnuInsertRow_Click(object sender, EventArgs e)
        {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        /// <summary>
        /// The TDS and TCS grids use the same Enter and Leave pairing as sprITR2SchFAE, and each
        /// grid passes itself to TPITRMod1.
        /// </summary>
        private void sprTDS16_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS16);
        }

        private void sprTDS16_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16);
        }

        private void sprTDS16A_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS16A);
        }

        private void sprTDS26QB_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTDS26QB);
        }

        private void sprTCS_Enter(object sender, EventArgs e)
        {
            TPITRMod1.MaximiseSpread(sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e)
        {
            TPITRMod1.MinimisedSprad(sprTCS);
        }

        /// <summary>
        /// Deletes from the active grid, then calls the Change handler for that grid by name. Each
        /// handler is called with a null sender and null event args, so it must not read either.
        /// </summary>
        private void mnuDeleteRow_Click(object sender, EventArgs e)
        {
            // CompareString with textCompare false is a binary, case-sensitive match. Only the
            // exact name sprHouseProperty takes this branch.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0)
            {
                // For sprHouseProperty, DeleteColums is called instead of DeleteRows, and then its
                // own Change handler runs. The return skips the row deletion and the switch below,
                // so this grid is never handled twice.
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                sprHouseProperty_Change(null, null);
                return;
            }

            // Rows are deleted before the switch runs, so each Change handler sees the grid after
            // the rows are gone.
            TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
            string name = TPITRMod1.activeSpread.Name;
            // "name ?? \"\"" turns a null Name into an empty string, which matches no case. Grids
            // not listed here, and unnamed ones, still lose the rows but no handler is called.
            switch (name ?? "")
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

                // sprDTAA does not have a handler of its own; it shares spros2_Change with sprOS2
                // below.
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

                // spr80DD is matched but runs nothing after its rows are deleted, the same outcome
                // as leaving it out of the switch.
                case "spr80DD":
                    {
                        break;
                    }

                // From here down, the interest and deduction grids follow the same pattern: one
                // Change handler per grid name, each called once after the delete.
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

                case "sprITRDetails":
                    {
                        sprITRDetails_Change(null, null);
                        break;
                    }
            }
        }
    }
}
