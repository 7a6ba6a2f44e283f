/*
 * Holds part of the frmITR5_26 form's controls as internal virtual properties over private backing
 * fields. The controls are text boxes for tax amounts, taxes paid, interest, relief, refund,
 * preparer and verification details, plus a date box and many labels. For text boxes that have a
 * handler, the setter moves the TextChanged subscription from the control being replaced to the
 * new one, so each control in a slot has one subscription at most. Several boxes share one
 * handler, so editing any of them runs the same routine. Labels and the remaining boxes only store
 * the reference. Every setter is synchronized on the form instance.
 */
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{    
    /// <summary>
    /// Provides the frmITR5_26
    /// </summary>
    public partial class frmITR5_26 : Form
    {        
        /// <summary>
        /// Method to provide txtRebate
        /// </summary>
        internal virtual TextBox txtRebate 
        {
            // Returns the backing field unchanged, so it reads null until a control has been
            // assigned through the setter.
            get 
            {
                return _txtRebate;
            }
            // Synchronized takes a lock on the form instance for the whole setter, so two
            // assignments to the same slot cannot interleave their detach and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Rebate edits run txtNormalRateTax_TextChanged. A newly built delegate can still
                // remove an earlier subscription because delegates compare equal when their target
                // and method match.
                EventHandler handler = new EventHandler(txtNormalRateTax_TextChanged);
                // The outgoing control is captured before the field is overwritten, because after
                // that nothing here still refers to it and it could not be unhooked.
                TextBox textBox = _txtRebate;
                // On the first assignment the field is null, so there is nothing to detach.
                if (!ReferenceEquals(textBox, null))
                {
                    // Detaching stops the replaced box from still triggering the handler. Removing
                    // a handler that was never added does nothing.
                    textBox.TextChanged -= handler;
                }
                // This write is the only place the slot changes. Writing _txtRebate directly would
                // skip both the detach and the attach.
                _txtRebate = value;
                textBox = _txtRebate;
                // If null was assigned, the slot ends up with no subscription at all.
                if (!ReferenceEquals(textBox, null))
                {
                    // Assigning the same box again first removes the handler and then adds it
                    // back, so it ends with one subscription. For example, assigning A and then B
                    // leaves A with zero and B with one.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtTaxPayableOnTotalIncome
        /// </summary>
        internal virtual TextBox txtTaxPayableOnTotalIncome 
        {
            // Plain read of the stored box. It does not touch the subscription.
            get 
            {
                return _txtTaxPayableOnTotalIncome;
            }
            // Locks the form instance so that concurrent replacement cannot leave two boxes hooked
            // to the same handler.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // This handler is shared with txtEduCess, so a change in either box runs the same
                // recalculation routine.
                EventHandler handler = new EventHandler(txtTaxPayableOnTotalIncome_TextChanged);
                // Keeps the old box so its subscription can be removed after the field moves on.
                TextBox textBox = _txtTaxPayableOnTotalIncome;
                // Skipped on the first assignment while the field is still null.
                if (!ReferenceEquals(textBox, null))
                {
                    // Unhooks the old box, which would otherwise keep calling
                    // txtTaxPayableOnTotalIncome_TextChanged.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box before it is subscribed, so the field already points at it
                // when it is hooked up.
                _txtTaxPayableOnTotalIncome = value;
                textBox = _txtTaxPayableOnTotalIncome;
                // A null assignment leaves this slot unsubscribed.
                if (!ReferenceEquals(textBox, null))
                {
                    // Exactly one subscription is added per assignment, which matches the single
                    // removal above.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtEduCess
        /// </summary>
        internal virtual TextBox txtEduCess 
        {
            // Returns the education-cess box as stored, or null before it is set.
            get 
            {
                return _txtEduCess;
            }
            // Runs under the instance lock, like the other setters here.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Cess edits reuse txtTaxPayableOnTotalIncome_TextChanged rather than a handler of
                // their own.
                EventHandler handler = new EventHandler(txtTaxPayableOnTotalIncome_TextChanged);
                // Keeps the outgoing cess box so its subscription can be removed.
                TextBox textBox = _txtEduCess;
                if (!ReferenceEquals(textBox, null))
                {
                    // Detaching here means a discarded cess box no longer runs the shared handler.
                    textBox.TextChanged -= handler;
                }
                // Swaps the slot to the incoming box.
                _txtEduCess = value;
                textBox = _txtEduCess;
                // A null value skips the attach step.
                if (!ReferenceEquals(textBox, null))
                {
                    // The new cess box now drives the same routine as the tax-payable box.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtGrossTaxLiability
        /// </summary>
        internal virtual TextBox txtGrossTaxLiability 
        {
            // Getter only reads the field.
            get 
            {
                return _txtGrossTaxLiability;
            }
            // The instance lock covers the unhook, store and rehook sequence.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Changes to the gross tax liability box run txtdeemedTax_TextChanged.
                EventHandler handler = new EventHandler(txtdeemedTax_TextChanged);
                // Keeps the old reference to unhook it.
                TextBox textBox = _txtGrossTaxLiability;
                if (!ReferenceEquals(textBox, null))
                {
                    // Drops the old box's link to txtdeemedTax_TextChanged.
                    textBox.TextChanged -= handler;
                }
                // Replaces the stored box.
                _txtGrossTaxLiability = value;
                textBox = _txtGrossTaxLiability;
                // Only a non-null new box is subscribed.
                if (!ReferenceEquals(textBox, null))
                {
                    // Leaves one subscription on the new box even when the same box is assigned
                    // again.
                    textBox.TextChanged += handler;
                }
            }
        }
               

        /// <summary>
        /// Method to provide Label274
        /// </summary>
        internal virtual Label Label274 
        {
            get 
            {
                // Label slots only hold a reference; no handler is involved.
                return _Label274;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // The setter just stores the label, so replacing it needs no event cleanup.
                _Label274 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label275
        /// </summary>
        internal virtual Label Label275 
        {
            get 
            {
                // Returns the stored label or null.
                return _Label275;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Stores the label; nothing else depends on this write.
                _Label275 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label276
        /// </summary>
        internal virtual Label Label276 
        {
            get 
            {
                // Plain read of the label field.
                return _Label276;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store; the lock is the only extra behaviour.
                _Label276 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label81
        /// </summary>
        internal virtual Label Label81 
        {
            get 
            {
                // Returns the stored label.
                return _Label81;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // No events are wired for this label.
                _Label81 = value;
            }
        }

        /// <summary>
        /// Method to provide txtTCSPaid
        /// </summary>
        internal virtual TextBox txtTCSPaid 
        {
            get 
            {
                // Reads the TCS-paid box.
                return _txtTCSPaid;
            }
            // Locked on the form instance like every setter in the class.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // TCS, self-assessment, TDS and advance-tax boxes all subscribe
                // txtAdvTaxPaid_TextChanged, so an edit to any one of the four runs the same
                // routine.
                EventHandler handler = new EventHandler(txtAdvTaxPaid_TextChanged);
                // Captures the current TCS box before it is replaced.
                TextBox textBox = _txtTCSPaid;
                if (!ReferenceEquals(textBox, null))
                {
                    // Unhooks the old TCS box from the shared taxes-paid handler.
                    textBox.TextChanged -= handler;
                }
                // Points the slot at the new TCS box.
                _txtTCSPaid = value;
                textBox = _txtTCSPaid;
                // A null value leaves this slot without a subscription.
                if (!ReferenceEquals(textBox, null))
                {
                    // The new box joins the other payment boxes on the shared handler.
                    textBox.TextChanged += handler;
                }
            }
        }
                

        /// <summary>
        /// Method to provide Label162
        /// </summary>
        internal virtual Label Label162 
        {
            get 
            {
                // Returns the label reference.
                return _Label162;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Stores the label with no side effects.
                _Label162 = value;
            }
        }

        /// <summary>
        /// Method to provide txtRefund
        /// </summary>
        internal virtual TextBox txtRefund 
        {
            get 
            {
                // Reads the refund box.
                return _txtRefund;
            }
            // The lock keeps both handlers' removal and addition together as one step.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // The refund box carries two handlers, the only slot here with more than one.
                EventHandler handler = new EventHandler(txtRefund_TextChanged);
                // The second handler, txtNetTaxpay115TD_TextChanged, also listens to refund edits.
                EventHandler handler1 = new EventHandler(txtNetTaxpay115TD_TextChanged);
                // Keeps the old refund box so both handlers can be removed from it.
                TextBox textBox = _txtRefund;
                if (!ReferenceEquals(textBox, null))
                {
                    textBox.TextChanged -= handler;
                    // Both handlers are removed so the replaced box triggers neither of them.
                    textBox.TextChanged -= handler1;
                }
                // Stores the new refund box.
                _txtRefund = value;
                textBox = _txtRefund;
                // Nothing is attached when null is assigned.
                if (!ReferenceEquals(textBox, null))
                {
                    // Order matters: a multicast event calls handlers in the order they were
                    // added, so txtRefund_TextChanged runs first.
                    textBox.TextChanged += handler;
                    // txtNetTaxpay115TD_TextChanged therefore sees any effects of the first
                    // handler.
                    textBox.TextChanged += handler1;
                }
            }
        }

        /// <summary>
        /// Method to provide txtTaxPayable
        /// </summary>
        internal virtual TextBox txtTaxPayable 
        {
            get 
            {
                // Returns the tax-payable box.
                return _txtTaxPayable;
            }
            // Serializes replacement on the form instance.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // This box has a handler of its own, txtTaxPayable_TextChanged.
                EventHandler handler = new EventHandler(txtTaxPayable_TextChanged);
                // Keeps the outgoing box.
                TextBox textBox = _txtTaxPayable;
                if (!ReferenceEquals(textBox, null))
                {
                    // Detaches the old box from txtTaxPayable_TextChanged.
                    textBox.TextChanged -= handler;
                }
                // Swaps in the new box.
                _txtTaxPayable = value;
                textBox = _txtTaxPayable;
                // Subscribes only when the new value is not null.
                if (!ReferenceEquals(textBox, null))
                {
                    // One subscription per assignment keeps the handler from running twice for a
                    // single edit.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtTotalTaxesPaid
        /// </summary>
        internal virtual TextBox txtTotalTaxesPaid 
        {
            get 
            {
                // Reads the total-taxes-paid box.
                return _txtTotalTaxesPaid;
            }
            // Uses the same instance lock as the other setters.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Total taxes paid shares txtAggregateLiability_TextChanged with
                // txtAggregateLiability, so both boxes feed one routine.
                EventHandler handler = new EventHandler(txtAggregateLiability_TextChanged);
                // Keeps the old box to unhook it.
                TextBox textBox = _txtTotalTaxesPaid;
                if (!ReferenceEquals(textBox, null))
                {
                    // Removes the old subscription.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box.
                _txtTotalTaxesPaid = value;
                textBox = _txtTotalTaxesPaid;
                // A null assignment ends with no subscription.
                if (!ReferenceEquals(textBox, null))
                {
                    // Hooks the new box to the shared aggregate handler.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtSATaxPaid
        /// </summary>
        internal virtual TextBox txtSATaxPaid 
        {
            get 
            {
                // Reads the self-assessment tax box.
                return _txtSATaxPaid;
            }
            // The instance lock applies here too.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Another input to the shared txtAdvTaxPaid_TextChanged handler.
                EventHandler handler = new EventHandler(txtAdvTaxPaid_TextChanged);
                // Keeps the old box before replacing it.
                TextBox textBox = _txtSATaxPaid;
                if (!ReferenceEquals(textBox, null))
                {
                    // Unhooks the old self-assessment box.
                    textBox.TextChanged -= handler;
                }
                // Replaces the slot's box.
                _txtSATaxPaid = value;
                textBox = _txtSATaxPaid;
                // Skips the attach step for null.
                if (!ReferenceEquals(textBox, null))
                {
                    // Adds the new box to the shared payment handler.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtTDSPaid
        /// </summary>
        internal virtual TextBox txtTDSPaid 
        {
            get 
            {
                // Reads the TDS box.
                return _txtTDSPaid;
            }
            // Locked on the form instance.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // TDS edits also go to txtAdvTaxPaid_TextChanged.
                EventHandler handler = new EventHandler(txtAdvTaxPaid_TextChanged);
                // Captures the old TDS box.
                TextBox textBox = _txtTDSPaid;
                if (!ReferenceEquals(textBox, null))
                {
                    // Detaches the old TDS box.
                    textBox.TextChanged -= handler;
                }
                // Stores the new TDS box.
                _txtTDSPaid = value;
                textBox = _txtTDSPaid;
                // Guards against subscribing on null.
                if (!ReferenceEquals(textBox, null))
                {
                    // Leaves one subscription on the new TDS box.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtAdvTaxPaid
        /// </summary>
        internal virtual TextBox txtAdvTaxPaid 
        {
            get 
            {
                // Reads the advance-tax box.
                return _txtAdvTaxPaid;
            }
            // Locked like the other setters.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // The handler this box is named after, also shared by the TCS, TDS and
                // self-assessment boxes.
                EventHandler handler = new EventHandler(txtAdvTaxPaid_TextChanged);
                // Keeps the old advance-tax box.
                TextBox textBox = _txtAdvTaxPaid;
                if (!ReferenceEquals(textBox, null))
                {
                    // Removes the old box's subscription.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box.
                _txtAdvTaxPaid = value;
                textBox = _txtAdvTaxPaid;
                // A null value gets no subscription.
                if (!ReferenceEquals(textBox, null))
                {
                    // Attaches the new advance-tax box.
                    textBox.TextChanged += handler;
                }
            }
        }
                

        /// <summary>
        /// Method to provide Label82
        /// </summary>
        internal virtual Label Label82 
        {
            get 
            {
                // Label slot; read only returns the field.
                return _Label82;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label82 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label83
        /// </summary>
        internal virtual Label Label83 
        {
            get 
            {
                // Returns the label.
                return _Label83;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Stores the label without wiring.
                _Label83 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label84
        /// </summary>
        internal virtual Label Label84 
        {
            get 
            {
                // Returns the label reference.
                return _Label84;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain assignment.
                _Label84 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label85
        /// </summary>
        internal virtual Label Label85 
        {
            get 
            {
                // Returns the stored label.
                return _Label85;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // No handler, so no cleanup on replacement.
                _Label85 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label86
        /// </summary>
        internal virtual Label Label86 
        {
            get 
            {
                // Plain read.
                return _Label86;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store under the lock.
                _Label86 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label87
        /// </summary>
        internal virtual Label Label87 
        {
            get 
            {
                // Returns the label.
                return _Label87;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Stores the label.
                _Label87 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label97
        /// </summary>
        internal virtual Label Label97 
        {
            get 
            {
                // Plain read.
                return _Label97;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label97 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label99
        /// </summary>
        internal virtual Label Label99 
        {
            get 
            {
                // Returns the label.
                return _Label99;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Stores the label.
                _Label99 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label104
        /// </summary>
        internal virtual Label Label104 
        {
            get 
            {
                // Plain read of the label.
                return _Label104;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label104 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label106
        /// </summary>
        internal virtual Label Label106 
        {
            get 
            {
                // Returns the label.
                return _Label106;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Stores the label; no events involved.
                _Label106 = value;
            }
        }

        /// <summary>
        /// Method to provide txtAggregateLiability
        /// </summary>
        internal virtual TextBox txtAggregateLiability 
        {
            get 
            {
                // Reads the aggregate-liability box.
                return _txtAggregateLiability;
            }
            // Under the instance lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Same handler as txtTotalTaxesPaid, so either box's edit reruns it.
                EventHandler handler = new EventHandler(txtAggregateLiability_TextChanged);
                // Keeps the outgoing box.
                TextBox textBox = _txtAggregateLiability;
                if (!ReferenceEquals(textBox, null))
                {
                    // Unhooks the old aggregate box.
                    textBox.TextChanged -= handler;
                }
                // Stores the new one.
                _txtAggregateLiability = value;
                textBox = _txtAggregateLiability;
                // Null leaves the slot unsubscribed.
                if (!ReferenceEquals(textBox, null))
                {
                    // Hooks the new box.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtTotalInterest
        /// </summary>
        internal virtual TextBox txtTotalInterest 
        {
            get 
            {
                // Reads the total-interest box.
                return _txtTotalInterest;
            }
            // Locked on the form instance.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Interest edits run txtNetTaxLiability_TextChanged, the same handler as the
                // net-liability box.
                EventHandler handler = new EventHandler(txtNetTaxLiability_TextChanged);
                // Keeps the old interest box.
                TextBox textBox = _txtTotalInterest;
                if (!ReferenceEquals(textBox, null))
                {
                    // Detaches the old box from the net-liability handler.
                    textBox.TextChanged -= handler;
                }
                // Replaces the stored box.
                _txtTotalInterest = value;
                textBox = _txtTotalInterest;
                // Skips null.
                if (!ReferenceEquals(textBox, null))
                {
                    // Attaches the new interest box.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtRelief90
        /// </summary>
        internal virtual TextBox txtRelief90 
        {
            get 
            {
                // Reads the first relief box.
                return _txtRelief90;
            }
            // Instance lock as elsewhere.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // txtRelief90 and txtRelief91 share this handler.
                EventHandler handler = new EventHandler(txtRelief90_TextChanged);
                // Keeps the outgoing relief box.
                TextBox textBox = _txtRelief90;
                if (!ReferenceEquals(textBox, null))
                {
                    // Unhooks it.
                    textBox.TextChanged -= handler;
                }
                // Stores the new relief box.
                _txtRelief90 = value;
                textBox = _txtRelief90;
                // Null gets no subscription.
                if (!ReferenceEquals(textBox, null))
                {
                    // Hooks the new box to the shared relief handler.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtInt234C
        /// </summary>
        internal virtual TextBox txtInt234C 
        {
            get 
            {
                // Reads the 234C interest box.
                return _txtInt234C;
            }
            // Locked on the form instance.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // The three interest boxes, 234A, 234B and 234C, all subscribe
                // txtInt234A_TextChanged.
                EventHandler handler = new EventHandler(txtInt234A_TextChanged);
                // Keeps the old box.
                TextBox textBox = _txtInt234C;
                if (!ReferenceEquals(textBox, null))
                {
                    // Removes the old subscription.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box.
                _txtInt234C = value;
                textBox = _txtInt234C;
                // A null value is not subscribed.
                if (!ReferenceEquals(textBox, null))
                {
                    // Joins the shared interest handler.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtRelief91
        /// </summary>
        internal virtual TextBox txtRelief91 
        {
            get 
            {
                // Reads the second relief box.
                return _txtRelief91;
            }
            // Same locking as the other setters.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Uses txtRelief90_TextChanged, shared with the first relief box.
                EventHandler handler = new EventHandler(txtRelief90_TextChanged);
                // Keeps the old box.
                TextBox textBox = _txtRelief91;
                if (!ReferenceEquals(textBox, null))
                {
                    // Unhooks it.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box.
                _txtRelief91 = value;
                textBox = _txtRelief91;
                // Skipped for null.
                if (!ReferenceEquals(textBox, null))
                {
                    // Attaches the new box.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtInt234B
        /// </summary>
        internal virtual TextBox txtInt234B 
        {
            get 
            {
                // Reads the 234B box.
                return _txtInt234B;
            }
            // Instance lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Shares txtInt234A_TextChanged with the 234A and 234C boxes.
                EventHandler handler = new EventHandler(txtInt234A_TextChanged);
                // Keeps the old box.
                TextBox textBox = _txtInt234B;
                if (!ReferenceEquals(textBox, null))
                {
                    // Detaches it.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box.
                _txtInt234B = value;
                textBox = _txtInt234B;
                // Null check before attaching.
                if (!ReferenceEquals(textBox, null))
                {
                    // Attaches the new box.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtInt234A
        /// </summary>
        internal virtual TextBox txtInt234A 
        {
            get 
            {
                // Reads the 234A box.
                return _txtInt234A;
            }
            // Instance lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // The handler named after this box, also used by 234B and 234C.
                EventHandler handler = new EventHandler(txtInt234A_TextChanged);
                // Keeps the old box.
                TextBox textBox = _txtInt234A;
                if (!ReferenceEquals(textBox, null))
                {
                    // Detaches it.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box.
                _txtInt234A = value;
                textBox = _txtInt234A;
                // Null is left unsubscribed.
                if (!ReferenceEquals(textBox, null))
                {
                    // Attaches the new box.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtTotalRelief
        /// </summary>
        internal virtual TextBox txtTotalRelief 
        {
            get 
            {
                // Reads the total-relief box.
                return _txtTotalRelief;
            }
            // Instance lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Total-relief edits run txtTaxPayable115JD_TextChanged.
                EventHandler handler = new EventHandler(txtTaxPayable115JD_TextChanged);
                // Keeps the old box.
                TextBox textBox = _txtTotalRelief;
                if (!ReferenceEquals(textBox, null))
                {
                    // Removes its subscription.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box.
                _txtTotalRelief = value;
                textBox = _txtTotalRelief;
                // Null check.
                if (!ReferenceEquals(textBox, null))
                {
                    // Attaches the new box.
                    textBox.TextChanged += handler;
                }
            }
        }
                

        /// <summary>
        /// Method to provide Label111
        /// </summary>
        internal virtual Label Label111 
        {
            get 
            {
                // Returns the label.
                return _Label111;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label111 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label89
        /// </summary>
        internal virtual Label Label89 
        {
            get 
            {
                // Returns the label.
                return _Label89;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label89 = value;
            }
        }

        /// <summary>
        /// Method to provide txtNetTaxLiability
        /// </summary>
        internal virtual TextBox txtNetTaxLiability 
        {
            get 
            {
                // Reads the net-tax-liability box.
                return _txtNetTaxLiability;
            }
            // Instance lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Shared with txtTotalInterest, so either box reruns this handler.
                EventHandler handler = new EventHandler(txtNetTaxLiability_TextChanged);
                // Keeps the old box.
                TextBox textBox = _txtNetTaxLiability;
                if (!ReferenceEquals(textBox, null))
                {
                    // Detaches it.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box.
                _txtNetTaxLiability = value;
                textBox = _txtNetTaxLiability;
                // Null check.
                if (!ReferenceEquals(textBox, null))
                {
                    // Attaches the new box.
                    textBox.TextChanged += handler;
                }
            }
        }
                

        /// <summary>
        /// Method to provide Label100
        /// </summary>
        internal virtual Label Label100 
        {
            get 
            {
                // Returns the label.
                return _Label100;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label100 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label141
        /// </summary>
        internal virtual Label Label141 
        {
            get 
            {
                // Returns the label.
                return _Label141;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label141 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label272
        /// </summary>
        internal virtual Label Label272 
        {
            get 
            {
                // Returns the label.
                return _Label272;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label272 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label273
        /// </summary>
        internal virtual Label Label273 
        {
            get 
            {
                // Returns the label.
                return _Label273;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label273 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label62
        /// </summary>
        internal virtual Label Label62 
        {
            get 
            {
                // Returns the label.
                return _Label62;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label62 = value;
            }
        }

        /// <summary>
        /// Method to provide txtTRPAmount
        /// </summary>
        internal virtual TextBox txtTRPAmount 
        {
            get 
            {
                // Reads the TRP amount box. It has no TextChanged wiring here, so edits to it
                // trigger nothing automatically.
                return _txtTRPAmount;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store with no handler to move.
                _txtTRPAmount = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label63
        /// </summary>
        internal virtual Label Label63 
        {
            get 
            {
                // Returns the label.
                return _Label63;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label63 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label135
        /// </summary>
        internal virtual Label Label135 
        {
            get 
            {
                // Returns the label.
                return _Label135;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label135 = value;
            }
        }

        /// <summary>
        /// Method to provide txtTRPName
        /// </summary>
        internal virtual TextBox txtTRPName 
        {
            get 
            {
                // Reads the TRP name box. It has no handler, unlike the amount boxes.
                return _txtTRPName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _txtTRPName = value;
            }
        }

        /// <summary>
        /// Method to provide txtTRPIDNo
        /// </summary>
        internal virtual TextBox txtTRPIDNo 
        {
            get 
            {
                // Reads the TRP identifier box.
                return _txtTRPIDNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store with no event wiring.
                _txtTRPIDNo = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label134
        /// </summary>
        internal virtual Label Label134 
        {
            get 
            {
                // Returns the label.
                return _Label134;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label134 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label133
        /// </summary>
        internal virtual Label Label133 
        {
            get 
            {
                // Returns the label.
                return _Label133;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label133 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label64
        /// </summary>
        internal virtual Label Label64 
        {
            get 
            {
                // Returns the label.
                return _Label64;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label64 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label102
        /// </summary>
        internal virtual Label Label102 
        {
            get 
            {
                // Returns the label.
                return _Label102;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label102 = value;
            }
        }

        /// <summary>
        /// Method to provide mskFormDate
        /// </summary>
        internal virtual MaskedTextBox mskFormDate 
        {
            get 
            {
                // Reads the masked date box. No handler is attached, so its text is only read when
                // other code asks for it.
                return _mskFormDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store for the masked box.
                _mskFormDate = value;
            }
        }

        /// <summary>
        /// Method to provide txtVerificationPAN
        /// </summary>
        internal virtual TextBox txtVerificationPAN 
        {
            get 
            {
                // Reads the verification PAN box.
                return _txtVerificationPAN;
            }
            // Instance lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // The verification PAN box is the only box in the verification group with a
                // handler, txtVerificationPAN_TextChanged.
                EventHandler handler = new EventHandler(txtVerificationPAN_TextChanged);
                // Keeps the old box.
                TextBox textBox = _txtVerificationPAN;
                if (!ReferenceEquals(textBox, null))
                {
                    // Detaches it.
                    textBox.TextChanged -= handler;
                }
                // Stores the new box.
                _txtVerificationPAN = value;
                textBox = _txtVerificationPAN;
                // Null check.
                if (!ReferenceEquals(textBox, null))
                {
                    // Attaches the new box so PAN edits run its handler.
                    textBox.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Method to provide txtFatherName
        /// </summary>
        internal virtual TextBox txtFatherName 
        {
            get 
            {
                // Reads the father-name box; no handler is wired.
                return _txtFatherName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _txtFatherName = value;
            }
        }

        /// <summary>
        /// Method to provide txtFullName
        /// </summary>
        internal virtual TextBox txtFullName 
        {
            get 
            {
                // Reads the full-name box; no handler is wired.
                return _txtFullName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _txtFullName = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label129
        /// </summary>
        internal virtual Label Label129 
        {
            get 
            {
                // Returns the label.
                return _Label129;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label129 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label136
        /// </summary>
        internal virtual Label Label136 
        {
            get 
            {
                // Returns the label.
                return _Label136;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label136 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label205
        /// </summary>
        internal virtual Label Label205 
        {
            get 
            {
                // Returns the label.
                return _Label205;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label205 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label137
        /// </summary>
        internal virtual Label Label137 
        {
            get 
            {
                // Returns the label.
                return _Label137;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store.
                _Label137 = value;
            }
        }
                

        /// <summary>
        /// Method to provide Label206
        /// </summary>
        internal virtual Label Label206 
        {
            get 
            {
                // Returns the label.
                return _Label206;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set 
            {
                // Plain store under the instance lock, like every other setter in the class.
                _Label206 = value;
            }
        }
    }
}
