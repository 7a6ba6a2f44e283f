/*
 * Exposes the form's controls as properties whose setters keep event subscriptions attached to
 * whichever control is currently stored. Each setter that has handlers removes them from the old
 * control, stores the new reference, then adds them to the new one, so the handlers follow the
 * control through every reassignment, including a change to null. Several text boxes share one
 * TextChanged handler: five boxes use txtITRUAmtPayable_TextChanged, three use
 * txtAggTaxLiaRefundNotIssue_TextChanged, and the masked date box shares txtITRUAck_TextChanged
 * with txtITRUAck. The two spread grids each route Advance, Change and MouseDown to their own
 * three handlers. Label and plain-field properties only store and return the backing field.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Wraps the assessment-year combo box so its SelectedIndexChanged handler is always bound
        /// to the stored instance. Getters are plain reads, so code that reads this while the
        /// setter runs on another thread is not held back by the setter's lock.
        /// </summary>
        internal virtual ComboBox cboITRUAssyr
        {
            get
            {
                return _cboITRUAssyr;
            }

            // MethodImplOptions.Synchronized on an instance accessor locks on the form instance
            // for the whole setter, so two threads assigning at once cannot interleave the detach,
            // store and attach steps. The same attribute on every setter in this class means they
            // all share that one lock.
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is created on every call, but removal still works because
                // delegates compare equal when they have the same target and method.
                EventHandler obj = cboITRUAssyr_SelectedIndexChanged;
                if ((_cboITRUAssyr != null))
                {
                    // Detaching first matters when the same control is assigned twice: without it,
                    // assigning combo A twice would leave two subscriptions and the handler would
                    // run twice per selection change. With it, the sequence "-= then +=" leaves
                    // exactly one.
                    _cboITRUAssyr.SelectedIndexChanged -= obj;
                }

                // Assigning null stores null, skips the attach step, and leaves the previous combo
                // with no handler. Any later member access such as cboITRUAssyr.SelectedIndex
                // would then throw a NullReferenceException.
                _cboITRUAssyr = value;
                if ((_cboITRUAssyr != null))
                {
                    // Attaching only after the field is stored means the handler, if it reads
                    // cboITRUAssyr, sees the new control rather than the old one.
                    _cboITRUAssyr.SelectedIndexChanged += obj;
                }
            }
        }

        /// <summary>
        /// Label properties carry no handlers. The setter only swaps the stored reference and does
        /// not add or remove the label from any Controls collection.
        /// </summary>
        internal virtual Label Label557
        {
            get
            {
                return _Label557;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label557 = value;
            }
        }

        internal virtual Label Label558
        {
            get
            {
                return _Label558;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label558 = value;
            }
        }

        /// <summary>
        /// Unlike cboITRUAssyr, this combo has no SelectedIndexChanged wiring, so selection changes
        /// on it run no code through this property.
        /// </summary>
        internal virtual ComboBox cboITRUField139
        {
            get
            {
                return _cboITRUField139;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUField139 = value;
            }
        }

        internal virtual Label Label559
        {
            get
            {
                return _Label559;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label559 = value;
            }
        }

        /// <summary>
        /// Plain text box wrapper with no handler. Typing here triggers nothing in this class.
        /// </summary>
        internal virtual TextBox txtITRUAssesseeName
        {
            get
            {
                return _txtITRUAssesseeName;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAssesseeName = value;
            }
        }

        internal virtual Label Label560
        {
            get
            {
                return _Label560;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label560 = value;
            }
        }

        internal virtual Label Label561
        {
            get
            {
                return _Label561;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label561 = value;
            }
        }

        internal virtual Label Label562
        {
            get
            {
                return _Label562;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label562 = value;
            }
        }

        internal virtual Label Label563
        {
            get
            {
                return _Label563;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label563 = value;
            }
        }

        /// <summary>
        /// No handler is attached, so this combo's value is only picked up when other code reads
        /// it.
        /// </summary>
        internal virtual ComboBox cboITRUpdatingInc
        {
            get
            {
                return _cboITRUpdatingInc;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUpdatingInc = value;
            }
        }

        internal virtual Label Label564
        {
            get
            {
                return _Label564;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label564 = value;
            }
        }

        /// <summary>
        /// Plain wrapper, kept separate from cboITRUField139 even though the names are close.
        /// Neither combo has an event wired here.
        /// </summary>
        internal virtual ComboBox cboITRUfill139
        {
            get
            {
                return _cboITRUfill139;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUfill139 = value;
            }
        }

        internal virtual Label Label565
        {
            get
            {
                return _Label565;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label565 = value;
            }
        }

        internal virtual Label Label566
        {
            get
            {
                return _Label566;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label566 = value;
            }
        }

        /// <summary>
        /// Holds a plain reference only. Changes to this box's text raise no handler through this
        /// property.
        /// </summary>
        internal virtual TextBox txtITRUAdhaarId
        {
            get
            {
                return _txtITRUAdhaarId;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarId = value;
            }
        }

        internal virtual Label Label567
        {
            get
            {
                return _Label567;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label567 = value;
            }
        }

        internal virtual Label Label513
        {
            get
            {
                return _Label513;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label513 = value;
            }
        }

        /// <summary>
        /// Same plain pattern as txtITRUAdhaarId. Neither Adhaar box has a TextChanged subscription
        /// here.
        /// </summary>
        internal virtual TextBox txtITRUAdhaarNo
        {
            get
            {
                return _txtITRUAdhaarNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarNo = value;
            }
        }

        /// <summary>
        /// The masked date box is wired to txtITRUAck_TextChanged, the same method used by
        /// txtITRUAck. Editing either control runs that one method, with sender being a
        /// MaskedTextBox in one case and a TextBox in the other, so the handler cannot assume a
        /// single concrete sender type.
        /// </summary>
        internal virtual MaskedTextBox mskITRUDate
        {
            get
            {
                return _mskITRUDate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Both types derive from TextBoxBase, whose TextChanged uses the plain
                // EventHandler signature, which is why one method can serve both.
                EventHandler obj = txtITRUAck_TextChanged;
                if ((_mskITRUDate != null))
                {
                    _mskITRUDate.TextChanged -= obj;
                }

                _mskITRUDate = value;
                if ((_mskITRUDate != null))
                {
                    _mskITRUDate.TextChanged += obj;
                }
            }
        }
      
        /// <summary>
        /// The second subscriber to txtITRUAck_TextChanged. Reassigning either of the two
        /// properties rewires only that property's control and leaves the other's subscription
        /// untouched.
        /// </summary>
        internal virtual TextBox txtITRUAck
        {
            get
            {
                return _txtITRUAck;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtITRUAck_TextChanged;
                if ((_txtITRUAck != null))
                {
                    _txtITRUAck.TextChanged -= obj;
                }

                _txtITRUAck = value;
                if ((_txtITRUAck != null))
                {
                    _txtITRUAck.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Label wrapper; only stores the reference.
        /// </summary>
        internal virtual Label Label570
        {
            get
            {
                return _Label570;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label570 = value;
            }
        }

        internal virtual Label Label571
        {
            get
            {
                return _Label571;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label571 = value;
            }
        }

        internal virtual Label Label539
        {
            get
            {
                return _Label539;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label539 = value;
            }
        }

        /// <summary>
        /// Wraps the second payment grid and keeps three FarPoint Spread events bound to it.
        /// Advance, Change and MouseDown each go to handlers distinct from those of
        /// sprITRUTxPayment, so the two grids do not share event code.
        /// </summary>
        internal virtual FpSpread sprITRUTxPayment2
        {
            get
            {
                return _sprITRUTxPayment2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // All three delegates are built up front so that the same set is used for both the
                // removal and the attach blocks.
                AdvanceEventHandler obj = sprITRUTxPayment2_Advance;
                ChangeEventHandler changeEventHandler = sprITRUTxPayment2_Change;
                MouseEventHandler mouseEventHandler = sprITRUTxPayment2_MouseDown;
                if ((_sprITRUTxPayment2 != null))
                {
                    // All three are removed from the old grid before the field changes. A grid
                    // that is replaced stops raising into this form for every event, not just some
                    // of them.
                    _sprITRUTxPayment2.Advance -= obj;
                    _sprITRUTxPayment2.Change -= changeEventHandler;
                    _sprITRUTxPayment2.MouseDown -= mouseEventHandler;
                }

                _sprITRUTxPayment2 = value;
                if ((_sprITRUTxPayment2 != null))
                {
                    // All three are attached in the same order to the new grid. If value is null,
                    // none are attached and the old grid is already fully detached.
                    _sprITRUTxPayment2.Advance += obj;
                    _sprITRUTxPayment2.Change += changeEventHandler;
                    _sprITRUTxPayment2.MouseDown += mouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Stores the sheet view separately from the grid. This setter neither adds the sheet to
        /// sprITRUTxPayment2 nor checks that it belongs to it, so the grid and sheet references can
        /// refer to unrelated objects if assigned inconsistently.
        /// </summary>
        internal virtual SheetView sprITRUTxPayment2_Sheet1
        {
            get
            {
                return _sprITRUTxPayment2_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUTxPayment2_Sheet1 = value;
            }
        }

        /// <summary>
        /// Unlike txtITRU140B, this box has no TextChanged handler, so edits here raise nothing
        /// through this class.
        /// </summary>
        internal virtual TextBox txtITRU140B2
        {
            get
            {
                return _txtITRU140B2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRU140B2 = value;
            }
        }      

        /// <summary>
        /// Plain wrapper with no handler.
        /// </summary>
        internal virtual TextBox txtITRURelifamt
        {
            get
            {
                return _txtITRURelifamt;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRURelifamt = value;
            }
        }


        /// <summary>
        /// Label wrapper; only stores the reference.
        /// </summary>
        internal virtual Label Label540
        {
            get
            {
                return _Label540;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label540 = value;
            }
        }

        internal virtual Label Label574
        {
            get
            {
                return _Label574;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label574 = value;
            }
        }

        internal virtual Label Label575
        {
            get
            {
                return _Label575;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label575 = value;
            }
        }

        /// <summary>
        /// Wraps the first payment grid with the same detach, store, attach order as
        /// sprITRUTxPayment2. The three handlers here are the sprITRUTxPayment_ versions.
        /// </summary>
        internal virtual FpSpread sprITRUTxPayment
        {
            get
            {
                return _sprITRUTxPayment;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Delegates for Advance, Change and MouseDown. Removal matches them by target and
                // method, so a fresh instance per call is enough.
                AdvanceEventHandler obj = sprITRUTxPayment_Advance;
                ChangeEventHandler changeEventHandler = sprITRUTxPayment_Change;
                MouseEventHandler mouseEventHandler = sprITRUTxPayment_MouseDown;
                if ((_sprITRUTxPayment != null))
                {
                    // Removing from the outgoing grid before replacing it prevents handlers from
                    // staying live on a grid this form no longer holds.
                    _sprITRUTxPayment.Advance -= obj;
                    _sprITRUTxPayment.Change -= changeEventHandler;
                    _sprITRUTxPayment.MouseDown -= mouseEventHandler;
                }

                _sprITRUTxPayment = value;
                if ((_sprITRUTxPayment != null))
                {
                    // Re-subscribing the same control is idempotent because of the removal above:
                    // one Change event yields one handler call.
                    _sprITRUTxPayment.Advance += obj;
                    _sprITRUTxPayment.Change += changeEventHandler;
                    _sprITRUTxPayment.MouseDown += mouseEventHandler;
                }
            }
        }

        /// <summary>
        /// Sheet reference for the first grid. Like sprITRUTxPayment2_Sheet1, it is stored as
        /// given, with no link to the grid enforced here.
        /// </summary>
        internal virtual SheetView sprITRUTxPayment_Sheet1
        {
            get
            {
                return _sprITRUTxPayment_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUTxPayment_Sheet1 = value;
            }
        }

        /// <summary>
        /// Has its own TextChanged handler, unlike txtITRU140B2. Because TextChanged is raised for
        /// Text assignments in code as well as for typing, setting this box's Text anywhere also
        /// invokes txtITRU140B_TextChanged.
        /// </summary>
        internal virtual TextBox txtITRU140B
        {
            get
            {
                return _txtITRU140B;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is rebuilt on each assignment but is compared by method and target,
                // so the old subscription is found and removed.
                EventHandler obj = txtITRU140B_TextChanged;
                if ((_txtITRU140B != null))
                {
                    _txtITRU140B.TextChanged -= obj;
                }

                _txtITRU140B = value;
                if ((_txtITRU140B != null))
                {
                    _txtITRU140B.TextChanged += obj;
                }
            }
        }

        internal virtual Label Label576
        {
            get
            {
                return _Label576;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label576 = value;
            }
        }

        internal virtual Label Label577
        {
            get
            {
                return _Label577;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label577 = value;
            }
        }

        /// <summary>
        /// Wired to its own handler, txtITRUTax140B_TextChanged, separate from the txtITRU140B one.
        /// </summary>
        internal virtual TextBox txtITRUTax140B
        {
            get
            {
                return _txtITRUTax140B;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtITRUTax140B_TextChanged;
                if ((_txtITRUTax140B != null))
                {
                    _txtITRUTax140B.TextChanged -= obj;
                }

                _txtITRUTax140B = value;
                if ((_txtITRUTax140B != null))
                {
                    _txtITRUTax140B.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// First of five boxes sharing txtITRUAmtPayable_TextChanged (this one, RefundIssue,
        /// RefundClaimed, AmtPayableonLastValidRet and AmtPayable). A change in any of the five
        /// runs the same method, with sender identifying which box changed.
        /// </summary>
        internal virtual TextBox txtITRURegularSA
        {
            get
            {
                return _txtITRURegularSA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // If the shared handler sets the Text of one of these five boxes, that assignment
                // raises TextChanged again and re-enters the same method.
                EventHandler obj = txtITRUAmtPayable_TextChanged;
                if ((_txtITRURegularSA != null))
                {
                    _txtITRURegularSA.TextChanged -= obj;
                }

                _txtITRURegularSA = value;
                if ((_txtITRURegularSA != null))
                {
                    _txtITRURegularSA.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Shares txtAggTaxLiaRefundNotIssue_TextChanged with txtITRUAggTaxLiaRefundNotIssue and
        /// txtITRUAggTaxLiaRefundIssue, so a change here runs the same method as a change to either
        /// of those.
        /// </summary>
        internal virtual TextBox txtITRU234F
        {
            get
            {
                return _txtITRU234F;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtAggTaxLiaRefundNotIssue_TextChanged;
                if ((_txtITRU234F != null))
                {
                    _txtITRU234F.TextChanged -= obj;
                }

                _txtITRU234F = value;
                if ((_txtITRU234F != null))
                {
                    _txtITRU234F.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Second of the five subscribers to txtITRUAmtPayable_TextChanged. Replacing this box only
        /// moves its own subscription; the other four are unaffected.
        /// </summary>
        internal virtual TextBox txtITRURefundIssue
        {
            get
            {
                return _txtITRURefundIssue;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtITRUAmtPayable_TextChanged;
                if ((_txtITRURefundIssue != null))
                {
                    _txtITRURefundIssue.TextChanged -= obj;
                }

                _txtITRURefundIssue = value;
                if ((_txtITRURefundIssue != null))
                {
                    _txtITRURefundIssue.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Third subscriber to txtITRUAmtPayable_TextChanged, following the same detach-then-attach
        /// order.
        /// </summary>
        internal virtual TextBox txtITRURefundClaimed
        {
            get
            {
                return _txtITRURefundClaimed;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtITRUAmtPayable_TextChanged;
                if ((_txtITRURefundClaimed != null))
                {
                    _txtITRURefundClaimed.TextChanged -= obj;
                }

                _txtITRURefundClaimed = value;
                if ((_txtITRURefundClaimed != null))
                {
                    _txtITRURefundClaimed.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Fourth subscriber to txtITRUAmtPayable_TextChanged.
        /// </summary>
        internal virtual TextBox txtITRUAmtPayableonLastValidRet
        {
            get
            {
                return _txtITRUAmtPayableonLastValidRet;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtITRUAmtPayable_TextChanged;
                if ((_txtITRUAmtPayableonLastValidRet != null))
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged -= obj;
                }

                _txtITRUAmtPayableonLastValidRet = value;
                if ((_txtITRUAmtPayableonLastValidRet != null))
                {
                    _txtITRUAmtPayableonLastValidRet.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// The box whose name matches the shared handler is also one of its five sources. Setting
        /// its Text in code therefore runs txtITRUAmtPayable_TextChanged like any of the other
        /// four.
        /// </summary>
        internal virtual TextBox txtITRUAmtPayable
        {
            get
            {
                return _txtITRUAmtPayable;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // As with the other shared subscriptions, removal finds this box's own entry by
                // delegate equality.
                EventHandler obj = txtITRUAmtPayable_TextChanged;
                if ((_txtITRUAmtPayable != null))
                {
                    _txtITRUAmtPayable.TextChanged -= obj;
                }

                _txtITRUAmtPayable = value;
                if ((_txtITRUAmtPayable != null))
                {
                    _txtITRUAmtPayable.TextChanged += obj;
                }
            }
        }


        /// <summary>
        /// No handler is wired, so edits to this box do not reach the TextChanged methods used
        /// elsewhere in this class.
        /// </summary>
        internal virtual TextBox txtITRUTaxDue
        {
            get
            {
                return _txtITRUTaxDue;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUTaxDue = value;
            }
        }

        /// <summary>
        /// Plain wrapper with no handler; its text changes raise nothing through this class.
        /// </summary>
        internal virtual TextBox txtITRUNetAmtPayable
        {
            get
            {
                return _txtITRUNetAmtPayable;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUNetAmtPayable = value;
            }
        }

        /// <summary>
        /// Wired to its own txtITRUAddiTaxLia_TextChanged method and to no shared handler.
        /// </summary>
        internal virtual TextBox txtITRUAddiTaxLia
        {
            get
            {
                return _txtITRUAddiTaxLia;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The same detach-first order applies: one subscription per stored box, even after
                // repeated assignment of the same instance.
                EventHandler obj = txtITRUAddiTaxLia_TextChanged;
                if ((_txtITRUAddiTaxLia != null))
                {
                    _txtITRUAddiTaxLia.TextChanged -= obj;
                }

                _txtITRUAddiTaxLia = value;
                if ((_txtITRUAddiTaxLia != null))
                {
                    _txtITRUAddiTaxLia.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Second of the three subscribers to txtAggTaxLiaRefundNotIssue_TextChanged, together with
        /// txtITRU234F and txtITRUAggTaxLiaRefundIssue.
        /// </summary>
        internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundNotIssue;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The handler's name matches this box, but the method is also subscribed to two
                // other boxes, so sender is needed to tell which one changed.
                EventHandler obj = txtAggTaxLiaRefundNotIssue_TextChanged;
                if ((_txtITRUAggTaxLiaRefundNotIssue != null))
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged -= obj;
                }

                _txtITRUAggTaxLiaRefundNotIssue = value;
                if ((_txtITRUAggTaxLiaRefundNotIssue != null))
                {
                    _txtITRUAggTaxLiaRefundNotIssue.TextChanged += obj;
                }
            }
        }

        /// <summary>
        /// Third subscriber to txtAggTaxLiaRefundNotIssue_TextChanged, despite "Issue" rather than
        /// "NotIssue" in its own name.
        /// </summary>
        internal virtual TextBox txtITRUAggTaxLiaRefundIssue
        {
            get
            {
                return _txtITRUAggTaxLiaRefundIssue;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is detached from the old box and attached to the new one in that
                // order, so no box keeps a stale subscription.
                EventHandler obj = txtAggTaxLiaRefundNotIssue_TextChanged;
                if ((_txtITRUAggTaxLiaRefundIssue != null))
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged -= obj;
                }

                _txtITRUAggTaxLiaRefundIssue = value;
                if ((_txtITRUAggTaxLiaRefundIssue != null))
                {
                    _txtITRUAggTaxLiaRefundIssue.TextChanged += obj;
                }
            }
        }

        
        /// <summary>
        /// Label wrapper; only stores the reference.
        /// </summary>
        internal virtual Label Label579
        {
            get
            {
                return _Label579;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label579 = value;
            }
        }

        internal virtual Label Label580
        {
            get
            {
                return _Label580;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label580 = value;
            }
        }

        internal virtual Label Label581
        {
            get
            {
                return _Label581;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label581 = value;
            }
        }

        /// <summary>
        /// Label wrapper; no event wiring.
        /// </summary>
        internal virtual Label Label541
        {
            get
            {
                return _Label541;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label541 = value;
            }
        }

        /// <summary>
        /// No handler is attached, unlike txtITRUAmtPayableonLastValidRet, so changes here raise
        /// nothing through this class.
        /// </summary>
        internal virtual TextBox txtITRUtotInconLastValidRet
        {
            get
            {
                return _txtITRUtotInconLastValidRet;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUtotInconLastValidRet = value;
            }
        }

        internal virtual Label Label583
        {
            get
            {
                return _Label583;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label583 = value;
            }
        }

        /// <summary>
        /// Has its own txtITRUTotHead_TextChanged handler, shared with no other box in this class.
        /// </summary>
        internal virtual TextBox txtITRUTotHead
        {
            get
            {
                return _txtITRUTotHead;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                // Built fresh per assignment; removal still matches by method and target.
                EventHandler obj = txtITRUTotHead_TextChanged;
                if ((_txtITRUTotHead != null))
                {
                    _txtITRUTotHead.TextChanged -= obj;
                }

                _txtITRUTotHead = value;
                if ((_txtITRUTotHead != null))
                {
                    // Attached only when value is non-null, so assigning null leaves the box's
                    // handler detached and the property returning null.
                    _txtITRUTotHead.TextChanged += obj;
                }
            }
        }

        internal virtual Label Label584
        {
            get
            {
                return _Label584;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label584 = value;
            }
        }
        /// <summary>
        /// Last label wrapper; as with the others, the setter swaps the reference with no event
        /// wiring.
        /// </summary>
        internal virtual Label Label585
        {
            get
            {
                return _Label585;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label585 = value;
            }
        }
    }
}
