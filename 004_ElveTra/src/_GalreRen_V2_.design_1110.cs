/*
 * Holds controls of frmITR3U_25 in private fields, each exposed through an internal virtual
 * property whose setter is the one place a control is replaced. For the spreads, the two check-box
 * and link-label pairs that have handlers, the picture box, the button and two combo boxes, the
 * setter detaches this form's handlers from the control being replaced and attaches them to the
 * new one. Events therefore follow whichever instance the property currently holds. Sheet, label,
 * text box, tab page and the remaining combo box properties only store the value. Setters are
 * marked Synchronized, so assignments on one form instance run one at a time, while getters take
 * no lock.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Backing field for sprInt80EE. Writing to it directly skips the handler rewiring in the
        /// property setter, so assign through the property whenever events must follow the control.
        /// </summary>
        private FpSpread _sprInt80EE;
        /// <summary>
        /// Paired with sprInt80EE only by name. Nothing in this file links the two objects, so
        /// replacing the spread does not replace this sheet, and the reverse is also true.
        /// </summary>
        private SheetView _sprInt80EE_Sheet1;
        private FpSpread _sprInt80E;
        private SheetView _sprInt80E_Sheet1;

        /// <summary>
        /// Label fields such as this one have no events wired here; their properties below only
        /// store the reference.
        /// </summary>
        private Label _Label526;

        /// <summary>
        /// Total boxes like this one are stored without handlers, so typing in them reaches no
        /// method through this file.
        /// </summary>
        private TextBox _txtTot80EEB;

        private Label _Label527;

        private Label _Label528;

        /// <summary>
        /// Backing field for sprInt80EEA. It gets the same three-event wiring as sprInt80EE, but
        /// with its own handlers.
        /// </summary>
        private FpSpread _sprInt80EEA;

        private SheetView _sprInt80EEA_Sheet1;

        /// <summary>
        /// Stored only. No Change or TextChanged handler is attached to this box by its property.
        /// </summary>
        private TextBox _txt80EEAStampValue;

        private Label _lbl80EEA;

        private Label _Label529;

        private TextBox _txtTot80EEA;

        /// <summary>
        /// Backing field for sprInt80EEB. Its setter wires Advance, MouseDown and Change to the
        /// sprInt80EEB_ handlers.
        /// </summary>
        private FpSpread _sprInt80EEB;

        private SheetView _sprInt80EEB_Sheet1;

        private TextBox _txtTot80C;

        private Label _Label530;

        /// <summary>
        /// Backing field for spr80CDetails. Its setter wires the same three events as the other
        /// 80-series spreads.
        /// </summary>
        private FpSpread _spr80CDetails;

        private SheetView _spr80CDetails_Sheet1;

        private Label _Label531;

        private TextBox _txtTotalLTCGImmblPrprty;

        /// <summary>
        /// Unlike cboITRUTaxReturn and cboITRUAssyr, this combo box's property wires no handler. A
        /// change of selection here therefore calls nothing through this file.
        /// </summary>
        private ComboBox _cboOptOutNewTaxRegimeMethod;

        private TextBox _txtTotalHRA;

        private Label _Label533;

        private Label _Label532;

        /// <summary>
        /// The property for this check box attaches ChkMaxMin_CheckedChanged, while ChkManual below
        /// is stored with no handler.
        /// </summary>
        private CheckBox _ChkMaxMin;

        private LinkLabel _LinkRefBFLA;

        /// <summary>
        /// The property for this picture box attaches piclocknewregime_Click, so clicks on the
        /// current instance reach that method.
        /// </summary>
        private PictureBox _piclocknewregime;

        private LinkLabel _LinkLabel1;

        private Button _btnRecal87A;

        private CheckBox _ChkManual;

        /// <summary>
        /// Tab pages are stored only. Their properties subscribe to no event.
        /// </summary>
        private TabPage _TabPage33;

        private TabPage _TabPage34;

        private Label _Label534;

        private MaskedTextBox _mskITRUpan;

        private Label _Label535;

        private ComboBox _cboITRUITRType;

        /// <summary>
        /// The spread and sheet pairs below for ITRU follow the same rule as the ones above: the
        /// spread property wires events and the sheet property only stores.
        /// </summary>
        private FpSpread _sprITRUReturn;
        private SheetView _sprITRUReturn_Sheet1;

        private ComboBox _cboITRUTaxReturn;

        private FpSpread _sprITRUReasons;
        private SheetView _sprITRUReasons_Sheet1;

        private ComboBox _cboITRUTaxcredit;

        private Label _Label536;

        private ComboBox _cboITRUAssyr;

        private Label _Label537;

        private Label _Label538;

        private ComboBox _cboITRUField139;

        private Label _Label539;

        private TextBox _txtITRUAssesseeName;

        private Label _Label540;

        private Label _Label541;

        private Label _Label542;

        private Label _Label543;

        /// <summary>
        /// Setting this property moves event subscriptions from the old spread to the new one. It
        /// detaches Advance, MouseDown and Change from the current field value, stores the new
        /// value, then attaches the same three handlers to it.
        /// </summary>
        internal virtual FpSpread sprInt80EE
        {
            get
            {
                return _sprInt80EE;
            }
            // Synchronized on an instance setter locks on this form object, so two threads
            // assigning the property cannot interleave the detach and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are built before the old control is touched, so the same handler
                // methods are used for both removal and addition. Removing a freshly created
                // delegate still works because delegates with the same target and method compare
                // equal.
                AdvanceEventHandler value2 = sprInt80EE_Advance;
                MouseEventHandler value3 = sprInt80EE_MouseDown;
                ChangeEventHandler value4 = sprInt80EE_Change;
                FpSpread fpSpread = _sprInt80EE;
                // The field is null until the property is first set, so on the first assignment
                // nothing is detached.
                if (fpSpread != null)
                {
                    // Detaching first stops the replaced spread from calling this form's handlers
                    // once the property no longer holds it. Without this step, a discarded spread
                    // would keep raising Advance, MouseDown and Change here.
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.Change -= value4;
                }
                // Example: setting spread A and then spread B leaves A with no subscriptions and B
                // with one of each. Setting A twice removes and then re-adds, so A still has
                // exactly one of each rather than two.
                _sprInt80EE = value;
                fpSpread = _sprInt80EE;
                // Assigning null ends here: the old spread has been unsubscribed and nothing is
                // attached.
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.Change += value4;
                }
            }
        }

        /// <summary>
        /// Sheet setters just store the reference. No event is wired for a SheetView here, and
        /// nothing checks that the sheet belongs to sprInt80EE.
        /// </summary>
        internal virtual SheetView sprInt80EE_Sheet1
        {
            get
            {
                return _sprInt80EE_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80EE_Sheet1 = value;
            }
        }

        /// <summary>
        /// This setter uses the same detach, swap and attach sequence as sprInt80EE, but it is
        /// bound to the sprInt80E_ handlers. The two spreads share no handler, so events from each
        /// reach only their own methods.
        /// </summary>
        internal virtual FpSpread sprInt80E
        {
            get
            {
                return _sprInt80E;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are captured before the swap, as in sprInt80EE, so the removal and
                // the later addition match.
                AdvanceEventHandler value2 = sprInt80E_Advance;
                MouseEventHandler value3 = sprInt80E_MouseDown;
                ChangeEventHandler value4 = sprInt80E_Change;
                FpSpread fpSpread = _sprInt80E;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.Change -= value4;
                }
                _sprInt80E = value;
                fpSpread = _sprInt80E;
                // Assigning the same spread that is already held is harmless: the three handlers
                // were just removed, so adding them back restores a single subscription each.
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.Change += value4;
                }
            }
        }

        /// <summary>
        /// Stores the sheet only. The setter does not add it to sprInt80E.
        /// </summary>
        internal virtual SheetView sprInt80E_Sheet1
        {
            get
            {
                return _sprInt80E_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80E_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label setters swap the reference and nothing else. The old label is not removed from any
        /// parent control or disposed by this code.
        /// </summary>
        internal virtual Label Label526
        {
            get
            {
                return _Label526;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label526 = value;
            }
        }

        /// <summary>
        /// This setter stores the box without handlers, so edits to its text do not trigger a
        /// recalculation through this file.
        /// </summary>
        internal virtual TextBox txtTot80EEB
        {
            get
            {
                return _txtTot80EEB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80EEB = value;
            }
        }

        internal virtual Label Label527
        {
            get
            {
                return _Label527;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label527 = value;
            }
        }

        internal virtual Label Label528
        {
            get
            {
                return _Label528;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label528 = value;
            }
        }

        /// <summary>
        /// This setter moves Advance, MouseDown and Change between spreads in the same way as
        /// sprInt80EE, but uses the sprInt80EEA_ handlers.
        /// </summary>
        internal virtual FpSpread sprInt80EEA
        {
            get
            {
                return _sprInt80EEA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprInt80EEA_Advance;
                MouseEventHandler value3 = sprInt80EEA_MouseDown;
                ChangeEventHandler value4 = sprInt80EEA_Change;
                // The local holds the spread being replaced. It is reused to hold the new spread
                // after the field is assigned.
                FpSpread fpSpread = _sprInt80EEA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.Change -= value4;
                }
                // Between this assignment and the attach below, the new spread has no handlers.
                // Because the setter is synchronized, no other assignment on this form can run in
                // that window.
                _sprInt80EEA = value;
                fpSpread = _sprInt80EEA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.Change += value4;
                }
            }
        }

        /// <summary>
        /// This setter stores the sheet only, with no link to sprInt80EEA.
        /// </summary>
        internal virtual SheetView sprInt80EEA_Sheet1
        {
            get
            {
                return _sprInt80EEA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80EEA_Sheet1 = value;
            }
        }

        /// <summary>
        /// This setter stores the text box only. Any value in it is neither read nor validated
        /// here.
        /// </summary>
        internal virtual TextBox txt80EEAStampValue
        {
            get
            {
                return _txt80EEAStampValue;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80EEAStampValue = value;
            }
        }

        /// <summary>
        /// Stores the label reference only.
        /// </summary>
        internal virtual Label lbl80EEA
        {
            get
            {
                return _lbl80EEA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lbl80EEA = value;
            }
        }

        internal virtual Label Label529
        {
            get
            {
                return _Label529;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label529 = value;
            }
        }

        /// <summary>
        /// Stores the total box only; nothing here keeps it in step with sprInt80EEA.
        /// </summary>
        internal virtual TextBox txtTot80EEA
        {
            get
            {
                return _txtTot80EEA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80EEA = value;
            }
        }

        /// <summary>
        /// This setter uses the same pattern for sprInt80EEB, with the sprInt80EEB_ handlers. A
        /// spread replaced through this property stops calling them.
        /// </summary>
        internal virtual FpSpread sprInt80EEB
        {
            get
            {
                return _sprInt80EEB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprInt80EEB_Advance;
                MouseEventHandler value3 = sprInt80EEB_MouseDown;
                ChangeEventHandler value4 = sprInt80EEB_Change;
                // Null on the first assignment, when only the attach step below does anything.
                FpSpread fpSpread = _sprInt80EEB;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.Change -= value4;
                }
                _sprInt80EEB = value;
                fpSpread = _sprInt80EEB;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.Change += value4;
                }
            }
        }

        /// <summary>
        /// Stores the sheet only.
        /// </summary>
        internal virtual SheetView sprInt80EEB_Sheet1
        {
            get
            {
                return _sprInt80EEB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprInt80EEB_Sheet1 = value;
            }
        }

        /// <summary>
        /// Stores the total box only. No handler keeps it in step with spr80CDetails.
        /// </summary>
        internal virtual TextBox txtTot80C
        {
            get
            {
                return _txtTot80C;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot80C = value;
            }
        }

        internal virtual Label Label530
        {
            get
            {
                return _Label530;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label530 = value;
            }
        }

        /// <summary>
        /// This setter subscribes the same three events as the other spreads, but in the order
        /// Advance, Change, MouseDown. Subscription order across different events does not change
        /// which handler runs for each event.
        /// </summary>
        internal virtual FpSpread spr80CDetails
        {
            get
            {
                return _spr80CDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The locals are typed per event, so Change pairs with spr80CDetails_Change and
                // MouseDown pairs with spr80CDetails_MouseDown, even though the value3 and value4
                // names are in a different order from the other spreads.
                AdvanceEventHandler value2 = spr80CDetails_Advance;
                ChangeEventHandler value3 = spr80CDetails_Change;
                MouseEventHandler value4 = spr80CDetails_MouseDown;
                FpSpread fpSpread = _spr80CDetails;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.MouseDown -= value4;
                }
                _spr80CDetails = value;
                fpSpread = _spr80CDetails;
                // The handlers are attached only when a new spread was supplied. Setting the
                // property to null leaves the old spread detached and nothing attached.
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// Stores the sheet only.
        /// </summary>
        internal virtual SheetView spr80CDetails_Sheet1
        {
            get
            {
                return _spr80CDetails_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80CDetails_Sheet1 = value;
            }
        }

        internal virtual Label Label531
        {
            get
            {
                return _Label531;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label531 = value;
            }
        }

        /// <summary>
        /// Stores the text box only.
        /// </summary>
        internal virtual TextBox txtTotalLTCGImmblPrprty
        {
            get
            {
                return _txtTotalLTCGImmblPrprty;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCGImmblPrprty = value;
            }
        }

        /// <summary>
        /// Stores the combo box only. No selection handler is attached.
        /// </summary>
        internal virtual ComboBox cboOptOutNewTaxRegimeMethod
        {
            get
            {
                return _cboOptOutNewTaxRegimeMethod;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboOptOutNewTaxRegimeMethod = value;
            }
        }

        /// <summary>
        /// Stores the text box only.
        /// </summary>
        internal virtual TextBox txtTotalHRA
        {
            get
            {
                return _txtTotalHRA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalHRA = value;
            }
        }

        internal virtual Label Label533
        {
            get
            {
                return _Label533;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label533 = value;
            }
        }

        internal virtual Label Label532
        {
            get
            {
                return _Label532;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label532 = value;
            }
        }

        /// <summary>
        /// This setter applies the detach-then-attach pattern to one event. CheckedChanged moves to
        /// the new check box, so toggling a replaced box no longer calls ChkMaxMin_CheckedChanged.
        /// </summary>
        internal virtual CheckBox ChkMaxMin
        {
            get
            {
                return _ChkMaxMin;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = ChkMaxMin_CheckedChanged;
                // The local holds the old check box before the swap and the new one after it.
                CheckBox chkMaxMin = _ChkMaxMin;
                if (chkMaxMin != null)
                {
                    chkMaxMin.CheckedChanged -= value2;
                }
                // Checked state is not copied from the old box to the new one. The new box keeps
                // whatever state it already had, and assigning it here raises no CheckedChanged.
                _ChkMaxMin = value;
                chkMaxMin = _ChkMaxMin;
                if (chkMaxMin != null)
                {
                    chkMaxMin.CheckedChanged += value2;
                }
            }
        }

        /// <summary>
        /// This setter moves LinkClicked to the new link label, so only the label currently held
        /// calls LinkRefBFLA_LinkClicked.
        /// </summary>
        internal virtual LinkLabel LinkRefBFLA
        {
            get
            {
                return _LinkRefBFLA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                LinkLabelLinkClickedEventHandler value2 = LinkRefBFLA_LinkClicked;
                LinkLabel linkRefBFLA = _LinkRefBFLA;
                if (linkRefBFLA != null)
                {
                    linkRefBFLA.LinkClicked -= value2;
                }
                _LinkRefBFLA = value;
                linkRefBFLA = _LinkRefBFLA;
                if (linkRefBFLA != null)
                {
                    linkRefBFLA.LinkClicked += value2;
                }
            }
        }

        /// <summary>
        /// This setter moves the Click subscription to the new picture box.
        /// </summary>
        internal virtual PictureBox piclocknewregime
        {
            get
            {
                return _piclocknewregime;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = piclocknewregime_Click;
                // The local variable shares the property's name and shadows it inside the setter.
                // It always refers to the field value, so reading it does not call the property
                // again.
                PictureBox piclocknewregime = _piclocknewregime;
                if (piclocknewregime != null)
                {
                    piclocknewregime.Click -= value2;
                }
                _piclocknewregime = value;
                piclocknewregime = _piclocknewregime;
                if (piclocknewregime != null)
                {
                    piclocknewregime.Click += value2;
                }
            }
        }

        /// <summary>
        /// This setter moves LinkClicked to the new link label, which then calls
        /// LinkLabel1_LinkClicked.
        /// </summary>
        internal virtual LinkLabel LinkLabel1
        {
            get
            {
                return _LinkLabel1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                LinkLabelLinkClickedEventHandler value2 = LinkLabel1_LinkClicked;
                LinkLabel linkLabel = _LinkLabel1;
                if (linkLabel != null)
                {
                    linkLabel.LinkClicked -= value2;
                }
                _LinkLabel1 = value;
                linkLabel = _LinkLabel1;
                if (linkLabel != null)
                {
                    linkLabel.LinkClicked += value2;
                }
            }
        }

        /// <summary>
        /// This setter moves Click to the new button. If it were skipped, a replacement button
        /// would do nothing when pressed and the old one would still run btnRecal87A_Click.
        /// </summary>
        internal virtual Button btnRecal87A
        {
            get
            {
                return _btnRecal87A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnRecal87A_Click;
                // The local shadows the property name, as in piclocknewregime, so both the null
                // checks and the event changes act on the field value.
                Button btnRecal87A = _btnRecal87A;
                if (btnRecal87A != null)
                {
                    btnRecal87A.Click -= value2;
                }
                _btnRecal87A = value;
                btnRecal87A = _btnRecal87A;
                if (btnRecal87A != null)
                {
                    btnRecal87A.Click += value2;
                }
            }
        }

        /// <summary>
        /// Unlike ChkMaxMin, this check box is stored with no handler, so toggling it calls nothing
        /// through this file.
        /// </summary>
        internal virtual CheckBox ChkManual
        {
            get
            {
                return _ChkManual;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ChkManual = value;
            }
        }

        /// <summary>
        /// Stores the tab page only. No selection or visibility event is handled here.
        /// </summary>
        internal virtual TabPage TabPage33
        {
            get
            {
                return _TabPage33;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage33 = value;
            }
        }

        /// <summary>
        /// Stores the tab page only.
        /// </summary>
        internal virtual TabPage TabPage34
        {
            get
            {
                return _TabPage34;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage34 = value;
            }
        }

        internal virtual Label Label534
        {
            get
            {
                return _Label534;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label534 = value;
            }
        }

        /// <summary>
        /// Stores the masked text box only. The setter sets no mask and wires no validation.
        /// </summary>
        internal virtual MaskedTextBox mskITRUpan
        {
            get
            {
                return _mskITRUpan;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskITRUpan = value;
            }
        }

        internal virtual Label Label535
        {
            get
            {
                return _Label535;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label535 = value;
            }
        }

        /// <summary>
        /// Stores the combo box only. A change of selection here calls no handler through this
        /// file.
        /// </summary>
        internal virtual ComboBox cboITRUITRType
        {
            get
            {
                return _cboITRUITRType;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUITRType = value;
            }
        }

        /// <summary>
        /// This setter wires two events rather than three. Advance goes to sprReturn_Advance,
        /// MouseDown goes to sprITRUReturn_MouseDown, and no Change handler is attached.
        /// </summary>
        internal virtual FpSpread sprITRUReturn
        {
            get
            {
                return _sprITRUReturn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The Advance handler's name lacks the ITRU part used by the MouseDown handler.
                // This setter is the place that binds it to this spread.
                AdvanceEventHandler value2 = sprReturn_Advance;
                MouseEventHandler value3 = sprITRUReturn_MouseDown;
                FpSpread fpSpread = _sprITRUReturn;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                }
                // The old spread loses both subscriptions before this line and the new one gains
                // both after it, so at most one spread at a time reports through these handlers.
                _sprITRUReturn = value;
                fpSpread = _sprITRUReturn;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                }
            }
        }

        /// <summary>
        /// Stores the sheet only.
        /// </summary>
        internal virtual SheetView sprITRUReturn_Sheet1
        {
            get
            {
                return _sprITRUReturn_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReturn_Sheet1 = value;
            }
        }

        /// <summary>
        /// This setter moves SelectedIndexChanged to the new combo box. Because a selection made in
        /// code also raises the event once a handler is attached, setting SelectedIndex after this
        /// property is assigned reaches the handler, while setting it before does not.
        /// </summary>
        internal virtual ComboBox cboITRUTaxReturn
        {
            get
            {
                return _cboITRUTaxReturn;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is captured before the swap so that removal from the old combo box
                // matches the earlier addition.
                EventHandler value2 = cboITRUTaxReturn_SelectedIndexChanged;
                ComboBox cboITRUTaxReturn = _cboITRUTaxReturn;
                if (cboITRUTaxReturn != null)
                {
                    cboITRUTaxReturn.SelectedIndexChanged -= value2;
                }
                _cboITRUTaxReturn = value;
                cboITRUTaxReturn = _cboITRUTaxReturn;
                if (cboITRUTaxReturn != null)
                {
                    cboITRUTaxReturn.SelectedIndexChanged += value2;
                }
            }
        }

        /// <summary>
        /// This setter wires Advance to sprReasons_Advance and MouseDown to
        /// sprITRUReasons_MouseDown, with no Change handler, mirroring sprITRUReturn.
        /// </summary>
        internal virtual FpSpread sprITRUReasons
        {
            get
            {
                return _sprITRUReasons;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprReasons_Advance;
                MouseEventHandler value3 = sprITRUReasons_MouseDown;
                // The local holds the spread being replaced, so handlers are detached from it
                // before the field changes.
                FpSpread fpSpread = _sprITRUReasons;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.MouseDown -= value3;
                }
                _sprITRUReasons = value;
                fpSpread = _sprITRUReasons;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.MouseDown += value3;
                }
            }
        }

        /// <summary>
        /// Stores the sheet only.
        /// </summary>
        internal virtual SheetView sprITRUReasons_Sheet1
        {
            get
            {
                return _sprITRUReasons_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReasons_Sheet1 = value;
            }
        }

        /// <summary>
        /// Stores the combo box only, with no handler.
        /// </summary>
        internal virtual ComboBox cboITRUTaxcredit
        {
            get
            {
                return _cboITRUTaxcredit;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUTaxcredit = value;
            }
        }

        internal virtual Label Label536
        {
            get
            {
                return _Label536;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label536 = value;
            }
        }

        /// <summary>
        /// This setter moves SelectedIndexChanged between combo boxes in the same way as
        /// cboITRUTaxReturn, calling cboITRUAssyr_SelectedIndexChanged on the box currently held.
        /// </summary>
        internal virtual ComboBox cboITRUAssyr
        {
            get
            {
                return _cboITRUAssyr;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = cboITRUAssyr_SelectedIndexChanged;
                // The local shadows the property name, so reads here use the field and do not
                // re-enter the setter.
                ComboBox cboITRUAssyr = _cboITRUAssyr;
                if (cboITRUAssyr != null)
                {
                    cboITRUAssyr.SelectedIndexChanged -= value2;
                }
                // Items and selection are not copied across. The new combo box brings its own
                // list, and assigning it raises no SelectedIndexChanged by itself.
                _cboITRUAssyr = value;
                cboITRUAssyr = _cboITRUAssyr;
                if (cboITRUAssyr != null)
                {
                    cboITRUAssyr.SelectedIndexChanged += value2;
                }
            }
        }

        internal virtual Label Label537
        {
            get
            {
                return _Label537;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label537 = value;
            }
        }

        internal virtual Label Label538
        {
            get
            {
                return _Label538;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label538 = value;
            }
        }

        /// <summary>
        /// Stores the combo box only. Selection changes call no handler through this file.
        /// </summary>
        internal virtual ComboBox cboITRUField139
        {
            get
            {
                return _cboITRUField139;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUField139 = value;
            }
        }

        internal virtual Label Label539
        {
            get
            {
                return _Label539;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label539 = value;
            }
        }

        /// <summary>
        /// Stores the text box only. Its text is neither read nor validated here.
        /// </summary>
        internal virtual TextBox txtITRUAssesseeName
        {
            get
            {
                return _txtITRUAssesseeName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAssesseeName = value;
            }
        }

        internal virtual Label Label540
        {
            get
            {
                return _Label540;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label540 = value;
            }
        }

        internal virtual Label Label541
        {
            get
            {
                return _Label541;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label541 = value;
            }
        }

        internal virtual Label Label542
        {
            get
            {
                return _Label542;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label542 = value;
            }
        }

        /// <summary>
        /// Stores the label reference only, like the other labels in this file.
        /// </summary>
        internal virtual Label Label543
        {
            get
            {
                return _Label543;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label543 = value;
            }
        }
    }
}
