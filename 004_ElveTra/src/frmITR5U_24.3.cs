/*
 * Exposes the form's tax-computation controls as properties whose backing fields live in another
 * part of the partial class. Assigning a control is what connects its recalculation path: each
 * event-bearing setter builds a delegate to one of the form's handlers, detaches it from the
 * outgoing control, stores the new control, and attaches the delegate there. Many boxes share a
 * handler, so edits in any of them go to one method. For example, the four paid-tax boxes all feed
 * txtAdvTaxPaid_TextChanged. Every setter is marked Synchronized, so assignments on one form are
 * serialized on that form's instance lock, while getters read the field without locking.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        #region Tax Computation Controls
        /// <summary>
        /// The getter returns the backing field directly and takes no lock. The setter moves the
        /// TextChanged subscription to whichever box is being assigned.
        /// </summary>
        internal virtual TextBox txtNormalRateTax
        {
            get { return _txtNormalRateTax; }
            // Synchronized on an instance member locks the form object for the whole setter. The
            // detach, store and attach steps therefore cannot interleave with another setter
            // running on the same form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate over the same instance method compares equal to the one added
                // earlier, so this fresh object can remove the earlier subscription.
                EventHandler handler = new EventHandler(txtNormalRateTax_TextChanged);
                // The outgoing box is captured before the field is overwritten. Without the
                // detach, the replaced box would keep calling the handler whenever its text
                // changed.
                TextBox box = _txtNormalRateTax;
                // On the first assignment the field is still null, so there is nothing to detach.
                if (box != null)
                    box.TextChanged -= handler;
                // Assigning null leaves no box and no subscription. Assigning the same box again
                // removes and then re-adds the handler, so it still fires once per change rather
                // than twice.
                _txtNormalRateTax = value;
                // The stored field is re-read so the subscription goes onto exactly the control
                // the property now returns.
                box = _txtNormalRateTax;
                // This null guard lets a null assignment finish without attaching anything.
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// A plain setter with no event wiring: replacing this label only swaps the reference and
        /// triggers no handler.
        /// </summary>
        internal virtual Label Label95
        {
            get { return _Label95; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label95 = value; }
        }

        /// <summary>
        /// The surcharge box is the only subscriber in this group to txtSurcharge_TextChanged.
        /// </summary>
        internal virtual TextBox txtSurcharge
        {
            get { return _txtSurcharge; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Follows the same detach, store and attach sequence as the normal-rate box, with
                // its own handler.
                EventHandler handler = new EventHandler(txtSurcharge_TextChanged);
                TextBox box = _txtSurcharge;
                if (box != null)
                    box.TextChanged -= handler;
                _txtSurcharge = value;
                box = _txtSurcharge;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// Swaps the reference only; nothing is subscribed.
        /// </summary>
        internal virtual Label Label227
        {
            get { return _Label227; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label227 = value; }
        }

        internal virtual Label Label107
        {
            get { return _Label107; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label107 = value; }
        }

        internal virtual Label Label80
        {
            get { return _Label80; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label80 = value; }
        }

        internal virtual Label Label110
        {
            get { return _Label110; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label110 = value; }
        }

        /// <summary>
        /// The special-rate box reuses txtNormalRateTax_TextChanged, so an edit here runs the same
        /// method as an edit to the normal-rate box. That handler is reached from more than one
        /// sender.
        /// </summary>
        internal virtual TextBox txtSplRateTax
        {
            get { return _txtSplRateTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate targets the normal-rate handler rather than one named for this box;
                // removal still matches because the method and instance are the same.
                EventHandler handler = new EventHandler(txtNormalRateTax_TextChanged);
                TextBox box = _txtSplRateTax;
                if (box != null)
                    box.TextChanged -= handler;
                _txtSplRateTax = value;
                box = _txtSplRateTax;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The rebate box is the third subscriber to txtNormalRateTax_TextChanged, with the
        /// normal-rate and special-rate boxes.
        /// </summary>
        internal virtual TextBox txtRebate
        {
            get { return _txtRebate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtNormalRateTax_TextChanged);
                TextBox box = _txtRebate;
                if (box != null)
                    box.TextChanged -= handler;
                _txtRebate = value;
                box = _txtRebate;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// txtTaxPayableOnTotalIncome_TextChanged is shared with the cess box, so either edit
        /// drives the same method.
        /// </summary>
        internal virtual TextBox txtTaxPayableOnTotalIncome
        {
            get { return _txtTaxPayableOnTotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTaxPayableOnTotalIncome_TextChanged);
                TextBox box = _txtTaxPayableOnTotalIncome;
                if (box != null)
                    box.TextChanged -= handler;
                _txtTaxPayableOnTotalIncome = value;
                box = _txtTaxPayableOnTotalIncome;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The cess box subscribes the tax-payable-on-total-income handler rather than one of its
        /// own.
        /// </summary>
        internal virtual TextBox txtEduCess
        {
            get { return _txtEduCess; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTaxPayableOnTotalIncome_TextChanged);
                TextBox box = _txtEduCess;
                if (box != null)
                    box.TextChanged -= handler;
                _txtEduCess = value;
                box = _txtEduCess;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The gross tax liability box is wired to txtdeemedTax_TextChanged, and changes here are
        /// routed through that method.
        /// </summary>
        internal virtual TextBox txtGrossTaxLiability
        {
            get { return _txtGrossTaxLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtdeemedTax_TextChanged);
                TextBox box = _txtGrossTaxLiability;
                if (box != null)
                    box.TextChanged -= handler;
                _txtGrossTaxLiability = value;
                box = _txtGrossTaxLiability;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// A label whose setter stores the reference only.
        /// </summary>
        internal virtual Label Label274
        {
            get { return _Label274; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label274 = value; }
        }

        internal virtual Label Label275
        {
            get { return _Label275; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label275 = value; }
        }

        internal virtual Label Label276
        {
            get { return _Label276; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label276 = value; }
        }

        internal virtual Label Label81
        {
            get { return _Label81; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label81 = value; }
        }

        /// <summary>
        /// The TCS box is one of four boxes (TCS, self-assessment, TDS, advance tax) that subscribe
        /// txtAdvTaxPaid_TextChanged, so each of these edits reaches one shared method.
        /// </summary>
        internal virtual TextBox txtTCSPaid
        {
            get { return _txtTCSPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAdvTaxPaid_TextChanged);
                TextBox box = _txtTCSPaid;
                if (box != null)
                    box.TextChanged -= handler;
                _txtTCSPaid = value;
                box = _txtTCSPaid;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// Reference-only setter; no events.
        /// </summary>
        internal virtual Label Label162
        {
            get { return _Label162; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label162 = value; }
        }

        /// <summary>
        /// The refund box carries two subscriptions, and both are removed and re-added together so
        /// the pair stays matched on any replacement.
        /// </summary>
        internal virtual TextBox txtRefund
        {
            get { return _txtRefund; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Two separate delegates are built so each can be matched and removed on its own.
                EventHandler refundHandler = new EventHandler(txtRefund_TextChanged);
                EventHandler netTaxHandler = new EventHandler(txtNetTaxpay115TD_TextChanged);
                TextBox box = _txtRefund;
                if (box != null)
                {
                    // Both handlers are detached inside one null check, and the order of removal
                    // does not affect the result.
                    box.TextChanged -= refundHandler;
                    box.TextChanged -= netTaxHandler;
                }
                _txtRefund = value;
                box = _txtRefund;
                if (box != null)
                {
                    // Multicast delegates run in the order they were added, so on every edit
                    // txtRefund_TextChanged runs before txtNetTaxpay115TD_TextChanged. Swapping
                    // these two lines would reverse which handler runs first.
                    box.TextChanged += refundHandler;
                    box.TextChanged += netTaxHandler;
                }
            }
        }

        /// <summary>
        /// The tax payable box has its own handler, txtTaxPayable_TextChanged, which no other box
        /// in this group shares.
        /// </summary>
        internal virtual TextBox txtTaxPayable
        {
            get { return _txtTaxPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTaxPayable_TextChanged);
                TextBox box = _txtTaxPayable;
                if (box != null)
                    box.TextChanged -= handler;
                _txtTaxPayable = value;
                box = _txtTaxPayable;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The total taxes paid box shares txtAggregateLiability_TextChanged with the aggregate
        /// liability box, so either edit runs that method.
        /// </summary>
        internal virtual TextBox txtTotalTaxesPaid
        {
            get { return _txtTotalTaxesPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAggregateLiability_TextChanged);
                TextBox box = _txtTotalTaxesPaid;
                if (box != null)
                    box.TextChanged -= handler;
                _txtTotalTaxesPaid = value;
                box = _txtTotalTaxesPaid;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The self-assessment box is the second of the four subscribers to
        /// txtAdvTaxPaid_TextChanged.
        /// </summary>
        internal virtual TextBox txtSATaxPaid
        {
            get { return _txtSATaxPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAdvTaxPaid_TextChanged);
                TextBox box = _txtSATaxPaid;
                if (box != null)
                    box.TextChanged -= handler;
                _txtSATaxPaid = value;
                box = _txtSATaxPaid;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The TDS box is the third subscriber to the shared paid-tax handler.
        /// </summary>
        internal virtual TextBox txtTDSPaid
        {
            get { return _txtTDSPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAdvTaxPaid_TextChanged);
                TextBox box = _txtTDSPaid;
                if (box != null)
                    box.TextChanged -= handler;
                _txtTDSPaid = value;
                box = _txtTDSPaid;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The advance tax box is the subscriber whose name matches txtAdvTaxPaid_TextChanged.
        /// </summary>
        internal virtual TextBox txtAdvTaxPaid
        {
            get { return _txtAdvTaxPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAdvTaxPaid_TextChanged);
                TextBox box = _txtAdvTaxPaid;
                if (box != null)
                    box.TextChanged -= handler;
                _txtAdvTaxPaid = value;
                box = _txtAdvTaxPaid;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// Reference-only setter, as with the other labels in this group.
        /// </summary>
        internal virtual Label Label82
        {
            get { return _Label82; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label82 = value; }
        }

        internal virtual Label Label83
        {
            get { return _Label83; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label83 = value; }
        }

        internal virtual Label Label84
        {
            get { return _Label84; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label84 = value; }
        }

        internal virtual Label Label85
        {
            get { return _Label85; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label85 = value; }
        }

        internal virtual Label Label86
        {
            get { return _Label86; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label86 = value; }
        }

        internal virtual Label Label87
        {
            get { return _Label87; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label87 = value; }
        }

        internal virtual Label Label97
        {
            get { return _Label97; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label97 = value; }
        }

        internal virtual Label Label99
        {
            get { return _Label99; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label99 = value; }
        }

        internal virtual Label Label104
        {
            get { return _Label104; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label104 = value; }
        }

        internal virtual Label Label106
        {
            get { return _Label106; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label106 = value; }
        }

        /// <summary>
        /// The aggregate liability box is the second subscriber to
        /// txtAggregateLiability_TextChanged.
        /// </summary>
        internal virtual TextBox txtAggregateLiability
        {
            get { return _txtAggregateLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtAggregateLiability_TextChanged);
                TextBox box = _txtAggregateLiability;
                if (box != null)
                    box.TextChanged -= handler;
                _txtAggregateLiability = value;
                box = _txtAggregateLiability;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The total interest box shares txtNetTaxLiability_TextChanged with the net tax liability
        /// box.
        /// </summary>
        internal virtual TextBox txtTotalInterest
        {
            get { return _txtTotalInterest; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtNetTaxLiability_TextChanged);
                TextBox box = _txtTotalInterest;
                if (box != null)
                    box.TextChanged -= handler;
                _txtTotalInterest = value;
                box = _txtTotalInterest;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// Relief boxes 90 and 91 share txtRelief90_TextChanged.
        /// </summary>
        internal virtual TextBox txtRelief90
        {
            get { return _txtRelief90; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A delegate built here and one built in the txtRelief91 setter are equal, yet
                // each setter removes only from its own box, so the two subscriptions stay
                // independent.
                EventHandler handler = new EventHandler(txtRelief90_TextChanged);
                TextBox box = _txtRelief90;
                if (box != null)
                    box.TextChanged -= handler;
                _txtRelief90 = value;
                box = _txtRelief90;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The three interest boxes (234A, 234B, 234C) all subscribe txtInt234A_TextChanged, so a
        /// change in any of them runs that one method.
        /// </summary>
        internal virtual TextBox txtInt234C
        {
            get { return _txtInt234C; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtInt234A_TextChanged);
                TextBox box = _txtInt234C;
                if (box != null)
                    box.TextChanged -= handler;
                _txtInt234C = value;
                box = _txtInt234C;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// Relief box 91 reuses the relief-90 handler.
        /// </summary>
        internal virtual TextBox txtRelief91
        {
            get { return _txtRelief91; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtRelief90_TextChanged);
                TextBox box = _txtRelief91;
                if (box != null)
                    box.TextChanged -= handler;
                _txtRelief91 = value;
                box = _txtRelief91;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The 234B box is the second subscriber to the shared interest handler.
        /// </summary>
        internal virtual TextBox txtInt234B
        {
            get { return _txtInt234B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtInt234A_TextChanged);
                TextBox box = _txtInt234B;
                if (box != null)
                    box.TextChanged -= handler;
                _txtInt234B = value;
                box = _txtInt234B;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The 234A box is the third of the three subscribers to txtInt234A_TextChanged.
        /// </summary>
        internal virtual TextBox txtInt234A
        {
            get { return _txtInt234A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtInt234A_TextChanged);
                TextBox box = _txtInt234A;
                if (box != null)
                    box.TextChanged -= handler;
                _txtInt234A = value;
                box = _txtInt234A;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        /// <summary>
        /// The total relief box is wired to txtTaxPayable115JD_TextChanged, so relief edits go
        /// through that method.
        /// </summary>
        internal virtual TextBox txtTotalRelief
        {
            get { return _txtTotalRelief; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtTaxPayable115JD_TextChanged);
                TextBox box = _txtTotalRelief;
                if (box != null)
                    box.TextChanged -= handler;
                _txtTotalRelief = value;
                box = _txtTotalRelief;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        internal virtual Label Label111
        {
            get { return _Label111; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label111 = value; }
        }

        internal virtual Label Label89
        {
            get { return _Label89; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label89 = value; }
        }

        /// <summary>
        /// The net tax liability box shares its handler with the total interest box.
        /// </summary>
        internal virtual TextBox txtNetTaxLiability
        {
            get { return _txtNetTaxLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(txtNetTaxLiability_TextChanged);
                TextBox box = _txtNetTaxLiability;
                if (box != null)
                    box.TextChanged -= handler;
                _txtNetTaxLiability = value;
                box = _txtNetTaxLiability;
                if (box != null)
                    box.TextChanged += handler;
            }
        }

        internal virtual Label Label100
        {
            get { return _Label100; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label100 = value; }
        }

        internal virtual Label Label141
        {
            get { return _Label141; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label141 = value; }
        }

        internal virtual Label Label272
        {
            get { return _Label272; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label272 = value; }
        }

        internal virtual Label Label273
        {
            get { return _Label273; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label273 = value; }
        }

        internal virtual Label Label62
        {
            get { return _Label62; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label62 = value; }
        }

        /// <summary>
        /// The TRP amount box has a plain setter with no TextChanged subscription, so edits here
        /// trigger no handler from this group.
        /// </summary>
        internal virtual TextBox txtTRPAmount
        {
            get { return _txtTRPAmount; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTRPAmount = value; }
        }

        internal virtual Label Label63
        {
            get { return _Label63; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label63 = value; }
        }

        internal virtual Label Label135
        {
            get { return _Label135; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label135 = value; }
        }

        /// <summary>
        /// Like the TRP amount box, the name box stores the reference only and has no handler.
        /// </summary>
        internal virtual TextBox txtTRPName
        {
            get { return _txtTRPName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTRPName = value; }
        }

        /// <summary>
        /// The ID number box is also unwired; replacing it attaches nothing.
        /// </summary>
        internal virtual TextBox txtTRPIDNo
        {
            get { return _txtTRPIDNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTRPIDNo = value; }
        }

        internal virtual Label Label134
        {
            get { return _Label134; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label134 = value; }
        }

        internal virtual Label Label133
        {
            get { return _Label133; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label133 = value; }
        }

        internal virtual Label Label64
        {
            get { return _Label64; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label64 = value; }
        }

        /// <summary>
        /// This is the last label in the group and, like the others, has a reference-only setter.
        /// </summary>
        internal virtual Label Label102
        {
            get { return _Label102; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label102 = value; }
        }
        #endregion Tax Computation Controls
    }
}
