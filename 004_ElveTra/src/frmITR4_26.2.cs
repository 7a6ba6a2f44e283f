/*
 * Exposes the form's controls as properties whose setters keep event handlers attached to
 * whichever control instance is current. Each setter that carries handlers detaches them from the
 * previously stored control, stores the new reference, and then attaches them to it. Assigning a
 * replacement control moves the handlers across, and assigning null leaves them on neither
 * instance. Setters without handlers only store the value, and getters return the stored reference
 * unchecked, so they yield null until a control is assigned. Every setter is Synchronized, so the
 * runtime locks on the form instance for the duration of each assignment.
 */
using ElvaTec;
using FarPoint.Win.Spread;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR4_26 : Form
    {
        /// <summary>
        /// Spreadsheet property with three handlers: Advance, Change and MouseDown. For example,
        /// assigning spreadsheet A and then spreadsheet B leaves all three handlers on B and none
        /// on A. Assigning null afterwards leaves no spreadsheet subscribed. Assigning A twice in a
        /// row still gives one subscription per event, because each pass removes the handler before
        /// adding it again.
        /// </summary>
        internal virtual FpSpread spr80CDetails
        {
            get
            {
                return _spr80CDetails;
            }
            // Synchronized on an instance accessor locks the form object itself. Two threads
            // assigning at once therefore cannot interleave the detach and attach steps. The
            // getter is not locked, so a concurrent read may see either the old or the new
            // control.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate is created here, yet removal below still works. Delegates
                // compare equal when target and method match, so this instance removes the one
                // added by an earlier assignment.
                AdvanceEventHandler value2 = spr80CDetails_Advance;
                FpSpread fpSpread = _spr80CDetails;
                // The old field is null before the first assignment. The check skips the removal
                // in that case, so the first set only attaches.
                if (fpSpread != null)
                {
                    // Removing a handler that is not subscribed does nothing on a standard .NET
                    // event. A control that never had the handler is left unchanged.
                    fpSpread.Advance -= value2;
                }
                ChangeEventHandler value3 = spr80CDetails_Change;
                FpSpread fpSpread2 = _spr80CDetails;
                if (fpSpread2 != null)
                {
                    fpSpread2.Change -= value3;
                }
                MouseEventHandler value4 = spr80CDetails_MouseDown;
                FpSpread fpSpread3 = _spr80CDetails;
                if (fpSpread3 != null)
                {
                    fpSpread3.MouseDown -= value4;
                }
                // The new control is stored only after all three handlers leave the old one. If it
                // were stored first, the old spreadsheet would keep raising Advance, Change and
                // MouseDown into this form while no longer being the one the property returns.
                _spr80CDetails = value;
                // The field is read back rather than using value directly, so the null test and
                // the attachment apply to exactly what was stored.
                fpSpread = _spr80CDetails;
                if (fpSpread != null)
                {
                    // Attaching happens only when the new value is not null. Setting the property
                    // to null is how the control gets fully unhooked.
                    fpSpread.Advance += value2;
                }
                fpSpread2 = _spr80CDetails;
                if (fpSpread2 != null)
                {
                    fpSpread2.Change += value3;
                }
                fpSpread3 = _spr80CDetails;
                if (fpSpread3 != null)
                {
                    fpSpread3.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// Sheet of the spreadsheet above, stored with no event wiring. Its getter returns whatever
        /// was last assigned, independent of spr80CDetails.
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

        /// <summary>
        /// Plain storage property; no handler is wired, so typing in this box triggers no code from
        /// this setter.
        /// </summary>
        internal virtual TextBox txtGrossTotIncomeIncLTCG112A
        {
            get
            {
                return _txtGrossTotIncomeIncLTCG112A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtGrossTotIncomeIncLTCG112A = value;
            }
        }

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

        internal virtual Label Label185
        {
            get
            {
                return _Label185;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label185 = value;
            }
        }

        internal virtual Label Label200
        {
            get
            {
                return _Label200;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label200 = value;
            }
        }

        /// <summary>
        /// The address text boxes (1 to 4) are plain storage with no handlers. Reading or editing
        /// them runs no code here.
        /// </summary>
        internal virtual TextBox txtSecAddress2
        {
            get
            {
                return _txtSecAddress2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress2 = value;
            }
        }

        internal virtual Label Label201
        {
            get
            {
                return _Label201;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label201 = value;
            }
        }

        /// <summary>
        /// State combo box stored without a SelectedIndexChanged handler, unlike cbo3 further down.
        /// </summary>
        internal virtual ComboBox cboState1
        {
            get
            {
                return _cboState1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboState1 = value;
            }
        }

        internal virtual TextBox txtSecAddress4
        {
            get
            {
                return _txtSecAddress4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress4 = value;
            }
        }

        /// <summary>
        /// PIN text box wired to txtPIN_KeyPress. KeyPress is raised before a typed character is
        /// inserted, so that handler sees each key first and can mark it handled to stop it
        /// reaching the text.
        /// </summary>
        internal virtual TextBox txtPIN1
        {
            get
            {
                return _txtPIN1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same detach, store, attach order as the spreadsheet setters, applied to a single
                // handler.
                KeyPressEventHandler value2 = txtPIN_KeyPress;
                TextBox textBox = _txtPIN1;
                if (textBox != null)
                {
                    textBox.KeyPress -= value2;
                }
                // If the same TextBox is assigned again, the remove followed by the add keeps
                // exactly one KeyPress subscription.
                _txtPIN1 = value;
                textBox = _txtPIN1;
                if (textBox != null)
                {
                    textBox.KeyPress += value2;
                }
            }
        }

        internal virtual TextBox txtCity1
        {
            get
            {
                return _txtCity1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCity1 = value;
            }
        }

        internal virtual TextBox txtSecAddress3
        {
            get
            {
                return _txtSecAddress3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress3 = value;
            }
        }

        internal virtual TextBox txtSecAddress1
        {
            get
            {
                return _txtSecAddress1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSecAddress1 = value;
            }
        }

        internal virtual Label Label216
        {
            get
            {
                return _Label216;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label216 = value;
            }
        }

        internal virtual Label Label217
        {
            get
            {
                return _Label217;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label217 = value;
            }
        }

        internal virtual Label Label218
        {
            get
            {
                return _Label218;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label218 = value;
            }
        }

        internal virtual Label Label219
        {
            get
            {
                return _Label219;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label219 = value;
            }
        }

        internal virtual Label Label220
        {
            get
            {
                return _Label220;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label220 = value;
            }
        }

        internal virtual Label Label221
        {
            get
            {
                return _Label221;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label221 = value;
            }
        }

        internal virtual Label Label222
        {
            get
            {
                return _Label222;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label222 = value;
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
        /// Representative mobile box, stored without handlers. Any key filtering applied to the PIN
        /// box does not reach this field.
        /// </summary>
        internal virtual TextBox txtReprMobile
        {
            get
            {
                return _txtReprMobile;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprMobile = value;
            }
        }

        internal virtual Label Label130
        {
            get
            {
                return _Label130;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label130 = value;
            }
        }

        /// <summary>
        /// Representative e-mail box wired to txtEmail_Leave. Leave is raised when focus moves off
        /// the box, so the handler runs after the user finishes editing, not on each keystroke.
        /// </summary>
        internal virtual TextBox txtReprEmail
        {
            get
            {
                return _txtReprEmail;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is bound to this box's Leave event only; assigning a different
                // TextBox moves it to that box.
                EventHandler value2 = txtEmail_Leave;
                TextBox textBox = _txtReprEmail;
                if (textBox != null)
                {
                    textBox.Leave -= value2;
                }
                _txtReprEmail = value;
                textBox = _txtReprEmail;
                if (textBox != null)
                {
                    textBox.Leave += value2;
                }
            }
        }

        /// <summary>
        /// Tab page stored without wiring. The controls on it are exposed through their own
        /// properties.
        /// </summary>
        internal virtual TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        internal virtual Label Label489
        {
            get
            {
                return _Label489;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label489 = value;
            }
        }

        internal virtual Label Label224
        {
            get
            {
                return _Label224;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label224 = value;
            }
        }

        /// <summary>
        /// House property income boxes in this group are plain storage except
        /// txtTotalHousePropIncome, which carries change handlers.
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
                _txtHousePropIncome = value;
            }
        }

        internal virtual TextBox txtHPArrears
        {
            get
            {
                return _txtHPArrears;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHPArrears = value;
            }
        }

        /// <summary>
        /// Tenant details button; its Click handler follows the control through reassignment.
        /// </summary>
        internal virtual Button btnTenantDetails
        {
            get
            {
                return _btnTenantDetails;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The Click delegate is created once and used for both the removal from the old
                // button and the addition to the new one.
                EventHandler value2 = btnTenantDetails_Click;
                Button button = _btnTenantDetails;
                if (button != null)
                {
                    button.Click -= value2;
                }
                _btnTenantDetails = value;
                button = _btnTenantDetails;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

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

        internal virtual Label Label225
        {
            get
            {
                return _Label225;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label225 = value;
            }
        }

        /// <summary>
        /// Co-owner details button, wired the same way as the tenant button, with
        /// cmdDetailsOfCoOwner_Click on Click.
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
                EventHandler value2 = cmdDetailsOfCoOwner_Click;
                Button button = _cmdDetailsOfCoOwner;
                if (button != null)
                {
                    button.Click -= value2;
                }
                _cmdDetailsOfCoOwner = value;
                button = _cmdDetailsOfCoOwner;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

        /// <summary>
        /// Interest, letable value, 30 percent, unrealised rent, balance and local authority tax
        /// boxes are stored without handlers. Changing them triggers nothing from these setters.
        /// </summary>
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
        /// Total house property income box carrying two TextChanged handlers on one event.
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
                // txtBusinessIncome_TextChanged is subscribed first, so on each text change it
                // runs before txtTotalHousePropIncome_TextChanged. Swapping the add order would
                // swap the run order.
                EventHandler value2 = txtBusinessIncome_TextChanged;
                EventHandler value3 = txtTotalHousePropIncome_TextChanged;
                TextBox textBox = _txtTotalHousePropIncome;
                if (textBox != null)
                {
                    // Both handlers are removed from the old box before the swap, so neither keeps
                    // firing from a control the property no longer returns.
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }
                _txtTotalHousePropIncome = value;
                textBox = _txtTotalHousePropIncome;
                if (textBox != null)
                {
                    // TextChanged also fires when code assigns Text, not only on typing. Setting
                    // this box's text anywhere triggers both handlers in turn.
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }

        /// <summary>
        /// Plain storage for the B plus C total; no handler is attached.
        /// </summary>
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

        internal virtual Label Label59
        {
            get
            {
                return _Label59;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label59 = value;
            }
        }

        /// <summary>
        /// Box for 234I interest. Its TextChanged is wired to the handler named
        /// txtInterest234A_TextChanged, exactly as written here.
        /// </summary>
        internal virtual TextBox txtInterest234I
        {
            get
            {
                return _txtInterest234I;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // One handler, so only one remove and one add around the stored value.
                EventHandler value2 = txtInterest234A_TextChanged;
                TextBox textBox = _txtInterest234I;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtInterest234I = value;
                textBox = _txtInterest234I;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Second spreadsheet, with handlers subscribed in a different sequence: Change, Advance,
        /// MouseDown. The order across different events has no effect. Only the order among
        /// handlers on the same event decides which runs first.
        /// </summary>
        internal virtual FpSpread sprHPInterest
        {
            get
            {
                return _sprHPInterest;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each delegate is matched by target and method on removal, just as in the
                // spr80CDetails setter.
                ChangeEventHandler value2 = sprHPInterest_Change;
                FpSpread fpSpread = _sprHPInterest;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                }
                AdvanceEventHandler value3 = sprHPInterest_Advance;
                FpSpread fpSpread2 = _sprHPInterest;
                if (fpSpread2 != null)
                {
                    fpSpread2.Advance -= value3;
                }
                MouseEventHandler value4 = sprHPInterest_MouseDown;
                FpSpread fpSpread3 = _sprHPInterest;
                if (fpSpread3 != null)
                {
                    fpSpread3.MouseDown -= value4;
                }
                // The store sits between the three removals and the three additions, as with the
                // other spreadsheet. Moving it would leave handlers on the previous spreadsheet.
                _sprHPInterest = value;
                fpSpread = _sprHPInterest;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                }
                fpSpread2 = _sprHPInterest;
                if (fpSpread2 != null)
                {
                    fpSpread2.Advance += value3;
                }
                fpSpread3 = _sprHPInterest;
                if (fpSpread3 != null)
                {
                    fpSpread3.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// Sheet for the interest spreadsheet, stored with no wiring.
        /// </summary>
        internal virtual SheetView sprHPInterest_Sheet1
        {
            get
            {
                return _sprHPInterest_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprHPInterest_Sheet1 = value;
            }
        }

        internal virtual Label Label210
        {
            get
            {
                return _Label210;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label210 = value;
            }
        }

        /// <summary>
        /// Total of the interest figures, stored without handlers.
        /// </summary>
        internal virtual TextBox txttotHPInt
        {
            get
            {
                return _txttotHPInt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txttotHPInt = value;
            }
        }

        /// <summary>
        /// Financial investment box, whose TextChanged runs txtFinFixed_TextChanged. Programmatic
        /// Text assignments fire it as well as typing.
        /// </summary>
        internal virtual TextBox txtFinInvest
        {
            get
            {
                return _txtFinInvest;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is shared by the removal and the addition below, so reassignment
                // keeps one subscription.
                EventHandler value2 = txtFinFixed_TextChanged;
                TextBox textBox = _txtFinInvest;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }
                _txtFinInvest = value;
                textBox = _txtFinInvest;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label139
        {
            get
            {
                return _Label139;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label139 = value;
            }
        }

        /// <summary>
        /// Tax regime panel stored without wiring. Its child controls are reached through their own
        /// properties.
        /// </summary>
        internal virtual Panel PnlTaxRegime
        {
            get
            {
                return _PnlTaxRegime;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _PnlTaxRegime = value;
            }
        }

        /// <summary>
        /// Both assessment year combo boxes are plain storage. Changing their selection runs no
        /// code from these setters.
        /// </summary>
        internal virtual ComboBox cboAY2
        {
            get
            {
                return _cboAY2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAY2 = value;
            }
        }

        internal virtual ComboBox cboAY1
        {
            get
            {
                return _cboAY1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAY1 = value;
            }
        }

        internal virtual Label Label138
        {
            get
            {
                return _Label138;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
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

        /// <summary>
        /// Acknowledgement number, label and masked date controls in this group carry no handlers.
        /// </summary>
        internal virtual TextBox txtForm10IEAAckNo1
        {
            get
            {
                return _txtForm10IEAAckNo1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo1 = value;
            }
        }

        internal virtual Label lbl10IEA_C
        {
            get
            {
                return _lbl10IEA_C;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lbl10IEA_C = value;
            }
        }

        internal virtual Label lbl10IEA_B
        {
            get
            {
                return _lbl10IEA_B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lbl10IEA_B = value;
            }
        }

        internal virtual TextBox txtForm10IEAAckNo3
        {
            get
            {
                return _txtForm10IEAAckNo3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo3 = value;
            }
        }

        /// <summary>
        /// Masked date box, stored only. Its mask and text are not checked by this setter.
        /// </summary>
        internal virtual MaskedTextBox mskForm10IEADate3
        {
            get
            {
                return _mskForm10IEADate3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate3 = value;
            }
        }

        /// <summary>
        /// Combo box wired to cbo3_SelectedIndexChanged. SelectedIndexChanged fires whenever the
        /// selected index changes, including when code sets SelectedIndex or the items are cleared.
        /// </summary>
        internal virtual ComboBox cbo3
        {
            get
            {
                return _cbo3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detach from the old combo, store, then attach to the new one, so the selection
                // handler follows the current control.
                EventHandler value2 = cbo3_SelectedIndexChanged;
                ComboBox comboBox = _cbo3;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= value2;
                }
                // Assigning null here leaves the handler on no combo box. cbo3 then returns null
                // until a control is set again.
                _cbo3 = value;
                comboBox = _cbo3;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += value2;
                }
            }
        }
    }
}
