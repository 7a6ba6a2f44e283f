/*
 * Event handlers for the return-entry form, tracking which spread grid the user is working in and
 * reacting to edits, clicks and menu commands on those grids. Mouse handlers store the last grid
 * touched in TPITRMod1.activeSpread, and the Insert Row and Delete Row menu items act on that
 * grid. Enter and Leave handlers grow and shrink a grid while it has focus, through
 * TPITRMod1.MaximiseSpread and MinimisedSprad. Combo close-up handlers split a chosen "code -
 * text" entry across two cells. After a delete, the grid's own Change handler is called again so
 * that totals that depend on the removed rows are worked out afresh.
 */
using System;
using System.ComponentModel;
using Newtonsoft.Json;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Windows.Forms;
using System.Drawing;

namespace ElveTra {
    public partial class frmITR2_24 : Form {
        /// <summary>
        /// Each MouseDown handler in this form records its grid as TPITRMod1.activeSpread; the
        /// Insert Row and Delete Row menu items read that field, so a grid must be clicked before
        /// those menu items act on it.
        /// </summary>
        private void sprITR2CoOwnerProp_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprITR2CoOwnerProp;
        }

        private void sprSTCG1_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprSTCG1;
        }

        private void sprSTCG2_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprSTCG2;
        }

        private void sprDeduct7_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprDeduct7;
        }

        /// <summary>
        /// When the picked combo text in column 2 holds a hyphen, it is split: the part before the
        /// first hyphen stays in column 2 and the part after it goes to column 3. "X - Y" becomes
        /// "X" and "Y". Only the text between the first and second hyphen reaches column 3, so "X -
        /// Y - Z" leaves "Y". Text with no hyphen is left as it is.
        /// </summary>
        private void sprDeduct8_ComboCloseUp(object sender, EditorNotifyEventArgs e) {
            string sStr = "";
            if (Strings.InStr(this.sprDeduct8_Sheet1.Cells[e.Row, 2].Text, "-", Microsoft.VisualBasic.CompareMethod.Binary) > 0) {
                sStr = this.sprDeduct8_Sheet1.Cells[e.Row, 2].Text;
                this.sprDeduct8_Sheet1.Cells[e.Row, 2].Text = Strings.Trim(Strings.Split(sStr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                this.sprDeduct8_Sheet1.Cells[e.Row, 3].Text = Strings.Trim(Strings.Split(sStr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprDeduct8_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprDeduct8;
        }

        private void sprTenantDetails_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprTenantDetails;
        }

        /// <summary>
        /// blnLoadFormITR is true while the form is being filled from saved data, so
        /// CalculateTotalCG runs only for edits made after loading and not for each cell written
        /// during the load.
        /// </summary>
        private void sprLTCG_Change(object sender, ChangeEventArgs e) {
            if (this.blnLoadFormITR == false) {
                this.CalculateTotalCG();
            }
        }

        /// <summary>
        /// The clicked row decides what opens. Rows 92 and 99 show their own panels at a fixed spot
        /// with a fixed size. Every other row brings up the shared details group box.
        /// </summary>
        private void sprLTCG_ButtonClicked(object sender, EditorNotifyEventArgs e) {
            switch (e.Row) {
                case 92:
                this.pnlLTCG7.Location = new Point(10, 350);
                this.pnlLTCG7.Visible = true;
                this.pnlLTCG7.BringToFront();
                this.pnlLTCG7.Size = new Size(780, 120);
                break;
                case 99:
                this.pnlLTCG8.Location = new Point(10, 350);
                this.pnlLTCG8.Visible = true;
                this.pnlLTCG8.BringToFront();
                this.pnlLTCG8.Size = new Size(1000, 200);
                break;
                // The group box is moved onto TabPage15 first so that it is shown there whichever
                // tab it sat on before. ITRDetailsTag is set from the Tag of the row's column 2
                // before ITRDetailsSheet is called.
                default:
                this.TabPage15.Controls.Add(this.grbITRDetails);
                this.grbITRDetails.BringToFront();
                this.grbITRDetails.Visible = true;
                this.ITRDetailsTag = Conversions.ToString(this.sprLTCG_Sheet1.Cells[e.Row, 2].Tag);
                this.ITRDetailsSheet();
                break;
            }
        }

        /// <summary>
        /// Hovering sets a fixed height of 700 on the grid. Nothing in these handlers shrinks it
        /// again.
        /// </summary>
        private void sprLTCG_MouseEnter(object sender, EventArgs e) {
            this.sprLTCG.Height = 700;
        }

        private void sprSTCG_MouseEnter(object sender, EventArgs e) {
            this.sprSTCG.Height = 700;
        }

        /// <summary>
        /// The check box picks the upload path. When checked, the separate upload form is shown and
        /// raised. Otherwise the login work runs on a BackgroundWorker, so the form stays
        /// responsive.
        /// </summary>
        private void PicUploadReturn_Click(object sender, EventArgs e) {
            BackgroundWorker bw;
            if (this.ChkuploadITR.Checked) {
                My.MyProject.Forms.frmOnlineUploadReturn.Show();
                My.MyProject.Forms.frmOnlineUploadReturn.BringToFront();
            } else {
                // The handlers are attached before RunWorkerAsync, so
                // bwDitLogin_RunWorkerCompleted is sure to run once bwDitLogin_DoWork ends.
                bw = new BackgroundWorker();
                bw.DoWork += bwDitLogin_DoWork;
                bw.RunWorkerCompleted += bwDitLogin_RunWorkerCompleted;
                bw.RunWorkerAsync();
            }
        }

        /// <summary>
        /// Each Enter and Leave pair in this form enlarges its grid on focus and returns it to its
        /// smaller size on losing focus, through the shared TPITRMod1 helpers.
        /// </summary>
        private void sprSchITR2FAA_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprSchITR2FAA);
        }

        private void sprSchITR2FAA_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprSchITR2FAA);
        }

        private void sprITR2SchFAB_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprITR2SchFAB);
        }

        private void sprITR2SchFAB_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprITR2SchFAB);
        }

        private void sprITR2SchFAC_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprITR2SchFAC);
        }

        private void sprITR2SchFAC_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprITR2SchFAC);
        }

        private void sprITR2SchFAD_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprITR2SchFAD);
        }

        private void sprITR2SchFAD_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprITR2SchFAD);
        }

        private void sprITR2SchFAF_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprITR2SchFAF);
        }

        private void sprITR2SchFAF_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprITR2SchFAF);
        }

        /// <summary>
        /// Same split as in sprDeduct8_ComboCloseUp, but on columns 0 and 1. The text before the
        /// first hyphen stays in column 0 and the text after it goes to column 1.
        /// </summary>
        private void sprITR2SchFAG_ComboCloseUp(object sender, EditorNotifyEventArgs e) {
            string sStr;
            if (Strings.InStr(this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text, "-", Microsoft.VisualBasic.CompareMethod.Binary) > 0) {
                sStr = this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text;
                this.sprITR2SchFAG_Sheet1.Cells[e.Row, 0].Text = Strings.Trim(Strings.Split(sStr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[0]);
                this.sprITR2SchFAG_Sheet1.Cells[e.Row, 1].Text = Strings.Trim(Strings.Split(sStr, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
            }
        }

        private void sprITR2SchFAG_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprITR2SchFAG);
        }

        private void sprITR2SchFAG_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprITR2SchFAG);
        }

        /// <summary>
        /// Has no body, so clicking a cell of this grid does nothing extra here.
        /// </summary>
        private void spr80GA_CellClick(object sender, CellClickEventArgs e) {
        }

        private void sprSalary_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprSalary;
        }

        private void sprHouseProperty_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprHouseProperty;
        }

        private void sprOSOther_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprOSOther;
        }

        private void spr80GA_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.spr80GA;
        }

        private void spr80GB_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.spr80GB;
        }

        private void spr80GC_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.spr80GC;
        }

        private void spr80GD_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.spr80GD;
        }

        private void sprIncChargebleIT3_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprIncChargebleIT3;
        }

        private void sprAdvanceTax_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprAdvanceTax;
        }

        private void sprTDS16_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprTDS16;
        }

        private void sprTDS16A_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprTDS16A;
        }

        private void sprTCS_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprTCS;
        }

        private void sprITR2SchdTR_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprITR2SchdTR;
        }

        private void sprTDS26QB_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprTDS26QB;
        }

        private void sprSchBA_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprSchBA;
        }

        private void sprMinorIncome_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprMinorIncome;
        }

        /// <summary>
        /// This grid is recorded on MouseMove rather than MouseDown, so just moving the pointer
        /// over it makes it the target of the row menu commands.
        /// </summary>
        private void sprITR2SchdFSI_MouseMove(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprITR2SchdFSI;
        }

        private void sprSchITR2FAA_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprSchITR2FAA;
        }

        private void sprSchITR2FA2_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprSchITR2FA2;
        }

        private void sprSchITR2FA3_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprSchITR2FA3;
        }

        private void sprSchITR2FA4_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprSchITR2FA4;
        }

        private void sprITR2SchFAB_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprITR2SchFAB;
        }

        private void sprITR2SchFAC_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprITR2SchFAC;
        }

        private void sprITR2SchFAD_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprITR2SchFAD;
        }

        private void sprITR2SchFAG_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprITR2SchFAG;
        }

        /// <summary>
        /// Only the combo in column 10 is handled. Unlike the other split handlers, column 10 keeps
        /// its full text, and only the part after the first hyphen is copied to column 11.
        /// </summary>
        private void sprITR2SchFAE_ComboCloseUp(object sender, EditorNotifyEventArgs e) {
            if (e.Column == 10) {
                string Str = this.sprITR2SchFAE_Sheet1.Cells[e.Row, 10].Text;
                if (Strings.InStr(Str, "-", Microsoft.VisualBasic.CompareMethod.Binary) > 0) {
                    this.sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = Strings.Trim(Strings.Split(Str, "-", -1, Microsoft.VisualBasic.CompareMethod.Binary)[1]);
                } else {
                    // With no hyphen there is no second part, so column 11 is cleared and does not
                    // keep text from an earlier pick.
                    this.sprITR2SchFAE_Sheet1.Cells[e.Row, 11].Text = "";
                }
                // Sends a Tab key so focus leaves the combo cell for the next cell once the pick
                // has been handled.
                SendKeys.Send("{Tab}");
            }
        }

        private void sprITR2SchFAE_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprITR2SchFAE);
        }

        private void sprITR2SchFAE_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprITR2SchFAE);
        }

        private void sprITR2SchFAE_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprITR2SchFAE;
        }

        private void sprITR2SchFAF_MouseDown(object sender, MouseEventArgs e) {
            TPITRMod1.activeSpread = this.sprITR2SchFAF;
        }

        /// <summary>
        /// Inserts into whichever grid was recorded last. No Change handler is called afterwards,
        /// unlike after a delete.
        /// </summary>
        private void mnuInsertRow_Click(object sender, EventArgs e) {
            TPITRMod1.InsertRows(TPITRMod1.activeSpread);
        }

        private void sprTDS16_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprTDS16);
        }

        private void sprTDS16_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprTDS16);
        }

        private void sprTDS16A_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprTDS16A);
        }

        private void sprTDS16A_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprTDS16A);
        }

        private void sprTDS26QB_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprTDS26QB);
        }

        private void sprTDS26QB_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprTDS26QB);
        }

        private void sprTCS_Enter(object sender, EventArgs e) {
            TPITRMod1.MaximiseSpread(this.sprTCS);
        }

        private void sprTCS_Leave(object sender, EventArgs e) {
            TPITRMod1.MinimisedSprad(this.sprTCS);
        }

        /// <summary>
        /// Deletes from the grid recorded last, then calls that grid's Change handler with null
        /// sender and arguments so its totals are worked out again. Those handlers must therefore
        /// not use their arguments.
        /// </summary>
        private void mnuDeleteRow_Click(object sender, EventArgs e) {
            // The names are compared case-sensitively. The house property grid has its entries in
            // columns, so a column is removed instead of a row before its totals are redone.
            if (Operators.CompareString(TPITRMod1.activeSpread.Name, "sprHouseProperty", false) == 0) {
                TPITRMod1.DeleteColums(TPITRMod1.activeSpread);
                this.sprHouseProperty_Change(null, null);
            } else {
                TPITRMod1.DeleteRows(TPITRMod1.activeSpread);
                string Str = TPITRMod1.activeSpread.Name;
                // Only the names listed here are recalculated after a delete. A grid whose name is
                // not listed still loses the row, but no totals are redone.
                switch (Str) {
                    case "sprSalary":
                    this.sprSalary_Change(null, null);
                    break;
                    case "sprOtherAllowanceDetails":
                    this.sprOtherAllowanceDetails_Change(null, null);
                    break;
                    case "sprOSOther":
                    this.sprOSOther_Change(null, null);
                    break;
                    // sprDTAA and sprOS2 both call spros2_Change, so deleting from either grid
                    // runs the same recalculation.
                    case "sprDTAA":
                    this.spros2_Change(null, null);
                    break;
                    case "spr80GA":
                    this.spr80GA_Change(null, null);
                    break;
                    case "sprOS2":
                    this.spros2_Change(null, null);
                    break;
                    case "spr80GB":
                    this.spr80GB_Change(null, null);
                    break;
                    case "spr80GC":
                    this.spr80GC_Change(null, null);
                    break;
                    case "spr80GD":
                    this.spr80GD_Change(null, null);
                    break;
                    case "sprIncChargebleIT3":
                    this.sprIncChargebleIT3_Change(null, null);
                    break;
                    case "sprAdvanceTax":
                    this.sprAdvanceTax_Change(null, null);
                    break;
                    case "sprTDS16":
                    this.sprTDS16_Change(null, null);
                    break;
                    case "sprTDS16A":
                    this.sprTDS16A_Change(null, null);
                    break;
                    case "sprTDS26QB":
                    this.sprTDS26QB_Change(null, null);
                    break;
                    case "sprITR2SchdTR":
                    this.sprITR2SchdTR_Change(null, null);
                    break;
                    // Capital gains grids and their deduction grids each have their own Change
                    // handler, which is called here after the row is removed.
                    case "sprCG112A":
                    this.sprCG112A_Change(null, null);
                    break;
                    case "sprCG115AD":
                    this.sprCG115AD_Change(null, null);
                    break;
                    case "sprCGDeduction54":
                    this.sprCGDeduction54_Change(null, null);
                    break;
                    case "sprCGDeduction54B":
                    this.sprCGDeduction54B_Change(null, null);
                    break;
                    case "sprCGDeduction54F":
                    this.sprCGDeduction54F_Change(null, null);
                    break;
                    case "sprCGDeduction115F":
                    this.sprCGDeduction115F_Change(null, null);
                    break;
                    // The remaining cases follow the same rule, with each grid name sent to the
                    // Change handler of the same name.
                    case "sprPTI":
                    this.sprPTI_Change(null, null);
                    break;
                    case "sprVDA":
                    this.sprVDA_Change(null, null);
                    break;
                    case "spr80GGC":
                    this.spr80GGC_Change(null, null);
                    break;
                    case "sprOtherExemptDetails":
                    this.sprOtherExemptDetails_Change(null, null);
                    break;
                    case "sprEmtDTAA":
                    this.sprEmtDTAA_Change(null, null);
                    break;
                }
            }
        }
    }
}
