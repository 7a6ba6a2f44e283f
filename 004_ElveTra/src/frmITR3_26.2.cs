/*
 * Declares, for one part of the frmITR3_26 form, the backing fields and wrapping properties of its
 * labels, text boxes, tab pages, a masked date box, a button and two FarPoint spreadsheets with
 * their sheets. Each control sits in a private field with a leading underscore and is reached
 * through an internal virtual property of the same name without it. Most setters only store the
 * value. The setters for txtOtherIncome, txtSalaryIncome, cmdDetailsOfCoOwner, txtHousePropIncome,
 * txtTotalHousePropIncome, txtTotalCGSTCG, sprSalary and sprSchIFPartenerDetail also move the
 * form's event handlers from the previous control to the new one. Every setter locks on the form
 * instance, while getters read their field without locking.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra;

public partial class frmITR3_26 : Form
{
    /// <summary>
    /// The AccessedThroughProperty attribute records that this field is wrapped by the
    /// txtOtherIncome property. Code should assign the control through that property, because
    /// writing the field directly skips the TextChanged wiring done in its setter.
    /// </summary>
    [AccessedThroughProperty("txtOtherIncome")]
    private TextBox _txtOtherIncome;

    /// <summary>
    /// Label fields such as this one back properties with no event wiring, so assigning them
    /// through the field or the property has the same effect.
    /// </summary>
    [AccessedThroughProperty("Label38")]
    private Label _Label38;

    [AccessedThroughProperty("Label39")]
    private Label _Label39;

    [AccessedThroughProperty("Label40")]
    private Label _Label40;

    [AccessedThroughProperty("Label41")]
    private Label _Label41;

    [AccessedThroughProperty("Label42")]
    private Label _Label42;

    [AccessedThroughProperty("Label43")]
    private Label _Label43;

    [AccessedThroughProperty("Label51")]
    private Label _Label51;

    [AccessedThroughProperty("Label56")]
    private Label _Label56;

    [AccessedThroughProperty("Label52")]
    private Label _Label52;

    [AccessedThroughProperty("Label55")]
    private Label _Label55;

    [AccessedThroughProperty("Label53")]
    private Label _Label53;

    [AccessedThroughProperty("Label54")]
    private Label _Label54;

    /// <summary>
    /// Tab page fields hold container pages only; their properties store and return the page and
    /// attach nothing.
    /// </summary>
    [AccessedThroughProperty("TabPage3")]
    private TabPage _TabPage3;

    [AccessedThroughProperty("Label21")]
    private Label _Label21;

    [AccessedThroughProperty("TabPage4")]
    private TabPage _TabPage4;

    /// <summary>
    /// Backs txtSalaryIncome, whose setter connects TextChanged to txtSalaryIncome_TextChanged.
    /// </summary>
    [AccessedThroughProperty("txtSalaryIncome")]
    private TextBox _txtSalaryIncome;

    [AccessedThroughProperty("Label136")]
    private Label _Label136;

    [AccessedThroughProperty("Label64")]
    private Label _Label64;

    [AccessedThroughProperty("txtTRPAmount")]
    private TextBox _txtTRPAmount;

    /// <summary>
    /// Backs the sprSalary spread control, whose setter attaches four handlers: Advance,
    /// ButtonClicked, Change and MouseDown.
    /// </summary>
    [AccessedThroughProperty("sprSalary")]
    private FpSpread _sprSalary;

    /// <summary>
    /// Holds a sheet object in its own field, separate from sprSalary. Replacing the spread through
    /// its property leaves this field unchanged, and the reverse is also true.
    /// </summary>
    [AccessedThroughProperty("sprSalary_Sheet1")]
    private SheetView _sprSalary_Sheet1;

    [AccessedThroughProperty("Label63")]
    private Label _Label63;

    [AccessedThroughProperty("Label135")]
    private Label _Label135;

    /// <summary>
    /// Backs the masked date box. Its property wires no events, so any handling of its text is
    /// outside this part of the class.
    /// </summary>
    [AccessedThroughProperty("mskFormDate")]
    private MaskedTextBox _mskFormDate;

    [AccessedThroughProperty("txtTRPName")]
    private TextBox _txtTRPName;

    [AccessedThroughProperty("Label62")]
    private Label _Label62;

    [AccessedThroughProperty("txtTRPIDNo")]
    private TextBox _txtTRPIDNo;

    [AccessedThroughProperty("Label134")]
    private Label _Label134;

    [AccessedThroughProperty("Label133")]
    private Label _Label133;

    /// <summary>
    /// The verification and personal-detail text boxes from here on have plain properties with no
    /// handlers attached.
    /// </summary>
    [AccessedThroughProperty("txtVerificationPAN")]
    private TextBox _txtVerificationPAN;

    [AccessedThroughProperty("txtFatherName")]
    private TextBox _txtFatherName;

    [AccessedThroughProperty("txtFullName")]
    private TextBox _txtFullName;

    [AccessedThroughProperty("Label131")]
    private Label _Label131;

    [AccessedThroughProperty("Label122")]
    private Label _Label122;

    [AccessedThroughProperty("Label123")]
    private Label _Label123;

    [AccessedThroughProperty("Label129")]
    private Label _Label129;

    [AccessedThroughProperty("TabPage5")]
    private TabPage _TabPage5;

    /// <summary>
    /// The field and property name txTownedPropertyValue is used as it stands throughout this
    /// class.
    /// </summary>
    [AccessedThroughProperty("txTownedPropertyValue")]
    private TextBox _txTownedPropertyValue;

    [AccessedThroughProperty("Label65")]
    private Label _Label65;

    /// <summary>
    /// Backs the button whose setter attaches cmdDetailsOfCoOwner_Click to its Click event.
    /// </summary>
    [AccessedThroughProperty("cmdDetailsOfCoOwner")]
    private Button _cmdDetailsOfCoOwner;

    [AccessedThroughProperty("txtHPPassInc")]
    private TextBox _txtHPPassInc;

    /// <summary>
    /// Backs txtHousePropIncome, whose setter wires TextChanged to txtHousePropIncome_TextChanged.
    /// </summary>
    [AccessedThroughProperty("txtHousePropIncome")]
    private TextBox _txtHousePropIncome;

    [AccessedThroughProperty("txtTotalInterestPayable")]
    private TextBox _txtTotalInterestPayable;

    [AccessedThroughProperty("txtTotalAnnualLetableValue")]
    private TextBox _txtTotalAnnualLetableValue;

    [AccessedThroughProperty("txtTotal30Perct")]
    private TextBox _txtTotal30Perct;

    [AccessedThroughProperty("txtRentUnrealised")]
    private TextBox _txtRentUnrealised;

    [AccessedThroughProperty("txtTotalBalance")]
    private TextBox _txtTotalBalance;

    [AccessedThroughProperty("txtTaxesPaidToLA")]
    private TextBox _txtTaxesPaidToLA;

    /// <summary>
    /// Backs txtTotalHousePropIncome, whose setter wires TextChanged to
    /// txtTotalHousePropIncome_TextChanged.
    /// </summary>
    [AccessedThroughProperty("txtTotalHousePropIncome")]
    private TextBox _txtTotalHousePropIncome;

    [AccessedThroughProperty("txtTotalBPlusC")]
    private TextBox _txtTotalBPlusC;

    [AccessedThroughProperty("txtTotalHPIncome")]
    private TextBox _txtTotalHPIncome;

    [AccessedThroughProperty("TabPage20")]
    private TabPage _TabPage20;

    [AccessedThroughProperty("txtCapitalBalance")]
    private TextBox _txtCapitalBalance;

    [AccessedThroughProperty("txtTotalAmtOfShare")]
    private TextBox _txtTotalAmtOfShare;

    [AccessedThroughProperty("Label164")]
    private Label _Label164;

    /// <summary>
    /// Backs the second spread control. Its setter attaches Change, Advance and MouseDown, but no
    /// ButtonClicked handler.
    /// </summary>
    [AccessedThroughProperty("sprSchIFPartenerDetail")]
    private FpSpread _sprSchIFPartenerDetail;

    [AccessedThroughProperty("sprSchIFPartenerDetail_Sheet1")]
    private SheetView _sprSchIFPartenerDetail_Sheet1;

    [AccessedThroughProperty("txtNumberOfFirms")]
    private TextBox _txtNumberOfFirms;

    [AccessedThroughProperty("Label165")]
    private Label _Label165;

    [AccessedThroughProperty("Label163")]
    private Label _Label163;

    [AccessedThroughProperty("TabPage6")]
    private TabPage _TabPage6;

    /// <summary>
    /// Backs txtTotalCGSTCG. Its setter attaches the handler named txtTotalLTCG_TextChanged, not
    /// one named after this field.
    /// </summary>
    [AccessedThroughProperty("txtTotalCGSTCG")]
    private TextBox _txtTotalCGSTCG;

    [AccessedThroughProperty("Label127")]
    private Label _Label127;

    /// <summary>
    /// Wraps _txtOtherIncome so that swapping the text box also swaps the TextChanged subscription.
    /// After any assignment, only the box currently stored raises txtOtherIncome_TextChanged into
    /// this form.
    /// </summary>
    internal virtual TextBox txtOtherIncome
    {
        get
        {
            return _txtOtherIncome;
        }
        // Synchronized on an instance member locks on the form object for the whole setter, so two
        // assignments cannot interleave their detach and attach steps. The getter takes no lock
        // and may return either the old or the new box while a set is running.
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // A fresh delegate is built on each call, yet the removal below still works. Delegates
            // with the same target object and method compare equal, so this one matches the
            // instance added on the previous assignment.
            var value2 = new EventHandler(txtOtherIncome_TextChanged);
            var txtOtherIncome1 = _txtOtherIncome;
            // On the first assignment the field is still null, so there is nothing to detach and
            // this step is skipped.
            if (txtOtherIncome1 != null)
            {
                // Detaching before the field is overwritten keeps the outgoing box from calling
                // txtOtherIncome_TextChanged after it is replaced. Without this, the handler would
                // keep firing for a control the form no longer exposes.
                txtOtherIncome1.TextChanged -= value2;
            }

            // The new value is stored before subscribing, so the handler sees the new box through
            // the property if it fires during setup.
            _txtOtherIncome = value;
            txtOtherIncome1 = _txtOtherIncome;
            // Assigning null detaches from the old box and stops here, leaving no subscription.
            // Assigning the same box again runs remove then add, which leaves exactly one
            // subscription rather than two.
            if (txtOtherIncome1 != null)
            {
                txtOtherIncome1.TextChanged += value2;
            }
        }
    }

    /// <summary>
    /// A plain label property: the setter only stores the reference and the getter returns it, null
    /// included.
    /// </summary>
    internal virtual Label Label38
    {
        get
        {
            return _Label38;
        }
        // The lock is taken even though only one field is written. This matches every other setter
        // in the class.
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label38 = value;
        }
    }

    internal virtual Label Label39
    {
        get
        {
            return _Label39;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label39 = value;
        }
    }

    internal virtual Label Label40
    {
        get
        {
            return _Label40;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label40 = value;
        }
    }

    internal virtual Label Label41
    {
        get
        {
            return _Label41;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label41 = value;
        }
    }

    internal virtual Label Label42
    {
        get
        {
            return _Label42;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label42 = value;
        }
    }

    internal virtual Label Label43
    {
        get
        {
            return _Label43;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label43 = value;
        }
    }

    internal virtual Label Label51
    {
        get
        {
            return _Label51;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label51 = value;
        }
    }

    internal virtual Label Label56
    {
        get
        {
            return _Label56;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label56 = value;
        }
    }

    internal virtual Label Label52
    {
        get
        {
            return _Label52;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label52 = value;
        }
    }

    internal virtual Label Label55
    {
        get
        {
            return _Label55;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label55 = value;
        }
    }

    internal virtual Label Label53
    {
        get
        {
            return _Label53;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label53 = value;
        }
    }

    internal virtual Label Label54
    {
        get
        {
            return _Label54;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label54 = value;
        }
    }

    /// <summary>
    /// Holds the tab page reference without wiring events. Any page selection handling is not
    /// connected through this property.
    /// </summary>
    internal virtual TabPage TabPage3
    {
        get
        {
            return _TabPage3;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage3 = value;
        }
    }

    internal virtual Label Label21
    {
        get
        {
            return _Label21;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label21 = value;
        }
    }

    internal virtual TabPage TabPage4
    {
        get
        {
            return _TabPage4;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage4 = value;
        }
    }

    /// <summary>
    /// Follows the same detach, store, attach order as txtOtherIncome, with
    /// txtSalaryIncome_TextChanged as the handler.
    /// </summary>
    internal virtual TextBox txtSalaryIncome
    {
        get
        {
            return _txtSalaryIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The equality of delegates on target and method is what lets this freshly built
            // handler remove the one added on the previous set.
            var value2 = new EventHandler(txtSalaryIncome_TextChanged);
            var txtSalaryIncome1 = _txtSalaryIncome;
            if (txtSalaryIncome1 != null)
            {
                txtSalaryIncome1.TextChanged -= value2;
            }

            _txtSalaryIncome = value;
            txtSalaryIncome1 = _txtSalaryIncome;
            if (txtSalaryIncome1 != null)
            {
                txtSalaryIncome1.TextChanged += value2;
            }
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

    internal virtual Label Label64
    {
        get
        {
            return _Label64;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label64 = value;
        }
    }

    /// <summary>
    /// The text boxes for the amount, name and ID number have plain properties. Changes to their
    /// text reach no handler connected here.
    /// </summary>
    internal virtual TextBox txtTRPAmount
    {
        get
        {
            return _txtTRPAmount;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTRPAmount = value;
        }
    }

    /// <summary>
    /// Manages four subscriptions on the spread. Three use FarPoint event types (Advance,
    /// ButtonClicked, Change) and one uses the Windows Forms MouseDown event, reached through a
    /// cast to Control.
    /// </summary>
    internal virtual FpSpread sprSalary
    {
        get
        {
            return _sprSalary;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // All four delegates are built up front so that the same values are used for removal
            // from the old spread and addition to the new one.
            var value2 = new AdvanceEventHandler(sprSalary_Advance);
            var value3 = new EditorNotifyEventHandler(sprSalary_ButtonClicked);
            var value4 = new ChangeEventHandler(sprSalary_Change);
            var value5 = new MouseEventHandler(sprSalary_MouseDown);
            var sprSalary1 = _sprSalary;
            if (sprSalary1 != null)
            {
                // All four handlers come off the outgoing spread before the field changes. If one
                // were left, that spread would still call into this form.
                sprSalary1.Advance -= value2;
                sprSalary1.ButtonClicked -= value3;
                sprSalary1.Change -= value4;
                ((Control)sprSalary1).MouseDown -= value5;
            }

            // The spread is replaced before the handlers are added. Assigning null therefore
            // leaves the form with no spread and no subscriptions.
            _sprSalary = value;
            sprSalary1 = _sprSalary;
            if (sprSalary1 != null)
            {
                // Subscribing in the same order as the removal keeps the two blocks symmetrical,
                // so each handler added has a matching removal on the next assignment.
                sprSalary1.Advance += value2;
                sprSalary1.ButtonClicked += value3;
                sprSalary1.Change += value4;
                ((Control)sprSalary1).MouseDown += value5;
            }
        }
    }

    /// <summary>
    /// A plain setter, so assigning a new sheet here does not attach it to sprSalary. Keeping the
    /// two in step is left to whatever code assigns them.
    /// </summary>
    internal virtual SheetView sprSalary_Sheet1
    {
        get
        {
            return _sprSalary_Sheet1;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSalary_Sheet1 = value;
        }
    }

    internal virtual Label Label63
    {
        get
        {
            return _Label63;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label63 = value;
        }
    }

    internal virtual Label Label135
    {
        get
        {
            return _Label135;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label135 = value;
        }
    }

    /// <summary>
    /// Stores the masked box without subscribing to anything, so changes to its mask or text
    /// trigger no handler through this property.
    /// </summary>
    internal virtual MaskedTextBox mskFormDate
    {
        get
        {
            return _mskFormDate;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _mskFormDate = value;
        }
    }

    internal virtual TextBox txtTRPName
    {
        get
        {
            return _txtTRPName;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTRPName = value;
        }
    }

    internal virtual Label Label62
    {
        get
        {
            return _Label62;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label62 = value;
        }
    }

    /// <summary>
    /// A plain property. Reading it before it is assigned returns null.
    /// </summary>
    internal virtual TextBox txtTRPIDNo
    {
        get
        {
            return _txtTRPIDNo;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTRPIDNo = value;
        }
    }

    internal virtual Label Label134
    {
        get
        {
            return _Label134;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label134 = value;
        }
    }

    internal virtual Label Label133
    {
        get
        {
            return _Label133;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label133 = value;
        }
    }

    /// <summary>
    /// The verification PAN, father's name and full name boxes all use this plain pattern with no
    /// event handlers.
    /// </summary>
    internal virtual TextBox txtVerificationPAN
    {
        get
        {
            return _txtVerificationPAN;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtVerificationPAN = value;
        }
    }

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

    internal virtual Label Label131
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

    internal virtual Label Label122
    {
        get
        {
            return _Label122;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label122 = value;
        }
    }

    internal virtual Label Label123
    {
        get
        {
            return _Label123;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label123 = value;
        }
    }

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

    /// <summary>
    /// Another tab page property that only stores the reference.
    /// </summary>
    internal virtual TabPage TabPage5
    {
        get
        {
            return _TabPage5;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage5 = value;
        }
    }

    /// <summary>
    /// Holds the property-value text box. No TextChanged wiring means totals that depend on it are
    /// not recalculated from this property.
    /// </summary>
    internal virtual TextBox txTownedPropertyValue
    {
        get
        {
            return _txTownedPropertyValue;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txTownedPropertyValue = value;
        }
    }

    internal virtual Label Label65
    {
        get
        {
            return _Label65;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label65 = value;
        }
    }

    /// <summary>
    /// Moves the Click subscription from the previous button to the new one. A replaced button
    /// stops invoking cmdDetailsOfCoOwner_Click.
    /// </summary>
    internal virtual Button cmdDetailsOfCoOwner
    {
        get
        {
            return _cmdDetailsOfCoOwner;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Built fresh on each set, and equal to the earlier delegate for removal because it
            // has the same target and method.
            var value2 = new EventHandler(cmdDetailsOfCoOwner_Click);
            var cmdDetailsOfCoOwner1 = _cmdDetailsOfCoOwner;
            if (cmdDetailsOfCoOwner1 != null)
            {
                cmdDetailsOfCoOwner1.Click -= value2;
            }

            _cmdDetailsOfCoOwner = value;
            cmdDetailsOfCoOwner1 = _cmdDetailsOfCoOwner;
            if (cmdDetailsOfCoOwner1 != null)
            {
                cmdDetailsOfCoOwner1.Click += value2;
            }
        }
    }

    /// <summary>
    /// The house-property total and component boxes below are plain, except txtHousePropIncome and
    /// txtTotalHousePropIncome, which carry TextChanged handlers.
    /// </summary>
    internal virtual TextBox txtHPPassInc
    {
        get
        {
            return _txtHPPassInc;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtHPPassInc = value;
        }
    }

    /// <summary>
    /// Wires txtHousePropIncome_TextChanged to whichever text box is currently assigned.
    /// </summary>
    internal virtual TextBox txtHousePropIncome
    {
        get
        {
            return _txtHousePropIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            var value2 = new EventHandler(txtHousePropIncome_TextChanged);
            // The local variable here has the same name as the property, so inside this setter
            // that name refers to the local, not the property. Renaming it or removing it changes
            // which one later lines refer to.
            var txtHousePropIncome = _txtHousePropIncome;
            if (txtHousePropIncome != null)
            {
                txtHousePropIncome.TextChanged -= value2;
            }

            _txtHousePropIncome = value;
            txtHousePropIncome = _txtHousePropIncome;
            if (txtHousePropIncome != null)
            {
                txtHousePropIncome.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtTotalInterestPayable
    {
        get
        {
            return _txtTotalInterestPayable;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalInterestPayable = value;
        }
    }

    internal virtual TextBox txtTotalAnnualLetableValue
    {
        get
        {
            return _txtTotalAnnualLetableValue;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalAnnualLetableValue = value;
        }
    }

    internal virtual TextBox txtTotal30Perct
    {
        get
        {
            return _txtTotal30Perct;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotal30Perct = value;
        }
    }

    internal virtual TextBox txtRentUnrealised
    {
        get
        {
            return _txtRentUnrealised;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtRentUnrealised = value;
        }
    }

    internal virtual TextBox txtTotalBalance
    {
        get
        {
            return _txtTotalBalance;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalBalance = value;
        }
    }

    internal virtual TextBox txtTaxesPaidToLA
    {
        get
        {
            return _txtTaxesPaidToLA;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTaxesPaidToLA = value;
        }
    }

    /// <summary>
    /// Same detach, store, attach pattern, with txtTotalHousePropIncome_TextChanged as the handler.
    /// </summary>
    internal virtual TextBox txtTotalHousePropIncome
    {
        get
        {
            return _txtTotalHousePropIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            var value2 = new EventHandler(txtTotalHousePropIncome_TextChanged);
            // As in the txtHousePropIncome setter, this local hides the property name for the rest
            // of the setter.
            var txtTotalHousePropIncome = _txtTotalHousePropIncome;
            if (txtTotalHousePropIncome != null)
            {
                txtTotalHousePropIncome.TextChanged -= value2;
            }

            _txtTotalHousePropIncome = value;
            txtTotalHousePropIncome = _txtTotalHousePropIncome;
            if (txtTotalHousePropIncome != null)
            {
                txtTotalHousePropIncome.TextChanged += value2;
            }
        }
    }

    internal virtual TextBox txtTotalBPlusC
    {
        get
        {
            return _txtTotalBPlusC;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalBPlusC = value;
        }
    }

    internal virtual TextBox txtTotalHPIncome
    {
        get
        {
            return _txtTotalHPIncome;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTotalHPIncome = value;
        }
    }

    /// <summary>
    /// Tab page property with no event wiring.
    /// </summary>
    internal virtual TabPage TabPage20
    {
        get
        {
            return _TabPage20;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage20 = value;
        }
    }

    /// <summary>
    /// The capital balance, share amount and firm count boxes have plain properties. Their text
    /// changes raise nothing connected here.
    /// </summary>
    internal virtual TextBox txtCapitalBalance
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

    internal virtual TextBox txtTotalAmtOfShare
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

    internal virtual Label Label164
    {
        get
        {
            return _Label164;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label164 = value;
        }
    }

    /// <summary>
    /// Manages three subscriptions on this spread. It has no ButtonClicked handler, unlike
    /// sprSalary, so button cells here raise nothing through this setter.
    /// </summary>
    internal virtual FpSpread sprSchIFPartenerDetail
    {
        get
        {
            return _sprSchIFPartenerDetail;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Built once per call, so the same delegate values are used for removal and addition.
            var value2 = new ChangeEventHandler(sprSchIFPartenerDetail_Change);
            var value3 = new AdvanceEventHandler(sprSchIFPartenerDetail_Advance);
            var value4 = new MouseEventHandler(sprSchIFPartenerDetail_MouseDown);
            var sprSchIFPartenerDetail1 = _sprSchIFPartenerDetail;
            if (sprSchIFPartenerDetail1 != null)
            {
                // Removal happens before reassignment so the old spread stops reporting changes,
                // cursor moves and mouse presses to the form.
                sprSchIFPartenerDetail1.Change -= value2;
                sprSchIFPartenerDetail1.Advance -= value3;
                ((Control)sprSchIFPartenerDetail1).MouseDown -= value4;
            }

            // Storing null here leaves the field null with every handler already removed.
            _sprSchIFPartenerDetail = value;
            sprSchIFPartenerDetail1 = _sprSchIFPartenerDetail;
            if (sprSchIFPartenerDetail1 != null)
            {
                sprSchIFPartenerDetail1.Change += value2;
                sprSchIFPartenerDetail1.Advance += value3;
                ((Control)sprSchIFPartenerDetail1).MouseDown += value4;
            }
        }
    }

    /// <summary>
    /// The sheet for this spread is stored on its own. Replacing the spread through its property
    /// does not update this sheet.
    /// </summary>
    internal virtual SheetView sprSchIFPartenerDetail_Sheet1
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

    internal virtual TextBox txtNumberOfFirms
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

    internal virtual Label Label165
    {
        get
        {
            return _Label165;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label165 = value;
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
    /// Plain tab page property.
    /// </summary>
    internal virtual TabPage TabPage6
    {
        get
        {
            return _TabPage6;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _TabPage6 = value;
        }
    }

    /// <summary>
    /// Keeps one TextChanged subscription, to txtTotalLTCG_TextChanged, on whichever text box is
    /// currently stored.
    /// </summary>
    internal virtual TextBox txtTotalCGSTCG
    {
        get
        {
            return _txtTotalCGSTCG;
        }
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The handler is chosen by the method named here, so changing the field or property
            // name does not change which handler runs.
            var value2 = new EventHandler(txtTotalLTCG_TextChanged);
            var txtTotalCGSTCG1 = _txtTotalCGSTCG;
            if (txtTotalCGSTCG1 != null)
            {
                txtTotalCGSTCG1.TextChanged -= value2;
            }

            // Stored before the new subscription is added, so the handler, if it fires, reads the
            // new box through the property.
            _txtTotalCGSTCG = value;
            txtTotalCGSTCG1 = _txtTotalCGSTCG;
            if (txtTotalCGSTCG1 != null)
            {
                txtTotalCGSTCG1.TextChanged += value2;
            }
        }
    }

    /// <summary>
    /// The last plain label property, following the same store and return rule as the other labels.
    /// </summary>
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
