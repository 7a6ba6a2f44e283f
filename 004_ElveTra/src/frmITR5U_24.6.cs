/*
 * Holds part of a Windows Forms form's controls, each behind a private field and an internal
 * virtual property: labels, text boxes, combo boxes, a picture box, buttons, context menu items, a
 * tab page and FarPoint Spread grids with their sheets. For controls whose events this form
 * handles, the property setter moves the subscriptions: it unhooks the form's handlers from the
 * control currently stored, stores the new value, then hooks the same handlers onto it. This means
 * swapping or clearing a control never leaves a handler on the old one or attached twice. The
 * other properties only store and return their field. Every setter carries
 * MethodImplOptions.Synchronized, so concurrent sets on one form instance run one at a time, while
 * getters read without that lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Backing field for Label210; the property is virtual, so reads should go through Label210
        /// rather than this field if a derived form overrides it.
        /// </summary>
        private Label _Label210;

        internal virtual Label Label210
        {
            get
            {
                return _Label210;
            }
            // Synchronized on an instance member locks on the form object for the whole set, so
            // two threads assigning controls on the same form take turns; the getter above takes
            // no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label210 = value;
            }
        }

        /// <summary>
        /// Assign through txtSITAXTotal, not this field: writing the field directly skips the
        /// setter, so TextChanged would stay wired to the old box and never reach the new one.
        /// </summary>
        private TextBox _txtSITAXTotal;

        internal virtual TextBox txtSITAXTotal
        {
            get
            {
                return _txtSITAXTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is built on each set, yet removal still works because delegates
                // compare equal when they point at the same method on the same object, so this one
                // matches the one added by the previous set.
                var handler = new System.EventHandler(txtSITAXTotal_TextChanged);
                // Unhook from the box being replaced before overwriting the field, so it stops
                // calling into this form once it is no longer the stored control; on the first set
                // the field is null and this is skipped.
                if (_txtSITAXTotal is not null)
                    _txtSITAXTotal.TextChanged -= handler;
                _txtSITAXTotal = value;
                // Hook only after the field holds the new box. Assigning null leaves nothing
                // subscribed, and reassigning the same box removes then re-adds the handler, so
                // each text change still fires it once, not twice.
                if (_txtSITAXTotal is not null)
                    _txtSITAXTotal.TextChanged += handler;
            }
        }

        /// <summary>
        /// Follows the same pattern as txtSITAXTotal, with TextChanged routed to
        /// txtSchdSITotal_TextChanged; writing the field directly would likewise bypass the wiring.
        /// </summary>
        private TextBox _txtSchdSITotal;

        internal virtual TextBox txtSchdSITotal
        {
            get
            {
                return _txtSchdSITotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new System.EventHandler(txtSchdSITotal_TextChanged);
                if (_txtSchdSITotal is not null)
                    _txtSchdSITotal.TextChanged -= handler;
                _txtSchdSITotal = value;
                if (_txtSchdSITotal is not null)
                    _txtSchdSITotal.TextChanged += handler;
            }
        }

        /// <summary>
        /// Grid whose Advance, Change, ComboCloseUp and MouseDown events all go to
        /// sprIncChargebleIT3_ handlers; the setter moves all four together, so a grid stored here
        /// has either all of them or, when null, none.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprIncChargebleIT3;

        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
            get
            {
                return _sprIncChargebleIT3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All four delegates are built up front so the detach and attach blocks below use
                // the same list; an event added to one block but not the other would leave the old
                // grid calling in or the new grid never reaching its handler.
                var advHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprIncChargebleIT3_Advance);
                var changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprIncChargebleIT3_Change);
                var comboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprIncChargebleIT3_ComboCloseUp);
                var mouseDown = new MouseEventHandler(sprIncChargebleIT3_MouseDown);

                // Example: replacing grid A with grid B removes four handlers from A, stores B,
                // then adds four to B, leaving A with no subscriptions to this form.
                if (_sprIncChargebleIT3 is not null)
                {
                    _sprIncChargebleIT3.Advance -= advHandler;
                    _sprIncChargebleIT3.Change -= changeHandler;
                    _sprIncChargebleIT3.ComboCloseUp -= comboCloseUp;
                    _sprIncChargebleIT3.MouseDown -= mouseDown;
                }

                _sprIncChargebleIT3 = value;

                if (_sprIncChargebleIT3 is not null)
                {
                    _sprIncChargebleIT3.Advance += advHandler;
                    _sprIncChargebleIT3.Change += changeHandler;
                    _sprIncChargebleIT3.ComboCloseUp += comboCloseUp;
                    _sprIncChargebleIT3.MouseDown += mouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet reference kept in its own field with a plain setter; the grid setter above never
        /// touches it, so assigning a different grid does not update this sheet.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprIncChargebleIT3_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
            get
            {
                return _sprIncChargebleIT3_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprIncChargebleIT3_Sheet1 = value;
            }
        }

        /// <summary>
        /// Picture box that reports both Click and MouseEnter to this form, so hovering over it and
        /// clicking it each reach a separate handler.
        /// </summary>
        private PictureBox _PicNonEReturnAckno;

        internal virtual PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new EventHandler(PicNonEReturnAckno_Click);
                var enterHandler = new EventHandler(PicNonEReturnAckno_MouseEnter);
                // Both handlers leave the old picture box before the field changes, matching the
                // pair added below.
                if (_PicNonEReturnAckno is not null)
                {
                    _PicNonEReturnAckno.Click -= clickHandler;
                    _PicNonEReturnAckno.MouseEnter -= enterHandler;
                }
                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno is not null)
                {
                    _PicNonEReturnAckno.Click += clickHandler;
                    _PicNonEReturnAckno.MouseEnter += enterHandler;
                }
            }
        }

        /// <summary>
        /// Stored without any event subscription; its value matters only where other code reads
        /// cboFPI, since nothing here reacts to a change of selection.
        /// </summary>
        private ComboBox _cboFPI;

        internal virtual ComboBox cboFPI
        {
            get
            {
                return _cboFPI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboFPI = value;
            }
        }

        private Label _Label212;

        internal virtual Label Label212
        {
            get
            {
                return _Label212;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label212 = value;
            }
        }

        /// <summary>
        /// Unlike the two total boxes above, no TextChanged handler is attached, so typing here
        /// triggers nothing through this property.
        /// </summary>
        private TextBox _txtSEBIRegNo;

        internal virtual TextBox txtSEBIRegNo
        {
            get
            {
                return _txtSEBIRegNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSEBIRegNo = value;
            }
        }

        /// <summary>
        /// Label213, Label214 and Label215 are plain store-and-return properties with nothing wired
        /// to them.
        /// </summary>
        private Label _Label213;

        internal virtual Label Label213
        {
            get
            {
                return _Label213;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label213 = value;
            }
        }

        private Label _Label214;

        internal virtual Label Label214
        {
            get
            {
                return _Label214;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label214 = value;
            }
        }

        private Label _Label215;

        internal virtual Label Label215
        {
            get
            {
                return _Label215;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label215 = value;
            }
        }

        /// <summary>
        /// Only Advance and MouseDown are routed for this grid; it has no Change subscription, so
        /// cell edits reach no handler through this wiring.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchBA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return _sprSchBA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are created before the null checks so the same pair is removed
                // from the old grid and added to the new one.
                var advHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchBA_Advance);
                var mouseDown = new MouseEventHandler(sprSchBA_MouseDown);
                if (_sprSchBA is not null)
                {
                    _sprSchBA.Advance -= advHandler;
                    _sprSchBA.MouseDown -= mouseDown;
                }
                _sprSchBA = value;
                if (_sprSchBA is not null)
                {
                    _sprSchBA.Advance += advHandler;
                    _sprSchBA.MouseDown += mouseDown;
                }
            }
        }

        /// <summary>
        /// Plain sheet reference, independent of the sprSchBA setter in the same way as the other
        /// sheet fields.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get
            {
                return _sprSchBA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        private Label _Label258;

        internal virtual Label Label258
        {
            get
            {
                return _Label258;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label258 = value;
            }
        }

        private Label _Label259;

        internal virtual Label Label259
        {
            get
            {
                return _Label259;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label259 = value;
            }
        }

        private Label _Label260;

        internal virtual Label Label260
        {
            get
            {
                return _Label260;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label260 = value;
            }
        }

        /// <summary>
        /// Combo box stored with no event wiring; its selection is read where needed rather than
        /// handled when it changes.
        /// </summary>
        private ComboBox _cboYNOutsideIndia;

        internal virtual ComboBox cboYNOutsideIndia
        {
            get
            {
                return _cboYNOutsideIndia;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboYNOutsideIndia = value;
            }
        }

        private Label _Label261;

        internal virtual Label Label261
        {
            get
            {
                return _Label261;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label261 = value;
            }
        }

        /// <summary>
        /// Grid that routes Advance, MouseDown, Change and ButtonClicked to sprHouseProperty_
        /// handlers; ButtonClicked reaches the form only through this subscription.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
        {
            get
            {
                return _sprHouseProperty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprHouseProperty_Advance);
                var mouseDown = new MouseEventHandler(sprHouseProperty_MouseDown);
                var changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprHouseProperty_Change);
                // ButtonClicked uses the EditorNotify delegate type, the same one the other grids
                // here use for ComboCloseUp and EditChange.
                var buttonClicked = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprHouseProperty_ButtonClicked);

                // The four removals mirror the four additions below one for one; keep both blocks
                // in step when adding or dropping an event.
                if (_sprHouseProperty is not null)
                {
                    _sprHouseProperty.Advance -= advHandler;
                    _sprHouseProperty.MouseDown -= mouseDown;
                    _sprHouseProperty.Change -= changeHandler;
                    _sprHouseProperty.ButtonClicked -= buttonClicked;
                }

                _sprHouseProperty = value;

                if (_sprHouseProperty is not null)
                {
                    _sprHouseProperty.Advance += advHandler;
                    _sprHouseProperty.MouseDown += mouseDown;
                    _sprHouseProperty.Change += changeHandler;
                    _sprHouseProperty.ButtonClicked += buttonClicked;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprHouseProperty, assigned separately; setting the grid does not
        /// change it.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
        {
            get
            {
                return _sprHouseProperty_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprHouseProperty_Sheet1 = value;
            }
        }

        /// <summary>
        /// Button whose Click goes to btnTenantDetails_Click; replacing the button moves that
        /// single subscription to the new one.
        /// </summary>
        private Button _btnTenantDetails;

        internal virtual Button btnTenantDetails
        {
            get
            {
                return _btnTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new System.EventHandler(btnTenantDetails_Click);
                if (_btnTenantDetails is not null)
                    _btnTenantDetails.Click -= clickHandler;
                _btnTenantDetails = value;
                if (_btnTenantDetails is not null)
                    _btnTenantDetails.Click += clickHandler;
            }
        }

        /// <summary>
        /// Group box kept as a plain reference with no handlers.
        /// </summary>
        private GroupBox _grbTenant;

        internal virtual GroupBox grbTenant
        {
            get
            {
                return _grbTenant;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbTenant = value;
            }
        }

        /// <summary>
        /// Grid routing Advance and MouseDown only, wired the same way as sprSchBA.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
        {
            get
            {
                return _sprTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTenantDetails_Advance);
                var mouseDown = new MouseEventHandler(sprTenantDetails_MouseDown);

                if (_sprTenantDetails is not null)
                {
                    _sprTenantDetails.Advance -= advHandler;
                    _sprTenantDetails.MouseDown -= mouseDown;
                }

                _sprTenantDetails = value;

                if (_sprTenantDetails is not null)
                {
                    _sprTenantDetails.Advance += advHandler;
                    _sprTenantDetails.MouseDown += mouseDown;
                }
            }
        }

        /// <summary>
        /// Plain sheet reference for sprTenantDetails, not updated by that grid's setter.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
        {
            get
            {
                return _sprTenantDetails_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTenantDetails_Sheet1 = value;
            }
        }

        private Label _Label124;

        internal virtual Label Label124
        {
            get
            {
                return _Label124;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        private Label _Label278;

        internal virtual Label Label278
        {
            get
            {
                return _Label278;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label278 = value;
            }
        }

        /// <summary>
        /// The most heavily wired control in this part: Enter, Leave, Advance, Change, EditChange,
        /// MouseDown and ComboCloseUp, seven events in all, each routed to a sprTDS26QB_ handler.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get
            {
                return _sprTDS26QB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Enter and Leave are focus events inherited from Control, so they fire as focus
                // moves into or out of the whole grid, separately from the grid's own cell events
                // below.
                var enterHandler = new EventHandler(sprTDS26QB_Enter);
                var leaveHandler = new EventHandler(sprTDS26QB_Leave);
                var advHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS26QB_Advance);
                var changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS26QB_Change);
                var editChange = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS26QB_EditChange);
                var mouseDown = new MouseEventHandler(sprTDS26QB_MouseDown);
                var comboCloseUp = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS26QB_ComboCloseUp);

                // Seven removals, matching the seven additions below; when assigning null only
                // this block runs, so the old grid ends up with none of them.
                if (_sprTDS26QB is not null)
                {
                    _sprTDS26QB.Enter -= enterHandler;
                    _sprTDS26QB.Leave -= leaveHandler;
                    _sprTDS26QB.Advance -= advHandler;
                    _sprTDS26QB.Change -= changeHandler;
                    _sprTDS26QB.EditChange -= editChange;
                    _sprTDS26QB.MouseDown -= mouseDown;
                    _sprTDS26QB.ComboCloseUp -= comboCloseUp;
                }

                // The field changes only after every handler has left the old grid, so at no point
                // are two grids stored here both wired to the form.
                _sprTDS26QB = value;

                if (_sprTDS26QB is not null)
                {
                    _sprTDS26QB.Enter += enterHandler;
                    _sprTDS26QB.Leave += leaveHandler;
                    _sprTDS26QB.Advance += advHandler;
                    _sprTDS26QB.Change += changeHandler;
                    _sprTDS26QB.EditChange += editChange;
                    _sprTDS26QB.MouseDown += mouseDown;
                    _sprTDS26QB.ComboCloseUp += comboCloseUp;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprTDS26QB with a plain setter, kept apart from the grid's event
        /// wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get
            {
                return _sprTDS26QB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }

        /// <summary>
        /// Text box stored with no handlers; its text is not watched by this form through this
        /// property.
        /// </summary>
        private TextBox _txtNoticeNo;

        internal virtual TextBox txtNoticeNo
        {
            get
            {
                return _txtNoticeNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNo = value;
            }
        }

        /// <summary>
        /// Click on this button goes to btnNext_Click; btnPrev below is wired identically to
        /// btnPrev_Click.
        /// </summary>
        private Button _btnNext;

        internal virtual Button btnNext
        {
            get
            {
                return _btnNext;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Built before the null checks so the same delegate value is used to detach from
                // the old button and attach to the new one.
                var clickHandler = new EventHandler(btnNext_Click);
                if (_btnNext is not null)
                    _btnNext.Click -= clickHandler;
                _btnNext = value;
                if (_btnNext is not null)
                    _btnNext.Click += clickHandler;
            }
        }

        private Button _btnPrev;

        internal virtual Button btnPrev
        {
            get
            {
                return _btnPrev;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new EventHandler(btnPrev_Click);
                if (_btnPrev is not null)
                    _btnPrev.Click -= clickHandler;
                _btnPrev = value;
                if (_btnPrev is not null)
                    _btnPrev.Click += clickHandler;
            }
        }

        /// <summary>
        /// CellClick is routed to the method named sprErrorReport_CellClick, while MouseDown goes
        /// to sprValidation_MouseDown; renaming either method means updating this setter, since the
        /// names are bound here.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprValidation;

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return _sprValidation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler variable is named clickHandler but is a CellClickEventHandler, so it
                // fires on cell clicks in the grid rather than on a plain control Click.
                var clickHandler = new FarPoint.Win.Spread.CellClickEventHandler(sprErrorReport_CellClick);
                var mouseDown = new MouseEventHandler(sprValidation_MouseDown);
                if (_sprValidation is not null)
                {
                    _sprValidation.CellClick -= clickHandler;
                    _sprValidation.MouseDown -= mouseDown;
                }
                _sprValidation = value;
                if (_sprValidation is not null)
                {
                    _sprValidation.CellClick += clickHandler;
                    _sprValidation.MouseDown += mouseDown;
                }
            }
        }

        /// <summary>
        /// Sheet reference for sprValidation, stored and returned without wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get
            {
                return _sprValidation_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        /// <summary>
        /// Context menu held as a plain reference; its items below carry their own Click
        /// subscriptions.
        /// </summary>
        private ContextMenuStrip _mnuOption;

        internal virtual ContextMenuStrip mnuOption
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
        /// Menu item whose Click goes to mnuInsertRow_Click, moved to the new item whenever this
        /// property is reassigned.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem _mnuInsertRow;

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(mnuInsertRow_Click);
                if (_mnuInsertRow is not null)
                    _mnuInsertRow.Click -= handler;
                _mnuInsertRow = value;
                if (_mnuInsertRow is not null)
                    _mnuInsertRow.Click += handler;
            }
        }

        /// <summary>
        /// Stored without a Click subscription, unlike mnuInsertRow, mnuPreview and mnuPrint, so
        /// selecting it reaches no handler through this property.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem _mnuDeleteRow;

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mnuDeleteRow = value;
            }
        }

        /// <summary>
        /// Click routed to mnuPreview_Click with the same detach, store, attach order as the other
        /// menu items.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem _mnuPreview;

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(mnuPreview_Click);
                if (_mnuPreview is not null)
                    _mnuPreview.Click -= handler;
                _mnuPreview = value;
                if (_mnuPreview is not null)
                    _mnuPreview.Click += handler;
            }
        }

        /// <summary>
        /// Click routed to mnuPrint_Click; assigning null unhooks it and leaves the field empty.
        /// </summary>
        private System.Windows.Forms.ToolStripMenuItem _mnuPrint;

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var handler = new EventHandler(mnuPrint_Click);
                if (_mnuPrint is not null)
                    _mnuPrint.Click -= handler;
                _mnuPrint = value;
                if (_mnuPrint is not null)
                    _mnuPrint.Click += handler;
            }
        }

        /// <summary>
        /// Grid routing Change and MouseDown to sprCGSetOffLOsses_ handlers; it has no Advance
        /// subscription, unlike most grids here.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get
            {
                return _sprCGSetOffLOsses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are created first so the removal and addition blocks work on the
                // same pair.
                var changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprCGSetOffLOsses_Change);
                var mouseDown = new MouseEventHandler(sprCGSetOffLOsses_MouseDown);
                if (_sprCGSetOffLOsses is not null)
                {
                    _sprCGSetOffLOsses.Change -= changeHandler;
                    _sprCGSetOffLOsses.MouseDown -= mouseDown;
                }
                _sprCGSetOffLOsses = value;
                if (_sprCGSetOffLOsses is not null)
                {
                    _sprCGSetOffLOsses.Change += changeHandler;
                    _sprCGSetOffLOsses.MouseDown += mouseDown;
                }
            }
        }

        /// <summary>
        /// Plain sheet reference for sprCGSetOffLOsses; the grid setter does not keep it in sync.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get
            {
                return _sprCGSetOffLOsses_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        /// <summary>
        /// Tab page kept as a plain reference; nothing here reacts when it is selected.
        /// </summary>
        private TabPage _TabPage19;

        internal virtual TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }

        private Label _Label76;

        internal virtual Label Label76
        {
            get
            {
                return _Label76;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label76 = value;
            }
        }

        /// <summary>
        /// ComboBox1, TextBox3 and MaskedTextBox1 are stored and returned only, with no event
        /// wiring, so changes to their contents go unnoticed here.
        /// </summary>
        private ComboBox _ComboBox1;

        internal virtual ComboBox ComboBox1
        {
            get
            {
                return _ComboBox1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox1 = value;
            }
        }

        private TextBox _TextBox3;

        internal virtual TextBox TextBox3
        {
            get
            {
                return _TextBox3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox3 = value;
            }
        }

        private Label _Label88;

        internal virtual Label Label88
        {
            get
            {
                return _Label88;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label88 = value;
            }
        }

        private Label _Label98;

        internal virtual Label Label98
        {
            get
            {
                return _Label98;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label98 = value;
            }
        }

        /// <summary>
        /// Masked text box held without handlers; its mask and any validation are not set through
        /// this property.
        /// </summary>
        private MaskedTextBox _MaskedTextBox1;

        internal virtual MaskedTextBox MaskedTextBox1
        {
            get
            {
                return _MaskedTextBox1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _MaskedTextBox1 = value;
            }
        }

        private Label _Label112;

        internal virtual Label Label112
        {
            get
            {
                return _Label112;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label112 = value;
            }
        }

        private Label _Label126;

        internal virtual Label Label126
        {
            get
            {
                return _Label126;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label126 = value;
            }
        }

        /// <summary>
        /// Last plain label in this part, following the same store-and-return pattern as the other
        /// labels.
        /// </summary>
        private Label _Label127;

        internal virtual Label Label127
        {
            get
            {
                return _Label127;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label127 = value;
            }
        }
    }
}
