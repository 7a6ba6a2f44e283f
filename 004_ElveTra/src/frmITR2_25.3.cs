/*
 * Exposes the form's controls as properties whose setters keep event subscriptions attached to
 * whichever control instance is currently stored. Text boxes for amounts all send TextChanged to
 * txt80CAmt_TextChanged, boxes for allowable values to txt80CAllowable_TextChanged, the four
 * other-source boxes to txtOSbnksaving_TextChanged, and txtSIincTot to txtSITAXTotal_TextChanged,
 * so many inputs funnel into a few shared handlers. The spread grid property moves three handlers
 * from the old grid to the new one in the same way. Combo boxes, labels and the sheet view are
 * plain stored references with no events attached. Every setter is marked Synchronized, so
 * assignments on one form instance are serialized.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_25 : Form
    {
        /// <summary>
        /// Unsubscribes the handler from the outgoing box, then subscribes it on the incoming one,
        /// with null on either side skipping that half. A first assignment (old null) only
        /// subscribes, and assigning null only unsubscribes. Callers pass a freshly built
        /// EventHandler each time; removal still succeeds because delegates compare equal by target
        /// and method, not by reference. Reassigning the same box removes and re-adds, leaving
        /// exactly one subscription rather than two.
        /// </summary>
        private static void RewireTextChanged(TextBox oldBox, TextBox newBox, EventHandler handler)
        {
            if (oldBox != null)
            {
                // If the handler was never attached to this box, the removal is a no-op, so no
                // prior state is required.
                oldBox.TextChanged -= handler;
            }
            if (newBox != null)
            {
                newBox.TextChanged += handler;
            }
        }

        /// <summary>
        /// Amount box whose edits run the shared amount handler txt80CAmt_TextChanged, the same one
        /// used by every other amount box in this file.
        /// </summary>
        internal virtual TextBox txt80DDAmt
        {
            get { return _txt80DDAmt; }
            // Only the setter is synchronized; it locks on the form instance, so this
            // rewire-then-store pair cannot interleave with another synchronized setter on the
            // same form. The getter takes no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The rewire must run before the field is overwritten, because it reads the old
                // box from the field. With the two lines swapped, the call would receive the new
                // box as both old and new, the new box would end up subscribed once, and the
                // previous box would keep firing the handler.
                RewireTextChanged(_txt80DDAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80DDAmt = value;
            }
        }

        /// <summary>
        /// Selection changes in this combo box trigger nothing through this property; no handler is
        /// wired here.
        /// </summary>
        internal virtual ComboBox cbo80DDType
        {
            get { return _cbo80DDType; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo80DDType = value; }
        }

        internal virtual Label Label337
        {
            get { return _Label337; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label337 = value; }
        }

        /// <summary>
        /// Allowable-value box wired to txt80CAllowable_TextChanged; all allowable boxes below
        /// share that single handler, so it cannot tell which box changed except through its sender
        /// argument.
        /// </summary>
        internal virtual TextBox txt80EAllowable
        {
            get { return _txt80EAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80EAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80EAllowable = value;
            }
        }

        /// <summary>
        /// Same pattern as txt80DDAmt: replacing the box moves the amount handler from the old
        /// instance to the new one.
        /// </summary>
        internal virtual TextBox txt80EAmt
        {
            get { return _txt80EAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80EAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80EAmt = value;
            }
        }

        internal virtual Label Label339
        {
            get { return _Label339; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label339 = value; }
        }

        /// <summary>
        /// Allowable box paired with txt80DDBAmt below; both halves of the pair use their group's
        /// shared handler.
        /// </summary>
        internal virtual TextBox txt80DDBAllowable
        {
            get { return _txt80DDBAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80DDBAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80DDBAllowable = value;
            }
        }

        internal virtual TextBox txt80DDBAmt
        {
            get { return _txt80DDBAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80DDBAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80DDBAmt = value;
            }
        }

        /// <summary>
        /// Stored without events, like the other combo boxes in this file.
        /// </summary>
        internal virtual ComboBox cbo80DDBType
        {
            get { return _cbo80DDBType; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo80DDBType = value; }
        }

        internal virtual Label Label338
        {
            get { return _Label338; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label338 = value; }
        }

        internal virtual TextBox txt80EEAllowable
        {
            get { return _txt80EEAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80EEAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80EEAllowable = value;
            }
        }

        internal virtual TextBox txt80EEAmt
        {
            get { return _txt80EEAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80EEAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80EEAmt = value;
            }
        }

        internal virtual Label Label340
        {
            get { return _Label340; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label340 = value; }
        }

        /// <summary>
        /// Allowable box; assigning null here detaches the handler and leaves the field null.
        /// </summary>
        internal virtual TextBox txt80GGAllowable
        {
            get { return _txt80GGAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80GGAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80GGAllowable = value;
            }
        }

        internal virtual TextBox txt80GGAmt
        {
            get { return _txt80GGAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80GGAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80GGAmt = value;
            }
        }

        internal virtual Label Label342
        {
            get { return _Label342; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label342 = value; }
        }

        internal virtual TextBox txt80GAllowable
        {
            get { return _txt80GAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80GAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80GAllowable = value;
            }
        }

        /// <summary>
        /// Amount box; editing it runs the same code path as any other amount field.
        /// </summary>
        internal virtual TextBox txt80GAmt
        {
            get { return _txt80GAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80GAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80GAmt = value;
            }
        }

        internal virtual Label Label341
        {
            get { return _Label341; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label341 = value; }
        }

        /// <summary>
        /// Allowable box wired like the others, so a change to it reaches
        /// txt80CAllowable_TextChanged.
        /// </summary>
        internal virtual TextBox txt80GGCAllowable
        {
            get { return _txt80GGCAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80GGCAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80GGCAllowable = value;
            }
        }

        internal virtual TextBox txt80GGCAmt
        {
            get { return _txt80GGCAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80GGCAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80GGCAmt = value;
            }
        }

        internal virtual Label Label344
        {
            get { return _Label344; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label344 = value; }
        }

        internal virtual TextBox txt80GGAAllowable
        {
            get { return _txt80GGAAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80GGAAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80GGAAllowable = value;
            }
        }

        internal virtual TextBox txt80GGAAmt
        {
            get { return _txt80GGAAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80GGAAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80GGAAmt = value;
            }
        }

        internal virtual Label Label343
        {
            get { return _Label343; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label343 = value; }
        }

        internal virtual Label Label347
        {
            get { return _Label347; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label347 = value; }
        }

        /// <summary>
        /// Allowable box wired to the shared allowable handler.
        /// </summary>
        internal virtual TextBox txt80QQBAllowable
        {
            get { return _txt80QQBAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80QQBAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80QQBAllowable = value;
            }
        }

        internal virtual TextBox txt80QQBAmt
        {
            get { return _txt80QQBAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80QQBAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80QQBAmt = value;
            }
        }

        internal virtual Label Label346
        {
            get { return _Label346; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label346 = value; }
        }

        internal virtual Label Label345
        {
            get { return _Label345; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label345 = value; }
        }

        internal virtual TextBox txt80RRBAllowable
        {
            get { return _txt80RRBAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80RRBAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80RRBAllowable = value;
            }
        }

        /// <summary>
        /// Amount box wired to the shared amount handler.
        /// </summary>
        internal virtual TextBox txt80RRBAmt
        {
            get { return _txt80RRBAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80RRBAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80RRBAmt = value;
            }
        }

        /// <summary>
        /// Allowable box that pairs with txt80UAmt and the cbo80UType combo box below.
        /// </summary>
        internal virtual TextBox txt80UAllowable
        {
            get { return _txt80UAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80UAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80UAllowable = value;
            }
        }

        internal virtual TextBox txt80UAmt
        {
            get { return _txt80UAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80UAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80UAmt = value;
            }
        }

        /// <summary>
        /// The combo box for this group has no handler, so changing its selection alone does not
        /// rerun the amount or allowable handlers.
        /// </summary>
        internal virtual ComboBox cbo80UType
        {
            get { return _cbo80UType; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cbo80UType = value; }
        }

        internal virtual Label Label349
        {
            get { return _Label349; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label349 = value; }
        }

        /// <summary>
        /// Last allowable box in this file wired to txt80CAllowable_TextChanged.
        /// </summary>
        internal virtual TextBox txt80TTAAllowable
        {
            get { return _txt80TTAAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80TTAAllowable, value, new EventHandler(txt80CAllowable_TextChanged));
                _txt80TTAAllowable = value;
            }
        }

        internal virtual TextBox txt80TTAAmt
        {
            get { return _txt80TTAAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txt80TTAAmt, value, new EventHandler(txt80CAmt_TextChanged));
                _txt80TTAAmt = value;
            }
        }

        internal virtual Label Label348
        {
            get { return _Label348; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label348 = value; }
        }

        internal virtual Label Label180
        {
            get { return _Label180; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label180 = value; }
        }

        /// <summary>
        /// Grid property that, unlike the text boxes, moves three handlers: Advance, Change and the
        /// MouseDown inherited from Control.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
        {
            get { return _sprOtherExemptDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The three delegates are built once per assignment and reused for both removal
                // and addition; removal matches by target and method, so new instances still
                // detach the earlier subscriptions.
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOtherExemptDetails_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprOtherExemptDetails_Change);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprOtherExemptDetails_MouseDown);
                // The first assignment finds no previous grid, so this block is skipped and
                // nothing is detached.
                if (_sprOtherExemptDetails != null)
                {
                    // Advance and Change are the grid's own events; MouseDown is reached through a
                    // cast to Control on the next line.
                    _sprOtherExemptDetails.Advance -= advanceHandler;
                    _sprOtherExemptDetails.Change -= changeHandler;
                    ((Control)_sprOtherExemptDetails).MouseDown -= mouseDownHandler;
                }
                // The field is replaced between the detach and attach blocks, so the first block
                // acts on the old grid and the second on the new one; moving this line would
                // attach to or detach from the wrong instance.
                _sprOtherExemptDetails = value;
                // Skipping subscription on null lets the grid be cleared without error, leaving no
                // handlers attached to any grid.
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Advance += advanceHandler;
                    // After this, every Advance, Change and MouseDown on the new grid reaches this
                    // form's handlers exactly once, provided each grid is only ever assigned
                    // through this setter.
                    _sprOtherExemptDetails.Change += changeHandler;
                    ((Control)_sprOtherExemptDetails).MouseDown += mouseDownHandler;
                }
            }
        }

        /// <summary>
        /// Sheet view stored independently; nothing in this setter links it to
        /// sprOtherExemptDetails, so the two can be assigned in any order.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
        {
            get { return _sprOtherExemptDetails_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOtherExemptDetails_Sheet1 = value; }
        }

        /// <summary>
        /// Plain combo box reference; no event wiring.
        /// </summary>
        internal virtual ComboBox cboCapacity
        {
            get { return _cboCapacity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboCapacity = value; }
        }

        internal virtual Label Label350
        {
            get { return _Label350; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label350 = value; }
        }

        internal virtual Label Label297
        {
            get { return _Label297; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label297 = value; }
        }

        internal virtual Label Label177
        {
            get { return _Label177; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label177 = value; }
        }

        internal virtual Label Label138
        {
            get { return _Label138; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label138 = value; }
        }

        /// <summary>
        /// First of four other-source income boxes that all route edits to
        /// txtOSbnksaving_TextChanged.
        /// </summary>
        internal virtual TextBox txtOSotherinterest
        {
            get { return _txtOSotherinterest; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txtOSotherinterest, value, new EventHandler(txtOSbnksaving_TextChanged));
                _txtOSotherinterest = value;
            }
        }

        /// <summary>
        /// Same handler as the other other-source boxes, so a change here runs the same update as a
        /// change in the savings box.
        /// </summary>
        internal virtual TextBox txtOSTaxRefund
        {
            get { return _txtOSTaxRefund; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txtOSTaxRefund, value, new EventHandler(txtOSbnksaving_TextChanged));
                _txtOSTaxRefund = value;
            }
        }

        /// <summary>
        /// Wired to txtOSbnksaving_TextChanged like its siblings.
        /// </summary>
        internal virtual TextBox txtOSTermDeposit
        {
            get { return _txtOSTermDeposit; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txtOSTermDeposit, value, new EventHandler(txtOSbnksaving_TextChanged));
                _txtOSTermDeposit = value;
            }
        }

        /// <summary>
        /// The box whose name the shared handler carries is wired exactly like the other three, so
        /// that handler also fires for edits in this box itself.
        /// </summary>
        internal virtual TextBox txtOSbnksaving
        {
            get { return _txtOSbnksaving; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txtOSbnksaving, value, new EventHandler(txtOSbnksaving_TextChanged));
                _txtOSbnksaving = value;
            }
        }

        /// <summary>
        /// The only box in this file wired to txtSITAXTotal_TextChanged; replacing it moves that
        /// subscription to the new instance.
        /// </summary>
        internal virtual TextBox txtSIincTot
        {
            get { return _txtSIincTot; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                RewireTextChanged(_txtSIincTot, value, new EventHandler(txtSITAXTotal_TextChanged));
                _txtSIincTot = value;
            }
        }
    }
}
