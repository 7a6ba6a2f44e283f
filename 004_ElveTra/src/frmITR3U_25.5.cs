/*
 * Wraps the form's controls in properties, and for controls that raise events the setter moves the
 * form's handlers from the control stored before to the one just assigned, so code that assigns a
 * control gets its handlers wired without subscribing them itself. Each setter is marked
 * synchronized, which for an instance member locks on the form object, so two setters cannot run
 * at once on the same form. The four spread grids get Advance, Change, MouseDown, Enter and Leave
 * handlers, and sprDeduction also gets ComboCloseUp. Several text boxes share one TextChanged
 * method per group, so editing any box in a group runs the same method. Properties without
 * handlers only store and return their backing field.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The setter leaves the six sprDeduction handlers attached to whichever grid is stored
        /// now, and none on a grid it replaced. The getter has no logic of its own, so it returns
        /// null until something assigns the property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
        {
            get { return _sprDeduction; }
            // Synchronized on an instance setter takes a lock on this form, so the detach, store
            // and attach steps below are not interleaved with another setter on the same form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // New delegate objects are built on every call. Removing them from the old grid
                // still works because delegate equality compares the target object and method, not
                // the delegate instance.
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprDeduction_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduction_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprDeduction_ComboCloseUp);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprDeduction_MouseDown);
                EventHandler enterHandler = new EventHandler(sprDeduction_Enter);
                EventHandler leaveHandler = new EventHandler(sprDeduction_Leave);
                // Takes the previous grid from the backing field before it is overwritten, because
                // that is the instance the handlers must be removed from.
                FarPoint.Win.Spread.FpSpread spread = _sprDeduction;
                // On the first assignment the field is still null, so there is nothing to detach
                // and this block is skipped.
                if (spread != null)
                {
                    // Handlers are detached before the field changes; otherwise a replaced grid
                    // that is still alive would keep calling this form's methods when its events
                    // fire.
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    // Among the four grids in this file, only sprDeduction has ComboCloseUp wired,
                    // so combo closing on the other grids reaches no handler through these
                    // setters.
                    spread.ComboCloseUp -= comboCloseUpHandler;
                    ((Control)spread).MouseDown -= mouseDownHandler;
                    ((Control)spread).Enter -= enterHandler;
                    ((Control)spread).Leave -= leaveHandler;
                }
                // The new value is stored first and then read back, so the handlers attach to
                // exactly the instance the getter will return.
                _sprDeduction = value;
                spread = _sprDeduction;
                // Assigning null runs only the detach step, which leaves the form with no grid and
                // no handlers on the old one.
                if (spread != null)
                {
                    // Example: assigning the same grid twice removes the one set added by the
                    // first call and adds one set again, so each event still reaches its handler
                    // once and not twice.
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.ComboCloseUp += comboCloseUpHandler;
                    ((Control)spread).MouseDown += mouseDownHandler;
                    ((Control)spread).Enter += enterHandler;
                    ((Control)spread).Leave += leaveHandler;
                }
            }
        }

        /// <summary>
        /// Only stores the sheet. Assigning sprDeduction does not update this property, so the grid
        /// and its sheet are kept in step by whatever code assigns both.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
        {
            get { return _sprDeduction_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDeduction_Sheet1 = value; }
        }

        /// <summary>
        /// A plain field wrapper; nothing is hooked to the tooltip here.
        /// </summary>
        internal virtual System.Windows.Forms.ToolTip ToolTip2
        {
            get { return _ToolTip2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ToolTip2 = value; }
        }

        /// <summary>
        /// Plain label wrapper with no events wired.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label511
        {
            get { return _Label511; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label511 = value; }
        }

        /// <summary>
        /// These check boxes have no CheckedChanged handler attached here, so their state only
        /// matters to code that reads the Checked value.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44ABOther
        {
            get { return _chk44ABOther; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chk44ABOther = value; }
        }

        internal virtual System.Windows.Forms.CheckBox chk44ABsales
        {
            get { return _chk44ABsales; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chk44ABsales = value; }
        }

        /// <summary>
        /// Plain label wrapper, like the check boxes around it.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label513
        {
            get { return _Label513; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label513 = value; }
        }

        /// <summary>
        /// Another unwired check box; its getter returns whatever was last assigned, or null.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44BB
        {
            get { return _chk44BB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chk44BB = value; }
        }

        internal virtual System.Windows.Forms.CheckBox chk44AE
        {
            get { return _chk44AE; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chk44AE = value; }
        }

        /// <summary>
        /// Like chk44AD below, this box gets no handler and only exposes the stored control.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chk44ADA
        {
            get { return _chk44ADA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chk44ADA = value; }
        }

        internal virtual System.Windows.Forms.CheckBox chk44AD
        {
            get { return _chk44AD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chk44AD = value; }
        }

        /// <summary>
        /// Follows the same detach, store and attach pattern as sprDeduction but with five
        /// handlers, without ComboCloseUp.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
        {
            // Returns the stored grid with no side effects; any handler wiring happens only in the
            // setter.
            get { return _sprOSPTI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The order in which the handlers are created and attached does not matter,
                // because each goes to a different event.
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprOSPTI_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprOSPTI_MouseDown);
                EventHandler enterHandler = new EventHandler(sprOSPTI_Enter);
                EventHandler leaveHandler = new EventHandler(sprOSPTI_Leave);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprOSPTI_Change);
                // Snapshot of the outgoing grid, which is null on first assignment.
                FarPoint.Win.Spread.FpSpread spread = _sprOSPTI;
                if (spread != null)
                {
                    // Removal only succeeds for handlers that were added by an earlier call of
                    // this setter (or by matching target and method). Removing a handler that is
                    // not there does nothing for an ordinary event.
                    spread.Advance -= advanceHandler;
                    ((Control)spread).MouseDown -= mouseDownHandler;
                    ((Control)spread).Enter -= enterHandler;
                    ((Control)spread).Leave -= leaveHandler;
                    // Change is detached last here but attached in the same relative position
                    // below, so the pairs stay symmetric.
                    spread.Change -= changeHandler;
                }
                // Stored before attaching, so the handlers attach to the value the getter returns
                // from now on.
                _sprOSPTI = value;
                spread = _sprOSPTI;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    ((Control)spread).MouseDown += mouseDownHandler;
                    ((Control)spread).Enter += enterHandler;
                    ((Control)spread).Leave += leaveHandler;
                    // After this block the new grid raises Advance, MouseDown, Enter, Leave and
                    // Change into the sprOSPTI_ methods.
                    spread.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// The sheet is stored on its own and not derived from sprOSPTI.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
        {
            get { return _sprOSPTI_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprOSPTI_Sheet1 = value; }
        }

        /// <summary>
        /// Edits in this box run txtWinningFromLotteries_TextChanged, the method named in the
        /// handler below.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtWinningonlinegame
        {
            get { return _txtWinningonlinegame; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The TextChanged handler is the only event wired for this box; it is moved from
                // the old box to the new one the same way the grids are.
                EventHandler handler = new EventHandler(txtWinningFromLotteries_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtWinningonlinegame;
                if (textBox != null)
                {
                    // Detaching from the replaced box stops its text edits from running the
                    // handler after it is swapped out.
                    textBox.TextChanged -= handler;
                }
                _txtWinningonlinegame = value;
                textBox = _txtWinningonlinegame;
                if (textBox != null)
                {
                    // Each TextChanged on the stored box, including changes made in code, runs the
                    // handler once per event.
                    textBox.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label482
        {
            get { return _Label482; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label482 = value; }
        }

        /// <summary>
        /// Plain tab page wrapper; page switching is not handled here.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage10
        {
            get { return _TabPage10; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage10 = value; }
        }

        /// <summary>
        /// The four 80GGC text boxes that follow have no handlers attached, so typing in them
        /// triggers nothing through these properties.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGCTotal
        {
            get { return _txt80GGCTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCTotal = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCCash
        {
            get { return _txt80GGCCash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCCash = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCOther
        {
            get { return _txt80GGCOther; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCOther = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
        {
            get { return _txt80GGCeligibleamt; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGCeligibleamt = value; }
        }

        /// <summary>
        /// spr80GGC uses the five-handler grid pattern, routing its events to the spr80GGC_
        /// methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
        {
            get { return _spr80GGC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GGC_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(spr80GGC_MouseDown);
                // Leave is created and attached before Enter here, but as separate events their
                // order of subscription has no effect on which fires first.
                EventHandler leaveHandler = new EventHandler(spr80GGC_Leave);
                EventHandler enterHandler = new EventHandler(spr80GGC_Enter);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GGC_Change);
                // Outgoing grid, taken before the field is replaced.
                FarPoint.Win.Spread.FpSpread spread = _spr80GGC;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    ((Control)spread).MouseDown -= mouseDownHandler;
                    ((Control)spread).Leave -= leaveHandler;
                    ((Control)spread).Enter -= enterHandler;
                    spread.Change -= changeHandler;
                }
                // Once stored, the getter returns this grid to the event methods and any other
                // caller.
                _spr80GGC = value;
                spread = _spr80GGC;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    ((Control)spread).MouseDown += mouseDownHandler;
                    ((Control)spread).Leave += leaveHandler;
                    ((Control)spread).Enter += enterHandler;
                    // The new grid's cell changes now reach spr80GGC_Change.
                    spread.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// Unwired sheet wrapper, set independently of spr80GGC.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
        {
            get { return _spr80GGC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80GGC_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label478
        {
            get { return _Label478; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label478 = value; }
        }

        /// <summary>
        /// The 80GGA text boxes from here to txt80GGAEligibleDon are plain wrappers without event
        /// handlers.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGADonation
        {
            get { return _txt80GGADonation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGADonation = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGACash
        {
            get { return _txt80GGACash; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGACash = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get { return _txt80GGAOthMode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGAOthMode = value; }
        }

        internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get { return _txt80GGAEligibleDon; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txt80GGAEligibleDon = value; }
        }

        internal virtual System.Windows.Forms.Label Label452
        {
            get { return _Label452; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label452 = value; }
        }

        /// <summary>
        /// The same five events as the other grids, subscribed in a different order, which has no
        /// effect on behaviour.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get { return _spr80GGA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Enter and Leave are wired first for this grid; each event is independent, so the
                // listing order only affects readability.
                EventHandler enterHandler = new EventHandler(spr80GGA_Enter);
                EventHandler leaveHandler = new EventHandler(spr80GGA_Leave);
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GGA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80GGA_Change);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(spr80GGA_MouseDown);
                // Read the old grid so its handlers can be removed before the swap.
                FarPoint.Win.Spread.FpSpread spread = _spr80GGA;
                if (spread != null)
                {
                    ((Control)spread).Enter -= enterHandler;
                    ((Control)spread).Leave -= leaveHandler;
                    // Advance and Change are removed from the old grid, so it stops driving this
                    // form's spr80GGA_ methods.
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    ((Control)spread).MouseDown -= mouseDownHandler;
                }
                // Store first, then attach to the stored value, the same as the other grids.
                _spr80GGA = value;
                spread = _spr80GGA;
                if (spread != null)
                {
                    ((Control)spread).Enter += enterHandler;
                    ((Control)spread).Leave += leaveHandler;
                    // Subscribing again after a null check means a null assignment simply leaves
                    // spr80GGA with no handlers.
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    ((Control)spread).MouseDown += mouseDownHandler;
                }
            }
        }

        /// <summary>
        /// The sheet wrapper stores its value without tying it to spr80GGA.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get { return _spr80GGA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _spr80GGA_Sheet1 = value; }
        }

        /// <summary>
        /// Total boxes are plain wrappers; nothing here reacts when their text changes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
        {
            get { return _txtTotalOthDonat80G; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalOthDonat80G = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            get { return _txtTotalCashDonat80G; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalCashDonat80G = value; }
        }

        /// <summary>
        /// txtOthDonationA to txtOthDonationD all route TextChanged to the single method
        /// txtOthDonationA_TextChanged, so an edit in any of the four runs it.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationD
        {
            get { return _txtOthDonationD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Example: after A and D are assigned, each holds its own subscription to the same
                // method. Replacing D removes only D's, because removal acts on the old D instance
                // and leaves A's in place.
                EventHandler handler = new EventHandler(txtOthDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOthDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOthDonationD = value;
                textBox = _txtOthDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// txtCashDonationd, with a lowercase d, belongs to the cash group whose four boxes share
        /// txtCashDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationd
        {
            get { return _txtCashDonationd; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The shared handler receives the sending box as its sender argument, which is the
                // only thing telling it which box changed.
                EventHandler handler = new EventHandler(txtCashDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtCashDonationd;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtCashDonationd = value;
                textBox = _txtCashDonationd;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Joins the other-donation group; an edit here runs the same method as edits in A, B and
        /// D.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationC
        {
            get { return _txtOthDonationC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same handler method as the rest of its group, so this setter's swap logic
                // matches theirs exactly.
                EventHandler handler = new EventHandler(txtOthDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOthDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtOthDonationC = value;
                textBox = _txtOthDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Member of the cash group; its TextChanged goes to txtCashDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            get { return _txtCashDonationC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detach and attach use the shared method, so swapping this box affects only this
                // box's subscription.
                EventHandler handler = new EventHandler(txtCashDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtCashDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                _txtCashDonationC = value;
                textBox = _txtCashDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Cash group box B, wired to the same shared method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationB
        {
            get { return _txtCashDonationB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtCashDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtCashDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // The field changes between detach and attach, under the form's lock from the
                // synchronized attribute.
                _txtCashDonationB = value;
                textBox = _txtCashDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Other-donation group box B, sharing txtOthDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationB
        {
            get { return _txtOthDonationB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtOthDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOthDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // If the same box is assigned again, the net result is still one subscription on
                // it.
                _txtOthDonationB = value;
                textBox = _txtOthDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The group's named handler box; it gets no special treatment compared with B, C and D.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationA
        {
            get { return _txtOthDonationA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtOthDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtOthDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // Store before attach, so the handler sits on the box the getter returns.
                _txtOthDonationA = value;
                textBox = _txtOthDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// First box of the cash group, wired like its siblings.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationA
        {
            get { return _txtCashDonationA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtCashDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtCashDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // After this assignment the old box, if any, no longer runs
                // txtCashDonationA_TextChanged.
                _txtCashDonationA = value;
                textBox = _txtCashDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// The total eligible box has no handler, so changing its text does not feed back into the
        /// group handlers.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalElgDonation
        {
            get { return _txtTotalElgDonation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalElgDonation = value; }
        }

        /// <summary>
        /// txtELgAmtDonationA to txtELgAmtDonationD share txtELgAmtDonationA_TextChanged, following
        /// the same one-method-per-group pattern.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD
        {
            get { return _txtELgAmtDonationD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // An edit in any of the four eligible-amount boxes calls this one method; the
                // sender tells them apart.
                EventHandler handler = new EventHandler(txtELgAmtDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtELgAmtDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // Replacing D does not touch the subscriptions on A, B or C.
                _txtELgAmtDonationD = value;
                textBox = _txtELgAmtDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Eligible-amount box A, wired the same way as D above.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationA
        {
            get { return _txtELgAmtDonationA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtELgAmtDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtELgAmtDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // The old A box, if there was one, has already been detached at this point.
                _txtELgAmtDonationA = value;
                textBox = _txtELgAmtDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Eligible-amount box C, sharing the group's TextChanged method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationC
        {
            get { return _txtELgAmtDonationC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtELgAmtDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtELgAmtDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // Same detach, store and attach sequence as the rest of the group.
                _txtELgAmtDonationC = value;
                textBox = _txtELgAmtDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Plain wrapper; no TextChanged handler is attached to txtTotalDonations here.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalDonations
        {
            get { return _txtTotalDonations; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalDonations = value; }
        }

        /// <summary>
        /// Eligible-amount box B, the fourth member of the group to share the handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationB
        {
            get { return _txtELgAmtDonationB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtELgAmtDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtELgAmtDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // Store then attach, so B's handler always follows the stored instance.
                _txtELgAmtDonationB = value;
                textBox = _txtELgAmtDonationB;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// txtAmtDonationD, C and A route TextChanged to txtAmtDonationA_TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAmtDonationD
        {
            get { return _txtAmtDonationD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Shared handler method for this amount group; each box keeps its own subscription
                // to it.
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtAmtDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // Once stored, edits in the new D box run the shared method and the old one's no
                // longer do.
                _txtAmtDonationD = value;
                textBox = _txtAmtDonationD;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Amount box C, wired like D and A.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAmtDonationC
        {
            get { return _txtAmtDonationC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtAmtDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // Same swap order as the other boxes; null leaves C without a handler.
                _txtAmtDonationC = value;
                textBox = _txtAmtDonationC;
                if (textBox != null)
                {
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Amount box A, the group's named handler box, wired exactly like its siblings.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAmtDonationA
        {
            get { return _txtAmtDonationA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAmtDonationA_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtAmtDonationA;
                if (textBox != null)
                {
                    textBox.TextChanged -= handler;
                }
                // The field is replaced only after the old box is detached, so no box is ever left
                // wired after it has been replaced.
                _txtAmtDonationA = value;
                textBox = _txtAmtDonationA;
                if (textBox != null)
                {
                    // From here on the stored box raises TextChanged into
                    // txtAmtDonationA_TextChanged once per change.
                    textBox.TextChanged += handler;
                }
            }
        }
    }
}
