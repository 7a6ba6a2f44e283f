/*
 * Exposes the form's controls through wrapper properties, each backed by a field that holds the
 * actual control instance. Setters for labels and other plain controls only store the new
 * reference. Setters for text boxes and spreadsheet grids that raise events work in three steps:
 * detach the form's handlers from the control the field currently holds, store the new control,
 * then attach the same handlers to it. Reassigning a control therefore moves its event wiring with
 * it, and the replaced control stops calling into the form. Every setter is marked Synchronized,
 * so assignments on one form instance run one at a time under a lock on that instance, while
 * getters read their field without locking.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Plain accessor with no event wiring. Assigning a new masked box only swaps the
        /// reference, so no handler is added to the new instance and none is removed from the old
        /// one.
        /// </summary>
        internal virtual MaskedTextBox mskFormDate
        {
            get
            {
                // Getters carry no lock. A read that races a setter on another thread sees either
                // the old or the new field value, never a partly assigned one, because a reference
                // assignment is atomic.
                return _mskFormDate;
            }

            // Synchronized on an instance member locks this form object for the whole setter body.
            // It is the same lock that every other setter in this class takes, so two setters
            // never interleave.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskFormDate = value;
            }
        }
        internal virtual TextBox txtVerificationPAN
        {
            get
            {
                return _txtVerificationPAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built fresh on each call. Removal below still matches the one
                // added on an earlier assignment, because C# delegates compare equal when they
                // wrap the same method on the same target.
                EventHandler value2 = txtVerificationPAN_TextChanged;
                var textBox = _txtVerificationPAN;
                // On the first assignment the field is still null, so nothing is detached. This
                // guard lets the initial setup and a later swap share one code path without a null
                // dereference.
                if (textBox != null)
                {
                    // Detaching before the field is overwritten is what stops a replaced box from
                    // still calling txtVerificationPAN_TextChanged when its text changes after it
                    // has been swapped out.
                    textBox.TextChanged -= value2;
                }

                // If value is the box already held, the remove above and the add below cancel out,
                // leaving one subscription rather than two.
                _txtVerificationPAN = value;
                // Reading the field back, rather than using value directly, attaches the handler
                // to whatever the field now holds. Assigning null therefore leaves the property
                // with no subscription at all.
                textBox = _txtVerificationPAN;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        /// <summary>
        /// No handler is wired through this setter. Like txtFullName below, replacing this box only
        /// changes which instance the field points at.
        /// </summary>
        internal virtual TextBox txtFatherName
        {
            get
            {
                return _txtFatherName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFatherName = value;
            }
        }
        internal virtual TextBox txtFullName
        {
            get
            {
                return _txtFullName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFullName = value;
            }
        }
        /// <summary>
        /// The label accessors from here on hold only a reference. Replacing a label has no effect
        /// beyond the field, since no events are moved.
        /// </summary>
        internal virtual Label Label129
        {
            get
            {
                return _Label129;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label129 = value;
            }
        }
        internal virtual Label Label136
        {
            get
            {
                return _Label136;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }
        internal virtual Label Label205
        {
            get
            {
                return _Label205;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label205 = value;
            }
        }
        internal virtual Label Label137
        {
            get
            {
                return _Label137;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }
        internal virtual Label Label206
        {
            get
            {
                return _Label206;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label206 = value;
            }
        }
        internal virtual TextBox txtArrearRent25B
        {
            get
            {
                return _txtArrearRent25B;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Follows the same detach-then-attach order for txtArrearRent25B_TextChanged.
                // Reversing the order would remove the handler from the new box and leave it
                // attached to the old one.
                EventHandler value2 = txtArrearRent25B_TextChanged;
                var textBox = _txtArrearRent25B;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                // Between the removal above and the add below, the handler is wired to neither
                // box. Because the setter holds the form's lock, no other synchronized setter can
                // observe that gap.
                _txtArrearRent25B = value;
                textBox = _txtArrearRent25B;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtHPTotal
        {
            get
            {
                return _txtHPTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // For txtHPTotal, assigning the same box twice in a row still leaves exactly one
                // subscription, because the handler is taken off before it is put back.
                EventHandler value2 = txtHPTotal_TextChanged;
                var textBox = _txtHPTotal;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtHPTotal = value;
                textBox = _txtHPTotal;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual Label Label179
        {
            get
            {
                return _Label179;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label179 = value;
            }
        }
        internal virtual Label Label167
        {
            get
            {
                return _Label167;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label167 = value;
            }
        }
        internal virtual Label Label168
        {
            get
            {
                return _Label168;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label168 = value;
            }
        }
        internal virtual TextBox txtTotalLTCG
        {
            get
            {
                return _txtTotalLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // For txtTotalLTCG, a null value detaches txtTotalLTCG_TextChanged from the old
                // box and attaches nothing, since the null check below skips the add.
                EventHandler value2 = txtTotalLTCG_TextChanged;
                var textBox = _txtTotalLTCG;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalLTCG = value;
                textBox = _txtTotalLTCG;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual Label Label77
        {
            get
            {
                return _Label77;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label77 = value;
            }
        }
        internal virtual Label Label66
        {
            get
            {
                return _Label66;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }
        /// <summary>
        /// No handler is attached to this total box. Setting its text triggers nothing through this
        /// property, unlike the loss, TDS and exempt-income boxes that are wired nearby.
        /// </summary>
        internal virtual TextBox txtISchEITotal
        {
            get
            {
                return _txtISchEITotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtISchEITotal = value;
            }
        }
        internal virtual TextBox txtOtherExemptIncome
        {
            get
            {
                return _txtOtherExemptIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box is wired to txtGrossAgri_TextChanged rather than to a handler of its
                // own. A text change here, in txtInterestExmptIncome or in txtGrossAgri therefore
                // leads into that one method.
                EventHandler value2 = txtGrossAgri_TextChanged;
                var textBox = _txtOtherExemptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOtherExemptIncome = value;
                textBox = _txtOtherExemptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtGrossAgri
        {
            get
            {
                return _txtGrossAgri;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // value2 and value3 wrap the same method. After assignment,
                // txtGrossAgri_TextChanged is subscribed twice and runs twice for each text
                // change, and then txtExpenditureIncome_TextChanged runs, since handlers on an
                // event run in the order they were added.
                EventHandler value2 = txtGrossAgri_TextChanged;
                EventHandler value3 = txtGrossAgri_TextChanged;
                EventHandler value4 = txtExpenditureIncome_TextChanged;
                var textBox = _txtGrossAgri;
                if (textBox != null)
                {
                    // Each -= removes one matching entry from the old box's invocation list. Both
                    // removals are needed to take both copies of txtGrossAgri_TextChanged off, and
                    // the third removal takes off txtExpenditureIncome_TextChanged.
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                    textBox.TextChanged -= value4;
                }

                _txtGrossAgri = value;
                textBox = _txtGrossAgri;
                if (textBox != null)
                {
                    // Three adds give the new box three invocation-list entries. A later
                    // reassignment removes all three through the matching removals above, so
                    // repeated swaps do not pile up subscriptions.
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                    textBox.TextChanged += value4;
                }
            }
        }
        internal virtual TextBox txtInterestExmptIncome
        {
            get
            {
                return _txtInterestExmptIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box has a single subscription to the txtGrossAgri_TextChanged method that
                // txtGrossAgri itself subscribes to twice. One edit here runs that method once.
                EventHandler value2 = txtGrossAgri_TextChanged;
                var textBox = _txtInterestExmptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtInterestExmptIncome = value;
                textBox = _txtInterestExmptIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual Label Label75
        {
            get
            {
                return _Label75;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label75 = value;
            }
        }
        internal virtual TextBox txtTotalTDS2
        {
            get
            {
                return _txtTotalTDS2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // txtTotalTDS2 is wired to txtTotalTDS3_TextChanged, the same handler as the box
                // below. An edit in either TDS box runs that one method.
                EventHandler value2 = txtTotalTDS3_TextChanged;
                var textBox = _txtTotalTDS2;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalTDS2 = value;
                textBox = _txtTotalTDS2;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtTotalTDS3
        {
            get
            {
                return _txtTotalTDS3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // For txtTotalTDS3, the same handler is detached from the old box and attached to
                // the new one. Swapping one TDS box does not touch the other box's subscription.
                EventHandler value2 = txtTotalTDS3_TextChanged;
                var textBox = _txtTotalTDS3;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalTDS3 = value;
                textBox = _txtTotalTDS3;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual Label Label163
        {
            get
            {
                return _Label163;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label163 = value;
            }
        }
        /// <summary>
        /// Each of the three loss boxes, txtOSLoss, txtBPLoss and txtHPLoss, gets its own
        /// TextChanged handler through the same detach-then-attach pattern.
        /// </summary>
        internal virtual TextBox txtOSLoss
        {
            get
            {
                return _txtOSLoss;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOSLoss_TextChanged;
                var textBox = _txtOSLoss;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtOSLoss = value;
                textBox = _txtOSLoss;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtBPLoss
        {
            get
            {
                return _txtBPLoss;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only txtBPLoss_TextChanged moves with this box. The other loss boxes keep their
                // own handlers when this one is replaced.
                EventHandler value2 = txtBPLoss_TextChanged;
                var textBox = _txtBPLoss;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtBPLoss = value;
                textBox = _txtBPLoss;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual TextBox txtHPLoss
        {
            get
            {
                return _txtHPLoss;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old txtHPLoss box is detached first, so after a swap only the new instance
                // drives txtHPLoss_TextChanged.
                EventHandler value2 = txtHPLoss_TextChanged;
                var textBox = _txtHPLoss;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtHPLoss = value;
                textBox = _txtHPLoss;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }
        internal virtual Label Label171
        {
            get
            {
                return _Label171;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label171 = value;
            }
        }
        internal virtual FpSpread sprPLAccount
        {
            get
            {
                return _sprPLAccount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Change and ButtonClicked are FarPoint spread events with distinct delegate
                // types, ChangeEventHandler and EditorNotifyEventHandler, so each needs its own
                // variable. This setter moves both together.
                ChangeEventHandler value2 = sprPLAccount_Change;
                EditorNotifyEventHandler value3 = sprPLAccount_ButtonClicked;
                // This setter tests the field itself rather than a local copy. The outcome is the
                // same as in the text-box setters: the old grid is detached, then the new grid is
                // attached.
                if (_sprPLAccount != null)
                {
                    _sprPLAccount.Change -= value2;
                    _sprPLAccount.ButtonClicked -= value3;
                }

                // Assigning null here removes both grid handlers from the old sprPLAccount and
                // adds none.
                _sprPLAccount = value;
                if (_sprPLAccount != null)
                {
                    _sprPLAccount.Change += value2;
                    _sprPLAccount.ButtonClicked += value3;
                }
            }
        }
        /// <summary>
        /// The sheet accessors hold the SheetView for the matching grid and wire no events, so
        /// replacing a sheet reference does not change which handlers run.
        /// </summary>
        internal virtual SheetView sprPLAccount_Sheet1
        {
            get
            {
                return _sprPLAccount_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprPLAccount_Sheet1 = value;
            }
        }
        internal virtual FpSpread sprOI
        {
            get
            {
                return _sprOI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // sprOI has only its Change event wired. Button clicks in this grid are not routed
                // to the form through this setter.
                ChangeEventHandler value2 = sprOI_Change;
                if (_sprOI != null)
                {
                    _sprOI.Change -= value2;
                }

                _sprOI = value;
                if (_sprOI != null)
                {
                    _sprOI.Change += value2;
                }
            }
        }
        internal virtual SheetView sprOI_Sheet1
        {
            get
            {
                return _sprOI_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOI_Sheet1 = value;
            }
        }
        internal virtual FpSpread sprFinishedProduct
        {
            get
            {
                return _sprFinishedProduct;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Advance comes from FpSpread, while MouseDown is subscribed through a cast to
                // Control. The cast binds the subscription to the MouseDown event as declared on
                // the Windows Forms base class.
                AdvanceEventHandler value2 = sprFinishedProduct_Advance;
                MouseEventHandler value3 = sprFinishedProduct_MouseDown;
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance -= value2;
                    ((Control)_sprFinishedProduct).MouseDown -= value3;
                }

                // The cast is applied to the field on both sides of this assignment, so the mouse
                // handler is removed from and added to the same event that the cast selects.
                _sprFinishedProduct = value;
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance += value2;
                    ((Control)_sprFinishedProduct).MouseDown += value3;
                }
            }
        }
        internal virtual SheetView sprFinishedProduct_Sheet1
        {
            get
            {
                return _sprFinishedProduct_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprFinishedProduct_Sheet1 = value;
            }
        }
        internal virtual FpSpread sprRawmaterial
        {
            get
            {
                return _sprRawmaterial;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Uses the same Advance and MouseDown pair as sprFinishedProduct, each with a
                // handler named for this grid. Replacing the grid moves both handlers.
                AdvanceEventHandler value2 = sprRawmaterial_Advance;
                MouseEventHandler value3 = sprRawmaterial_MouseDown;
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance -= value2;
                    ((Control)_sprRawmaterial).MouseDown -= value3;
                }

                _sprRawmaterial = value;
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance += value2;
                    ((Control)_sprRawmaterial).MouseDown += value3;
                }
            }
        }
        internal virtual SheetView sprRawmaterial_Sheet1
        {
            get
            {
                return _sprRawmaterial_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprRawmaterial_Sheet1 = value;
            }
        }
        internal virtual FpSpread sprGoodsTraded
        {
            get
            {
                return _sprGoodsTraded;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // sprGoodsTraded follows the same two-event wiring. Its Advance and MouseDown
                // handlers are separate methods from the raw-material and finished-product ones.
                AdvanceEventHandler value2 = sprGoodsTraded_Advance;
                MouseEventHandler value3 = sprGoodsTraded_MouseDown;
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance -= value2;
                    ((Control)_sprGoodsTraded).MouseDown -= value3;
                }

                _sprGoodsTraded = value;
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance += value2;
                    ((Control)_sprGoodsTraded).MouseDown += value3;
                }
            }
        }
        internal virtual SheetView sprGoodsTraded_Sheet1
        {
            get
            {
                return _sprGoodsTraded_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprGoodsTraded_Sheet1 = value;
            }
        }
        /// <summary>
        /// The group box has no event wiring. Assigning it only changes the reference and leaves
        /// its child controls untouched.
        /// </summary>
        internal virtual GroupBox grpITR2CoOwnProperty
        {
            get
            {
                return _grpITR2CoOwnProperty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grpITR2CoOwnProperty = value;
            }
        }
        internal virtual FpSpread sprITR2CoOwnerProp
        {
            get
            {
                return _sprITR2CoOwnerProp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The co-owner grid is wired like the stock grids above: Advance directly, and
                // MouseDown through the Control cast.
                AdvanceEventHandler value2 = sprITR2CoOwnerProp_Advance;
                MouseEventHandler value3 = sprITR2CoOwnerProp_MouseDown;
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance -= value2;
                    ((Control)_sprITR2CoOwnerProp).MouseDown -= value3;
                }

                _sprITR2CoOwnerProp = value;
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance += value2;
                    ((Control)_sprITR2CoOwnerProp).MouseDown += value3;
                }
            }
        }
        internal virtual SheetView sprITR2CoOwnerProp_Sheet1
        {
            get
            {
                return _sprITR2CoOwnerProp_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2CoOwnerProp_Sheet1 = value;
            }
        }
        internal virtual FpSpread sprBPSetOff
        {
            get
            {
                return _sprBPSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // sprBPSetOff has only Change wired, so edits in this grid reach
                // sprBPSetOff_Change and nothing else through this setter.
                ChangeEventHandler value2 = sprBPSetOff_Change;
                if (_sprBPSetOff != null)
                {
                    _sprBPSetOff.Change -= value2;
                }

                _sprBPSetOff = value;
                if (_sprBPSetOff != null)
                {
                    _sprBPSetOff.Change += value2;
                }
            }
        }
        internal virtual SheetView sprBPSetOff_Sheet1
        {
            get
            {
                return _sprBPSetOff_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBPSetOff_Sheet1 = value;
            }
        }
        internal virtual FpSpread sprSchBP
        {
            get
            {
                return _sprSchBP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // sprSchBP carries the same Change and ButtonClicked pair as sprPLAccount. Both
                // are detached from the old grid and attached to the new one together.
                ChangeEventHandler value2 = sprSchBP_Change;
                EditorNotifyEventHandler value3 = sprSchBP_ButtonClicked;
                if (_sprSchBP != null)
                {
                    _sprSchBP.Change -= value2;
                    _sprSchBP.ButtonClicked -= value3;
                }

                _sprSchBP = value;
                if (_sprSchBP != null)
                {
                    _sprSchBP.Change += value2;
                    _sprSchBP.ButtonClicked += value3;
                }
            }
        }
        internal virtual SheetView sprSchBP_Sheet1
        {
            get
            {
                return _sprSchBP_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBP_Sheet1 = value;
            }
        }
        internal virtual FpSpread sprDOA
        {
            get
            {
                return _sprDOA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // sprDOA has only Change wired, detached and attached in the same order as the
                // other single-event grids.
                ChangeEventHandler value2 = sprDOA_Change;
                if (_sprDOA != null)
                {
                    _sprDOA.Change -= value2;
                }

                _sprDOA = value;
                if (_sprDOA != null)
                {
                    _sprDOA.Change += value2;
                }
            }
        }
        internal virtual SheetView sprDOA_Sheet1
        {
            get
            {
                return _sprDOA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDOA_Sheet1 = value;
            }
        }
        internal virtual FpSpread sprDPM
        {
            get
            {
                return _sprDPM;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // sprDPM is handled like sprDOA: one Change handler moves with the grid when it is
                // replaced.
                ChangeEventHandler value2 = sprDPM_Change;
                if (_sprDPM != null)
                {
                    _sprDPM.Change -= value2;
                }

                _sprDPM = value;
                if (_sprDPM != null)
                {
                    _sprDPM.Change += value2;
                }
            }
        }
        internal virtual SheetView sprDPM_Sheet1
        {
            get
            {
                return _sprDPM_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDPM_Sheet1 = value;
            }
        }
        /// <summary>
        /// Unlike the other grids, sprDeduction35 gets no handler in this setter. Its edits reach
        /// the form only through wiring made elsewhere, if any. Adding a handler would follow the
        /// detach-then-attach pattern used above.
        /// </summary>
        internal virtual FpSpread sprDeduction35
        {
            get
            {
                return _sprDeduction35;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Plain store under the form's lock. A null value simply clears the reference.
                _sprDeduction35 = value;
            }
        }
    }
}
