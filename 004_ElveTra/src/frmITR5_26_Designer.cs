/*
 * Exposes the controls of a Windows Forms form as properties over private backing fields, so that
 * replacing a control also moves this form's event handlers onto the new one. Properties for
 * labels and spreadsheet sheet views only store the reference. Properties for text boxes and
 * spread controls first unhook the form's handlers from the control being replaced, store the new
 * control, then hook the same handlers onto it. Many text boxes share one TextChanged handler, so
 * an edit in any box of a group runs that group's handler. Every setter is marked Synchronized,
 * while every getter reads its field without taking a lock.
 */
namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Holds a sheet view reference with no events attached. Setting it only records the object
        /// here and does not tie it to any spread control.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return _sprLTCGLand_Sheet1;
            }
            // On an instance member, MethodImplOptions.Synchronized locks the form instance for
            // the whole setter, so two assignments on the same form cannot interleave their unhook
            // and hook steps. The getter above takes no lock, so a read that overlaps a write may
            // return either the old or the new object.
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGLand_Sheet1 = value;
            }
        }

        /// <summary>
        /// One of five text boxes whose TextChanged is routed to txtDividendsIncome_TextChanged.
        /// The others are txtTot562x, txtDividendsIncome, txtInterestIncome and txtRentalIncome, so
        /// an edit in any of them runs that one handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSOthers
        {
            get
            {
                return _txtOSOthers;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The current control is read into a local before the field is overwritten so the
                // handler can be removed from it. Without this step the replaced box would keep
                // calling into this form after it is swapped out, and it would keep the form
                // reachable through its event list.
                var withEventsField__txtOSOthers = _txtOSOthers;
                // On the first assignment the field is still null. The "is object" test is false
                // for null, so nothing is unhooked and no exception is thrown.
                if (withEventsField__txtOSOthers is object)
                {
                    withEventsField__txtOSOthers.TextChanged -= txtDividendsIncome_TextChanged;
                }

                _txtOSOthers = value;
                // Assigning null unhooks the old box and leaves the field null with no new
                // subscription. Assigning the same instance again removes its one subscription and
                // then adds it back, so it still ends with exactly one.
                if (_txtOSOthers is object)
                {
                    _txtOSOthers.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// Plain store with no handlers to move, so swapping this label changes nothing but the
        /// reference.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label150
        {
            get
            {
                return _Label150;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label150 = value;
            }
        }

        /// <summary>
        /// Unlike most boxes here, this one is wired to a handler named after itself,
        /// txtOtherGrossIncome_TextChanged. No other property in this class subscribes to that
        /// handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOtherGrossIncome
        {
            get
            {
                return _txtOtherGrossIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Follows the same pattern as the other text boxes: capture the old control,
                // unhook it, store the new one, then hook it if it is not null.
                var withEventsField__txtOtherGrossIncome = _txtOtherGrossIncome;
                if (withEventsField__txtOtherGrossIncome is object)
                {
                    withEventsField__txtOtherGrossIncome.TextChanged -= txtOtherGrossIncome_TextChanged;
                }

                _txtOtherGrossIncome = value;
                if (_txtOtherGrossIncome is object)
                {
                    _txtOtherGrossIncome.TextChanged += txtOtherGrossIncome_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label175
        {
            get
            {
                return _Label175;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Labels carry no events in this class, so their setters are single assignments
                // under the same lock as the rest.
                _Label175 = value;
            }
        }

        /// <summary>
        /// Spread control whose Change, Advance and MouseDown events all go to handlers named after
        /// sprOSOther. All three are moved together on each assignment, so the form never listens
        /// to an old spread and a new one at the same time.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
        {
            get
            {
                return _sprOSOther;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprOSOther = _sprOSOther;
                if (withEventsField__sprOSOther is object)
                {
                    // The three events are removed from the outgoing spread in the same order they
                    // are added below. If a new event is wired here, it must be added to both
                    // blocks, or the replaced spread will keep raising it into this form.
                    withEventsField__sprOSOther.Change -= sprOSOther_Change;
                    withEventsField__sprOSOther.Advance -= sprOSOther_Advance;
                    withEventsField__sprOSOther.MouseDown -= sprOSOther_MouseDown;
                }

                _sprOSOther = value;
                if (_sprOSOther is object)
                {
                    _sprOSOther.Change += sprOSOther_Change;
                    _sprOSOther.Advance += sprOSOther_Advance;
                    _sprOSOther.MouseDown += sprOSOther_MouseDown;
                }
            }
        }

        /// <summary>
        /// This sheet view is a separate field from sprOSOther. Assigning a new spread does not
        /// update this property, and assigning a new sheet does not update the spread, so code that
        /// replaces one must also set the other.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
        {
            get
            {
                return _sprOSOther_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSOther_Sheet1 = value;
            }
        }

        /// <summary>
        /// First of five boxes routed to txtOSaggrtvaluewithoutcons562x_TextChanged. The group is
        /// txtanyotherpropinadeqcons562x, txtanyotherpropwithoutcons562x,
        /// txtimmovpropinadeqcons562x, txtimmovpropwithoutcons562x and
        /// txtOSaggrtvaluewithoutcons562x, so editing any of them runs that one handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
        {
            get
            {
                return _txtanyotherpropinadeqcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtanyotherpropinadeqcons562x = _txtanyotherpropinadeqcons562x;
                if (withEventsField__txtanyotherpropinadeqcons562x is object)
                {
                    // The method removed here must be the same one added below. Delegate removal
                    // matches on method and target, so a different name would leave the old box
                    // subscribed.
                    withEventsField__txtanyotherpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }

                _txtanyotherpropinadeqcons562x = value;
                if (_txtanyotherpropinadeqcons562x is object)
                {
                    _txtanyotherpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        /// <summary>
        /// Second member of the 562x group. It shares the handler, so a change to this box cannot
        /// be told apart from a change to the other four by which method runs, only by the sender
        /// argument.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
        {
            get
            {
                return _txtanyotherpropwithoutcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtanyotherpropwithoutcons562x = _txtanyotherpropwithoutcons562x;
                if (withEventsField__txtanyotherpropwithoutcons562x is object)
                {
                    // Unhooks only this box from the shared handler. The other members of the
                    // group keep their subscriptions, because each property manages the event list
                    // of its own control.
                    withEventsField__txtanyotherpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }

                _txtanyotherpropwithoutcons562x = value;
                if (_txtanyotherpropwithoutcons562x is object)
                {
                    _txtanyotherpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        /// <summary>
        /// Third member of the 562x group, wired the same way as the two above.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
        {
            get
            {
                return _txtimmovpropinadeqcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtimmovpropinadeqcons562x = _txtimmovpropinadeqcons562x;
                if (withEventsField__txtimmovpropinadeqcons562x is object)
                {
                    withEventsField__txtimmovpropinadeqcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }

                _txtimmovpropinadeqcons562x = value;
                if (_txtimmovpropinadeqcons562x is object)
                {
                    _txtimmovpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
        {
            get
            {
                return _txtimmovpropwithoutcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtimmovpropwithoutcons562x = _txtimmovpropwithoutcons562x;
                if (withEventsField__txtimmovpropwithoutcons562x is object)
                {
                    withEventsField__txtimmovpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                    withEventsField__txtimmovpropwithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }

                _txtimmovpropwithoutcons562x = value;
                if (_txtimmovpropwithoutcons562x is object)
                {
                    _txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                    _txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        /// <summary>
        /// The box this group's handler is named after is also subscribed to it, so editing this
        /// box runs the same method as editing any of the four boxes above.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
        {
            get
            {
                return _txtOSaggrtvaluewithoutcons562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOSaggrtvaluewithoutcons562x = _txtOSaggrtvaluewithoutcons562x;
                if (withEventsField__txtOSaggrtvaluewithoutcons562x is object)
                {
                    withEventsField__txtOSaggrtvaluewithoutcons562x.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
                }

                _txtOSaggrtvaluewithoutcons562x = value;
                if (_txtOSaggrtvaluewithoutcons562x is object)
                {
                    _txtOSaggrtvaluewithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
                }
            }
        }

        /// <summary>
        /// Label67 through Label145 below are plain reference holders like the other labels.
        /// Reading one before the designer setup has assigned it returns null.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label67
        {
            get
            {
                return _Label67;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label101
        {
            get
            {
                return _Label101;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label101 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label138
        {
            get
            {
                return _Label138;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label144
        {
            get
            {
                return _Label144;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label144 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label145
        {
            get
            {
                return _Label145;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label145 = value;
            }
        }

        /// <summary>
        /// Although named like the 562x group, this box is routed to txtDividendsIncome_TextChanged
        /// and not to txtOSaggrtvaluewithoutcons562x_TextChanged. Editing it therefore runs the
        /// dividends group's handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTot562x
        {
            get
            {
                return _txtTot562x;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTot562x = _txtTot562x;
                if (withEventsField__txtTot562x is object)
                {
                    withEventsField__txtTot562x.TextChanged -= txtDividendsIncome_TextChanged;
                }

                _txtTot562x = value;
                if (_txtTot562x is object)
                {
                    _txtTot562x.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label146
        {
            get
            {
                return _Label146;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label146 = value;
            }
        }

        /// <summary>
        /// First of five boxes routed to txtOSbnksaving_TextChanged. The others are
        /// txtOSotherinterest, txtOSTaxRefund, txtOSTermDeposit and txtOSbnksaving.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSPassInc
        {
            get
            {
                return _txtOSPassInc;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOSPassInc = _txtOSPassInc;
                if (withEventsField__txtOSPassInc is object)
                {
                    // Removing a handler that was never added is a no-op for .NET events. The
                    // detach therefore cannot fail even if the old box was subscribed some other
                    // way.
                    withEventsField__txtOSPassInc.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSPassInc = value;
                if (_txtOSPassInc is object)
                {
                    _txtOSPassInc.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label147
        {
            get
            {
                return _Label147;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label147 = value;
            }
        }

        /// <summary>
        /// Member of the txtOSbnksaving_TextChanged group. It has the same swap behaviour as
        /// txtOSPassInc.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSotherinterest
        {
            get
            {
                return _txtOSotherinterest;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOSotherinterest = _txtOSotherinterest;
                if (withEventsField__txtOSotherinterest is object)
                {
                    withEventsField__txtOSotherinterest.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSotherinterest = value;
                if (_txtOSotherinterest is object)
                {
                    _txtOSotherinterest.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        /// <summary>
        /// Member of the txtOSbnksaving_TextChanged group. Replacing this box moves only its own
        /// subscription.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSTaxRefund
        {
            get
            {
                return _txtOSTaxRefund;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOSTaxRefund = _txtOSTaxRefund;
                if (withEventsField__txtOSTaxRefund is object)
                {
                    withEventsField__txtOSTaxRefund.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSTaxRefund = value;
                if (_txtOSTaxRefund is object)
                {
                    _txtOSTaxRefund.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        /// <summary>
        /// Member of the txtOSbnksaving_TextChanged group, wired identically to the three above.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSTermDeposit
        {
            get
            {
                return _txtOSTermDeposit;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOSTermDeposit = _txtOSTermDeposit;
                if (withEventsField__txtOSTermDeposit is object)
                {
                    withEventsField__txtOSTermDeposit.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSTermDeposit = value;
                if (_txtOSTermDeposit is object)
                {
                    _txtOSTermDeposit.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        /// <summary>
        /// The box that names the group's handler is itself one of the five subscribers.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSbnksaving
        {
            get
            {
                return _txtOSbnksaving;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOSbnksaving = _txtOSbnksaving;
                if (withEventsField__txtOSbnksaving is object)
                {
                    withEventsField__txtOSbnksaving.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSbnksaving = value;
                if (_txtOSbnksaving is object)
                {
                    _txtOSbnksaving.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label148
        {
            get
            {
                return _Label148;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label148 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label149
        {
            get
            {
                return _Label149;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label149 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label151
        {
            get
            {
                return _Label151;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label151 = value;
            }
        }

        /// <summary>
        /// The box that names the dividends group's handler. It is subscribed to that handler like
        /// the four other members.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtDividendsIncome
        {
            get
            {
                return _txtDividendsIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtDividendsIncome = _txtDividendsIncome;
                if (withEventsField__txtDividendsIncome is object)
                {
                    withEventsField__txtDividendsIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }

                _txtDividendsIncome = value;
                if (_txtDividendsIncome is object)
                {
                    _txtDividendsIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label152
        {
            get
            {
                return _Label152;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label152 = value;
            }
        }

        /// <summary>
        /// Member of the txtDividendsIncome_TextChanged group. An edit here runs the same handler
        /// as an edit to dividends or rental income.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtInterestIncome
        {
            get
            {
                return _txtInterestIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtInterestIncome = _txtInterestIncome;
                if (withEventsField__txtInterestIncome is object)
                {
                    withEventsField__txtInterestIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }

                _txtInterestIncome = value;
                if (_txtInterestIncome is object)
                {
                    _txtInterestIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// Last of the five dividends-group boxes in this class.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtRentalIncome
        {
            get
            {
                return _txtRentalIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtRentalIncome = _txtRentalIncome;
                if (withEventsField__txtRentalIncome is object)
                {
                    withEventsField__txtRentalIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }

                _txtRentalIncome = value;
                if (_txtRentalIncome is object)
                {
                    _txtRentalIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label153
        {
            get
            {
                return _Label153;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label153 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label154
        {
            get
            {
                return _Label154;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label154 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label156
        {
            get
            {
                return _Label156;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label156 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label157
        {
            get
            {
                return _Label157;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label157 = value;
            }
        }

        /// <summary>
        /// One of two boxes routed to txtWinningFromLotteries_TextChanged, the other being
        /// txtOSTot115BBE. No property in this class is named txtWinningFromLotteries, so the
        /// handler name does not match any control stored here.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome
        {
            get
            {
                return _txtOS_SI_PassIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOS_SI_PassIncome = _txtOS_SI_PassIncome;
                if (withEventsField__txtOS_SI_PassIncome is object)
                {
                    // Same unhook-before-overwrite step. Without it, a replaced box would still
                    // run the lottery handler on every text change.
                    withEventsField__txtOS_SI_PassIncome.TextChanged -= txtWinningFromLotteries_TextChanged;
                }

                _txtOS_SI_PassIncome = value;
                if (_txtOS_SI_PassIncome is object)
                {
                    _txtOS_SI_PassIncome.TextChanged += txtWinningFromLotteries_TextChanged;
                }
            }
        }

        /// <summary>
        /// One of six boxes routed to txtOS68_TextChanged, together with txtOS68, txtOS69,
        /// txtOS69A, txtOS69B and txtOS69C.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69D
        {
            get
            {
                return _txtOS69D;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOS69D = _txtOS69D;
                if (withEventsField__txtOS69D is object)
                {
                    withEventsField__txtOS69D.TextChanged -= txtOS68_TextChanged;
                }

                _txtOS69D = value;
                if (_txtOS69D is object)
                {
                    _txtOS69D.TextChanged += txtOS68_TextChanged;
                }
            }
        }

        /// <summary>
        /// Routed to txtIncomeFrmOthSrc_TextChanged. It is the only property in this class using
        /// that handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSTotSI
        {
            get
            {
                return _txtOSTotSI;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOSTotSI = _txtOSTotSI;
                if (withEventsField__txtOSTotSI is object)
                {
                    withEventsField__txtOSTotSI.TextChanged -= txtIncomeFrmOthSrc_TextChanged;
                }

                _txtOSTotSI = value;
                if (_txtOSTotSI is object)
                {
                    _txtOSTotSI.TextChanged += txtIncomeFrmOthSrc_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOS68
        {
            get
            {
                return _txtOS68;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOS68 = _txtOS68;
                if (withEventsField__txtOS68 is object)
                {
                    withEventsField__txtOS68.TextChanged -= txtOS68_TextChanged;
                    withEventsField__txtOS68.TextChanged -= txtOS68_TextChanged;
                }

                _txtOS68 = value;
                if (_txtOS68 is object)
                {
                    _txtOS68.TextChanged += txtOS68_TextChanged;
                    _txtOS68.TextChanged += txtOS68_TextChanged;
                }
            }
        }

        /// <summary>
        /// Member of the txtOS68_TextChanged group, with one subscription added per assignment.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69
        {
            get
            {
                return _txtOS69;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOS69 = _txtOS69;
                if (withEventsField__txtOS69 is object)
                {
                    withEventsField__txtOS69.TextChanged -= txtOS68_TextChanged;
                }

                _txtOS69 = value;
                if (_txtOS69 is object)
                {
                    _txtOS69.TextChanged += txtOS68_TextChanged;
                }
            }
        }

        /// <summary>
        /// Member of the txtOS68_TextChanged group. Replacing it leaves the other five boxes'
        /// subscriptions untouched.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69A
        {
            get
            {
                return _txtOS69A;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOS69A = _txtOS69A;
                if (withEventsField__txtOS69A is object)
                {
                    withEventsField__txtOS69A.TextChanged -= txtOS68_TextChanged;
                }

                _txtOS69A = value;
                if (_txtOS69A is object)
                {
                    _txtOS69A.TextChanged += txtOS68_TextChanged;
                }
            }
        }

        /// <summary>
        /// Member of the txtOS68_TextChanged group, wired the same way as txtOS69A.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69B
        {
            get
            {
                return _txtOS69B;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOS69B = _txtOS69B;
                if (withEventsField__txtOS69B is object)
                {
                    withEventsField__txtOS69B.TextChanged -= txtOS68_TextChanged;
                }

                _txtOS69B = value;
                if (_txtOS69B is object)
                {
                    _txtOS69B.TextChanged += txtOS68_TextChanged;
                }
            }
        }

        /// <summary>
        /// Member of the txtOS68_TextChanged group, with the same single detach and attach.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOS69C
        {
            get
            {
                return _txtOS69C;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOS69C = _txtOS69C;
                if (withEventsField__txtOS69C is object)
                {
                    withEventsField__txtOS69C.TextChanged -= txtOS68_TextChanged;
                }

                _txtOS69C = value;
                if (_txtOS69C is object)
                {
                    _txtOS69C.TextChanged += txtOS68_TextChanged;
                }
            }
        }

        /// <summary>
        /// Second box routed to txtWinningFromLotteries_TextChanged, alongside txtOS_SI_PassIncome.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSTot115BBE
        {
            get
            {
                return _txtOSTot115BBE;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtOSTot115BBE = _txtOSTot115BBE;
                if (withEventsField__txtOSTot115BBE is object)
                {
                    withEventsField__txtOSTot115BBE.TextChanged -= txtWinningFromLotteries_TextChanged;
                }

                _txtOSTot115BBE = value;
                if (_txtOSTot115BBE is object)
                {
                    _txtOSTot115BBE.TextChanged += txtWinningFromLotteries_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label158
        {
            get
            {
                return _Label158;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label158 = value;
            }
        }

        /// <summary>
        /// A second spread control wired like sprOSOther, but to its own sprOSSI_Change,
        /// sprOSSI_Advance and sprOSSI_MouseDown handlers. Events from this spread and from
        /// sprOSOther therefore never reach each other's methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
        {
            get
            {
                return _sprOSSI;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprOSSI = _sprOSSI;
                if (withEventsField__sprOSSI is object)
                {
                    // All three handlers come off the old spread before the field changes, so a
                    // spread being replaced stops raising events into the form before the new one
                    // starts.
                    withEventsField__sprOSSI.Change -= sprOSSI_Change;
                    withEventsField__sprOSSI.Advance -= sprOSSI_Advance;
                    withEventsField__sprOSSI.MouseDown -= sprOSSI_MouseDown;
                }

                _sprOSSI = value;
                if (_sprOSSI is object)
                {
                    _sprOSSI.Change += sprOSSI_Change;
                    _sprOSSI.Advance += sprOSSI_Advance;
                    _sprOSSI.MouseDown += sprOSSI_MouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet view paired by name with sprOSSI but stored separately. Setting either property
        /// leaves the other as it was.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
        {
            get
            {
                return _sprOSSI_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSSI_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label232
        {
            get
            {
                return _Label232;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label232 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label233
        {
            get
            {
                return _Label233;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label233 = value;
            }
        }

        /// <summary>
        /// Label232 through Label234 follow the plain label pattern: a synchronized store with no
        /// events to move.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label234
        {
            get
            {
                return _Label234;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label234 = value;
            }
        }
    }
}
