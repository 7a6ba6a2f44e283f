/*
 * Keeps one part of a form's grids and text boxes in step by recomputing derived cells and totals
 * whenever an input changes. The VDA grid (sprVDA) fills a per-row gain column and splits it into
 * a business total and a capital-gain total. The business total is pushed into row 10, column 5 of
 * sheet sprSchBP_Sheet1, and then sprSchBP_Change is called. A chain of TextChanged handlers
 * carries the capital-gain figure on into txtCGC2, txtBTI4d, txtBTI4e and txtCGC3. Other handlers
 * total the 80GGC and OSPTI grids, shade TCS rows by the choice in their first column, and pair
 * each grid's focus entry and exit with MaximiseSpread and MinimisedSprad. Every MouseDown handler
 * stores the clicked grid in the shared TPITRMod1.activeSpread.
 */
using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// These are the backing fields for the form's controls. Where a property below wraps a
        /// field, assigning through the property is the only way its event handlers get attached,
        /// so swapping a control by writing the field directly leaves it unwired.
        /// </summary>
        private System.Windows.Forms.TextBox _txtCGIncome;
        private System.Windows.Forms.TextBox _txtTotalCG;
        private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54B;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54F;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction115F;
        private System.Windows.Forms.TextBox _txtOS_SI_PassIncome;
        private FarPoint.Win.Spread.FpSpread _sprTPSAPaymentDetails;
        private System.Windows.Forms.TextBox _txtTotalVDACG;
        private System.Windows.Forms.TextBox _txtTotalVDABP;
        private FarPoint.Win.Spread.FpSpread _sprVDA;
        private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;
        private System.Windows.Forms.TextBox _txtCGC3;
        private System.Windows.Forms.TextBox _txtCGC2;
        private System.Windows.Forms.TextBox _txtBTI4d;
        private System.Windows.Forms.TextBox _txtBTI4e;
        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
        private System.Windows.Forms.ComboBox _cboNewTaxRegime;
        private System.Windows.Forms.ComboBox _cboOutNewTax;
        internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
        {
            get
            {
                return _sprSchBP_Sheet1;
            }
            set
            {
                _sprSchBP_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalVDABP
        {
            get
            {
                return _txtTotalVDABP;
            }
            set
            {
                _txtTotalVDABP = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprVDA
        {
            get
            {
                return _sprVDA;
            }
            // The old grid's handlers are detached before the swap and the new grid's handlers are
            // attached after it. Reassigning the grid therefore never leaves handlers on the
            // replaced control, and reassigning the same grid does not wire each handler twice.
            set
            {
                if (_sprVDA != null)
                {
                    _sprVDA.Advance -= sprVDA_Advance;
                    _sprVDA.Change -= sprVDA_Change;
                    _sprVDA.MouseDown -= sprVDA_MouseDown;
                }

                _sprVDA = value;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance += sprVDA_Advance;
                    _sprVDA.Change += sprVDA_Change;
                    _sprVDA.MouseDown += sprVDA_MouseDown;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
        {
            get
            {
                return _sprVDA_Sheet1;
            }
            set
            {
                _sprVDA_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtCGC3
        {
            get
            {
                return _txtCGC3;
            }
            set
            {
                _txtCGC3 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtBTI4d
        {
            get
            {
                return _txtBTI4d;
            }
            // Assigning a non-null box attaches txtBTI4d_TextChanged, which keeps txtBTI4e equal
            // to txtCGIncome plus this box. Without this attachment, the copy made in
            // txtCGC2_TextChanged would stop there and never reach txtBTI4e.
            set
            {
                _txtBTI4d = value;
                if (_txtBTI4d != null)
                {
                    _txtBTI4d.TextChanged += txtBTI4d_TextChanged;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime
        {
            get
            {
                return _cboNewTaxRegime;
            }
            set
            {
                _cboNewTaxRegime = value;
            }
        }
        private FarPoint.Win.Spread.FpSpread _spr80U;
        private FarPoint.Win.Spread.FpSpread _spr80DD;
        private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;
        private System.Windows.Forms.TextBox _txt80GGCTotal;
        private System.Windows.Forms.TextBox _txt80GGCCash;
        private System.Windows.Forms.TextBox _txt80GGCOther;
        private System.Windows.Forms.TextBox _txt80GGCeligibleamt;
        private FarPoint.Win.Spread.FpSpread _spr80GGC;
        private FarPoint.Win.Spread.SheetView _spr80GGC_Sheet1;
        private FarPoint.Win.Spread.FpSpread _spr80GGA;
        private System.Windows.Forms.GroupBox _PanelNewTR;

        internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
        {
            get
            {
                return _sprOSPTI_Sheet1;
            }

            set
            {
                _sprOSPTI_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txt80GGCTotal
        {
            get
            {
                return _txt80GGCTotal;
            }

            set
            {
                _txt80GGCTotal = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCCash
        {
            get
            {
                return _txt80GGCCash;
            }

            set
            {
                _txt80GGCCash = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCOther
        {
            get
            {
                return _txt80GGCOther;
            }

            set
            {
                _txt80GGCOther = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
        {
            get
            {
                return _txt80GGCeligibleamt;
            }

            set
            {
                _txt80GGCeligibleamt = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {
            get
            {
                return _spr80GGC;
            }

            // This follows the same detach-then-attach pattern as sprVDA. The grid gets Advance
            // for row growth, Enter and Leave for MaximiseSpread and MinimisedSprad, and MouseDown
            // for active-grid tracking.
            set
            {
                if (_spr80GGC != null)
                {
                    _spr80GGC.Advance -= spr80GGC_Advance;
                    _spr80GGC.Enter -= spr80GGC_Enter;
                    _spr80GGC.Leave -= spr80GGC_Leave;
                    _spr80GGC.MouseDown -= spr80GGC_MouseDown;
                }

                _spr80GGC = value;
                if (_spr80GGC != null)
                {
                    _spr80GGC.Advance += spr80GGC_Advance;
                    _spr80GGC.Enter += spr80GGC_Enter;
                    _spr80GGC.Leave += spr80GGC_Leave;
                    _spr80GGC.MouseDown += spr80GGC_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get
            {
                return _spr80GGC_Sheet1;
            }

            set
            {
                _spr80GGC_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get
            {
                return _spr80GGA;
            }

            set
            {
                _spr80GGA = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox PanelNewTR
        {
            get
            {
                return _PanelNewTR;
            }

            set
            {
                _PanelNewTR = value;
            }
        }

        /// <summary>
        /// A forward advance adds one blank row, so the sheet grows as the user keeps entering
        /// rows. The checked addition throws instead of wrapping if RowCount is already
        /// int.MaxValue.
        /// </summary>
        private void sprVDA_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                sprVDA_Sheet1.RowCount = checked(sprVDA_Sheet1.RowCount + 1);
            }
        }

        /// <summary>
        /// The totals are blanked first, and Val("") is 0, so each run rebuilds both totals from
        /// scratch rather than adding to old values. With no non-empty rows the loop does nothing
        /// and both totals stay empty.
        /// </summary>
        private void sprVDA_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtTotalVDABP.Text = "";
            txtTotalVDACG.Text = "";
            checked
            {
                int loopTo = sprVDA_Sheet1.NonEmptyRowCount - 1;
                for (int i = 0; i <= loopTo; i++)
                {
                    // Column 5 is column 4 minus column 3, clamped at zero on the next lines. For
                    // example, 150000 and 100000 give 50000, while 80000 and 100000 give -20000,
                    // which is then stored as 0.
                    sprVDA_Sheet1.Cells[i, 5].Value = Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value) - Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value);
                    if (Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value) < 0.0)
                    {
                        sprVDA_Sheet1.Cells[i, 5].Value = 0;
                    }
                    // The comparison is exact and case-sensitive, because the text-compare flag is
                    // false. A row whose column 2 holds any other text still gets its column 5
                    // value but counts toward neither total.
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "BI:Business Income", false) == 0)
                    {
                        txtTotalVDABP.Text = Conversions.ToString(Conversion.Val(txtTotalVDABP.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                    }
                    else if (Operators.CompareString(sprVDA_Sheet1.Cells[i, 2].Text, "CG:Capital Gain", false) == 0)
                    {
                        txtTotalVDACG.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text) + Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                    }
                }
                // The Schedule BP cell is written only for a positive business total. When the
                // total drops to zero, or to empty, the cell keeps whatever it held before.
                if (Conversion.Val(txtTotalVDABP.Text) > 0.0)
                {
                    sprSchBP_Sheet1.Cells[10, 5].Value = Conversion.Val(txtTotalVDABP.Text);
                }
                // The Schedule BP recalculation is called directly with null sender and null
                // arguments, after the cell above may have changed.
                sprSchBP_Change(null, null);
            }
        }

        /// <summary>
        /// The VDA capital-gain total is copied into txtCGC2 and then mirrored into txtBTI4d, whose
        /// TextChanged handler adds txtCGIncome into txtBTI4e. For example, a VDA total of 50000
        /// and txtCGIncome of 200000 end with txtBTI4e at 250000. Whatever is typed into txtCGC2 is
        /// replaced by the VDA total.
        /// </summary>
        private void txtCGC2_TextChanged(object sender, EventArgs e)
        {
            txtCGC2.Text = Conversions.ToString(Conversion.Val(txtTotalVDACG.Text));
            txtBTI4d.Text = Conversions.ToString(Conversion.Val(txtCGC2.Text));
        }

        /// <summary>
        /// txtCGC3 is the sum of the general capital-gain total and the VDA capital-gain figure in
        /// txtCGC2. For example, 300000 plus 50000 gives 350000; an empty box counts as 0.
        /// </summary>
        private void txtTotalCG_TextChanged(object sender, EventArgs e)
        {
            txtCGC3.Text = Conversions.ToString(Conversion.Val(txtTotalCG.Text) + Conversion.Val(txtCGC2.Text));
        }

        /// <summary>
        /// After a choice is made in column 0, some of that row's cells are greyed according to the
        /// choice. "2 - Spouse or Other Person" greys columns 5, 8 and 9, and "1 - Self" greys
        /// columns 2 and 6. Any other text, including an empty cell, resets columns 1 to 9 to
        /// transparent.
        /// </summary>
        private void sprTCS_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
        {
            if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "2 - Spouse or Other Person", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.FromArgb(224, 224, 224);
            }
            else if (Operators.CompareString(sprTCS_Sheet1.Cells[e.Row, 0].Text, "1 - Self", false) == 0)
            {
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.FromArgb(224, 224, 224);
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.FromArgb(224, 224, 224);
            }
            else
            {
                sprTCS_Sheet1.Cells[e.Row, 1].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 2].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 3].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 4].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 5].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 6].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 7].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 8].BackColor = Color.Transparent;
                sprTCS_Sheet1.Cells[e.Row, 9].BackColor = Color.Transparent;
            }
        }

        /// <summary>
        /// This runs whenever txtBTI4d changes, including when txtCGC2_TextChanged changes it. Only
        /// a change to txtBTI4d triggers it here, so a later edit of txtCGIncome on its own does
        /// not refresh txtBTI4e.
        /// </summary>
        private void txtBTI4d_TextChanged(object sender, EventArgs e)
        {
            txtBTI4e.Text = Conversions.ToString(Conversion.Val(txtCGIncome.Text) + Conversion.Val(txtBTI4d.Text));
        }

        /// <summary>
        /// The clicked grid is recorded in the shared TPITRMod1.activeSpread. Only the most
        /// recently clicked grid is held there, and each MouseDown handler below does the same for
        /// its own grid.
        /// </summary>
        private void sprTPSAPaymentDetails_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprTPSAPaymentDetails;
        }

        private void spr80GGA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGA;
        }

        private void sprVDA_MouseDown(object sender, System.Windows.Forms.MouseEventArgs e)
        {
            TPITRMod1.activeSpread = sprVDA;
        }

        /// <summary>
        /// The total is reset to 0 and rebuilt by summing column 1 of each row up to
        /// NonEmptyRowCount. For example, rows holding 1200 and 800 give 2000. The checked cast to
        /// short throws an OverflowException if NonEmptyRowCount exceeds 32768.
        /// </summary>
        private void sprOSPTI_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txtOS_SI_PassIncome.Text = Conversions.ToString(0);
            checked
            {
                short loopTo = (short)(sprOSPTI_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo; i++)
                    txtOS_SI_PassIncome.Text = Conversions.ToString(Conversion.Val(txtOS_SI_PassIncome.Text) + Conversion.Val(sprOSPTI_Sheet1.Cells[i, 1].Value));
            }
        }

        /// <summary>
        /// Both locals point at the same sheet, so this simply adds one row on a forward advance,
        /// as sprVDA_Advance does.
        /// </summary>
        private void spr80GGC_Advance(object sender, FarPoint.Win.Spread.AdvanceEventArgs e)
        {
            if (e.AdvanceNext)
            {
                FarPoint.Win.Spread.SheetView sheetV1 = spr80GGC_Sheet1;
                FarPoint.Win.Spread.SheetView sheetV2 = sheetV1;
                sheetV1.RowCount = checked(sheetV2.RowCount + 1);
            }
        }

        private void spr80GGC_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80GGC;
        }

        /// <summary>
        /// Leave and Enter call MinimisedSprad and MaximiseSpread for the same grid. Each grid
        /// below keeps this pairing, so a grid entered is handed to MinimisedSprad again when focus
        /// leaves it.
        /// </summary>
        private void spr80GGC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80GGC);
        }

        private void spr80GGC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80GGC);
        }

        private void sprCGDeduction54_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprCGDeduction54);
        }

        private void sprCGDeduction54_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprCGDeduction54);
        }

        private void sprCGDeduction54B_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprCGDeduction54B);
        }

        private void sprCGDeduction54B_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprCGDeduction54B);
        }

        private void sprCGDeduction54D_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprCGDeduction54D);
        }

        private void sprCGDeduction54D_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprCGDeduction54D);
        }

        private void sprCGDeduction54EC_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprCGDeduction54EC);
        }

        private void sprCGDeduction54EC_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprCGDeduction54EC);
        }

        private void sprCGDeduction54F_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprCGDeduction54F);
        }

        private void sprCGDeduction54F_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprCGDeduction54F);
        }

        private void sprCGDeduction54GA_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprCGDeduction54GA);
        }

        private void sprCGDeduction54GA_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprCGDeduction54GA);
        }

        private void sprCGDeduction54G_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprCGDeduction54G);
        }

        private void sprCGDeduction54G_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprCGDeduction54G);
        }

        private void sprCGDeduction115F_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(sprCGDeduction115F);
        }

        private void sprCGDeduction115F_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(sprCGDeduction115F);
        }

        /// <summary>
        /// All four totals are reset to 0 and rebuilt row by row. Column 3 of each row is also
        /// rewritten as column 1 plus column 2, so editing column 3 by hand is overwritten on the
        /// next change.
        /// </summary>
        private void spr80GGC_Change(object sender, FarPoint.Win.Spread.ChangeEventArgs e)
        {
            txt80GGCCash.Text = Conversions.ToString(0);
            txt80GGCOther.Text = Conversions.ToString(0);
            txt80GGCTotal.Text = Conversions.ToString(0);
            txt80GGCeligibleamt.Text = Conversions.ToString(0);
            // The cast to short throws if NonEmptyRowCount exceeds 32768, and an empty grid leaves
            // all four totals at 0.
            checked
            {
                short loopTo = (short)(spr80GGC_Sheet1.NonEmptyRowCount - 1);
                for (short i = 0; i <= loopTo; i++)
                {
                    // Column 3 is formed with late-bound addition of the raw cell values, not with
                    // Val. The result therefore follows the runtime types of those values, while
                    // the totals below parse every cell with Val.
                    spr80GGC_Sheet1.Cells[i, 3].Value = Operators.AddObject(spr80GGC_Sheet1.Cells[i, 1].Value, spr80GGC_Sheet1.Cells[i, 2].Value);
                    // For example, a row with cash 5000 and other 2000 gets column 3 of 7000. The
                    // cash, other and total boxes then grow by 5000, 2000 and 7000, and column 4
                    // is summed separately into the eligible amount.
                    txt80GGCCash.Text = Conversions.ToString(Conversion.Val(txt80GGCCash.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 1].Value));
                    txt80GGCOther.Text = Conversions.ToString(Conversion.Val(txt80GGCOther.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 2].Value));
                    txt80GGCTotal.Text = Conversions.ToString(Conversion.Val(txt80GGCTotal.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 3].Value));
                    txt80GGCeligibleamt.Text = Conversions.ToString(Conversion.Val(txt80GGCeligibleamt.Text) + Conversion.Val(spr80GGC_Sheet1.Cells[i, 4].Value));
                }
            }
        }

        /// <summary>
        /// The two regime combo boxes and the PanelNewTR group are enabled only if the user answers
        /// Yes to the confirmation. Any other answer leaves them unchanged, and nothing here
        /// disables them again.
        /// </summary>
        private void piclocknewregime_Click(object sender, EventArgs e)
        {
            if (TPITRMod1.ShowDialogMSG("Dear User, Please select New Tax regime option (Yes/No) in the computation. \r\n\r\nPlease Do not select it manually in the ITR Form.\r\n\r\nDo you sure want to select maually?") == System.Windows.Forms.DialogResult.Yes)
            {
                cboNewTaxRegime.Enabled = true;
                cboOutNewTax.Enabled = true;
                PanelNewTR.Enabled = true;
            }
        }

        /// <summary>
        /// This uses the same Enter/Leave pairing as the capital-gain grids, so focus entering
        /// spr80DD calls MaximiseSpread and focus leaving it calls MinimisedSprad.
        /// </summary>
        private void spr80DD_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80DD);
        }

        private void spr80DD_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80DD);
        }

        private void spr80U_Enter(object sender, EventArgs e)
        {
            MaximiseSpread(spr80U);
        }

        private void spr80U_Leave(object sender, EventArgs e)
        {
            MinimisedSprad(spr80U);
        }

        /// <summary>
        /// Clicking spr80DD or spr80U records that grid in TPITRMod1.activeSpread, replacing
        /// whichever grid was stored before.
        /// </summary>
        private void spr80DD_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80DD;
        }

        private void spr80U_MouseDown(object sender, MouseEventArgs e)
        {
            TPITRMod1.activeSpread = spr80U;
        }
    }
}
