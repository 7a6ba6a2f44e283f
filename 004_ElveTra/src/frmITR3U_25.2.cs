/*
 * Holds the form's references to spreadsheet grids, their sheets, labels, tab pages, combo boxes
 * and a masked text box, each stored in a private field and exposed through an internal virtual
 * property. Most setters only store the value. The setters for six grids (sprITR2SchFAF,
 * sprITR2SchFAE, sprITR2SchFAD, sprITR2SchFAC, sprITR2SchFAB and sprSchITR2FAA), for sprSCHAMT and
 * for cboSec44ABabYesNo do more. Each one unhooks the form's event handlers from the control being
 * replaced, stores the new control, and hooks the same handlers onto it. Code should assign
 * controls through the properties and not the fields, or the handlers will not follow the control.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR3U_25 : Form
{
    /// <summary>
    /// The attribute ties this backing field to the property of the given name. Writing to the
    /// field directly skips the property setter, so the grid would get no event handlers.
    /// </summary>
    [AccessedThroughProperty("sprITR2SchFAF")]
    private FpSpread _sprITR2SchFAF;

    [AccessedThroughProperty("sprITR2SchFAF_Sheet1")]
    private SheetView _sprITR2SchFAF_Sheet1;

    [AccessedThroughProperty("sprITR2SchFAE")]
    private FpSpread _sprITR2SchFAE;

    [AccessedThroughProperty("sprITR2SchFAE_Sheet1")]
    private SheetView _sprITR2SchFAE_Sheet1;

    [AccessedThroughProperty("sprITR2SchFAD")]
    private FpSpread _sprITR2SchFAD;

    [AccessedThroughProperty("sprITR2SchFAD_Sheet1")]
    private SheetView _sprITR2SchFAD_Sheet1;

    [AccessedThroughProperty("sprITR2SchFAC")]
    private FpSpread _sprITR2SchFAC;

    [AccessedThroughProperty("sprITR2SchFAC_Sheet1")]
    private SheetView _sprITR2SchFAC_Sheet1;

    [AccessedThroughProperty("sprITR2SchFAB")]
    private FpSpread _sprITR2SchFAB;

    [AccessedThroughProperty("sprITR2SchFAB_Sheet1")]
    private SheetView _sprITR2SchFAB_Sheet1;

    /// <summary>
    /// Backing field for the sprSchITR2FAA grid. Its name orders "Sch" and "ITR2" differently from
    /// the other grids, but its property follows the same detach-and-attach pattern as theirs.
    /// </summary>
    [AccessedThroughProperty("sprSchITR2FAA")]
    private FpSpread _sprSchITR2FAA;

    [AccessedThroughProperty("sprSchITR2FAA_Sheet1")]
    private SheetView _sprSchITR2FAA_Sheet1;

    /// <summary>
    /// Label fields like this one only hold a reference; their properties attach no event handlers.
    /// </summary>
    [AccessedThroughProperty("Label121")]
    private Label _Label121;

    [AccessedThroughProperty("Label120")]
    private Label _Label120;

    [AccessedThroughProperty("Label119")]
    private Label _Label119;

    [AccessedThroughProperty("Label118")]
    private Label _Label118;

    [AccessedThroughProperty("Label117")]
    private Label _Label117;

    [AccessedThroughProperty("Label116")]
    private Label _Label116;

    [AccessedThroughProperty("Label113")]
    private Label _Label113;

    [AccessedThroughProperty("TabPage19")]
    private TabPage _TabPage19;

    [AccessedThroughProperty("Label132")]
    private Label _Label132;

    [AccessedThroughProperty("Label128")]
    private Label _Label128;

    /// <summary>
    /// No handler is attached to this combo box through its property, unlike cboSec44ABabYesNo
    /// below.
    /// </summary>
    [AccessedThroughProperty("cboSch5A")]
    private ComboBox _cboSch5A;

    [AccessedThroughProperty("Label124")]
    private Label _Label124;

    [AccessedThroughProperty("Label220")]
    private Label _Label220;

    /// <summary>
    /// This grid's property only stores the reference; it wires no events, unlike the sprITR2SchFA*
    /// grids.
    /// </summary>
    [AccessedThroughProperty("sprITR2Sch5A")]
    private FpSpread _sprITR2Sch5A;

    [AccessedThroughProperty("sprITR2Sch5A_Sheet1")]
    private SheetView _sprITR2Sch5A_Sheet1;

    [AccessedThroughProperty("TabPage14")]
    private TabPage _TabPage14;

    [AccessedThroughProperty("Label125")]
    private Label _Label125;

    [AccessedThroughProperty("TabPage21")]
    private TabPage _TabPage21;

    [AccessedThroughProperty("Label197")]
    private Label _Label197;

    /// <summary>
    /// The only handler wired to this grid through its property is the Change handler.
    /// </summary>
    [AccessedThroughProperty("sprSCHAMT")]
    private FpSpread _sprSCHAMT;

    [AccessedThroughProperty("sprSCHAMT_Sheet1")]
    private SheetView _sprSCHAMT_Sheet1;

    [AccessedThroughProperty("Label199")]
    private Label _Label199;

    [AccessedThroughProperty("TabPage22")]
    private TabPage _TabPage22;

    [AccessedThroughProperty("spr80ICIE")]
    private FpSpread _spr80ICIE;

    [AccessedThroughProperty("spr80ICIE_Sheet1")]
    private SheetView _spr80ICIE_Sheet1;

    [AccessedThroughProperty("Label202")]
    private Label _Label202;

    [AccessedThroughProperty("Label205")]
    private Label _Label205;

    /// <summary>
    /// Plain storage: selecting a value here raises no handler hooked by this property.
    /// </summary>
    [AccessedThroughProperty("cboSec44AAYesNo")]
    private ComboBox _cboSec44AAYesNo;

    [AccessedThroughProperty("Label206")]
    private Label _Label206;

    [AccessedThroughProperty("Label208")]
    private Label _Label208;

    /// <summary>
    /// Its property hooks SelectedIndexChanged, so a change of selection runs form code.
    /// </summary>
    [AccessedThroughProperty("cboSec44ABabYesNo")]
    private ComboBox _cboSec44ABabYesNo;

    [AccessedThroughProperty("Label207")]
    private Label _Label207;

    /// <summary>
    /// The property stores this masked text box as it is; no mask or event is set up here.
    /// </summary>
    [AccessedThroughProperty("mskFurnishingDate")]
    private MaskedTextBox _mskFurnishingDate;

    [AccessedThroughProperty("Label210")]
    private Label _Label210;

    /// <summary>
    /// Replacing the grid through this property moves seven handlers (Advance, ComboCloseUp,
    /// KeyDown, KeyUp, MouseDown, Enter, Leave) from the old grid to the new one. Setting it to
    /// null leaves no grid subscribed.
    /// </summary>
    internal virtual FpSpread sprITR2SchFAF
    {
        get
        {
            return _sprITR2SchFAF;
        }
        // Synchronized on an instance member locks on the form object itself, so two threads
        // cannot interleave the detach, store and attach steps of this setter.
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The delegates are built anew on every call. Removing them from the old grid still
            // works because delegates compare equal when their target and method are the same.
            AdvanceEventHandler value2 = sprITR2SchFAF_Advance;
            EditorNotifyEventHandler value3 = sprSchITR2FAF_ComboCloseUp;
            KeyEventHandler value4 = sprITR2SchFAF_KeyDown;
            KeyEventHandler value5 = sprITR2SchFAF_KeyUp;
            MouseEventHandler value6 = sprITR2SchFAF_MouseDown;
            EventHandler value7 = sprITR2SchFAF_Enter;
            EventHandler value8 = sprITR2SchFAF_Leave;
            // On the first assignment the field is still null, so this check skips the removal
            // step.
            FpSpread fpSpread = _sprITR2SchFAF;
            if (fpSpread != null)
            {
                // Handlers must be removed before the field is overwritten. Afterwards the old
                // grid is out of reach, and it would keep calling into the form.
                fpSpread.Advance -= value2;
                fpSpread.ComboCloseUp -= value3;
                fpSpread.KeyDown -= value4;
                fpSpread.KeyUp -= value5;
                fpSpread.MouseDown -= value6;
                fpSpread.Enter -= value7;
                fpSpread.Leave -= value8;
            }
            // Removing and then adding means that assigning the same grid again leaves each
            // handler attached once rather than twice.
            _sprITR2SchFAF = value;
            fpSpread = _sprITR2SchFAF;
            // A null value is stored as is, and no handlers are attached.
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.ComboCloseUp += value3;
                fpSpread.KeyDown += value4;
                fpSpread.KeyUp += value5;
                fpSpread.MouseDown += value6;
                fpSpread.Enter += value7;
                fpSpread.Leave += value8;
            }
        }
    }

    /// <summary>
    /// Sheet properties only store the reference. Nothing here checks that the sheet belongs to the
    /// matching grid or keeps the two in step.
    /// </summary>
    internal virtual SheetView sprITR2SchFAF_Sheet1
    {
        get
        {
            return _sprITR2SchFAF_Sheet1;
        }
        // Same instance lock as the grid setters, though this setter does nothing but store the
        // field.
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2SchFAF_Sheet1 = value;
        }
    }

    /// <summary>
    /// This grid gets five handlers through its property: Advance, ComboCloseUp, MouseDown, Enter
    /// and Leave. No KeyDown or KeyUp handlers are wired here, unlike the other sprITR2SchFA*
    /// grids.
    /// </summary>
    internal virtual FpSpread sprITR2SchFAE
    {
        get
        {
            return _sprITR2SchFAE;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The delegate list must match the removal and addition lists below. A handler added
            // but not removed would stay on a replaced grid.
            AdvanceEventHandler value2 = sprITR2SchFAE_Advance;
            EditorNotifyEventHandler value3 = sprITR2SchFAE_ComboCloseUp;
            MouseEventHandler value4 = sprITR2SchFAE_MouseDown;
            EventHandler value5 = sprITR2SchFAE_Enter;
            EventHandler value6 = sprITR2SchFAE_Leave;
            // Same order as the other wired setters: unhook from the old grid, store the new one,
            // then hook onto it.
            FpSpread fpSpread = _sprITR2SchFAE;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.ComboCloseUp -= value3;
                fpSpread.MouseDown -= value4;
                fpSpread.Enter -= value5;
                fpSpread.Leave -= value6;
            }
            _sprITR2SchFAE = value;
            fpSpread = _sprITR2SchFAE;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.ComboCloseUp += value3;
                fpSpread.MouseDown += value4;
                fpSpread.Enter += value5;
                fpSpread.Leave += value6;
            }
        }
    }

    internal virtual SheetView sprITR2SchFAE_Sheet1
    {
        get
        {
            return _sprITR2SchFAE_Sheet1;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2SchFAE_Sheet1 = value;
        }
    }

    /// <summary>
    /// Wired with the same seven events as sprITR2SchFAF. Replacing the grid moves them all at
    /// once.
    /// </summary>
    internal virtual FpSpread sprITR2SchFAD
    {
        get
        {
            return _sprITR2SchFAD;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The ComboCloseUp delegate points at a method named with "SchITR2" ordering. It is
            // used as named; removal and addition both use this same delegate.
            AdvanceEventHandler value2 = sprITR2SchFAD_Advance;
            EditorNotifyEventHandler value3 = sprSchITR2FAD_ComboCloseUp;
            KeyEventHandler value4 = sprITR2SchFAD_KeyDown;
            KeyEventHandler value5 = sprITR2SchFAD_KeyUp;
            MouseEventHandler value6 = sprITR2SchFAD_MouseDown;
            EventHandler value7 = sprITR2SchFAD_Enter;
            EventHandler value8 = sprITR2SchFAD_Leave;
            FpSpread fpSpread = _sprITR2SchFAD;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.ComboCloseUp -= value3;
                fpSpread.KeyDown -= value4;
                fpSpread.KeyUp -= value5;
                fpSpread.MouseDown -= value6;
                fpSpread.Enter -= value7;
                fpSpread.Leave -= value8;
            }
            // The assignment sits between the two null-checked blocks, so a null old grid or a
            // null new grid each skips only its own half.
            _sprITR2SchFAD = value;
            fpSpread = _sprITR2SchFAD;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.ComboCloseUp += value3;
                fpSpread.KeyDown += value4;
                fpSpread.KeyUp += value5;
                fpSpread.MouseDown += value6;
                fpSpread.Enter += value7;
                fpSpread.Leave += value8;
            }
        }
    }

    internal virtual SheetView sprITR2SchFAD_Sheet1
    {
        get
        {
            return _sprITR2SchFAD_Sheet1;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2SchFAD_Sheet1 = value;
        }
    }

    /// <summary>
    /// Follows the same seven-event replace pattern as sprITR2SchFAD. Changes to the handler list
    /// must be made in both the removal and addition blocks.
    /// </summary>
    internal virtual FpSpread sprITR2SchFAC
    {
        get
        {
            return _sprITR2SchFAC;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Built fresh on each call; equality by target and method lets the removal below find
            // the handlers added on an earlier assignment.
            AdvanceEventHandler value2 = sprITR2SchFAC_Advance;
            EditorNotifyEventHandler value3 = sprSchITR2FAC_ComboCloseUp;
            KeyEventHandler value4 = sprITR2SchFAC_KeyDown;
            KeyEventHandler value5 = sprITR2SchFAC_KeyUp;
            MouseEventHandler value6 = sprITR2SchFAC_MouseDown;
            EventHandler value7 = sprITR2SchFAC_Enter;
            EventHandler value8 = sprITR2SchFAC_Leave;
            FpSpread fpSpread = _sprITR2SchFAC;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.ComboCloseUp -= value3;
                fpSpread.KeyDown -= value4;
                fpSpread.KeyUp -= value5;
                fpSpread.MouseDown -= value6;
                fpSpread.Enter -= value7;
                fpSpread.Leave -= value8;
            }
            _sprITR2SchFAC = value;
            fpSpread = _sprITR2SchFAC;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.ComboCloseUp += value3;
                fpSpread.KeyDown += value4;
                fpSpread.KeyUp += value5;
                fpSpread.MouseDown += value6;
                fpSpread.Enter += value7;
                fpSpread.Leave += value8;
            }
        }
    }

    internal virtual SheetView sprITR2SchFAC_Sheet1
    {
        get
        {
            return _sprITR2SchFAC_Sheet1;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2SchFAC_Sheet1 = value;
        }
    }

    /// <summary>
    /// The same seven-event detach-and-attach setter again, for this grid.
    /// </summary>
    internal virtual FpSpread sprITR2SchFAB
    {
        get
        {
            return _sprITR2SchFAB;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler value2 = sprITR2SchFAB_Advance;
            EditorNotifyEventHandler value3 = sprSchITR2FAB_ComboCloseUp;
            KeyEventHandler value4 = sprITR2SchFAB_KeyDown;
            KeyEventHandler value5 = sprITR2SchFAB_KeyUp;
            MouseEventHandler value6 = sprITR2SchFAB_MouseDown;
            EventHandler value7 = sprITR2SchFAB_Enter;
            EventHandler value8 = sprITR2SchFAB_Leave;
            FpSpread fpSpread = _sprITR2SchFAB;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.ComboCloseUp -= value3;
                fpSpread.KeyDown -= value4;
                fpSpread.KeyUp -= value5;
                fpSpread.MouseDown -= value6;
                fpSpread.Enter -= value7;
                fpSpread.Leave -= value8;
            }
            // Storing the grid before re-reading the field means the handlers are attached to
            // exactly the object now held by the form.
            _sprITR2SchFAB = value;
            fpSpread = _sprITR2SchFAB;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.ComboCloseUp += value3;
                fpSpread.KeyDown += value4;
                fpSpread.KeyUp += value5;
                fpSpread.MouseDown += value6;
                fpSpread.Enter += value7;
                fpSpread.Leave += value8;
            }
        }
    }

    internal virtual SheetView sprITR2SchFAB_Sheet1
    {
        get
        {
            return _sprITR2SchFAB_Sheet1;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2SchFAB_Sheet1 = value;
        }
    }

    /// <summary>
    /// This grid's handlers all use the sprSchITR2FAA prefix. The setter otherwise behaves like the
    /// sprITR2SchFA* setters.
    /// </summary>
    internal virtual FpSpread sprSchITR2FAA
    {
        get
        {
            return _sprSchITR2FAA;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            AdvanceEventHandler value2 = sprSchITR2FAA_Advance;
            EditorNotifyEventHandler value3 = sprSchITR2FAA_ComboCloseUp;
            KeyEventHandler value4 = sprSchITR2FAA_KeyDown;
            KeyEventHandler value5 = sprSchITR2FAA_KeyUp;
            MouseEventHandler value6 = sprSchITR2FAA_MouseDown;
            EventHandler value7 = sprSchITR2FAA_Enter;
            EventHandler value8 = sprSchITR2FAA_Leave;
            FpSpread fpSpread = _sprSchITR2FAA;
            if (fpSpread != null)
            {
                fpSpread.Advance -= value2;
                fpSpread.ComboCloseUp -= value3;
                fpSpread.KeyDown -= value4;
                fpSpread.KeyUp -= value5;
                fpSpread.MouseDown -= value6;
                fpSpread.Enter -= value7;
                fpSpread.Leave -= value8;
            }
            // If the value passed is the grid already held, its seven handlers are first removed
            // and then added again, so each stays attached once.
            _sprSchITR2FAA = value;
            fpSpread = _sprSchITR2FAA;
            if (fpSpread != null)
            {
                fpSpread.Advance += value2;
                fpSpread.ComboCloseUp += value3;
                fpSpread.KeyDown += value4;
                fpSpread.KeyUp += value5;
                fpSpread.MouseDown += value6;
                fpSpread.Enter += value7;
                fpSpread.Leave += value8;
            }
        }
    }

    /// <summary>
    /// Plain sheet reference for sprSchITR2FAA, set apart from the grid itself.
    /// </summary>
    internal virtual SheetView sprSchITR2FAA_Sheet1
    {
        get
        {
            return _sprSchITR2FAA_Sheet1;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSchITR2FAA_Sheet1 = value;
        }
    }

    /// <summary>
    /// Label properties wire nothing. The lock on the form only serializes the single field write.
    /// </summary>
    internal virtual Label Label121
    {
        get
        {
            return _Label121;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label121 = value;
        }
    }

    internal virtual Label Label120
    {
        get
        {
            return _Label120;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label120 = value;
        }
    }

    internal virtual Label Label119
    {
        get
        {
            return _Label119;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label119 = value;
        }
    }

    internal virtual Label Label118
    {
        get
        {
            return _Label118;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label118 = value;
        }
    }

    internal virtual Label Label117
    {
        get
        {
            return _Label117;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label117 = value;
        }
    }

    internal virtual Label Label116
    {
        get
        {
            return _Label116;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label116 = value;
        }
    }

    internal virtual Label Label113
    {
        get
        {
            return _Label113;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label113 = value;
        }
    }

    /// <summary>
    /// Tab page reference with no handlers; it only gives other form code access to the page.
    /// </summary>
    internal virtual TabPage TabPage19
    {
        get
        {
            return _TabPage19;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage19 = value;
        }
    }

    internal virtual Label Label132
    {
        get
        {
            return _Label132;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label132 = value;
        }
    }

    internal virtual Label Label128
    {
        get
        {
            return _Label128;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label128 = value;
        }
    }

    /// <summary>
    /// Combo box stored without any event wiring, so changing its selection triggers nothing
    /// through this property.
    /// </summary>
    internal virtual ComboBox cboSch5A
    {
        get
        {
            return _cboSch5A;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboSch5A = value;
        }
    }

    internal virtual Label Label124
    {
        get
        {
            return _Label124;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label124 = value;
        }
    }

    internal virtual Label Label220
    {
        get
        {
            return _Label220;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label220 = value;
        }
    }

    /// <summary>
    /// Unlike the sprITR2SchFA* grids, replacing this grid through its property moves no handlers.
    /// </summary>
    internal virtual FpSpread sprITR2Sch5A
    {
        get
        {
            return _sprITR2Sch5A;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2Sch5A = value;
        }
    }

    /// <summary>
    /// Holds the sheet for sprITR2Sch5A; no check ties it to that grid.
    /// </summary>
    internal virtual SheetView sprITR2Sch5A_Sheet1
    {
        get
        {
            return _sprITR2Sch5A_Sheet1;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITR2Sch5A_Sheet1 = value;
        }
    }

    internal virtual TabPage TabPage14
    {
        get
        {
            return _TabPage14;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage14 = value;
        }
    }

    internal virtual Label Label125
    {
        get
        {
            return _Label125;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label125 = value;
        }
    }

    internal virtual TabPage TabPage21
    {
        get
        {
            return _TabPage21;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage21 = value;
        }
    }

    internal virtual Label Label197
    {
        get
        {
            return _Label197;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label197 = value;
        }
    }

    /// <summary>
    /// Replacing this grid moves a single handler, the Change handler, from the old grid to the new
    /// one.
    /// </summary>
    internal virtual FpSpread sprSCHAMT
    {
        get
        {
            return _sprSCHAMT;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // One delegate, used for both the removal and the re-addition, so assigning the same
            // grid twice does not double-subscribe.
            ChangeEventHandler value2 = sprSCHAMT_Change;
            FpSpread fpSpread = _sprSCHAMT;
            if (fpSpread != null)
            {
                fpSpread.Change -= value2;
            }
            // Stored between unhooking and hooking, as in the other wired setters. A null value
            // leaves the Change handler detached.
            _sprSCHAMT = value;
            fpSpread = _sprSCHAMT;
            if (fpSpread != null)
            {
                fpSpread.Change += value2;
            }
        }
    }

    /// <summary>
    /// Plain storage for this grid's sheet.
    /// </summary>
    internal virtual SheetView sprSCHAMT_Sheet1
    {
        get
        {
            return _sprSCHAMT_Sheet1;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSCHAMT_Sheet1 = value;
        }
    }

    internal virtual Label Label199
    {
        get
        {
            return _Label199;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label199 = value;
        }
    }

    internal virtual TabPage TabPage22
    {
        get
        {
            return _TabPage22;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage22 = value;
        }
    }

    /// <summary>
    /// This grid gets no event wiring through its property.
    /// </summary>
    internal virtual FpSpread spr80ICIE
    {
        get
        {
            return _spr80ICIE;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _spr80ICIE = value;
        }
    }

    internal virtual SheetView spr80ICIE_Sheet1
    {
        get
        {
            return _spr80ICIE_Sheet1;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _spr80ICIE_Sheet1 = value;
        }
    }

    internal virtual Label Label202
    {
        get
        {
            return _Label202;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label202 = value;
        }
    }

    internal virtual Label Label205
    {
        get
        {
            return _Label205;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label205 = value;
        }
    }

    /// <summary>
    /// Stores the combo box only. Code that needs its value must read it directly, since no handler
    /// reacts to changes.
    /// </summary>
    internal virtual ComboBox cboSec44AAYesNo
    {
        get
        {
            return _cboSec44AAYesNo;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboSec44AAYesNo = value;
        }
    }

    internal virtual Label Label206
    {
        get
        {
            return _Label206;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label206 = value;
        }
    }

    internal virtual Label Label208
    {
        get
        {
            return _Label208;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label208 = value;
        }
    }

    /// <summary>
    /// Replacing this combo box moves its SelectedIndexChanged handler to the new instance.
    /// </summary>
    internal virtual ComboBox cboSec44ABabYesNo
    {
        get
        {
            return _cboSec44ABabYesNo;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // A fresh delegate each call; it still matches the one added earlier because it has
            // the same target and method.
            EventHandler value2 = cboSec44ABabYesNo_SelectedIndexChanged;
            ComboBox comboBox = _cboSec44ABabYesNo;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged -= value2;
            }
            // After this assignment the old combo box no longer notifies the form, and the new one
            // does once the handler is hooked below.
            _cboSec44ABabYesNo = value;
            comboBox = _cboSec44ABabYesNo;
            if (comboBox != null)
            {
                comboBox.SelectedIndexChanged += value2;
            }
        }
    }

    internal virtual Label Label207
    {
        get
        {
            return _Label207;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label207 = value;
        }
    }

    /// <summary>
    /// Stores the masked text box only. Its mask and its validation are not set in this property.
    /// </summary>
    internal virtual MaskedTextBox mskFurnishingDate
    {
        get
        {
            return _mskFurnishingDate;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _mskFurnishingDate = value;
        }
    }

    /// <summary>
    /// Last control property here: a label, stored under the same instance lock with no event
    /// wiring.
    /// </summary>
    internal virtual Label Label210
    {
        get
        {
            return _Label210;
        }
        [System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label210 = value;
        }
    }
}
