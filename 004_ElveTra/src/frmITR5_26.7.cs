/*
 * Exposes a set of the form's controls as properties, each kept in a backing field that holds the
 * actual control instance. Plain properties only store and return that field. The others also move
 * event handlers when a new control is assigned: the handler is removed from the old control
 * before the field is replaced, and the same handler is then added to the new control. This keeps
 * each wired control subscribed exactly once and leaves no handler on a control the form no longer
 * holds. Every setter is marked Synchronized, so concurrent assignments on one form instance run
 * one at a time, while the getters take no lock.
 */
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Label418 only stores and returns its field. A null assignment is kept as it is, and no
        /// event handler is involved.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label418
        {
            // The getter reads the field without taking the setter's lock. A read that races a set
            // on another thread can see either the old control or the new one, but never a torn
            // reference.
            get
            {
                return _Label418;
            }

            // Synchronized on an instance member locks on the form object itself. Setters
            // therefore run one at a time against each other and against any other code that locks
            // on this form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboNRIPE
        {
            get
            {
                return _cboNRIPE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboNRIPE = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboForeignExchangeFlag
        {
            get
            {
                return _cboForeignExchangeFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboForeignExchangeFlag = value;
            }
        }

        /// <summary>
        /// Assigning a combo box here sends its SelectedIndexChanged to
        /// cboAsseseeRepFlg_SelectedIndexChanged. Assigning null unhooks the current box and leaves
        /// nothing wired.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
        {
            get
            {
                return _cboAsseseeRepFlg;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every set, yet removal still works. Two delegates for
                // the same method on the same form compare equal, so the one added by an earlier
                // set is found and removed.
                EventHandler handler = cboAsseseeRepFlg_SelectedIndexChanged;
                // The current control is captured before the field changes. After the assignment
                // the old instance could no longer be reached to unhook it.
                var withEventsField = _cboAsseseeRepFlg;
                // The null check covers the first assignment, when the field has not been set yet,
                // and any earlier assignment of null.
                if (withEventsField != null)
                {
                    // Removing first is what keeps the count at one. If the same combo box is
                    // assigned twice, the setter removes and then adds the handler, so it ends
                    // with one subscription and the handler fires once per selection change, not
                    // twice.
                    withEventsField.SelectedIndexChanged -= handler;
                }

                // The field is replaced only after the unhook, so for a moment neither control has
                // the handler. The Synchronized lock keeps another setter from interleaving at
                // this point.
                _cboAsseseeRepFlg = value;
                // The local is reread from the field rather than taken from value, so the control
                // that receives the handler is the one actually stored.
                withEventsField = _cboAsseseeRepFlg;
                if (withEventsField != null)
                {
                    withEventsField.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboStartUpDPIITFlag
        {
            get
            {
                return _cboStartUpDPIITFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboStartUpDPIITFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label420
        {
            get
            {
                return _Label420;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label420 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRecgnNumAllottedByDPIIT
        {
            get
            {
                return _txtRecgnNumAllottedByDPIIT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRecgnNumAllottedByDPIIT = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label29
        {
            get
            {
                return _Label29;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCertificationNumber
        {
            get
            {
                return _txtCertificationNumber;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCertificationNumber = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label421
        {
            get
            {
                return _Label421;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label421 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboInterMinisterialCertFlag
        {
            get
            {
                return _cboInterMinisterialCertFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboInterMinisterialCertFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label28
        {
            get
            {
                return _Label28;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label28 = value;
            }
        }

        /// <summary>
        /// sprGST is wired only for MouseDown. No other event of this spread reaches a handler
        /// through this property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            get
            {
                return _sprGST;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler handler = sprGST_MouseDown;
                var withEventsField = _sprGST;
                if (withEventsField != null)
                {
                    withEventsField.MouseDown -= handler;
                }

                // Swapping spreads moves the MouseDown hook. Once this set completes, the previous
                // spread stops reporting presses to sprGST_MouseDown and the new one starts.
                _sprGST = value;
                withEventsField = _sprGST;
                if (withEventsField != null)
                {
                    withEventsField.MouseDown += handler;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored apart from its spread, and this setter does not check it
        /// against sprGST. Setting it wires no events, so sprGST_Sheet1 returns whatever sheet was
        /// last assigned, even if sprGST has been replaced since.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
        {
            get
            {
                return _sprGST_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprGST_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label422
        {
            get
            {
                return _Label422;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label422 = value;
            }
        }

        /// <summary>
        /// No TextChanged handler is attached here, unlike txtTotalDeduction54EC. Text written into
        /// this box therefore triggers nothing through this wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtCapitalBalance
        {
            get
            {
                return _txtCapitalBalance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalBalance = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalAmtOfShare
        {
            get
            {
                return _txtTotalAmtOfShare;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtOfShare = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label423
        {
            get
            {
                return _Label423;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label423 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label424
        {
            get
            {
                return _Label424;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNumberOfFirms
        {
            get
            {
                return _txtNumberOfFirms;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNumberOfFirms = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label425
        {
            get
            {
                return _Label425;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }

        /// <summary>
        /// sprSchIFPartenerDetail carries three handlers: MouseDown, Change and Advance. All three
        /// are removed from the old spread before any of them is added to the new one.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail
        {
            get
            {
                return _sprSchIFPartenerDetail;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The three delegates are built once at the start and reused for both the remove
                // and the add, so each pair refers to the same method on this form.
                System.Windows.Forms.MouseEventHandler handler = sprSchIFPartenerDetail_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSchIFPartenerDetail_Change;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchIFPartenerDetail_Advance;
                var withEventsField = _sprSchIFPartenerDetail;
                // The removal order does not matter, because each event keeps its own list of
                // handlers.
                if (withEventsField != null)
                {
                    withEventsField.MouseDown -= handler;
                    withEventsField.Change -= changeEventHandler;
                    withEventsField.Advance -= advanceEventHandler;
                }

                _sprSchIFPartenerDetail = value;
                withEventsField = _sprSchIFPartenerDetail;
                // If value is null, the spread is stored as null and none of the three handlers is
                // attached to any control.
                if (withEventsField != null)
                {
                    withEventsField.MouseDown += handler;
                    withEventsField.Change += changeEventHandler;
                    withEventsField.Advance += advanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1
        {
            get
            {
                return _sprSchIFPartenerDetail_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchIFPartenerDetail_Sheet1 = value;
            }
        }

        /// <summary>
        /// sprLTCG reports Change, ButtonClicked and CellClick. ButtonClicked takes an
        /// EditorNotifyEventHandler, the same delegate type that sprCG115AD and sprCG112A use for
        /// EditChange, but here it is hooked to a different event.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
        {
            get
            {
                return _sprLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprLTCG_Change;
                // The ButtonClicked handler is sprLTCG_ButtonClicked. Because of its delegate
                // type, it receives an editor notification argument rather than a plain EventArgs.
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprLTCG_ButtonClicked;
                FarPoint.Win.Spread.CellClickEventHandler cellClickEventHandler = sprLTCG_CellClick;
                var withEventsField = _sprLTCG;
                if (withEventsField != null)
                {
                    withEventsField.Change -= changeEventHandler;
                    withEventsField.ButtonClicked -= editorNotifyEventHandler;
                    withEventsField.CellClick -= cellClickEventHandler;
                }

                // Until this line runs, the getter still returns the old spread, which by this
                // point no longer has any of its three handlers.
                _sprLTCG = value;
                withEventsField = _sprLTCG;
                if (withEventsField != null)
                {
                    withEventsField.Change += changeEventHandler;
                    withEventsField.ButtonClicked += editorNotifyEventHandler;
                    withEventsField.CellClick += cellClickEventHandler;
                }
            }
        }

        /// <summary>
        /// Like the other sheet views, this one is a plain reference. Replacing it neither unhooks
        /// nor rehooks anything on sprLTCG.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
        {
            get
            {
                return _sprLTCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCG_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ToolTip ToolTip2
        {
            get
            {
                return _ToolTip2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ToolTip2 = value;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbITRDetails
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
        /// Only Click is hooked on btnITRDetails. Pressing the button runs btnITRDetails_Click on
        /// this form, for whichever button instance was assigned last.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnITRDetails
        {
            get
            {
                return _btnITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Click uses the plain EventHandler type, so the same detach-then-attach steps as
                // for the combo box apply unchanged.
                EventHandler handler = btnITRDetails_Click;
                var withEventsField = _btnITRDetails;
                if (withEventsField != null)
                {
                    withEventsField.Click -= handler;
                }

                _btnITRDetails = value;
                withEventsField = _btnITRDetails;
                if (withEventsField != null)
                {
                    withEventsField.Click += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRDetails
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
        /// sprITRDetails has the same three events as sprSchIFPartenerDetail, added in a different
        /// order. The order has no effect here, because each event is separate and holds only one
        /// handler from this setter.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            get
            {
                return _sprITRDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprITRDetails_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprITRDetails_Change;
                System.Windows.Forms.MouseEventHandler handler = sprITRDetails_MouseDown;
                var withEventsField = _sprITRDetails;
                if (withEventsField != null)
                {
                    withEventsField.Advance -= advanceEventHandler;
                    withEventsField.Change -= changeEventHandler;
                    withEventsField.MouseDown -= handler;
                }

                // Between the removals and this store, neither the old spread nor the new one has
                // the three handlers. Edits made in that window are not reported.
                _sprITRDetails = value;
                withEventsField = _sprITRDetails;
                if (withEventsField != null)
                {
                    withEventsField.Advance += advanceEventHandler;
                    withEventsField.Change += changeEventHandler;
                    withEventsField.MouseDown += handler;
                }
            }
        }

        /// <summary>
        /// Nothing ties this sheet view to the spread stored in sprITRDetails. Keeping the two
        /// consistent depends on code that assigns both.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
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

        internal virtual System.Windows.Forms.Label Label429
        {
            get
            {
                return _Label429;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label429 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label428
        {
            get
            {
                return _Label428;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label428 = value;
            }
        }

        /// <summary>
        /// No handler is attached to this masked box, so edits to its date text raise nothing
        /// through this property.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskDateofBusCommencement
        {
            get
            {
                return _mskDateofBusCommencement;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDateofBusCommencement = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label431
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
        /// sprCGDeduction54EC follows the three-event pattern with Change, MouseDown and Advance.
        /// Each is sent to a method prefixed with the spread's own name.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get
            {
                return _sprCGDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprCGDeduction54EC_Change;
                System.Windows.Forms.MouseEventHandler handler = sprCGDeduction54EC_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprCGDeduction54EC_Advance;
                var withEventsField = _sprCGDeduction54EC;
                if (withEventsField != null)
                {
                    withEventsField.Change -= changeEventHandler;
                    withEventsField.MouseDown -= handler;
                    withEventsField.Advance -= advanceEventHandler;
                }

                // If the same spread is assigned again, the earlier removals guarantee it still
                // ends up with exactly one subscription per event. Without them, each of the three
                // handlers would run twice.
                _sprCGDeduction54EC = value;
                withEventsField = _sprCGDeduction54EC;
                if (withEventsField != null)
                {
                    withEventsField.Change += changeEventHandler;
                    withEventsField.MouseDown += handler;
                    withEventsField.Advance += advanceEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
        {
            get
            {
                return _sprCGDeduction54EC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54EC_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label430
        {
            get
            {
                return _Label430;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label430 = value;
            }
        }

        /// <summary>
        /// TextChanged on txtTotalDeduction54EC goes to txtTotalDeduction54B_TextChanged. The
        /// handler is chosen by this setter, not by the box's name, so any change to that method
        /// also affects this box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
        {
            get
            {
                return _txtTotalDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // TextChanged fires both when the user types and when Text is set from code.
                // Writing a total into this box therefore also runs the handler.
                EventHandler handler = txtTotalDeduction54B_TextChanged;
                var withEventsField = _txtTotalDeduction54EC;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtTotalDeduction54EC = value;
                withEventsField = _txtTotalDeduction54EC;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label387
        {
            get
            {
                return _Label387;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label387 = value;
            }
        }

        /// <summary>
        /// txtNetAgriIncRelateToRule7 reports TextChanged to txtExpenditureIncome_TextChanged. Any
        /// logic in that method runs for this box as well as for any other control wired to the
        /// same method.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtNetAgriIncRelateToRule7
        {
            get
            {
                return _txtNetAgriIncRelateToRule7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // If the same box is assigned twice, it keeps one subscription. The removal
                // matches the earlier delegate by method and target even though a new delegate is
                // created here.
                EventHandler handler = txtExpenditureIncome_TextChanged;
                var withEventsField = _txtNetAgriIncRelateToRule7;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged -= handler;
                }

                _txtNetAgriIncRelateToRule7 = value;
                withEventsField = _txtNetAgriIncRelateToRule7;
                if (withEventsField != null)
                {
                    withEventsField.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label23
        {
            get
            {
                return _Label23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label23 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label131
        {
            get
            {
                return _Label131;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label131 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lbl44AESal
        {
            get
            {
                return _lbl44AESal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lbl44AESal = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSalRemrtnToPartnerFirm
        {
            get
            {
                return _txtSalRemrtnToPartnerFirm;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSalRemrtnToPartnerFirm = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboCapacity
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

        internal virtual System.Windows.Forms.TabPage TabPage29
        {
            get
            {
                return _TabPage29;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage29 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage30
        {
            get
            {
                return _TabPage30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage30 = value;
            }
        }

        /// <summary>
        /// sprCG115AD has the widest wiring in this part, with four events: Change, EditChange,
        /// Advance and MouseDown. EditChange uses EditorNotifyEventHandler, so
        /// sprCG115AD_EditChange gets an editor notification rather than a change argument.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprCG115AD_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprCG115AD_EditChange;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprCG115AD_Advance;
                System.Windows.Forms.MouseEventHandler handler = sprCG115AD_MouseDown;
                var withEventsField = _sprCG115AD;
                if (withEventsField != null)
                {
                    withEventsField.Change -= changeEventHandler;
                    withEventsField.EditChange -= editorNotifyEventHandler;
                    withEventsField.Advance -= advanceEventHandler;
                    withEventsField.MouseDown -= handler;
                }

                // With four handlers the rule stays the same. After this set, the old spread holds
                // none of the four, and the new spread, if it is not null, holds each of them
                // exactly once.
                _sprCG115AD = value;
                withEventsField = _sprCG115AD;
                if (withEventsField != null)
                {
                    withEventsField.Change += changeEventHandler;
                    withEventsField.EditChange += editorNotifyEventHandler;
                    withEventsField.Advance += advanceEventHandler;
                    withEventsField.MouseDown += handler;
                }
            }
        }

        /// <summary>
        /// Assigning this sheet view has no effect on the four handlers on sprCG115AD.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        /// <summary>
        /// sprCG112A mirrors sprCG115AD, with the same four events each sent to its own sprCG112A
        /// method. The two spreads share no handler through this wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprCG112A_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprCG112A_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprCG112A_EditChange;
                System.Windows.Forms.MouseEventHandler handler = sprCG112A_MouseDown;
                var withEventsField = _sprCG112A;
                if (withEventsField != null)
                {
                    withEventsField.Advance -= advanceEventHandler;
                    withEventsField.Change -= changeEventHandler;
                    withEventsField.EditChange -= editorNotifyEventHandler;
                    withEventsField.MouseDown -= handler;
                }

                // Only the stored spread receives handlers, so a spread that is replaced here but
                // still shown on the form stops reporting Advance, Change, EditChange and
                // MouseDown to this form.
                _sprCG112A = value;
                withEventsField = _sprCG112A;
                if (withEventsField != null)
                {
                    withEventsField.Advance += advanceEventHandler;
                    withEventsField.Change += changeEventHandler;
                    withEventsField.EditChange += editorNotifyEventHandler;
                    withEventsField.MouseDown += handler;
                }
            }
        }

        /// <summary>
        /// The setter's lock covers only this store. It does not make reading the spread and then
        /// its sheet a single step.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label195
        {
            get
            {
                return _Label195;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label195 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label434
        {
            get
            {
                return _Label434;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label434 = value;
            }
        }

        /// <summary>
        /// The context menu strip is stored without handlers, so this property sets up no event for
        /// its items.
        /// </summary>
        internal virtual System.Windows.Forms.ContextMenuStrip ContextMenuStrip2
        {
            get
            {
                return _ContextMenuStrip2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // As in every plain setter here, the lock only serializes this one store, since no
                // other state is touched.
                _ContextMenuStrip2 = value;
            }
        }
    }
}
