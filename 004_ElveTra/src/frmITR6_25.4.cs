/*
 * Exposes controls of the frmITR6_25 form as properties whose setters keep event wiring matched to
 * whichever control instance is currently stored. For the spread grids, menu items, combo box,
 * check box, picture box and two clickable labels, a setter detaches this form's handler methods
 * from the control already held, stores the new value, and then attaches the same handlers to it
 * when it is not null. The remaining labels, text boxes, sheet views and the context menu only
 * store and return their backing field. Every setter shown is synchronized on the form instance,
 * while the getters read their field without taking that lock.
 */
using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Grid whose combo close-up, key down, key up, mouse down, advance, leave and enter events
        /// are routed to seven handler methods of this form. Assigning a different grid moves all
        /// seven subscriptions from the old grid to the new one, so only the grid currently stored
        /// here reports to the form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            get
            {
                return _sprITR2SchFAC;
            }
            // Synchronized on an instance member takes a lock on the form object for the whole
            // setter. Two threads assigning this property, or any other synchronized setter of the
            // same form, therefore run one after the other and cannot interleave the detach, store
            // and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are built once, before the null checks, and the same locals are
                // used for both removal and addition. Removal with -= matches a handler by target
                // object and method, so a delegate to the same method on this form finds the
                // subscription made by an earlier assignment.
                EditorNotifyEventHandler ComboCloseUpEventHandler = sprSchITR2FAC_ComboCloseUp;
                KeyEventHandler KeyDownEventHandler = sprITR2SchFAC_KeyDown;
                KeyEventHandler KeyUpEventHandler = sprITR2SchFAC_KeyUp;
                MouseEventHandler MouseDownEventHandler = sprITR2SchFAC_MouseDown;
                AdvanceEventHandler AdvanceEventHandler = sprITR2SchFAC_Advance;
                EventHandler LeaveEventHandler = sprITR2SchFAC_Leave;
                EventHandler EnterEventHandler = sprSchITR2FAC_Enter;
                // On the first assignment the field is still null and there is nothing to detach;
                // without this check, touching an event on a null field would throw a
                // NullReferenceException.
                if (_sprITR2SchFAC != null)
                {
                    // ComboCloseUp and Advance are used on the FpSpread type itself, while key,
                    // mouse and focus events go through a cast to Control, which binds those five
                    // subscriptions to the events declared on Control, whatever FpSpread may
                    // declare under the same names.
                    _sprITR2SchFAC.ComboCloseUp -= ComboCloseUpEventHandler;
                    ((Control)_sprITR2SchFAC).KeyDown -= KeyDownEventHandler;
                    ((Control)_sprITR2SchFAC).KeyUp -= KeyUpEventHandler;
                    ((Control)_sprITR2SchFAC).MouseDown -= MouseDownEventHandler;
                    _sprITR2SchFAC.Advance -= AdvanceEventHandler;
                    ((Control)_sprITR2SchFAC).Leave -= LeaveEventHandler;
                    ((Control)_sprITR2SchFAC).Enter -= EnterEventHandler;
                }
                // The field is replaced only after the old grid has been detached. If the order
                // were reversed, the removals would run against the new grid, and the old grid
                // would keep calling this form's handlers after it had been replaced.
                _sprITR2SchFAC = value;
                // Assigning null leaves the form with no grid and no subscriptions. Assigning the
                // grid that is already stored is harmless: each event first loses its one
                // subscription and then gets it back, so each event still has exactly one
                // subscription afterwards, not two.
                if (_sprITR2SchFAC != null)
                {
                    // Attach runs only after the field holds the new grid, so a handler fired
                    // during attachment already sees the new grid through this property.
                    _sprITR2SchFAC.ComboCloseUp += ComboCloseUpEventHandler;
                    ((Control)_sprITR2SchFAC).KeyDown += KeyDownEventHandler;
                    ((Control)_sprITR2SchFAC).KeyUp += KeyUpEventHandler;
                    ((Control)_sprITR2SchFAC).MouseDown += MouseDownEventHandler;
                    _sprITR2SchFAC.Advance += AdvanceEventHandler;
                    ((Control)_sprITR2SchFAC).Leave += LeaveEventHandler;
                    ((Control)_sprITR2SchFAC).Enter += EnterEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet view stored without any event wiring; the setter only keeps the reference and does
        /// not add the sheet to, or remove it from, any spread control.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
        {
            get
            {
                return _sprITR2SchFAC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAC_Sheet1 = value;
            }
        }
        /// <summary>
        /// Same detach, store and attach sequence as the grid above, wired to its own seven handler
        /// methods named as they stand below.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            get
            {
                return _sprITR2SchFAB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler ComboCloseUpEventHandler = sprSchITR2FAB_ComboCloseUp;
                KeyEventHandler KeyDownEventHandler = sprITR2SchFAB_KeyDown;
                KeyEventHandler KeyUpEventHandler = sprITR2SchFAB_KeyUp;
                MouseEventHandler MouseDownEventHandler = sprITR2SchFAB_MouseDown;
                AdvanceEventHandler AdvanceEventHandler = sprITR2SchFAB_Advance;
                EventHandler LeaveEventHandler = sprSchITR2FAB_Leave;
                EventHandler EnterEventHandler = sprITR2SchFAB_Enter;
                // Skipped on first assignment, when no grid is held yet.
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.ComboCloseUp -= ComboCloseUpEventHandler;
                    ((Control)_sprITR2SchFAB).KeyDown -= KeyDownEventHandler;
                    ((Control)_sprITR2SchFAB).KeyUp -= KeyUpEventHandler;
                    ((Control)_sprITR2SchFAB).MouseDown -= MouseDownEventHandler;
                    _sprITR2SchFAB.Advance -= AdvanceEventHandler;
                    ((Control)_sprITR2SchFAB).Leave -= LeaveEventHandler;
                    ((Control)_sprITR2SchFAB).Enter -= EnterEventHandler;
                }
                // Old grid is already detached here, so replacing the reference cannot leave a
                // stale subscription behind.
                _sprITR2SchFAB = value;
                if (_sprITR2SchFAB != null)
                {
                    _sprITR2SchFAB.ComboCloseUp += ComboCloseUpEventHandler;
                    ((Control)_sprITR2SchFAB).KeyDown += KeyDownEventHandler;
                    ((Control)_sprITR2SchFAB).KeyUp += KeyUpEventHandler;
                    ((Control)_sprITR2SchFAB).MouseDown += MouseDownEventHandler;
                    _sprITR2SchFAB.Advance += AdvanceEventHandler;
                    ((Control)_sprITR2SchFAB).Leave += LeaveEventHandler;
                    ((Control)_sprITR2SchFAB).Enter += EnterEventHandler;
                }
            }
        }
        /// <summary>
        /// Plain sheet view reference; changing it runs no handler and alters no grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
        {
            get
            {
                return _sprITR2SchFAB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAB_Sheet1 = value;
            }
        }
        /// <summary>
        /// Third grid with the same seven-event wiring; its combo close-up and advance events go to
        /// the handler methods ending in 1, the other five to methods without that suffix.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            get
            {
                return _sprSchITR2FAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler ComboCloseUpEventHandler = sprSchITR2FAA_ComboCloseUp1;
                KeyEventHandler KeyDownEventHandler = sprSchITR2FAA_KeyDown;
                KeyEventHandler KeyUpEventHandler = sprSchITR2FAA_KeyUp;
                MouseEventHandler MouseDownEventHandler = sprSchITR2FAA_MouseDown;
                AdvanceEventHandler AdvanceEventHandler = sprSchITR2FAA_Advance1;
                EventHandler LeaveEventHandler = sprSchITR2FAA_Leave;
                EventHandler EnterEventHandler = sprSchITR2FAA_Enter;
                // As for the other grids, a null field means a first assignment, with nothing to
                // remove.
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.ComboCloseUp -= ComboCloseUpEventHandler;
                    ((Control)_sprSchITR2FAA).KeyDown -= KeyDownEventHandler;
                    ((Control)_sprSchITR2FAA).KeyUp -= KeyUpEventHandler;
                    ((Control)_sprSchITR2FAA).MouseDown -= MouseDownEventHandler;
                    _sprSchITR2FAA.Advance -= AdvanceEventHandler;
                    ((Control)_sprSchITR2FAA).Leave -= LeaveEventHandler;
                    ((Control)_sprSchITR2FAA).Enter -= EnterEventHandler;
                }
                // Stored between detach and attach for the same reason as the grids above.
                _sprSchITR2FAA = value;
                if (_sprSchITR2FAA != null)
                {
                    _sprSchITR2FAA.ComboCloseUp += ComboCloseUpEventHandler;
                    ((Control)_sprSchITR2FAA).KeyDown += KeyDownEventHandler;
                    ((Control)_sprSchITR2FAA).KeyUp += KeyUpEventHandler;
                    ((Control)_sprSchITR2FAA).MouseDown += MouseDownEventHandler;
                    _sprSchITR2FAA.Advance += AdvanceEventHandler;
                    ((Control)_sprSchITR2FAA).Leave += LeaveEventHandler;
                    ((Control)_sprSchITR2FAA).Enter += EnterEventHandler;
                }
            }
        }
        /// <summary>
        /// Stores the sheet view reference only, with no side effect on the grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
        {
            get
            {
                return _sprSchITR2FAA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchITR2FAA_Sheet1 = value;
            }
        }
        /// <summary>
        /// Plain label holder: the setter stores the value and touches no events, so swapping the
        /// label needs no cleanup.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label121
        {
            get
            {
                return _Label121;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label121 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label120
        {
            get
            {
                return _Label120;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label120 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label119
        {
            get
            {
                return _Label119;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label119 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label118
        {
            get
            {
                return _Label118;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label118 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label117
        {
            get
            {
                return _Label117;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label117 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label109
        {
            get
            {
                return _Label109;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label109 = value;
            }
        }
        /// <summary>
        /// Context menu stored without wiring; clicks are handled on its individual items below,
        /// not on the strip itself.
        /// </summary>
        internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
        {
            get
            {
                return _mnuOption;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }
        /// <summary>
        /// Menu item whose Click goes to mnuInsertRow_Click; the single subscription follows the
        /// item through the same detach, store and attach steps.
        /// </summary>
        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = mnuInsertRow_Click;
                // Null on first assignment, so removal is skipped.
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click -= ClickEventHandler;
                }
                _mnuInsertRow = value;
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click += ClickEventHandler;
                }
            }
        }
        /// <summary>
        /// Click is routed to mnuDeleteRow_Click and moved to any replacement item, so a removed
        /// item stops triggering row deletion on this form.
        /// </summary>
        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = mnuDeleteRow_Click;
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click -= ClickEventHandler;
                }
                _mnuDeleteRow = value;
                if (_mnuDeleteRow != null)
                {
                    _mnuDeleteRow.Click += ClickEventHandler;
                }
            }
        }
        /// <summary>
        /// Click is routed to mnuPreview_Click; assigning null leaves no preview handler attached
        /// anywhere.
        /// </summary>
        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = mnuPreview_Click;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click -= ClickEventHandler;
                }
                _mnuPreview = value;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click += ClickEventHandler;
                }
            }
        }
        /// <summary>
        /// Click is routed to mnuPrint_Click with the same single-subscription rule as the other
        /// menu items.
        /// </summary>
        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = mnuPrint_Click;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click -= ClickEventHandler;
                }
                _mnuPrint = value;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click += ClickEventHandler;
                }
            }
        }
        /// <summary>
        /// Combo box wired to txtAuditorName_SelectedIndexChanged. In Windows Forms this event
        /// fires for changes made from code as well as for user picks, so any code that sets the
        /// selection or refills the list after assignment can run that handler.
        /// </summary>
        internal virtual System.Windows.Forms.ComboBox txtAuditorName
        {
            get
            {
                return _txtAuditorName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler SelectedIndexChangedEventHandler = txtAuditorName_SelectedIndexChanged;
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged -= SelectedIndexChangedEventHandler;
                }
                _txtAuditorName = value;
                if (_txtAuditorName != null)
                {
                    _txtAuditorName.SelectedIndexChanged += SelectedIndexChangedEventHandler;
                }
            }
        }
        /// <summary>
        /// Check box wired to chkAutoCalculatrDEM_CheckedChanged. CheckedChanged fires whenever
        /// Checked actually changes, including when it is set from code, but not when it is set to
        /// the value it already has.
        /// </summary>
        internal virtual System.Windows.Forms.CheckBox chkAutoCalculatrDEM
        {
            get
            {
                return _chkAutoCalculatrDEM;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegate is created before the checks so the same handler reference serves both
                // the removal and the addition.
                EventHandler CheckedChangedEventHandler = chkAutoCalculatrDEM_CheckedChanged;
                if (_chkAutoCalculatrDEM != null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged -= CheckedChangedEventHandler;
                }
                _chkAutoCalculatrDEM = value;
                if (_chkAutoCalculatrDEM != null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged += CheckedChangedEventHandler;
                }
            }
        }
        /// <summary>
        /// Picture box whose Click goes to PicDSC_Click; the handler moves with the control on
        /// reassignment.
        /// </summary>
        internal virtual System.Windows.Forms.PictureBox PicDSC
        {
            get
            {
                return _PicDSC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = PicDSC_Click;
                if (_PicDSC != null)
                {
                    _PicDSC.Click -= ClickEventHandler;
                }
                _PicDSC = value;
                if (_PicDSC != null)
                {
                    _PicDSC.Click += ClickEventHandler;
                }
            }
        }
        /// <summary>
        /// Unlike most labels here, this one has a Click handler, Label363_Click, managed through
        /// the detach, store and attach steps.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label363
        {
            get
            {
                return _Label363;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = Label363_Click;
                if (_Label363 != null)
                {
                    _Label363.Click -= ClickEventHandler;
                }
                _Label363 = value;
                if (_Label363 != null)
                {
                    _Label363.Click += ClickEventHandler;
                }
            }
        }
        /// <summary>
        /// Grid with a single Change subscription to sprMAT_Change; no key, mouse or focus events
        /// are wired for it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprMAT
        {
            get
            {
                return _sprMAT;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only one delegate is needed because only the Change event is managed for this
                // grid.
                ChangeEventHandler ChangeEventHandler = sprMAT_Change;
                if (_sprMAT != null)
                {
                    _sprMAT.Change -= ChangeEventHandler;
                }
                _sprMAT = value;
                if (_sprMAT != null)
                {
                    _sprMAT.Change += ChangeEventHandler;
                }
            }
        }
        /// <summary>
        /// Label whose Click goes to lblDITLogin_Click; replacing the label moves the subscription
        /// to the new one.
        /// </summary>
        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler ClickEventHandler = lblDITLogin_Click;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= ClickEventHandler;
                }
                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += ClickEventHandler;
                }
            }
        }
        /// <summary>
        /// Plain label holder with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label364
        {
            get
            {
                return _Label364;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label364 = value;
            }
        }
        /// <summary>
        /// Grid with only its Advance event routed to sprAuditReport_Advance; other events of this
        /// grid raise nothing on this form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get
            {
                return _sprAuditReport;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Advance is used on the FpSpread type directly, so no cast to Control is needed.
                AdvanceEventHandler AdvanceEventHandler = sprAuditReport_Advance;
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.Advance -= AdvanceEventHandler;
                }
                _sprAuditReport = value;
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.Advance += AdvanceEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet view reference stored as is, without events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1
        {
            get
            {
                return _sprAuditReport_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAuditReport_Sheet1 = value;
            }
        }
        /// <summary>
        /// Plain label holder; the setter stores the reference only.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label177
        {
            get
            {
                return _Label177;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label177 = value;
            }
        }
        /// <summary>
        /// Grid wired to four handlers: Change on the FpSpread type, and Leave, Enter and MouseDown
        /// through the cast to Control.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchICDS
        {
            get
            {
                return _sprSchICDS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler ChangeEventHandler = sprSchICDS_Change;
                EventHandler LeaveEventHandler = sprSchICDS_Leave;
                EventHandler EnterEventHandler = sprSchICDS_Enter;
                MouseEventHandler MouseDownEventHandler = sprSchICDS_MouseDown;
                // First assignment finds a null field and only attaches.
                if (_sprSchICDS != null)
                {
                    _sprSchICDS.Change -= ChangeEventHandler;
                    ((Control)_sprSchICDS).Leave -= LeaveEventHandler;
                    ((Control)_sprSchICDS).Enter -= EnterEventHandler;
                    ((Control)_sprSchICDS).MouseDown -= MouseDownEventHandler;
                }
                // Stored after detaching so the old grid no longer reports change, focus or mouse
                // events.
                _sprSchICDS = value;
                // Assigning null stops here with all four subscriptions removed and none added.
                if (_sprSchICDS != null)
                {
                    _sprSchICDS.Change += ChangeEventHandler;
                    ((Control)_sprSchICDS).Leave += LeaveEventHandler;
                    ((Control)_sprSchICDS).Enter += EnterEventHandler;
                    ((Control)_sprSchICDS).MouseDown += MouseDownEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet view reference stored without side effects.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchICDS_Sheet1
        {
            get
            {
                return _sprSchICDS_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchICDS_Sheet1 = value;
            }
        }
        /// <summary>
        /// Plain label holder with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label365
        {
            get
            {
                return _Label365;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label365 = value;
            }
        }
        /// <summary>
        /// Text box stored without event wiring, so typing in it runs no handler through this
        /// property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSchPTIIncome
        {
            get
            {
                return _txtSchPTIIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchPTIIncome = value;
            }
        }
        /// <summary>
        /// Text box stored without event wiring, like the one above.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtSchPTITDS
        {
            get
            {
                return _txtSchPTITDS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchPTITDS = value;
            }
        }
        /// <summary>
        /// Grid wired to three handlers: Advance and Change on the FpSpread type, MouseDown through
        /// the cast to Control.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprPTI
        {
            get
            {
                return _sprPTI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler AdvanceEventHandler = sprPTI_Advance;
                ChangeEventHandler ChangeEventHandler = sprPTI_Change;
                MouseEventHandler MouseDownEventHandler = sprPTI_MouseDown;
                // Removal covers all three subscriptions before the field changes, so none stays
                // on the outgoing grid.
                if (_sprPTI != null)
                {
                    _sprPTI.Advance -= AdvanceEventHandler;
                    _sprPTI.Change -= ChangeEventHandler;
                    ((Control)_sprPTI).MouseDown -= MouseDownEventHandler;
                }
                // Replacing the reference here is safe because the previous grid was detached
                // first.
                _sprPTI = value;
                // Null leaves this grid property empty with no handlers attached.
                if (_sprPTI != null)
                {
                    _sprPTI.Advance += AdvanceEventHandler;
                    _sprPTI.Change += ChangeEventHandler;
                    ((Control)_sprPTI).MouseDown += MouseDownEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet view reference stored as is.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
        {
            get
            {
                return _sprPTI_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprPTI_Sheet1 = value;
            }
        }
        /// <summary>
        /// Plain label holder; the properties from here to Label362 likewise only store their
        /// label.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label366
        {
            get
            {
                return _Label366;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label366 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label287
        {
            get
            {
                return _Label287;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label287 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label286
        {
            get
            {
                return _Label286;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label286 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label155
        {
            get
            {
                return _Label155;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label289
        {
            get
            {
                return _Label289;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label289 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label285
        {
            get
            {
                return _Label285;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label285 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label282
        {
            get
            {
                return _Label282;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label282 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label281
        {
            get
            {
                return _Label281;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label281 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label280
        {
            get
            {
                return _Label280;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label280 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label283
        {
            get
            {
                return _Label283;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label283 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label284
        {
            get
            {
                return _Label284;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label284 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label362
        {
            get
            {
                return _Label362;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label362 = value;
            }
        }
        /// <summary>
        /// Masked text box stored without event wiring; the setter does not change its mask or
        /// text.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox txtTaxReliefAY
        {
            get
            {
                return _txtTaxReliefAY;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxReliefAY = value;
            }
        }
        /// <summary>
        /// Plain label holder with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label369
        {
            get
            {
                return _Label369;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label369 = value;
            }
        }
    }
}
