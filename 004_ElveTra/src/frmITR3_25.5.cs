/*
 * Exposes the form's tax-computation text boxes and their captions as properties over backing
 * fields. Each text box setter moves the control's TextChanged subscription from the old instance
 * to the new one. Whatever assigns a control here therefore wires the form's change handlers in
 * the same step, and replacing or clearing a control drops the old wiring. Several boxes feed one
 * shared handler: the TDS, TCS, self-assessment and advance tax boxes; the three relief boxes; the
 * three 234 interest boxes; and the normal-rate, special-rate and rebate boxes. Label properties
 * only store and return their control.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The getter reads the field without locking. Only the setter is marked Synchronized,
        /// which for an instance member locks on the form object itself. As a result, two
        /// assignments through any synchronized setter of the same form never run at the same time.
        /// </summary>
        internal virtual TextBox txtdeemedTax
        {
            get { return _txtdeemedTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The null check covers the first assignment, when no control has been stored yet,
                // and any assignment after the property was cleared. Without it the -= would throw
                // a NullReferenceException.
                if (_txtdeemedTax != null)
                {
                    // This is the last point where the old control is still reachable. Skipping
                    // the detach would leave the replaced box still calling
                    // txtdeemedTax_TextChanged whenever its text changes.
                    _txtdeemedTax.TextChanged -= txtdeemedTax_TextChanged;
                }
                _txtdeemedTax = value;
                // Assigning null stops here with no subscription, so clearing the property fully
                // unwires the handler. Assigning the same instance again runs -= then +=, which
                // leaves exactly one subscription rather than two.
                if (_txtdeemedTax != null)
                {
                    // From here on, every TextChanged raised by the new control runs the handler,
                    // including changes made in code by assigning Text, not just typing.
                    _txtdeemedTax.TextChanged += txtdeemedTax_TextChanged;
                }
            }
        }

        /// <summary>
        /// Labels carry no event wiring, so the setter is a plain store taken under the same
        /// instance lock as the text box setters.
        /// </summary>
        internal virtual Label Label83
        {
            get { return _Label83; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label83 = value; }
        }

        /// <summary>
        /// Bound to its own handler, txtdeemedEducation_TextChanged; no other property in this
        /// class subscribes it.
        /// </summary>
        internal virtual TextBox txtdeemedEducation
        {
            get { return _txtdeemedEducation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtdeemedEducation != null)
                {
                    // Removal must name exactly the delegate that was added. Removing a delegate
                    // that was never subscribed is a silent no-op, which would leave the old box
                    // attached.
                    _txtdeemedEducation.TextChanged -= txtdeemedEducation_TextChanged;
                }
                _txtdeemedEducation = value;
                if (_txtdeemedEducation != null)
                {
                    _txtdeemedEducation.TextChanged += txtdeemedEducation_TextChanged;
                }
            }
        }

        internal virtual Label Label84
        {
            get { return _Label84; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label84 = value; }
        }

        /// <summary>
        /// The capital D in txtDeemedSurcharge and in its handler differs from the neighbouring
        /// deemed boxes. Because C# is case-sensitive, any new binding or lookup must use this
        /// exact spelling.
        /// </summary>
        internal virtual TextBox txtDeemedSurcharge
        {
            get { return _txtDeemedSurcharge; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtDeemedSurcharge != null)
                {
                    _txtDeemedSurcharge.TextChanged -= txtDeemedSurcharge_TextChanged;
                }
                _txtDeemedSurcharge = value;
                if (_txtDeemedSurcharge != null)
                {
                    _txtDeemedSurcharge.TextChanged += txtDeemedSurcharge_TextChanged;
                }
            }
        }

        /// <summary>
        /// Bound to its own handler in the same detach-then-attach order as the other deemed boxes.
        /// </summary>
        internal virtual TextBox txtdeemedIncome
        {
            get { return _txtdeemedIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtdeemedIncome != null)
                {
                    _txtdeemedIncome.TextChanged -= txtdeemedIncome_TextChanged;
                }
                _txtdeemedIncome = value;
                if (_txtdeemedIncome != null)
                {
                    _txtdeemedIncome.TextChanged += txtdeemedIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// A plain label store with no events, like every Label property in this class.
        /// </summary>
        internal virtual Label Label254
        {
            get { return _Label254; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label254 = value; }
        }

        internal virtual Label Label85
        {
            get { return _Label85; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label85 = value; }
        }

        /// <summary>
        /// txtTCSPaid has no handler of its own: it subscribes txtAdvTaxPaid_TextChanged. That
        /// handler is shared with txtSATaxPaid, txtTDSPaid and txtAdvTaxPaid, so an edit in any of
        /// the four boxes runs the same code.
        /// </summary>
        internal virtual TextBox txtTCSPaid
        {
            get { return _txtTCSPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTCSPaid != null)
                {
                    // The -= names the shared handler, matching the += below, so replacing this
                    // box detaches only this box's subscription. The other three payment boxes
                    // keep theirs.
                    _txtTCSPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                }
                _txtTCSPaid = value;
                if (_txtTCSPaid != null)
                {
                    _txtTCSPaid.TextChanged += txtAdvTaxPaid_TextChanged;
                }
            }
        }

        internal virtual Label Label162
        {
            get { return _Label162; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label162 = value; }
        }

        /// <summary>
        /// txtNormalRateTax_TextChanged also serves txtSplRateTax and txtRebate, so a change in any
        /// of the three boxes runs it.
        /// </summary>
        internal virtual TextBox txtNormalRateTax
        {
            get { return _txtNormalRateTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged -= txtNormalRateTax_TextChanged;
                }
                _txtNormalRateTax = value;
                if (_txtNormalRateTax != null)
                {
                    _txtNormalRateTax.TextChanged += txtNormalRateTax_TextChanged;
                }
            }
        }

        internal virtual Label Label86
        {
            get { return _Label86; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label86 = value; }
        }

        /// <summary>
        /// txtSurcharge is bound to txtSurcharge25per_TextChanged. The handler name does not match
        /// the property name, so trace surcharge edits by the handler name.
        /// </summary>
        internal virtual TextBox txtSurcharge
        {
            get { return _txtSurcharge; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSurcharge != null)
                {
                    // Uses the same differently named handler as the += below. Changing one
                    // without the other would leave a stale or duplicate subscription.
                    _txtSurcharge.TextChanged -= txtSurcharge25per_TextChanged;
                }
                _txtSurcharge = value;
                if (_txtSurcharge != null)
                {
                    _txtSurcharge.TextChanged += txtSurcharge25per_TextChanged;
                }
            }
        }

        internal virtual Label Label87
        {
            get { return _Label87; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label87 = value; }
        }

        internal virtual Label Label227
        {
            get { return _Label227; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label227 = value; }
        }

        internal virtual Label Label88
        {
            get { return _Label88; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label88 = value; }
        }

        /// <summary>
        /// Bound to its own handler, txtTaxPybleOnRebate_TextChanged, with the spelling kept as it
        /// stands.
        /// </summary>
        internal virtual TextBox txtTaxPybleOnRebate
        {
            get { return _txtTaxPybleOnRebate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxPybleOnRebate != null)
                {
                    _txtTaxPybleOnRebate.TextChanged -= txtTaxPybleOnRebate_TextChanged;
                }
                _txtTaxPybleOnRebate = value;
                if (_txtTaxPybleOnRebate != null)
                {
                    _txtTaxPybleOnRebate.TextChanged += txtTaxPybleOnRebate_TextChanged;
                }
            }
        }

        internal virtual Label Label89
        {
            get { return _Label89; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label89 = value; }
        }

        /// <summary>
        /// txtRebate87A has a dedicated handler. By contrast, txtRebate further down shares the
        /// normal-rate handler, so the two rebate boxes react through different code.
        /// </summary>
        internal virtual TextBox txtRebate87A
        {
            get { return _txtRebate87A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRebate87A != null)
                {
                    _txtRebate87A.TextChanged -= txtRebate87A_TextChanged;
                }
                _txtRebate87A = value;
                if (_txtRebate87A != null)
                {
                    _txtRebate87A.TextChanged += txtRebate87A_TextChanged;
                }
            }
        }

        internal virtual Label Label90
        {
            get { return _Label90; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label90 = value; }
        }

        /// <summary>
        /// Bound to txtRefund_TextChanged, which no other box in this class shares.
        /// </summary>
        internal virtual TextBox txtRefund
        {
            get { return _txtRefund; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged -= txtRefund_TextChanged;
                }
                _txtRefund = value;
                if (_txtRefund != null)
                {
                    _txtRefund.TextChanged += txtRefund_TextChanged;
                }
            }
        }

        internal virtual Label Label226
        {
            get { return _Label226; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label226 = value; }
        }

        /// <summary>
        /// Bound to txtTaxPayable_TextChanged. This is a different handler from the one
        /// txtTaxPayableOnTotalIncome uses.
        /// </summary>
        internal virtual TextBox txtTaxPayable
        {
            get { return _txtTaxPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxPayable != null)
                {
                    _txtTaxPayable.TextChanged -= txtTaxPayable_TextChanged;
                }
                _txtTaxPayable = value;
                if (_txtTaxPayable != null)
                {
                    _txtTaxPayable.TextChanged += txtTaxPayable_TextChanged;
                }
            }
        }

        internal virtual Label Label91
        {
            get { return _Label91; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label91 = value; }
        }

        /// <summary>
        /// txtTotalTaxesPaid uses its own handler, separate from the one shared by the four
        /// individual payment boxes.
        /// </summary>
        internal virtual TextBox txtTotalTaxesPaid
        {
            get { return _txtTotalTaxesPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged -= txtTotalTaxesPaid_TextChanged;
                }
                _txtTotalTaxesPaid = value;
                if (_txtTotalTaxesPaid != null)
                {
                    _txtTotalTaxesPaid.TextChanged += txtTotalTaxesPaid_TextChanged;
                }
            }
        }

        internal virtual Label Label225
        {
            get { return _Label225; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label225 = value; }
        }

        /// <summary>
        /// Second box on the shared txtAdvTaxPaid_TextChanged handler. Replacing it detaches only
        /// this control, not the other three.
        /// </summary>
        internal virtual TextBox txtSATaxPaid
        {
            get { return _txtSATaxPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                }
                _txtSATaxPaid = value;
                if (_txtSATaxPaid != null)
                {
                    _txtSATaxPaid.TextChanged += txtAdvTaxPaid_TextChanged;
                }
            }
        }

        internal virtual Label Label92
        {
            get { return _Label92; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label92 = value; }
        }

        /// <summary>
        /// Third box on the shared txtAdvTaxPaid_TextChanged handler, wired the same way as
        /// txtTCSPaid and txtSATaxPaid.
        /// </summary>
        internal virtual TextBox txtTDSPaid
        {
            get { return _txtTDSPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                }
                _txtTDSPaid = value;
                if (_txtTDSPaid != null)
                {
                    _txtTDSPaid.TextChanged += txtAdvTaxPaid_TextChanged;
                }
            }
        }

        internal virtual Label Label93
        {
            get { return _Label93; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label93 = value; }
        }

        /// <summary>
        /// The box whose name the shared payment handler carries. Here the property and handler
        /// names match, unlike the other three boxes that reuse it.
        /// </summary>
        internal virtual TextBox txtAdvTaxPaid
        {
            get { return _txtAdvTaxPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged -= txtAdvTaxPaid_TextChanged;
                }
                _txtAdvTaxPaid = value;
                if (_txtAdvTaxPaid != null)
                {
                    _txtAdvTaxPaid.TextChanged += txtAdvTaxPaid_TextChanged;
                }
            }
        }

        internal virtual Label Label94
        {
            get { return _Label94; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label94 = value; }
        }

        /// <summary>
        /// Bound to txtAggregateLiability_TextChanged, which only this box subscribes in this
        /// class.
        /// </summary>
        internal virtual TextBox txtAggregateLiability
        {
            get { return _txtAggregateLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged -= txtAggregateLiability_TextChanged;
                }
                _txtAggregateLiability = value;
                if (_txtAggregateLiability != null)
                {
                    _txtAggregateLiability.TextChanged += txtAggregateLiability_TextChanged;
                }
            }
        }

        /// <summary>
        /// txtTotalInterest subscribes txtNetTaxLiability_TextChanged, not a handler named after
        /// itself. Edits to total interest therefore run the net liability handler.
        /// </summary>
        internal virtual TextBox txtTotalInterest
        {
            get { return _txtTotalInterest; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalInterest != null)
                {
                    // Detaches the same net liability handler that the += below attaches, so the
                    // mismatched name must be kept in both places.
                    _txtTotalInterest.TextChanged -= txtNetTaxLiability_TextChanged;
                }
                _txtTotalInterest = value;
                if (_txtTotalInterest != null)
                {
                    _txtTotalInterest.TextChanged += txtNetTaxLiability_TextChanged;
                }
            }
        }

        internal virtual Label Label95
        {
            get { return _Label95; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label95 = value; }
        }

        /// <summary>
        /// txtRelief89_TextChanged is shared with txtRelief90 and txtRelief91, so a change in any
        /// of the three relief boxes runs the same handler.
        /// </summary>
        internal virtual TextBox txtRelief89
        {
            get { return _txtRelief89; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged -= txtRelief89_TextChanged;
                }
                _txtRelief89 = value;
                if (_txtRelief89 != null)
                {
                    _txtRelief89.TextChanged += txtRelief89_TextChanged;
                }
            }
        }

        /// <summary>
        /// Second relief box on the shared txtRelief89_TextChanged handler.
        /// </summary>
        internal virtual TextBox txtRelief90
        {
            get { return _txtRelief90; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged -= txtRelief89_TextChanged;
                }
                _txtRelief90 = value;
                if (_txtRelief90 != null)
                {
                    _txtRelief90.TextChanged += txtRelief89_TextChanged;
                }
            }
        }

        /// <summary>
        /// txtInt234C subscribes txtInt234A_TextChanged, the same handler used by txtInt234B and
        /// txtInt234A. All three interest boxes react through one method.
        /// </summary>
        internal virtual TextBox txtInt234C
        {
            get { return _txtInt234C; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInt234C != null)
                {
                    _txtInt234C.TextChanged -= txtInt234A_TextChanged;
                }
                _txtInt234C = value;
                if (_txtInt234C != null)
                {
                    _txtInt234C.TextChanged += txtInt234A_TextChanged;
                }
            }
        }

        /// <summary>
        /// Third relief box on txtRelief89_TextChanged. It is detached and reattached independently
        /// of the other two.
        /// </summary>
        internal virtual TextBox txtRelief91
        {
            get { return _txtRelief91; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged -= txtRelief89_TextChanged;
                }
                _txtRelief91 = value;
                if (_txtRelief91 != null)
                {
                    _txtRelief91.TextChanged += txtRelief89_TextChanged;
                }
            }
        }

        /// <summary>
        /// Second interest box on the shared txtInt234A_TextChanged handler.
        /// </summary>
        internal virtual TextBox txtInt234B
        {
            get { return _txtInt234B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInt234B != null)
                {
                    _txtInt234B.TextChanged -= txtInt234A_TextChanged;
                }
                _txtInt234B = value;
                if (_txtInt234B != null)
                {
                    _txtInt234B.TextChanged += txtInt234A_TextChanged;
                }
            }
        }

        /// <summary>
        /// txtSplRateTax runs txtNormalRateTax_TextChanged, the handler shared with
        /// txtNormalRateTax and txtRebate.
        /// </summary>
        internal virtual TextBox txtSplRateTax
        {
            get { return _txtSplRateTax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged -= txtNormalRateTax_TextChanged;
                }
                _txtSplRateTax = value;
                if (_txtSplRateTax != null)
                {
                    _txtSplRateTax.TextChanged += txtNormalRateTax_TextChanged;
                }
            }
        }

        /// <summary>
        /// The box whose name the shared interest handler carries. Clearing this property unwires
        /// only this box; txtInt234B and txtInt234C stay subscribed.
        /// </summary>
        internal virtual TextBox txtInt234A
        {
            get { return _txtInt234A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInt234A != null)
                {
                    _txtInt234A.TextChanged -= txtInt234A_TextChanged;
                }
                _txtInt234A = value;
                if (_txtInt234A != null)
                {
                    _txtInt234A.TextChanged += txtInt234A_TextChanged;
                }
            }
        }

        /// <summary>
        /// A plain label store with no handler.
        /// </summary>
        internal virtual Label Label107
        {
            get { return _Label107; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label107 = value; }
        }

        /// <summary>
        /// txtRebate shares txtNormalRateTax_TextChanged with the two rate boxes. It is a separate
        /// control from txtRebate87A, which has its own handler.
        /// </summary>
        internal virtual TextBox txtRebate
        {
            get { return _txtRebate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRebate != null)
                {
                    _txtRebate.TextChanged -= txtNormalRateTax_TextChanged;
                }
                _txtRebate = value;
                if (_txtRebate != null)
                {
                    _txtRebate.TextChanged += txtNormalRateTax_TextChanged;
                }
            }
        }

        internal virtual Label Label106
        {
            get { return _Label106; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label106 = value; }
        }

        /// <summary>
        /// Bound to its own handler, txtTaxPayableOnTotalIncome_TextChanged.
        /// </summary>
        internal virtual TextBox txtTaxPayableOnTotalIncome
        {
            get { return _txtTaxPayableOnTotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTaxPayableOnTotalIncome != null)
                {
                    _txtTaxPayableOnTotalIncome.TextChanged -= txtTaxPayableOnTotalIncome_TextChanged;
                }
                _txtTaxPayableOnTotalIncome = value;
                if (_txtTaxPayableOnTotalIncome != null)
                {
                    _txtTaxPayableOnTotalIncome.TextChanged += txtTaxPayableOnTotalIncome_TextChanged;
                }
            }
        }

        internal virtual Label Label105
        {
            get { return _Label105; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label105 = value; }
        }

        /// <summary>
        /// Bound to txtEduCess_TextChanged, distinct from the handler of txtdeemedEducation.
        /// </summary>
        internal virtual TextBox txtEduCess
        {
            get { return _txtEduCess; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtEduCess != null)
                {
                    _txtEduCess.TextChanged -= txtEduCess_TextChanged;
                }
                _txtEduCess = value;
                if (_txtEduCess != null)
                {
                    _txtEduCess.TextChanged += txtEduCess_TextChanged;
                }
            }
        }

        internal virtual Label Label104
        {
            get { return _Label104; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label104 = value; }
        }

        /// <summary>
        /// Bound to txtGrossTaxLiability_TextChanged, which no other box here subscribes.
        /// </summary>
        internal virtual TextBox txtGrossTaxLiability
        {
            get { return _txtGrossTaxLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged -= txtGrossTaxLiability_TextChanged;
                }
                _txtGrossTaxLiability = value;
                if (_txtGrossTaxLiability != null)
                {
                    _txtGrossTaxLiability.TextChanged += txtGrossTaxLiability_TextChanged;
                }
            }
        }

        internal virtual Label Label103
        {
            get { return _Label103; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label103 = value; }
        }

        /// <summary>
        /// txtTotalRelief subscribes txtTaxPayable115JD_TextChanged rather than a handler named for
        /// relief. Edits to the total relief box therefore run that handler.
        /// </summary>
        internal virtual TextBox txtTotalRelief
        {
            get { return _txtTotalRelief; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalRelief != null)
                {
                    // Must stay the same handler as the += below. Otherwise replacing the box
                    // would leave the old control subscribed.
                    _txtTotalRelief.TextChanged -= txtTaxPayable115JD_TextChanged;
                }
                _txtTotalRelief = value;
                if (_txtTotalRelief != null)
                {
                    _txtTotalRelief.TextChanged += txtTaxPayable115JD_TextChanged;
                }
            }
        }

        internal virtual Label Label101
        {
            get { return _Label101; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label101 = value; }
        }

        /// <summary>
        /// The last label property: a plain store with no event wiring, under the same instance
        /// lock.
        /// </summary>
        internal virtual Label Label100
        {
            get { return _Label100; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label100 = value; }
        }
    }
}
