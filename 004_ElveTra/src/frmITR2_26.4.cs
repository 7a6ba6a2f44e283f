/*
 * Wraps the form's grids, text boxes and buttons in properties whose setters keep event wiring in
 * step with the control held in each backing field. Each setter builds delegates to the form's
 * handler methods and detaches them from the control currently stored. It then stores the new
 * control and attaches the same delegates to it, so events reach the form only from the control in
 * the field. Several controls share one handler: both exemption boxes feed
 * txtGrossAgri_TextChanged, txtDeductionUS16 shares txtNetSalary_TextChanged, and the three
 * txtSal16 boxes share txtSal16ia_TextChanged.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {
        /// <summary>
        /// Grid property whose setter moves four handlers (Advance, Change, EditChange, MouseDown)
        /// from the previous grid to the newly assigned one.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get { return _spr80GGA; }
            // Synchronized on an instance member locks on this form for the whole setter, so two
            // assignments cannot interleave their detach and attach steps; the getter takes no
            // lock, so a concurrent read returns whichever grid the field holds at that moment.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are created on every call and used for both removal and addition;
                // removal matches delegates by target and method, so a fresh delegate still
                // detaches one added by an earlier call.
                FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80GGA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = spr80GGA_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value4 = spr80GGA_EditChange;
                MouseEventHandler value5 = spr80GGA_MouseDown;
                // This local shadows the property name, so the reads below use the backing field's
                // value rather than going back through the virtual getter.
                FarPoint.Win.Spread.FpSpread spr80GGA = _spr80GGA;
                // The field is null before the first assignment, and in that case there is nothing
                // to detach.
                if (spr80GGA != null)
                {
                    spr80GGA.Advance -= value2;
                    spr80GGA.Change -= value3;
                    spr80GGA.EditChange -= value4;
                    spr80GGA.MouseDown -= value5;
                }
                // Detaching must come before this overwrite: once the field holds the new grid,
                // the old grid's reference is gone and its four handlers would stay attached and
                // keep calling into this form. Trace: set grid A, and A gains four subscriptions;
                // then set grid B, and A loses all four before B gains four.
                _spr80GGA = value;
                spr80GGA = _spr80GGA;
                // Assigning null detaches from the old grid, stores null and skips this block.
                // Assigning the same grid twice removes and then re-adds, leaving exactly one
                // subscription per handler instead of two.
                if (spr80GGA != null)
                {
                    spr80GGA.Advance += value2;
                    spr80GGA.Change += value3;
                    spr80GGA.EditChange += value4;
                    spr80GGA.MouseDown += value5;
                }
            }
        }

        /// <summary>
        /// Text box whose TextChanged runs txtGrossAgri_TextChanged, the same handler that
        /// txtExemptPass uses, so an edit in either box runs the same code.
        /// </summary>
        internal virtual TextBox txtExemptDTAA
        {
            get { return _txtExemptDTAA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is named for a different box; the form reacts to this box through
                // the gross-agri handler, which can tell the boxes apart only by its sender
                // argument.
                EventHandler value2 = txtGrossAgri_TextChanged;
                TextBox txtExemptDTAA = _txtExemptDTAA;
                if (txtExemptDTAA != null)
                {
                    txtExemptDTAA.TextChanged -= value2;
                }
                // Swapping this box moves only its own subscription. The one on txtExemptPass
                // stays, because each subscription belongs to a separate control's event.
                _txtExemptDTAA = value;
                txtExemptDTAA = _txtExemptDTAA;
                if (txtExemptDTAA != null)
                {
                    txtExemptDTAA.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Second box feeding txtGrossAgri_TextChanged; same detach, store, attach order as the
        /// other text box setters.
        /// </summary>
        internal virtual TextBox txtExemptPass
        {
            get { return _txtExemptPass; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossAgri_TextChanged;
                TextBox txtExemptPass = _txtExemptPass;
                if (txtExemptPass != null)
                {
                    txtExemptPass.TextChanged -= value2;
                }
                _txtExemptPass = value;
                txtExemptPass = _txtExemptPass;
                if (txtExemptPass != null)
                {
                    txtExemptPass.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Schedule grid wired for ComboCloseUp, MouseDown and Advance only; it has no Change or
        /// EditChange subscription, so plain cell edits here raise nothing into the form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            get { return _sprSchITR2FA2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSchITR2FA2_ComboCloseUp;
                MouseEventHandler value3 = sprSchITR2FA2_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprSchITR2FA2_Advance;
                // The local drops the numeric suffix; the FA3 and FA4 setters reuse the same name,
                // but each is scoped to its own setter and holds only that setter's field.
                FarPoint.Win.Spread.FpSpread sprSchITR2FA = _sprSchITR2FA2;
                if (sprSchITR2FA != null)
                {
                    sprSchITR2FA.ComboCloseUp -= value2;
                    sprSchITR2FA.MouseDown -= value3;
                    sprSchITR2FA.Advance -= value4;
                }
                // Same ordering rule as the other setters: the old grid must be unhooked before
                // this assignment replaces its reference.
                _sprSchITR2FA2 = value;
                sprSchITR2FA = _sprSchITR2FA2;
                if (sprSchITR2FA != null)
                {
                    sprSchITR2FA.ComboCloseUp += value2;
                    sprSchITR2FA.MouseDown += value3;
                    sprSchITR2FA.Advance += value4;
                }
            }
        }

        /// <summary>
        /// Same three events as the FA2 grid, but bound to FA3's own handlers, so the schedule
        /// grids do not share callbacks.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            get { return _sprSchITR2FA3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSchITR2FA3_ComboCloseUp;
                MouseEventHandler value3 = sprSchITR2FA3_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprSchITR2FA3_Advance;
                FarPoint.Win.Spread.FpSpread sprSchITR2FA = _sprSchITR2FA3;
                if (sprSchITR2FA != null)
                {
                    sprSchITR2FA.ComboCloseUp -= value2;
                    sprSchITR2FA.MouseDown -= value3;
                    sprSchITR2FA.Advance -= value4;
                }
                // After this store the old FA3 grid, if any, is already detached and receives no
                // further calls from this form.
                _sprSchITR2FA3 = value;
                sprSchITR2FA = _sprSchITR2FA3;
                if (sprSchITR2FA != null)
                {
                    sprSchITR2FA.ComboCloseUp += value2;
                    sprSchITR2FA.MouseDown += value3;
                    sprSchITR2FA.Advance += value4;
                }
            }
        }

        /// <summary>
        /// Third schedule grid in the same shape, with ComboCloseUp, MouseDown and Advance routed
        /// to the FA4 handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get { return _sprSchITR2FA4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value2 = sprSchITR2FA4_ComboCloseUp;
                MouseEventHandler value3 = sprSchITR2FA4_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprSchITR2FA4_Advance;
                FarPoint.Win.Spread.FpSpread sprSchITR2FA = _sprSchITR2FA4;
                if (sprSchITR2FA != null)
                {
                    sprSchITR2FA.ComboCloseUp -= value2;
                    sprSchITR2FA.MouseDown -= value3;
                    sprSchITR2FA.Advance -= value4;
                }
                // Detaching happens above and attaching below this store, so at no point are both
                // the old and new FA4 grids subscribed.
                _sprSchITR2FA4 = value;
                sprSchITR2FA = _sprSchITR2FA4;
                if (sprSchITR2FA != null)
                {
                    sprSchITR2FA.ComboCloseUp += value2;
                    sprSchITR2FA.MouseDown += value3;
                    sprSchITR2FA.Advance += value4;
                }
            }
        }

        /// <summary>
        /// Buyer grid with a single MouseDown subscription, routed to sprlTCGBuyer_MouseDown as
        /// that name stands.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGBuyer
        {
            get { return _sprLTCGBuyer; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler value2 = sprlTCGBuyer_MouseDown;
                FarPoint.Win.Spread.FpSpread sprLTCGBuyer = _sprLTCGBuyer;
                if (sprLTCGBuyer != null)
                {
                    sprLTCGBuyer.MouseDown -= value2;
                }
                // With only one handler, replacing this grid moves a single subscription;
                // assigning null leaves the form with no mouse handling from this grid.
                _sprLTCGBuyer = value;
                sprLTCGBuyer = _sprLTCGBuyer;
                if (sprLTCGBuyer != null)
                {
                    sprLTCGBuyer.MouseDown += value2;
                }
            }
        }

        /// <summary>
        /// Button whose Click runs btnCGBuyer_Click; swapping the button moves the click
        /// subscription to the new instance.
        /// </summary>
        internal virtual Button btnCGBuyer
        {
            get { return _btnCGBuyer; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnCGBuyer_Click;
                Button btnCGBuyer = _btnCGBuyer;
                if (btnCGBuyer != null)
                {
                    btnCGBuyer.Click -= value2;
                }
                _btnCGBuyer = value;
                btnCGBuyer = _btnCGBuyer;
                if (btnCGBuyer != null)
                {
                    btnCGBuyer.Click += value2;
                }
            }
        }

        /// <summary>
        /// Button whose Click runs btnSTCGLand_Click, wired by the same detach, store, attach
        /// sequence.
        /// </summary>
        internal virtual Button btnSTCGLand
        {
            get { return _btnSTCGLand; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSTCGLand_Click;
                Button btnSTCGLand = _btnSTCGLand;
                if (btnSTCGLand != null)
                {
                    btnSTCGLand.Click -= value2;
                }
                _btnSTCGLand = value;
                btnSTCGLand = _btnSTCGLand;
                if (btnSTCGLand != null)
                {
                    btnSTCGLand.Click += value2;
                }
            }
        }

        /// <summary>
        /// Second buyer grid, again with only MouseDown, routed to sprSTCGBuyer_MouseDown.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGBuyer
        {
            get { return _sprSTCGBuyer; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler value2 = sprSTCGBuyer_MouseDown;
                FarPoint.Win.Spread.FpSpread sprSTCGBuyer = _sprSTCGBuyer;
                if (sprSTCGBuyer != null)
                {
                    sprSTCGBuyer.MouseDown -= value2;
                }
                _sprSTCGBuyer = value;
                sprSTCGBuyer = _sprSTCGBuyer;
                if (sprSTCGBuyer != null)
                {
                    sprSTCGBuyer.MouseDown += value2;
                }
            }
        }

        /// <summary>
        /// Text box bound to its own txtTotalGrossSalary_TextChanged handler, which no other
        /// control in this class shares.
        /// </summary>
        internal virtual TextBox txtTotalGrossSalary
        {
            get { return _txtTotalGrossSalary; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalGrossSalary_TextChanged;
                TextBox txtTotalGrossSalary = _txtTotalGrossSalary;
                if (txtTotalGrossSalary != null)
                {
                    txtTotalGrossSalary.TextChanged -= value2;
                }
                _txtTotalGrossSalary = value;
                txtTotalGrossSalary = _txtTotalGrossSalary;
                if (txtTotalGrossSalary != null)
                {
                    txtTotalGrossSalary.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// txtNetSalary_TextChanged runs on edits here and also on edits in txtDeductionUS16, wired
        /// below.
        /// </summary>
        internal virtual TextBox txtNetSalary
        {
            get { return _txtNetSalary; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtNetSalary_TextChanged;
                TextBox txtNetSalary = _txtNetSalary;
                if (txtNetSalary != null)
                {
                    txtNetSalary.TextChanged -= value2;
                }
                _txtNetSalary = value;
                txtNetSalary = _txtNetSalary;
                if (txtNetSalary != null)
                {
                    txtNetSalary.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Deduction box deliberately bound to the net-salary handler, so changing either box runs
        /// the same routine.
        /// </summary>
        internal virtual TextBox txtDeductionUS16
        {
            get { return _txtDeductionUS16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Taking the delegate from txtNetSalary_TextChanged here is what links this box to
                // the net-salary logic; binding a different method would cut that link.
                EventHandler value2 = txtNetSalary_TextChanged;
                TextBox txtDeductionUS16 = _txtDeductionUS16;
                if (txtDeductionUS16 != null)
                {
                    txtDeductionUS16.TextChanged -= value2;
                }
                _txtDeductionUS16 = value;
                txtDeductionUS16 = _txtDeductionUS16;
                if (txtDeductionUS16 != null)
                {
                    txtDeductionUS16.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// First of three boxes (16ii, 16iii, 16ia) that all run txtSal16ia_TextChanged on every
        /// text change.
        /// </summary>
        internal virtual TextBox txtSal16ii
        {
            get { return _txtSal16ii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSal16ia_TextChanged;
                TextBox txtSal16ii = _txtSal16ii;
                if (txtSal16ii != null)
                {
                    txtSal16ii.TextChanged -= value2;
                }
                _txtSal16ii = value;
                txtSal16ii = _txtSal16ii;
                if (txtSal16ii != null)
                {
                    txtSal16ii.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Second box routed to txtSal16ia_TextChanged; replacing it leaves the other two boxes'
        /// subscriptions untouched.
        /// </summary>
        internal virtual TextBox txtSal16iii
        {
            get { return _txtSal16iii; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler value2 = txtSal16ia_TextChanged;
                TextBox txtSal16iii = _txtSal16iii;
                if (txtSal16iii !=null)
                {
                    txtSal16iii.TextChanged -= value2;
                }
                _txtSal16iii = value;
                txtSal16iii = _txtSal16iii;
                if (txtSal16iii != null)
                {
                    txtSal16iii.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Third box on the shared handler; here the handler name matches the box it is named
        /// after.
        /// </summary>
        internal virtual TextBox txtSal16ia
        {
            get { return _txtSal16ia; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSal16ia_TextChanged;
                TextBox txtSal16ia = _txtSal16ia;
                if (txtSal16ia != null)
                {
                    txtSal16ia.TextChanged -= value2;
                }
                // If the same box is assigned again, the removal above and the addition below
                // cancel out, leaving one subscription rather than two.
                _txtSal16ia = value;
                txtSal16ia = _txtSal16ia;
                if (txtSal16ia != null)
                {
                    txtSal16ia.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Salary grid wired for Change, MouseDown and Advance, so cell changes, clicks and
        /// cell-to-cell moves all reach the form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprsal171
        {
            get { return _sprsal171; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal171_Change;
                MouseEventHandler value3 = sprsal171_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal171_Advance;
                // The local is named without the 171 suffix but holds only this grid's field
                // value.
                FarPoint.Win.Spread.FpSpread sprsal = _sprsal171;
                if (sprsal != null)
                {
                    sprsal.Change -= value2;
                    sprsal.MouseDown -= value3;
                    sprsal.Advance -= value4;
                }
                // The same rule holds here: detach first, then store, then attach, or the replaced
                // grid keeps firing into the form.
                _sprsal171 = value;
                sprsal = _sprsal171;
                if (sprsal != null)
                {
                    sprsal.Change += value2;
                    sprsal.MouseDown += value3;
                    sprsal.Advance += value4;
                }
            }
        }

        /// <summary>
        /// Button whose Click runs btnSal171_Click; it is a separate control from the sprsal171
        /// grid and is wired independently.
        /// </summary>
        internal virtual Button btnSal171
        {
            get { return _btnSal171; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSal171_Click;
                Button btnSal171 = _btnSal171;
                if (btnSal171 != null)
                {
                    btnSal171.Click -= value2;
                }
                _btnSal171 = value;
                btnSal171 = _btnSal171;
                if (btnSal171 != null)
                {
                    btnSal171.Click += value2;
                }
            }
        }

        /// <summary>
        /// Button whose Click runs btnSal172_Click, using the same wiring pattern as btnSal171.
        /// </summary>
        internal virtual Button btnSal172
        {
            get { return _btnSal172; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSal172_Click;
                Button btnSal172 = _btnSal172;
                if (btnSal172 != null)
                {
                    btnSal172.Click -= value2;
                }
                _btnSal172 = value;
                btnSal172 = _btnSal172;
                if (btnSal172 != null)
                {
                    btnSal172.Click += value2;
                }
            }
        }

        /// <summary>
        /// Second salary grid, bound to the sprsal172_* handlers for Change, MouseDown and Advance,
        /// which keeps its events apart from the 171 grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSal172
        {
            get { return _sprSal172; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprsal172_Change;
                MouseEventHandler value3 = sprsal172_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value4 = sprsal172_Advance;
                FarPoint.Win.Spread.FpSpread sprSal = _sprSal172;
                if (sprSal != null)
                {
                    sprSal.Change -= value2;
                    sprSal.MouseDown -= value3;
                    sprSal.Advance -= value4;
                }
                // Once this store is done, the three sprsal172 handlers follow the new grid, and
                // any previous grid is no longer subscribed.
                _sprSal172 = value;
                sprSal = _sprSal172;
                if (sprSal != null)
                {
                    sprSal.Change += value2;
                    sprSal.MouseDown += value3;
                    sprSal.Advance += value4;
                }
            }
        }
    }
}
