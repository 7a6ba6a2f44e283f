/*
 * Exposes the form's grids, sheets, tab pages, panel, labels, text boxes, combo boxes, masked
 * boxes and buttons as internal virtual properties, each backed by an underscore-prefixed field of
 * the same type. Every setter is marked Synchronized, so assignments lock on the form instance,
 * while getters take no lock. Setters for controls that raise events first unhook the form's
 * handlers from the control currently stored, then store the new value and hook the same handlers
 * onto it. The handlers therefore follow whichever control is assigned, and a replaced control
 * stops calling into the form. The other properties only store and return the field, and any of
 * them reads as null until assigned.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form

    {
        /// <summary>
        /// Grid property whose setter routes six events (Advance, Change, MouseDown, Enter, Leave
        /// and EditChange) to the matching sprTDS16A_ methods of this form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get { return _sprTDS16A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // New delegates are built on every set. Removal still works because delegate
                // equality compares target and method, so a new delegate for the same method
                // removes the one added earlier. For example, assigning grid A and then grid B
                // works like this. The first set finds a null field, skips removal and attaches to
                // A. The second set removes the handlers from A and attaches them to B, so edits
                // in A no longer reach the form.
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTDS16A_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTDS16A_Change);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(this.sprTDS16A_MouseDown);
                System.EventHandler enterHandler = new System.EventHandler(this.sprTDS16A_Enter);
                System.EventHandler leaveHandler = new System.EventHandler(this.sprTDS16A_Leave);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTDS16A_EditChange);
                // Copies the outgoing grid into a local before the field is overwritten, because
                // the unsubscribe step needs that reference.
                FarPoint.Win.Spread.FpSpread spread = _sprTDS16A;
                // On the first assignment the field is still null, so there is nothing to unhook.
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                    spread.EditChange -= editChangeHandler;
                }
                // The old control must be unhooked before this store. Storing first would lose the
                // only reference to the old grid and leave it still subscribed.
                _sprTDS16A = value;
                // Re-reads the field so the attach step uses the value just stored. Assigning null
                // leaves no grid and no subscriptions.
                spread = _sprTDS16A;
                if (spread != null)
                {
                    // Assigning the same grid again removes and then re-adds each handler. Each
                    // event therefore still fires its handler once, not twice.
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                    spread.EditChange += editChangeHandler;
                }
            }
        }

        /// <summary>
        /// Plain storage for the sheet. No events are wired here, so replacing the sheet does not
        /// rewire anything.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get { return _sprTDS16A_Sheet1; }
            // Synchronized on an instance member holds a lock on this form for the duration of the
            // setter. The getter lacks the attribute, so reads never wait on it.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS16A_Sheet1 = value; }
        }

        /// <summary>
        /// Same six-event wiring as sprTDS16A, routed to the sprTDS26QB_ methods. Leave and Enter
        /// are listed in the opposite order here, which has no effect because they are separate
        /// events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get { return _sprTDS26QB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each delegate is created fresh and matches the earlier subscription by target
                // and method, so the removals below detach what a previous set attached.
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprTDS26QB_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTDS26QB_Change);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(this.sprTDS26QB_MouseDown);
                System.EventHandler leaveHandler = new System.EventHandler(this.sprTDS26QB_Leave);
                System.EventHandler enterHandler = new System.EventHandler(this.sprTDS26QB_Enter);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTDS26QB_EditChange);
                // Holds the outgoing grid so its handlers can be removed after the field changes.
                FarPoint.Win.Spread.FpSpread spread = _sprTDS26QB;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Leave -= leaveHandler;
                    spread.Enter -= enterHandler;
                    spread.EditChange -= editChangeHandler;
                }
                // The store happens only after all six handlers are off the old grid.
                _sprTDS26QB = value;
                spread = _sprTDS26QB;
                if (spread != null)
                {
                    // Attaches to the newly stored grid. If null was assigned, this block is
                    // skipped and the grid's events have no handlers from this form.
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Leave += leaveHandler;
                    spread.Enter += enterHandler;
                    spread.EditChange += editChangeHandler;
                }
            }
        }

        /// <summary>
        /// Plain storage for the sheet; assigning it has no side effect.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get { return _sprTDS26QB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS26QB_Sheet1 = value; }
        }

        /// <summary>
        /// Tab page reference only; no events are attached through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage19
        {
            get { return _TabPage19; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage19 = value; }
        }

        /// <summary>
        /// The label properties here and below only store the control, and assigning one has no
        /// side effect.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label268
        {
            get { return _Label268; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label268 = value; }
        }

        internal virtual System.Windows.Forms.Label Label405
        {
            get { return _Label405; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label405 = value; }
        }

        internal virtual System.Windows.Forms.Label Label408
        {
            get { return _Label408; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label408 = value; }
        }

        /// <summary>
        /// Plain storage. Unlike txt115BBG, no TextChanged handler is bound here, so text edits in
        /// this box trigger nothing through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtRevenueReceipts
        {
            get { return _txtRevenueReceipts; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtRevenueReceipts = value; }
        }

        internal virtual System.Windows.Forms.Label Label409
        {
            get { return _Label409; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label409 = value; }
        }

        /// <summary>
        /// Plain storage with no event wiring, like the other receipts and payments boxes.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCapitalReceipts
        {
            get { return _txtCapitalReceipts; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCapitalReceipts = value; }
        }

        internal virtual System.Windows.Forms.Label Label407
        {
            get { return _Label407; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label407 = value; }
        }

        /// <summary>
        /// Plain storage; no handler is attached on assignment.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtRevenuePayments
        {
            get { return _txtRevenuePayments; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtRevenuePayments = value; }
        }

        internal virtual System.Windows.Forms.Label Label406
        {
            get { return _Label406; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label406 = value; }
        }

        /// <summary>
        /// Plain storage; no handler is attached on assignment.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCapitalPayments
        {
            get { return _txtCapitalPayments; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCapitalPayments = value; }
        }

        /// <summary>
        /// The TextChanged handler bound here is txtPGFromBusiness_TextChanged, not a method named
        /// after this property. Code that changes this box's text therefore runs that method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txt115BBG
        {
            get { return _txt115BBG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate still removes the prior subscription because equality is by
                // target and method.
                System.EventHandler textChangedHandler = new System.EventHandler(this.txtPGFromBusiness_TextChanged);
                System.Windows.Forms.TextBox textBox = _txt115BBG;
                if (textBox != null)
                {
                    // Detaches from the outgoing box before it is replaced.
                    textBox.TextChanged -= textChangedHandler;
                }
                // Stored only after the old box is unhooked; a null value leaves no subscription.
                _txt115BBG = value;
                textBox = _txt115BBG;
                if (textBox != null)
                {
                    // Any text change in the new box, including one made by code, runs the
                    // handler.
                    textBox.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label410
        {
            get { return _Label410; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label410 = value; }
        }

        internal virtual System.Windows.Forms.Label Label411
        {
            get { return _Label411; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label411 = value; }
        }

        /// <summary>
        /// TextChanged on this box is routed to txtSTGCAppRate_TextChanged, whose name differs from
        /// the property's.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSTCGDTAARate
        {
            get { return _txtSTCGDTAARate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // New delegate per set; it matches an earlier one by target and method for
                // removal.
                System.EventHandler textChangedHandler = new System.EventHandler(this.txtSTGCAppRate_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtSTCGDTAARate;
                if (textBox != null)
                {
                    textBox.TextChanged -= textChangedHandler;
                }
                // Order matters: unhook, store, then hook. Otherwise the previous box would keep
                // calling the handler.
                _txtSTCGDTAARate = value;
                textBox = _txtSTCGDTAARate;
                if (textBox != null)
                {
                    textBox.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label412
        {
            get { return _Label412; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label412 = value; }
        }

        /// <summary>
        /// TextChanged on this box is routed to txtLTCG15Per_TextChanged, whose name differs from
        /// the property's.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtLTCGDTAARate
        {
            get { return _txtLTCGDTAARate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Built fresh each set; removal relies on delegate equality, not on the same
                // instance.
                System.EventHandler textChangedHandler = new System.EventHandler(this.txtLTCG15Per_TextChanged);
                System.Windows.Forms.TextBox textBox = _txtLTCGDTAARate;
                if (textBox != null)
                {
                    textBox.TextChanged -= textChangedHandler;
                }
                // Replaces the box only after the old one has been detached.
                _txtLTCGDTAARate = value;
                textBox = _txtLTCGDTAARate;
                if (textBox != null)
                {
                    // Subscribes once per assignment, so re-assigning the same box does not double
                    // the handler.
                    textBox.TextChanged += textChangedHandler;
                }
            }
        }

        /// <summary>
        /// Tab page reference only.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage28
        {
            get { return _TabPage28; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage28 = value; }
        }

        /// <summary>
        /// Tab page reference only.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage30
        {
            get { return _TabPage30; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage30 = value; }
        }

        /// <summary>
        /// Panel reference only; assigning it does not move or reparent child controls.
        /// </summary>
        internal virtual System.Windows.Forms.Panel pnlBS
        {
            get { return _pnlBS; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _pnlBS = value; }
        }

        internal virtual System.Windows.Forms.Label Label420
        {
            get { return _Label420; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label420 = value; }
        }

        /// <summary>
        /// Plain storage with no TextChanged wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalAssets
        {
            get { return _txtTotalAssets; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTotalAssets = value; }
        }

        /// <summary>
        /// Grid property whose setter routes ButtonClicked and Change to sprBSAsset_ButtonClicked
        /// and sprBSAsset_Change.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBSAsset
        {
            get { return _sprBSAsset; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ButtonClicked uses the EditorNotifyEventHandler delegate type, while Change uses
                // ChangeEventHandler. Each must match the signature of its handler method.
                FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprBSAsset_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprBSAsset_Change);
                // Keeps the outgoing grid so both handlers can be removed from it.
                FarPoint.Win.Spread.FpSpread spread = _sprBSAsset;
                if (spread != null)
                {
                    spread.ButtonClicked -= buttonClickedHandler;
                    spread.Change -= changeHandler;
                }
                // Stored after both handlers are off the old grid.
                _sprBSAsset = value;
                spread = _sprBSAsset;
                if (spread != null)
                {
                    // Hooks both events on the new grid; skipped if null was assigned.
                    spread.ButtonClicked += buttonClickedHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// Plain storage for the asset sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprBSAsset_Sheet1
        {
            get { return _sprBSAsset_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBSAsset_Sheet1 = value; }
        }

        /// <summary>
        /// Same two-event wiring as sprBSAsset, routed to the sprBSLiability_ methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBSLiability
        {
            get { return _sprBSLiability; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Fresh delegates per set; removal matches by target and method.
                FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprBSLiability_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprBSLiability_Change);
                FarPoint.Win.Spread.FpSpread spread = _sprBSLiability;
                if (spread != null)
                {
                    spread.ButtonClicked -= buttonClickedHandler;
                    spread.Change -= changeHandler;
                }
                // Replaces the grid after unhooking, so only the new grid reports clicks and
                // changes.
                _sprBSLiability = value;
                spread = _sprBSLiability;
                if (spread != null)
                {
                    spread.ButtonClicked += buttonClickedHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// Plain storage for the liability sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprBSLiability_Sheet1
        {
            get { return _sprBSLiability_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBSLiability_Sheet1 = value; }
        }

        /// <summary>
        /// Button whose Click is routed to btnBussMaster_Click.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnBussMaster
        {
            get { return _btnBussMaster; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate each time still removes the earlier one, because equality is by
                // target and method.
                System.EventHandler clickHandler = new System.EventHandler(this.btnBussMaster_Click);
                System.Windows.Forms.Button button = _btnBussMaster;
                if (button != null)
                {
                    button.Click -= clickHandler;
                }
                // Storing after the removal keeps the old button from firing the handler once it
                // is replaced.
                _btnBussMaster = value;
                button = _btnBussMaster;
                if (button != null)
                {
                    // One subscription per assignment, so one click runs the handler once.
                    button.Click += clickHandler;
                }
            }
        }

        /// <summary>
        /// Button whose Click is routed to btnSavePL_Click, with the same unhook, store and hook
        /// order.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnSavePL
        {
            get { return _btnSavePL; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Matched by target and method when removed on the next set.
                System.EventHandler clickHandler = new System.EventHandler(this.btnSavePL_Click);
                System.Windows.Forms.Button button = _btnSavePL;
                if (button != null)
                {
                    button.Click -= clickHandler;
                }
                // Old button already detached at this point.
                _btnSavePL = value;
                button = _btnSavePL;
                if (button != null)
                {
                    button.Click += clickHandler;
                }
            }
        }

        /// <summary>
        /// Button whose Click is routed to btnSaveToComputation_Click.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            get { return _btnSaveToComputation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Fresh delegate; equality makes the removal below effective.
                System.EventHandler clickHandler = new System.EventHandler(this.btnSaveToComputation_Click);
                System.Windows.Forms.Button button = _btnSaveToComputation;
                if (button != null)
                {
                    button.Click -= clickHandler;
                }
                // Stored only after the previous button's Click is unhooked.
                _btnSaveToComputation = value;
                button = _btnSaveToComputation;
                if (button != null)
                {
                    button.Click += clickHandler;
                }
            }
        }

        /// <summary>
        /// Masked box with plain storage; no validation or change event is attached here.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDateUnderSec
        {
            get { return _mskNoticeDateUnderSec; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskNoticeDateUnderSec = value; }
        }

        /// <summary>
        /// Combo box with plain storage; no SelectedIndexChanged handler is wired through this
        /// property.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboPEIndiaNo
        {
            get { return _cboPEIndiaNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboPEIndiaNo = value; }
        }

        /// <summary>
        /// Plain storage, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboSec581AFlag
        {
            get { return _cboSec581AFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboSec581AFlag = value; }
        }

        internal virtual System.Windows.Forms.Label Label203
        {
            get { return _Label203; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label203 = value; }
        }

        internal virtual System.Windows.Forms.Label Label256
        {
            get { return _Label256; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label256 = value; }
        }

        /// <summary>
        /// Plain storage, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboStartUpDPIITFlag
        {
            get { return _cboStartUpDPIITFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboStartUpDPIITFlag = value; }
        }

        internal virtual System.Windows.Forms.Label Label255
        {
            get { return _Label255; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label255 = value; }
        }

        /// <summary>
        /// Plain storage, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtRecgnNumAllottedByDPIIT
        {
            get { return _txtRecgnNumAllottedByDPIIT; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtRecgnNumAllottedByDPIIT = value; }
        }

        /// <summary>
        /// Plain storage, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboInterMinisterialCertFlag
        {
            get { return _cboInterMinisterialCertFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboInterMinisterialCertFlag = value; }
        }

        internal virtual System.Windows.Forms.Label Label261
        {
            get { return _Label261; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label261 = value; }
        }

        internal virtual System.Windows.Forms.Label Label260
        {
            get { return _Label260; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label260 = value; }
        }

        internal virtual System.Windows.Forms.Label Label259
        {
            get { return _Label259; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label259 = value; }
        }

        internal virtual System.Windows.Forms.Label Label258
        {
            get { return _Label258; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label258 = value; }
        }

        /// <summary>
        /// Plain storage, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCertificationNumber
        {
            get { return _txtCertificationNumber; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCertificationNumber = value; }
        }

        /// <summary>
        /// Plain storage, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboForm2AccordPara5DPIITFlag
        {
            get { return _cboForm2AccordPara5DPIITFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboForm2AccordPara5DPIITFlag = value; }
        }

        /// <summary>
        /// Masked box with plain storage; no handler is attached on assignment.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskDateOfFilingForm2
        {
            get { return _mskDateOfFilingForm2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskDateOfFilingForm2 = value; }
        }

        /// <summary>
        /// Plain storage, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
        {
            get { return _cboAsseseeRepFlg; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboAsseseeRepFlg = value; }
        }

        /// <summary>
        /// Plain storage, no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboRepCapacity
        {
            get { return _cboRepCapacity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboRepCapacity = value; }
        }

        internal virtual System.Windows.Forms.Label Label262
        {
            get { return _Label262; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label262 = value; }
        }

        /// <summary>
        /// Tab page reference only.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage31
        {
            get { return _TabPage31; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage31 = value; }
        }

        /// <summary>
        /// Grid property whose setter routes ButtonClicked and Change to sprTrading_ButtonClicked
        /// and sprTrading_Change.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTrading
        {
            get { return _sprTrading; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // New delegates per set; each matches the prior subscription by target and method.
                FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprTrading_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprTrading_Change);
                // Keeps the outgoing grid so its two handlers can be removed.
                FarPoint.Win.Spread.FpSpread spread = _sprTrading;
                if (spread != null)
                {
                    spread.ButtonClicked -= buttonClickedHandler;
                    spread.Change -= changeHandler;
                }
                // Stored after the old grid is unhooked.
                _sprTrading = value;
                spread = _sprTrading;
                if (spread != null)
                {
                    // Hooks both events on the new grid; skipped on null.
                    spread.ButtonClicked += buttonClickedHandler;
                    spread.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// Plain storage for the trading sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
        {
            get { return _sprTrading_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTrading_Sheet1 = value; }
        }

        /// <summary>
        /// The only event wired for this grid is Change, routed to sprManuAc_Change. Button clicks
        /// in its cells reach no handler through this property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
        {
            get { return _sprManuAc; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Fresh delegate; removal matches by target and method.
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(this.sprManuAc_Change);
                FarPoint.Win.Spread.FpSpread spread = _sprManuAc;
                if (spread != null)
                {
                    spread.Change -= changeHandler;
                }
                // Replaced only after the Change handler is off the old grid.
                _sprManuAc = value;
                spread = _sprManuAc;
                if (spread != null)
                {
                    // One Change subscription per assignment.
                    spread.Change += changeHandler;
                }
            }
        }

        /// <summary>
        /// Plain storage for the sheet; assigning it wires nothing.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
        {
            get { return _sprManuAc_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprManuAc_Sheet1 = value; }
        }
    }
}
