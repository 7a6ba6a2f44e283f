/*
 * Exposes the form's donation text boxes, spreadsheet grids, labels and a combo box as properties
 * over backing fields, and keeps each control's event subscriptions tied to whichever instance the
 * field currently holds. Each wiring setter builds its delegates, unsubscribes them from the
 * control previously stored, stores the new value, then subscribes them to that value. Swapping a
 * control therefore moves the form's handlers rather than duplicating them. Setters take the
 * form-instance lock through MethodImplOptions.Synchronized while getters read without it, and
 * several controls share one handler method.
 */
using System;
using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Text box whose TextChanged event is routed to txtCashDonationA_TextChanged.
        /// txtCashDonationd is wired to that same method, so it runs for edits in either box, with
        /// the edited box arriving as the sender.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationC
        {
            get
            {
                return _txtCashDonationC;
            }

            // Synchronized on an instance member locks the form object for the whole setter, so
            // two threads cannot interleave the detach, store and attach steps. The getter carries
            // no attribute and reads the field without taking that lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on every set. Removing it still finds the earlier
                // subscription because delegate equality compares target object and method, not
                // delegate identity.
                var EventHandler = new System.EventHandler(txtCashDonationA_TextChanged);
                // Takes the control stored before this assignment, which may be null on the first
                // set made during form construction.
                System.Windows.Forms.TextBox TextBox1 = _txtCashDonationC;
                if (TextBox1 != null)
                {
                    // Detaching from the outgoing box must happen before the field is overwritten;
                    // afterwards the old reference is gone and the old box would keep calling into
                    // this form on every edit.
                    TextBox1.TextChanged -= EventHandler;
                }

                // Assigning null is allowed: the old box is detached and nothing is attached,
                // leaving the property null until a new box is set.
                _txtCashDonationC = value;
                // Reads back the stored field rather than using value directly. Under the lock
                // this gives the same instance, so the box that gets the handler is always the one
                // the getter returns.
                TextBox1 = _txtCashDonationC;
                if (TextBox1 != null)
                {
                    // Worked case: setting box A, then box B, leaves A with no subscription and B
                    // with exactly one. Setting A twice removes and re-adds the handler, so its
                    // subscription count stays at 1 and one edit runs the handler once.
                    TextBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Wired to txtELgAmtDonationa_TextChanged, a method that txtELgAmtDonationD also
        /// subscribes to, so edits in either box reach the same code.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationC
        {
            get
            {
                return _txtELgAmtDonationC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler method name is used exactly as written in the setter.
                var EventHandler = new System.EventHandler(txtELgAmtDonationa_TextChanged);
                System.Windows.Forms.TextBox TextBox1 = _txtELgAmtDonationC;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged -= EventHandler;
                }

                _txtELgAmtDonationC = value;
                TextBox1 = _txtELgAmtDonationC;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Wired to txtAmtDonationa_TextChanged, a method shared with txtAmtDonationD; the same
        /// detach-store-attach order applies.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAmtDonationC
        {
            get
            {
                return _txtAmtDonationC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Rebuilt on each set so that -= can match the subscription made by the previous
                // assignment.
                var EventHandler = new System.EventHandler(txtAmtDonationa_TextChanged);
                System.Windows.Forms.TextBox TextBox1 = _txtAmtDonationC;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged -= EventHandler;
                }

                _txtAmtDonationC = value;
                TextBox1 = _txtAmtDonationC;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Stores and returns the box only. No event is wired here, so typing into it runs no
        /// handler registered by this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
        {
            get
            {
                return _txtTotalOthDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A plain store: replacing this box does not touch any subscription.
                _txtTotalOthDonat80G = value;
            }
        }

        /// <summary>
        /// Store-only property like txtTotalOthDonat80G; the setter still takes the form lock
        /// though it only assigns.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
        {
            get
            {
                return _txtTotalCashDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCashDonat80G = value;
            }
        }

        /// <summary>
        /// Routes TextChanged to txtOthDonationa_TextChanged. No other property in this file uses
        /// that method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOthDonationD
        {
            get
            {
                return _txtOthDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is compared by target and method, so this new instance removes the
                // one added by the previous set.
                var EventHandler = new System.EventHandler(txtOthDonationa_TextChanged);
                System.Windows.Forms.TextBox TextBox1 = _txtOthDonationD;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged -= EventHandler;
                }

                _txtOthDonationD = value;
                TextBox1 = _txtOthDonationD;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Second box wired to txtCashDonationA_TextChanged, alongside txtCashDonationC; the shared
        /// method is entered for edits in both.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCashDonationd
        {
            get
            {
                return _txtCashDonationd;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same handler target as txtCashDonationC, so both boxes' subscriptions point at
                // one method on this form.
                var EventHandler = new System.EventHandler(txtCashDonationA_TextChanged);
                System.Windows.Forms.TextBox TextBox1 = _txtCashDonationd;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged -= EventHandler;
                }

                _txtCashDonationd = value;
                TextBox1 = _txtCashDonationd;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only property with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalElgDonation
        {
            get
            {
                return _txtTotalElgDonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalElgDonation = value;
            }
        }

        /// <summary>
        /// Shares txtELgAmtDonationa_TextChanged with txtELgAmtDonationC.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtELgAmtDonationD
        {
            get
            {
                return _txtELgAmtDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each box has its own subscription to the shared method; detaching this one
                // leaves the other box's subscription in place.
                var EventHandler = new System.EventHandler(txtELgAmtDonationa_TextChanged);
                System.Windows.Forms.TextBox TextBox1 = _txtELgAmtDonationD;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged -= EventHandler;
                }

                _txtELgAmtDonationD = value;
                TextBox1 = _txtELgAmtDonationD;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Store-only property with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalDonations
        {
            get
            {
                return _txtTotalDonations;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDonations = value;
            }
        }

        /// <summary>
        /// Shares txtAmtDonationa_TextChanged with txtAmtDonationC.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtAmtDonationD
        {
            get
            {
                return _txtAmtDonationD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Swapping this box detaches only its own subscription; txtAmtDonationC keeps its
                // subscription.
                var EventHandler = new System.EventHandler(txtAmtDonationa_TextChanged);
                System.Windows.Forms.TextBox TextBox1 = _txtAmtDonationD;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged -= EventHandler;
                }

                _txtAmtDonationD = value;
                TextBox1 = _txtAmtDonationD;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Label held only for access by the form; the setter assigns and nothing else.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label185
        {
            get
            {
                return _Label185;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        /// <summary>
        /// Store-only text box; no handler is attached when it is set.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGAOthMode
        {
            get
            {
                return _txt80GGAOthMode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAOthMode = value;
            }
        }

        /// <summary>
        /// Store-only text box; no handler is attached when it is set.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGACash
        {
            get
            {
                return _txt80GGACash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGACash = value;
            }
        }

        /// <summary>
        /// Store-only text box; no handler is attached when it is set.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGAEligibleDon
        {
            get
            {
                return _txt80GGAEligibleDon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGAEligibleDon = value;
            }
        }

        /// <summary>
        /// Store-only text box; no handler is attached when it is set.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80GGADonation
        {
            get
            {
                return _txt80GGADonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80GGADonation = value;
            }
        }

        /// <summary>
        /// Label with a plain store; the blank lines inside the accessor do not change the
        /// synchronized setter's behaviour.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label411
        {
            get
            {
                return _Label411;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]

            set
            {

                _Label411 = value;
            }
        }

        /// <summary>
        /// Grid whose setter moves six handlers (MouseDown, Advance, Change, EditChange, Enter,
        /// Leave) from the previous grid to the new one.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80GGA
        {
            get
            {
                return _spr80GGA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All six delegates are created up front so that the same set can be removed from
                // the old grid and added to the new one.
                var EventHandler = new System.Windows.Forms.MouseEventHandler(spr80GGA_MouseDown);
                var EventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(spr80GGA_Advance);
                var EventHandler2 = new FarPoint.Win.Spread.ChangeEventHandler(spr80GGA_Change);
                var EventHandler3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80GGA_EditChange);
                var EventHandler4 = new System.EventHandler(spr80GGA_Enter);
                var EventHandler5 = new System.EventHandler(spr80GGA_Leave);
                // Null on the first assignment; the removal block is skipped then.
                FarPoint.Win.Spread.FpSpread Spread1 = _spr80GGA;
                if (Spread1 != null)
                {
                    // The order of the six removals is free, since each event is unsubscribed
                    // independently; what matters is that all of them run before the field
                    // changes.
                    Spread1.MouseDown -= EventHandler;
                    Spread1.Advance -= EventHandler1;
                    Spread1.Change -= EventHandler2;
                    Spread1.EditChange -= EventHandler3;
                    Spread1.Enter -= EventHandler4;
                    Spread1.Leave -= EventHandler5;
                }

                // Once stored, the getter returns this grid even before its handlers are attached,
                // but the lock keeps other setters out meanwhile.
                _spr80GGA = value;
                Spread1 = _spr80GGA;
                if (Spread1 != null)
                {
                    // Each of the six events gets one subscription on the new grid. Repeating the
                    // same assignment does not stack them, because the removal step ran first.
                    Spread1.MouseDown += EventHandler;
                    Spread1.Advance += EventHandler1;
                    Spread1.Change += EventHandler2;
                    Spread1.EditChange += EventHandler3;
                    Spread1.Enter += EventHandler4;
                    Spread1.Leave += EventHandler5;
                }
            }
        }

        /// <summary>
        /// Sheet view paired with spr80GGA. It is stored only, with no link to the grid enforced
        /// here, so keeping the pair consistent is up to whoever sets them.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80GGA_Sheet1
        {
            get
            {
                return _spr80GGA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80GGA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid wired for Change, EditChange, MouseDown, Advance, Enter and Leave, the same six
        /// events as spr80GGA but bound to its own spr80RA_ methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread spr80RA
        {
            get
            {
                return _spr80RA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are listed in a different order from spr80GGA; subscription order
                // per event is what matters, and each event here has only one handler from this
                // setter.
                var EventHandler = new FarPoint.Win.Spread.ChangeEventHandler(spr80RA_Change);
                var EventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(spr80RA_EditChange);
                var EventHandler2 = new System.Windows.Forms.MouseEventHandler(spr80RA_MouseDown);
                var EventHandler3 = new FarPoint.Win.Spread.AdvanceEventHandler(spr80RA_Advance);
                var EventHandler4 = new System.EventHandler(spr80RA_Enter);
                var EventHandler5 = new System.EventHandler(spr80RA_Leave);
                FarPoint.Win.Spread.FpSpread Spread1 = _spr80RA;
                if (Spread1 != null)
                {
                    Spread1.Change -= EventHandler;
                    Spread1.EditChange -= EventHandler1;
                    Spread1.MouseDown -= EventHandler2;
                    Spread1.Advance -= EventHandler3;
                    Spread1.Enter -= EventHandler4;
                    Spread1.Leave -= EventHandler5;
                }

                _spr80RA = value;
                Spread1 = _spr80RA;
                if (Spread1 != null)
                {
                    Spread1.Change += EventHandler;
                    Spread1.EditChange += EventHandler1;
                    Spread1.MouseDown += EventHandler2;
                    Spread1.Advance += EventHandler3;
                    Spread1.Enter += EventHandler4;
                    Spread1.Leave += EventHandler5;
                }
            }
        }

        /// <summary>
        /// Sheet view paired with spr80RA; stored only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView spr80RA_Sheet1
        {
            get
            {
                return _spr80RA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80RA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Store-only text box with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80RAOthMode
        {
            get
            {
                return _txt80RAOthMode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80RAOthMode = value;
            }
        }

        /// <summary>
        /// Store-only text box with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80RACash
        {
            get
            {
                return _txt80RACash;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80RACash = value;
            }
        }

        /// <summary>
        /// Store-only text box with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80RAEligibleDon
        {
            get
            {
                return _txt80RAEligibleDon;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80RAEligibleDon = value;
            }
        }

        /// <summary>
        /// Store-only text box with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt80RADonation
        {
            get
            {
                return _txt80RADonation;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80RADonation = value;
            }
        }

        /// <summary>
        /// Label with a plain store.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label412
        {
            get
            {
                return _Label412;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label412 = value;
            }
        }

        /// <summary>
        /// Grid wired for four events only (Enter, Leave, MouseDown, Advance); it has no Change or
        /// EditChange subscription from this setter.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
        {
            get
            {
                return _sprEIagri;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new System.EventHandler(sprEIagri_Enter);
                // The Leave event is bound to sprEIagri6A_Leave, named differently from the other
                // sprEIagri_ handlers; it is kept exactly as written so that the removal on the
                // next set matches it.
                var EventHandler1 = new System.EventHandler(sprEIagri6A_Leave);
                var EventHandler2 = new System.Windows.Forms.MouseEventHandler(sprEIagri_MouseDown);
                var EventHandler3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprEIagri_Advance);
                FarPoint.Win.Spread.FpSpread Spread1 = _sprEIagri;
                if (Spread1 != null)
                {
                    Spread1.Enter -= EventHandler;
                    Spread1.Leave -= EventHandler1;
                    Spread1.MouseDown -= EventHandler2;
                    Spread1.Advance -= EventHandler3;
                }

                _sprEIagri = value;
                Spread1 = _sprEIagri;
                if (Spread1 != null)
                {
                    Spread1.Enter += EventHandler;
                    Spread1.Leave += EventHandler1;
                    Spread1.MouseDown += EventHandler2;
                    Spread1.Advance += EventHandler3;
                }
            }
        }

        /// <summary>
        /// Sheet view paired with sprEIagri; stored only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
        {
            get
            {
                return _sprEIagri_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprEIagri_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label with a plain store.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label188
        {
            get
            {
                return _Label188;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label188 = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged goes to txtGrossAgri_TextChanged; txtExemptPass is bound to
        /// that same method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtExemptDTAA
        {
            get
            {
                return _txtExemptDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The shared handler receives this box as its sender, which is the only thing
                // distinguishing its calls from those made for txtExemptPass.
                var EventHandler = new System.EventHandler(txtGrossAgri_TextChanged);
                System.Windows.Forms.TextBox TextBox1 = _txtExemptDTAA;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged -= EventHandler;
                }

                _txtExemptDTAA = value;
                TextBox1 = _txtExemptDTAA;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Grid wired for Change, ComboCloseUp, MouseDown, Advance and EditChange, with no Enter or
        /// Leave handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
        {
            get
            {
                return _sprEmtDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var EventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprEmtDTAA_Change);
                // ComboCloseUp uses the EditorNotifyEventHandler delegate type, the same type as
                // EditChange, but each event keeps its own subscription.
                var EventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprEmtDTAA_ComboCloseUp);
                var EventHandler2 = new System.Windows.Forms.MouseEventHandler(sprEmtDTAA_MouseDown);
                var EventHandler3 = new FarPoint.Win.Spread.AdvanceEventHandler(sprEmtDTAA_Advance);
                var EventHandler4 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprEmtDTAA_EditChange);
                FarPoint.Win.Spread.FpSpread Spread1 = _sprEmtDTAA;
                if (Spread1 != null)
                {
                    Spread1.Change -= EventHandler;
                    Spread1.ComboCloseUp -= EventHandler1;
                    Spread1.MouseDown -= EventHandler2;
                    Spread1.Advance -= EventHandler3;
                    Spread1.EditChange -= EventHandler4;
                }

                _sprEmtDTAA = value;
                Spread1 = _sprEmtDTAA;
                if (Spread1 != null)
                {
                    Spread1.Change += EventHandler;
                    Spread1.ComboCloseUp += EventHandler1;
                    Spread1.MouseDown += EventHandler2;
                    Spread1.Advance += EventHandler3;
                    Spread1.EditChange += EventHandler4;
                }
            }
        }

        /// <summary>
        /// Sheet view paired with sprEmtDTAA; stored only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
        {
            get
            {
                return _sprEmtDTAA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprEmtDTAA_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label with a plain store.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label413
        {
            get
            {
                return _Label413;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label413 = value;
            }
        }

        /// <summary>
        /// Second text box bound to txtGrossAgri_TextChanged, alongside txtExemptDTAA.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtExemptPass
        {
            get
            {
                return _txtExemptPass;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Replacing this box removes only its own subscription to the shared method.
                var EventHandler = new System.EventHandler(txtGrossAgri_TextChanged);
                System.Windows.Forms.TextBox TextBox1 = _txtExemptPass;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged -= EventHandler;
                }

                _txtExemptPass = value;
                TextBox1 = _txtExemptPass;
                if (TextBox1 != null)
                {
                    TextBox1.TextChanged += EventHandler;
                }
            }
        }

        /// <summary>
        /// Grid wired for Advance, ComboCloseUp, Leave, Enter and MouseDown. The FA3 and FA2 grids
        /// below follow the same pattern with their own methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get
            {
                return _sprSchITR2FA4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Five delegates are built so that the same five can be removed from the previous
                // grid and added to the new one.
                var EventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FA4_Advance);
                var EventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FA4_ComboCloseUp);
                var EventHandler2 = new System.EventHandler(sprSchITR2FA4_Leave);
                var EventHandler3 = new System.EventHandler(sprSchITR2FA4_Enter);
                var EventHandler4 = new System.Windows.Forms.MouseEventHandler(sprSchITR2FA4_MouseDown);
                FarPoint.Win.Spread.FpSpread Spread1 = _sprSchITR2FA4;
                if (Spread1 != null)
                {
                    Spread1.Advance -= EventHandler;
                    Spread1.ComboCloseUp -= EventHandler1;
                    Spread1.Leave -= EventHandler2;
                    Spread1.Enter -= EventHandler3;
                    Spread1.MouseDown -= EventHandler4;
                }

                _sprSchITR2FA4 = value;
                Spread1 = _sprSchITR2FA4;
                if (Spread1 != null)
                {
                    Spread1.Advance += EventHandler;
                    Spread1.ComboCloseUp += EventHandler1;
                    Spread1.Leave += EventHandler2;
                    Spread1.Enter += EventHandler3;
                    Spread1.MouseDown += EventHandler4;
                }
            }
        }

        /// <summary>
        /// Sheet view paired with sprSchITR2FA4; stored only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
        {
            get
            {
                return _sprSchITR2FA4_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA4_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same five-event wiring as sprSchITR2FA4, bound to the sprSchITR2FA3_ methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            get
            {
                return _sprSchITR2FA3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The methods bound here are distinct from the FA4 and FA2 ones, so swapping this
                // grid leaves the other two grids' subscriptions untouched.
                var EventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FA3_Advance);
                var EventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FA3_ComboCloseUp);
                var EventHandler2 = new System.EventHandler(sprSchITR2FA3_Leave);
                var EventHandler3 = new System.EventHandler(sprSchITR2FA3_Enter);
                var EventHandler4 = new System.Windows.Forms.MouseEventHandler(sprSchITR2FA3_MouseDown);
                FarPoint.Win.Spread.FpSpread Spread1 = _sprSchITR2FA3;
                if (Spread1 != null)
                {
                    Spread1.Advance -= EventHandler;
                    Spread1.ComboCloseUp -= EventHandler1;
                    Spread1.Leave -= EventHandler2;
                    Spread1.Enter -= EventHandler3;
                    Spread1.MouseDown -= EventHandler4;
                }

                _sprSchITR2FA3 = value;
                Spread1 = _sprSchITR2FA3;
                if (Spread1 != null)
                {
                    Spread1.Advance += EventHandler;
                    Spread1.ComboCloseUp += EventHandler1;
                    Spread1.Leave += EventHandler2;
                    Spread1.Enter += EventHandler3;
                    Spread1.MouseDown += EventHandler4;
                }
            }
        }

        /// <summary>
        /// Sheet view paired with sprSchITR2FA3; stored only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            get
            {
                return _sprSchITR2FA3_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA3_Sheet1 = value;
            }
        }

        /// <summary>
        /// Same five-event wiring as the FA4 and FA3 grids, bound to the sprSchITR2FA2_ methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            get
            {
                return _sprSchITR2FA2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // On a null assignment these delegates are only removed from the old grid and
                // attached nowhere.
                var EventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FA2_Advance);
                var EventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FA2_ComboCloseUp);
                var EventHandler2 = new System.EventHandler(sprSchITR2FA2_Leave);
                var EventHandler3 = new System.EventHandler(sprSchITR2FA2_Enter);
                var EventHandler4 = new System.Windows.Forms.MouseEventHandler(sprSchITR2FA2_MouseDown);
                FarPoint.Win.Spread.FpSpread Spread1 = _sprSchITR2FA2;
                if (Spread1 != null)
                {
                    Spread1.Advance -= EventHandler;
                    Spread1.ComboCloseUp -= EventHandler1;
                    Spread1.Leave -= EventHandler2;
                    Spread1.Enter -= EventHandler3;
                    Spread1.MouseDown -= EventHandler4;
                }

                _sprSchITR2FA2 = value;
                Spread1 = _sprSchITR2FA2;
                if (Spread1 != null)
                {
                    Spread1.Advance += EventHandler;
                    Spread1.ComboCloseUp += EventHandler1;
                    Spread1.Leave += EventHandler2;
                    Spread1.Enter += EventHandler3;
                    Spread1.MouseDown += EventHandler4;
                }
            }
        }

        /// <summary>
        /// Sheet view paired with sprSchITR2FA2; stored only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
        {
            get
            {
                return _sprSchITR2FA2_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA2_Sheet1 = value;
            }
        }

        /// <summary>
        /// Labels Label415 to Label417 use plain stores with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label415
        {
            get
            {
                return _Label415;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label415 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label416
        {
            get
            {
                return _Label416;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label416 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label417
        {
            get
            {
                return _Label417;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label417 = value;
            }
        }

        /// <summary>
        /// Combo box with a plain store. No SelectedIndexChanged or other handler is attached here,
        /// so a change of selection runs no code wired by this property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboBusinessTrustFlag
        {
            get
            {
                return _cboBusinessTrustFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboBusinessTrustFlag = value;
            }
        }
    }
}
