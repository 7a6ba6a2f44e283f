/*
 * The form's controls are exposed through properties backed by private fields, and every setter is
 * marked MethodImplOptions.Synchronized, so assignments on one form instance run one at a time
 * under that instance's lock; getters take no lock. Most setters only store the control. Several
 * also move event subscriptions: they build the handler delegate, remove it from the control
 * currently held, store the new value, then add it to the new control. Whoever assigns a control
 * through these properties therefore gets its handlers attached with no extra code, and replacing
 * a control leaves no handler behind on the old one. A few handlers are shared by several text
 * boxes, so edits in any of them reach the same method.
 */
using System;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Newtonsoft.Json;
using Application = System.Windows.Forms.Application;
using FarPoint.CalcEngine;
using static ElveTra.My.MyProject;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Sheet of the sprSchITR2FA3 grid, kept as plain storage: no events are wired here, so
        /// assigning a different sheet changes nothing else on the form.
        /// </summary>
        internal virtual SheetView sprSchITR2FA3_Sheet1
        {
            get
            {
                return _sprSchITR2FA3_Sheet1;
            }

            // Synchronized on an instance member locks the form object itself for the setter's
            // duration, the same lock every other setter in this class takes, so two threads
            // assigning different controls still wait for each other.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FA3_Sheet1 = value;
            }
        }

        /// <summary>
        /// Grid whose setter wires four handlers (Advance, ComboCloseUp, Enter and Leave) and keeps
        /// them tied to whichever FpSpread instance the property currently holds.
        /// </summary>
        internal virtual FpSpread sprSchITR2FA2
        {
            get
            {
                return _sprSchITR2FA2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are built before any field changes so the same four handler values
                // serve both the removal from the old grid and the addition to the new one.
                // Removal with a freshly created delegate still works because delegates compare
                // equal when they have the same target object and method.
                AdvanceEventHandler value1 = sprSchITR2FA2_Advance;
                EditorNotifyEventHandler value2 = sprSchITR2FA2_ComboCloseUp;
                EventHandler value3 = sprSchITR2FA2_Enter;
                EventHandler value4 = sprSchITR2FA2_Leave;
                // Reading the field into a local first means the unsubscribe acts on the grid held
                // before this assignment, not on the incoming value.
                FpSpread spread = _sprSchITR2FA2;
                // A null check guards the first assignment, when nothing has been stored yet, and
                // any earlier assignment of null; unsubscribing would otherwise throw on a null
                // reference.
                if (spread != null)
                {
                    spread.Advance -= value1;
                    spread.ComboCloseUp -= value2;
                    ((Control)spread).Enter -= value3;
                    ((Control)spread).Leave -= value4;
                }

                // Storing before re-reading keeps the order fixed: old grid detached, field
                // replaced, new grid attached. Assigning the same grid again detaches and
                // reattaches, so it still ends with exactly one subscription per handler instead
                // of two.
                _sprSchITR2FA2 = value;
                spread = _sprSchITR2FA2;
                // Assigning null stops here with the old grid already detached, leaving the
                // property empty and no handler on any grid. The Control casts on the Enter and
                // Leave lines make those subscriptions bind to the Control events of that name.
                if (spread != null)
                {
                    spread.Advance += value1;
                    spread.ComboCloseUp += value2;
                    ((Control)spread).Enter += value3;
                    ((Control)spread).Leave += value4;
                }
            }
        }

        /// <summary>
        /// Sheet of the sprSchITR2FA2 grid; like the other sheet properties it only stores the
        /// reference and does not touch the grid's handlers.
        /// </summary>
        internal virtual SheetView sprSchITR2FA2_Sheet1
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
        /// Labels from here on that have plain setters only hold a reference; replacing one
        /// attaches no behaviour and detaches none.
        /// </summary>
        internal virtual Label Label397
        {
            get
            {
                return _Label397;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label397 = value;
            }
        }

        internal virtual Label Label400
        {
            get
            {
                return _Label400;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label400 = value;
            }
        }

        internal virtual Label Label401
        {
            get
            {
                return _Label401;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label401 = value;
            }
        }

        /// <summary>
        /// Plain combo box storage; no SelectedIndexChanged or other handler is attached through
        /// this property, so any reaction to its value must come from code that reads it.
        /// </summary>
        internal virtual ComboBox cboIE2AnyIncomeTaxable
        {
            get
            {
                return _cboIE2AnyIncomeTaxable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIE2AnyIncomeTaxable = value;
            }
        }

        /// <summary>
        /// This text box and txtPassThroughIncome both route TextChanged to
        /// txtSchAIOthers_TextChanged, so typing in either one runs the same handler.
        /// </summary>
        internal virtual TextBox txtSchAINetConsdrnTrnsfrCapAsst
        {
            get
            {
                return _txtSchAINetConsdrnTrnsfrCapAsst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is referenced through this, so the delegate's target is the current
                // form instance; a control moved to another form keeps calling back into this one
                // until it is detached.
                var value1 = new EventHandler(this.txtSchAIOthers_TextChanged);
                TextBox textbox = this._txtSchAINetConsdrnTrnsfrCapAsst;
                // Skipped when no text box was stored before, which is the case on the very first
                // assignment.
                if (textbox is not null)
                {
                    textbox.TextChanged -= value1;
                }

                // If the new text box is null, the property ends up empty and
                // txtSchAIOthers_TextChanged loses this source, while the other text box sharing
                // it keeps firing it.
                this._txtSchAINetConsdrnTrnsfrCapAsst = value;
                textbox = this._txtSchAINetConsdrnTrnsfrCapAsst;
                if (textbox is not null)
                {
                    textbox.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label69
        {
            get
            {
                return _Label69;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        /// <summary>
        /// Group box kept as plain storage; its child controls are wired through their own
        /// properties, not through this one.
        /// </summary>
        internal virtual GroupBox grbITRDetails
        {
            get
            {
                return _grbITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbITRDetails = value;
            }
        }

        /// <summary>
        /// Button whose Click is routed to btnITRDetails_Click; its setter follows the detach,
        /// store, attach order used by the other wired properties.
        /// </summary>
        internal virtual Button btnITRDetails
        {
            get
            {
                return _btnITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The local below reuses the field's name, so inside this setter the bare name
                // means the local and this. is needed to reach the field.
                var value1 = new EventHandler(this.btnITRDetails_Click);
                Button _btnITRDetails = this._btnITRDetails;
                // On the first assignment the field is still null, so nothing is removed and only
                // the add below runs.
                if (_btnITRDetails is not null)
                {
                    _btnITRDetails.Click -= value1;
                }

                // After this line the local is refreshed from the field, so the Click subscription
                // lands on the newly assigned button rather than the replaced one.
                this._btnITRDetails = value;
                _btnITRDetails = this._btnITRDetails;
                if (_btnITRDetails is not null)
                {
                    _btnITRDetails.Click += value1;
                }
            }
        }

        internal virtual TextBox txtITRDetails
        {
            get
            {
                return _txtITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRDetails = value;
            }
        }

        /// <summary>
        /// Grid wired to three handlers: Change, MouseDown and Advance. Assigning another grid
        /// moves all three; assigning null removes them from the old grid and attaches them
        /// nowhere.
        /// </summary>
        internal virtual FpSpread sprITRDetails
        {
            get
            {
                return _sprITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Three distinct delegate types are needed because each event has its own
                // signature: ChangeEventHandler and AdvanceEventHandler from the FarPoint spread,
                // MouseEventHandler from Windows Forms.
                ChangeEventHandler value1 = sprITRDetails_Change;
                MouseEventHandler value2 = sprITRDetails_MouseDown;
                AdvanceEventHandler value3 = sprITRDetails_Advance;
                // The local shadows the field of the same name; the later assignment to
                // this._sprITRDetails is what actually updates the stored grid.
                FpSpread _sprITRDetails = this._sprITRDetails;
                if (_sprITRDetails is not null)
                {
                    // Change and Advance are removed from the FpSpread members directly, while
                    // MouseDown goes through a Control cast so it binds to the Control event of
                    // that name.
                    _sprITRDetails.Change -= value1;
                    ((Control)_sprITRDetails).MouseDown -= value2;
                    _sprITRDetails.Advance -= value3;
                }

                // Replacing the field between the two blocks is what keeps each handler attached
                // to at most one grid through this property at any time.
                this._sprITRDetails = value;
                _sprITRDetails = this._sprITRDetails;
                if (_sprITRDetails is not null)
                {
                    // Subscription order does not matter for correctness here since each handler
                    // is attached to a separate event.
                    _sprITRDetails.Change += value1;
                    ((Control)_sprITRDetails).MouseDown += value2;
                    _sprITRDetails.Advance += value3;
                }
            }
        }

        /// <summary>
        /// Sheet of sprITRDetails, stored without wiring; a new sheet assigned here is not linked
        /// to the grid by this property.
        /// </summary>
        internal virtual SheetView sprITRDetails_Sheet1
        {
            get
            {
                return _sprITRDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// Button whose Click goes to btnSchAI_Click; a repeated assignment of the same button
        /// still leaves a single Click subscription because the remove runs first.
        /// </summary>
        internal virtual Button btnSchAI
        {
            get
            {
                return _btnSchAI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built once per assignment and used for both the remove and the
                // add, so both steps refer to the same method and target.
                var value1 = new EventHandler(this.btnSchAI_Click);
                Button _btnSchAI = this._btnSchAI;
                if (_btnSchAI is not null)
                {
                    _btnSchAI.Click -= value1;
                }

                this._btnSchAI = value;
                _btnSchAI = this._btnSchAI;
                if (_btnSchAI is not null)
                {
                    _btnSchAI.Click += value1;
                }
            }
        }

        /// <summary>
        /// Plain label storage like the other numbered labels.
        /// </summary>
        internal virtual Label Label402
        {
            get
            {
                return _Label402;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label402 = value;
            }
        }

        /// <summary>
        /// Plain combo box storage; no handler is attached here.
        /// </summary>
        internal virtual ComboBox cbo92E
        {
            get
            {
                return _cbo92E;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cbo92E = value;
            }
        }

        internal virtual TextBox txtSchKPartE3
        {
            get
            {
                return _txtSchKPartE3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartE3 = value;
            }
        }

        internal virtual Label Label431
        {
            get
            {
                return _Label431;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label431 = value;
            }
        }

        /// <summary>
        /// Plain combo box storage; no handler is attached here.
        /// </summary>
        internal virtual ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }

        /// <summary>
        /// This label's Click is routed to a handler named Label411_Click, while the separate
        /// Label411 property further down stores its label with no Click wiring, so clicks reach
        /// that handler only through the control held here.
        /// </summary>
        internal virtual Label lblInstruction
        {
            get
            {
                return _lblInstruction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate targets Label411_Click on this form, so whichever label object is
                // assigned to lblInstruction becomes the one whose clicks run it.
                var value1 = new EventHandler(this.Label411_Click);
                Label _lblInstruction = this._lblInstruction;
                if (_lblInstruction is not null)
                {
                    _lblInstruction.Click -= value1;
                }

                // Once stored, only the newly assigned label carries the Click subscription; the
                // previous one was detached just above.
                this._lblInstruction = value;
                _lblInstruction = this._lblInstruction;
                if (_lblInstruction is not null)
                {
                    _lblInstruction.Click += value1;
                }
            }
        }

        /// <summary>
        /// Plain combo box storage with no event wiring.
        /// </summary>
        internal virtual ComboBox cboBankFlag
        {
            get
            {
                return _cboBankFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboBankFlag = value;
            }
        }

        internal virtual Label Label33
        {
            get
            {
                return _Label33;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label33 = value;
            }
        }

        internal virtual TextBox txtNetTaxPyblOn115TDInc
        {
            get
            {
                return _txtNetTaxPyblOn115TDInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTaxPyblOn115TDInc = value;
            }
        }

        internal virtual Label Label411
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
        /// This text box and txtLessTotLiaTrustInst share txtFMVTotTrustInst_TextChanged, so
        /// editing either one runs the same method.
        /// </summary>
        internal virtual TextBox txtFMVTotTrustInst
        {
            get
            {
                return _txtFMVTotTrustInst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Because the delegate is rebuilt on every assignment, the remove relies on
                // delegate equality by target and method rather than on reference identity.
                var value1 = new EventHandler(this.txtFMVTotTrustInst_TextChanged);
                TextBox _txtFMVTotTrustInst = this._txtFMVTotTrustInst;
                if (_txtFMVTotTrustInst is not null)
                {
                    _txtFMVTotTrustInst.TextChanged -= value1;
                }

                this._txtFMVTotTrustInst = value;
                _txtFMVTotTrustInst = this._txtFMVTotTrustInst;
                if (_txtFMVTotTrustInst is not null)
                {
                    _txtFMVTotTrustInst.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label601
        {
            get
            {
                return _Label601;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label601 = value;
            }
        }

        internal virtual TextBox txtFMVAsstTrnfsrdSec115TD2
        {
            get
            {
                return _txtFMVAsstTrnfsrdSec115TD2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMVAsstTrnfsrdSec115TD2 = value;
            }
        }

        internal virtual Label Label600
        {
            get
            {
                return _Label600;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label600 = value;
            }
        }

        /// <summary>
        /// One of three text boxes, with txtNetValAsst and txtFMVTotal, whose TextChanged all goes
        /// to txtNetValAsst_TextChanged, so a change in any of them runs the same handler.
        /// </summary>
        internal virtual TextBox txtLiabilityRespectofAsset4Above
        {
            get
            {
                return _txtLiabilityRespectofAsset4Above;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach order as the other wired setters; a null value
                // detaches the old box and leaves this one unwired.
                var value1 = new EventHandler(this.txtNetValAsst_TextChanged);
                TextBox _txtLiabilityRespectofAsset4Above = this._txtLiabilityRespectofAsset4Above;
                if (_txtLiabilityRespectofAsset4Above is not null)
                {
                    _txtLiabilityRespectofAsset4Above.TextChanged -= value1;
                }

                this._txtLiabilityRespectofAsset4Above = value;
                _txtLiabilityRespectofAsset4Above = this._txtLiabilityRespectofAsset4Above;
                if (_txtLiabilityRespectofAsset4Above is not null)
                {
                    _txtLiabilityRespectofAsset4Above.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label599
        {
            get
            {
                return _Label599;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label599 = value;
            }
        }

        internal virtual TextBox txtInterestPayable115TE
        {
            get
            {
                return _txtInterestPayable115TE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtInterestPayable115TE = value;
            }
        }

        internal virtual Label Label598
        {
            get
            {
                return _Label598;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label598 = value;
            }
        }

        internal virtual TextBox txtAccretedIncomeSection115TD
        {
            get
            {
                return _txtAccretedIncomeSection115TD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccretedIncomeSection115TD = value;
            }
        }

        internal virtual Label Label597
        {
            get
            {
                return _Label597;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label597 = value;
            }
        }

        internal virtual Label Label596
        {
            get
            {
                return _Label596;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label596 = value;
            }
        }

        internal virtual TextBox txtAddIncIntstPayb
        {
            get
            {
                return _txtAddIncIntstPayb;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAddIncIntstPayb = value;
            }
        }

        internal virtual Label Label561
        {
            get
            {
                return _Label561;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label561 = value;
            }
        }

        internal virtual Label Label560
        {
            get
            {
                return _Label560;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label560 = value;
            }
        }

        internal virtual TextBox txtFMVAsstAcqPeriodFromDateCrtn
        {
            get
            {
                return _txtFMVAsstAcqPeriodFromDateCrtn;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFMVAsstAcqPeriodFromDateCrtn = value;
            }
        }

        internal virtual Label Label559
        {
            get
            {
                return _Label559;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label559 = value;
            }
        }

        /// <summary>
        /// Text box with its own TextChanged handler, txtFMVAsstAcqrdRfrdSec101_TextChanged, not
        /// shared with any other property in this class.
        /// </summary>
        internal virtual TextBox txtFMVAsstAcqrdRfrdSec101
        {
            get
            {
                return _txtFMVAsstAcqrdRfrdSec101;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Remove then add with the same delegate value, so reassigning the same text box
                // never doubles the handler and it runs once per text change.
                var value1 = new EventHandler(this.txtFMVAsstAcqrdRfrdSec101_TextChanged);
                TextBox _txtFMVAsstAcqrdRfrdSec101 = this._txtFMVAsstAcqrdRfrdSec101;
                if (_txtFMVAsstAcqrdRfrdSec101 is not null)
                {
                    _txtFMVAsstAcqrdRfrdSec101.TextChanged -= value1;
                }

                this._txtFMVAsstAcqrdRfrdSec101 = value;
                _txtFMVAsstAcqrdRfrdSec101 = this._txtFMVAsstAcqrdRfrdSec101;
                if (_txtFMVAsstAcqrdRfrdSec101 is not null)
                {
                    _txtFMVAsstAcqrdRfrdSec101.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label426
        {
            get
            {
                return _Label426;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label426 = value;
            }
        }

        /// <summary>
        /// Second source for txtFMVTotTrustInst_TextChanged alongside txtFMVTotTrustInst; replacing
        /// this box does not affect the other's subscription.
        /// </summary>
        internal virtual TextBox txtLessTotLiaTrustInst
        {
            get
            {
                return _txtLessTotLiaTrustInst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is equal to the one built in the txtFMVTotTrustInst setter, but
                // each removal acts only on its own text box's TextChanged event, so the two
                // subscriptions stay independent.
                var value1 = new EventHandler(this.txtFMVTotTrustInst_TextChanged);
                TextBox _txtLessTotLiaTrustInst = this._txtLessTotLiaTrustInst;
                if (_txtLessTotLiaTrustInst is not null)
                {
                    _txtLessTotLiaTrustInst.TextChanged -= value1;
                }

                this._txtLessTotLiaTrustInst = value;
                _txtLessTotLiaTrustInst = this._txtLessTotLiaTrustInst;
                if (_txtLessTotLiaTrustInst is not null)
                {
                    _txtLessTotLiaTrustInst.TextChanged += value1;
                }
            }
        }

        internal virtual Label Label414
        {
            get
            {
                return _Label414;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label414 = value;
            }
        }

        internal virtual Label Label737
        {
            get
            {
                return _Label737;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label737 = value;
            }
        }

        internal virtual Label Label736
        {
            get
            {
                return _Label736;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label736 = value;
            }
        }

        internal virtual Label Label735
        {
            get
            {
                return _Label735;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label735 = value;
            }
        }

        internal virtual Label Label708
        {
            get
            {
                return _Label708;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label708 = value;
            }
        }

        /// <summary>
        /// Plain text box storage with no TextChanged wiring, unlike the neighbouring value boxes.
        /// </summary>
        internal virtual TextBox txtNetPaybleRefble
        {
            get
            {
                return _txtNetPaybleRefble;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNetPaybleRefble = value;
            }
        }

        internal virtual TextBox txtTaxIntstPaid
        {
            get
            {
                return _txtTaxIntstPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxIntstPaid = value;
            }
        }

        /// <summary>
        /// Text box whose TextChanged goes to txtAddIncPay115TDMarginalRate_TextChanged; no other
        /// property in this class uses that handler.
        /// </summary>
        internal virtual TextBox txtAddIncPay115TDMarginalRate
        {
            get
            {
                return _txtAddIncPay115TDMarginalRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // On the first assignment the stored field is still null, so only the add below
                // runs.
                var value1 = new EventHandler(this.txtAddIncPay115TDMarginalRate_TextChanged);
                TextBox _txtAddIncPay115TDMarginalRate = this._txtAddIncPay115TDMarginalRate;
                if (_txtAddIncPay115TDMarginalRate is not null)
                {
                    _txtAddIncPay115TDMarginalRate.TextChanged -= value1;
                }

                this._txtAddIncPay115TDMarginalRate = value;
                _txtAddIncPay115TDMarginalRate = this._txtAddIncPay115TDMarginalRate;
                if (_txtAddIncPay115TDMarginalRate is not null)
                {
                    _txtAddIncPay115TDMarginalRate.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Text box that shares txtNetValAsst_TextChanged with txtLiabilityRespectofAsset4Above and
        /// txtFMVTotal.
        /// </summary>
        internal virtual TextBox txtNetValAsst
        {
            get
            {
                return _txtNetValAsst;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // If this box and another sharing the handler both change, the handler runs once
                // for each change event, in the order the changes occur.
                var value1 = new EventHandler(this.txtNetValAsst_TextChanged);
                TextBox _txtNetValAsst = this._txtNetValAsst;
                if (_txtNetValAsst is not null)
                {
                    _txtNetValAsst.TextChanged -= value1;
                }

                this._txtNetValAsst = value;
                _txtNetValAsst = this._txtNetValAsst;
                if (_txtNetValAsst is not null)
                {
                    _txtNetValAsst.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Third text box routed to txtNetValAsst_TextChanged; reassigning it moves only this box's
        /// subscription.
        /// </summary>
        internal virtual TextBox txtFMVTotal
        {
            get
            {
                return _txtFMVTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detaching from the old box and attaching to the new one keeps exactly one
                // subscription through this property even if the same box is assigned twice.
                var value1 = new EventHandler(this.txtNetValAsst_TextChanged);
                TextBox _txtFMVTotal = this._txtFMVTotal;
                if (_txtFMVTotal is not null)
                {
                    _txtFMVTotal.TextChanged -= value1;
                }

                this._txtFMVTotal = value;
                _txtFMVTotal = this._txtFMVTotal;
                if (_txtFMVTotal is not null)
                {
                    _txtFMVTotal.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Masked text box stored without any validation or change handler attached here.
        /// </summary>
        internal virtual MaskedTextBox mskSpecifiedDateUs115TD
        {
            get
            {
                return _mskSpecifiedDateUs115TD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskSpecifiedDateUs115TD = value;
            }
        }

        internal virtual Label Label602
        {
            get
            {
                return _Label602;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label602 = value;
            }
        }

        /// <summary>
        /// Shares txtSchAIOthers_TextChanged with txtSchAINetConsdrnTrnsfrCapAsst; text changes in
        /// either box reach the same handler.
        /// </summary>
        internal virtual TextBox txtPassThroughIncome
        {
            get
            {
                return _txtPassThroughIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate targets this form instance, so detaching it from the old box
                // removes only this form's subscription on that box.
                var value1 = new EventHandler(this.txtSchAIOthers_TextChanged);
                TextBox _txtPassThroughIncome = this._txtPassThroughIncome;
                if (_txtPassThroughIncome is not null)
                {
                    _txtPassThroughIncome.TextChanged -= value1;
                }

                this._txtPassThroughIncome = value;
                _txtPassThroughIncome = this._txtPassThroughIncome;
                if (_txtPassThroughIncome is not null)
                {
                    _txtPassThroughIncome.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Plain combo box storage with no event wiring.
        /// </summary>
        internal virtual ComboBox cboFirstReturnFlag
        {
            get
            {
                return _cboFirstReturnFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboFirstReturnFlag = value;
            }
        }

        /// <summary>
        /// Masked text box stored without event wiring; any reaction to its value comes only from
        /// code that reads the property.
        /// </summary>
        internal virtual MaskedTextBox mskDateOfFreshReg
        {
            get
            {
                return _mskDateOfFreshReg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDateOfFreshReg = value;
            }
        }
    }
}
