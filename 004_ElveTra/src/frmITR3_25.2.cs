/*
 * Exposes the form's controls as properties over private backing fields, and for controls that
 * raise events it keeps the form's handlers attached to whichever instance the field currently
 * holds. Each event-wiring setter removes its handlers from the outgoing control, stores the new
 * one, then adds the handlers to it, so a replaced or cleared control stops calling into the form.
 * Three income text boxes share one TextChanged handler, and the two spread grids each carry
 * several handlers that are wired as a group. Every setter is marked Synchronized, so assignments
 * on one form instance run one at a time.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


namespace ElveTra
{

    public partial class frmITR3_25
    {

        /// <summary>
        /// The getter reads the field with no lock, because only the set accessor is synchronized.
        /// A read can therefore run while another thread is part-way through an assignment.
        /// </summary>
        internal virtual TextBox txtRaceHorseIncome
        {
            get
            {
                return _txtRaceHorseIncome;
            }

            // MethodImplOptions.Synchronized on an instance accessor locks on the form object for
            // the whole setter body. The detach, store and attach steps of one assignment cannot
            // interleave with another synchronized accessor on the same form.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is captured once and used for both removal and addition. Delegates
                // built from the same method and target compare equal, so the -= below finds the
                // one that an earlier += added.
                EventHandler value2 = txtOtherIncome_TextChanged;
                // This local shadows the property name. It first holds the outgoing control and is
                // reused below for the incoming one.
                TextBox txtRaceHorseIncome = _txtRaceHorseIncome;
                if (txtRaceHorseIncome != null)
                {
                    // Detaching before the field changes means the old box no longer raises
                    // txtOtherIncome_TextChanged on this form after it is replaced. On first
                    // assignment the field is null, so this step is skipped.
                    txtRaceHorseIncome.TextChanged -= value2;
                }

                // Re-assigning the same box leaves exactly one subscription: the -= above removes
                // it and the += below restores it, so the handler does not run twice per edit.
                // Assigning null clears the field and leaves nothing attached.
                _txtRaceHorseIncome = value;
                txtRaceHorseIncome = _txtRaceHorseIncome;
                if (txtRaceHorseIncome != null)
                {
                    // After this, each change to the box's Text raises TextChanged into the shared
                    // handler. Changes made by code count as well as changes typed by the user.
                    txtRaceHorseIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtCGIncome
        {
            get
            {
                return _txtCGIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This setter uses the same detach-store-attach order, but the box is wired to
                // txtBTI4d_TextChanged rather than to the handler shared by txtRaceHorseIncome,
                // txtIncSplRate and txtOtherIncome. Edits here run only that handler.
                EventHandler value2 = txtBTI4d_TextChanged;
                TextBox txtCGIncome = _txtCGIncome;
                if (txtCGIncome != null)
                {
                    txtCGIncome.TextChanged -= value2;
                }

                _txtCGIncome = value;
                txtCGIncome = _txtCGIncome;
                if (txtCGIncome != null)
                {
                    txtCGIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtIncSplRate
        {
            get
            {
                return _txtIncSplRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This is the second box that points at txtOtherIncome_TextChanged. Changing the
                // handler named here would stop this box reacting the same way as the other two.
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox txtIncSplRate = _txtIncSplRate;
                if (txtIncSplRate != null)
                {
                    txtIncSplRate.TextChanged -= value2;
                }

                _txtIncSplRate = value;
                txtIncSplRate = _txtIncSplRate;
                if (txtIncSplRate != null)
                {
                    txtIncSplRate.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Label setters have no events to move, so they only store the reference. They still take
        /// the instance lock, like every other setter here.
        /// </summary>
        internal virtual Label Label37
        {
            get
            {
                return _Label37;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label37 = value;
            }
        }

        internal virtual TextBox txtOtherIncome
        {
            get
            {
                return _txtOtherIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A change in txtRaceHorseIncome, txtIncSplRate or this box raises TextChanged on
                // that box, and all three route to the same txtOtherIncome_TextChanged method on
                // this form.
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox txtOtherIncome = _txtOtherIncome;
                if (txtOtherIncome != null)
                {
                    txtOtherIncome.TextChanged -= value2;
                }

                _txtOtherIncome = value;
                txtOtherIncome = _txtOtherIncome;
                if (txtOtherIncome != null)
                {
                    txtOtherIncome.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label38
        {
            get
            {
                return _Label38;
            }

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
        /// Tab pages are plain stored references, and these properties wire no handlers to them.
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

        internal virtual TextBox txtSalaryIncome
        {
            get
            {
                return _txtSalaryIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The salary box has its own handler, txtSalaryIncome_TextChanged. It is wired
                // with the same remove-then-add order, so a repeated assignment does not stack a
                // second subscription.
                EventHandler value2 = txtSalaryIncome_TextChanged;
                TextBox txtSalaryIncome = _txtSalaryIncome;
                if (txtSalaryIncome != null)
                {
                    txtSalaryIncome.TextChanged -= value2;
                }

                _txtSalaryIncome = value;
                txtSalaryIncome = _txtSalaryIncome;
                if (txtSalaryIncome != null)
                {
                    txtSalaryIncome.TextChanged += value2;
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
        /// The name, ID and amount boxes in this group only store the reference. Their text changes
        /// reach no handler through these properties.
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
        /// The FarPoint FpSpread grid gets four event subscriptions, and they are moved as one set
        /// whenever the grid instance is replaced.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSalary
        {
            get
            {
                return _sprSalary;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All four delegates are built before either grid is touched. The same delegate
                // values then serve both the removal from the old grid and the addition to the new
                // one.
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSalary_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSalary_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler value4 = sprSalary_Change;
                MouseEventHandler value5 = sprSalary_MouseDown;
                // This holds the outgoing grid. It is null on first assignment, and then no
                // removal runs.
                FarPoint.Win.Spread.FpSpread sprSalary = _sprSalary;
                if (sprSalary != null)
                {
                    // All four handlers come off the old grid together. If any one were left
                    // attached, that grid would keep calling into this form after it had been
                    // replaced.
                    sprSalary.Advance -= value2;
                    sprSalary.ButtonClicked -= value3;
                    sprSalary.Change -= value4;
                    sprSalary.MouseDown -= value5;
                }

                // Assigning null removes all four handlers and stores null, so no grid is left
                // subscribed afterwards.
                _sprSalary = value;
                sprSalary = _sprSalary;
                if (sprSalary != null)
                {
                    // The additions mirror the removals one for one: Advance, ButtonClicked,
                    // Change and MouseDown. A handler added here without a matching -= above would
                    // gain one extra subscription each time the same grid is assigned again.
                    sprSalary.Advance += value2;
                    sprSalary.ButtonClicked += value3;
                    sprSalary.Change += value4;
                    sprSalary.MouseDown += value5;
                }
            }
        }

        /// <summary>
        /// The sheet is stored on its own. Setting it does not connect it to sprSalary, whose
        /// handlers are attached to the grid rather than to this sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSalary_Sheet1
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
        /// The masked date box is stored without any TextChanged wiring.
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

        /// <summary>
        /// The name text boxes only store the reference, so these properties attach no handlers to
        /// them.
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
        /// Of the text boxes from here to txtTotalHPIncome, only txtHousePropIncome and
        /// txtTotalHousePropIncome have handlers wired by their setters. The rest only store the
        /// reference.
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

        internal virtual Button cmdDetailsOfCoOwner
        {
            get
            {
                return _cmdDetailsOfCoOwner;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The button is wired through Click rather than TextChanged, using the same
                // remove-then-add order. A re-assigned button adds no second subscription of its
                // own to cmdDetailsOfCoOwner_Click.
                EventHandler value2 = cmdDetailsOfCoOwner_Click;
                Button cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (cmdDetailsOfCoOwner != null)
                {
                    cmdDetailsOfCoOwner.Click -= value2;
                }

                _cmdDetailsOfCoOwner = value;
                cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (cmdDetailsOfCoOwner != null)
                {
                    cmdDetailsOfCoOwner.Click += value2;
                }
            }
        }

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

        internal virtual TextBox txtHousePropIncome
        {
            get
            {
                return _txtHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Among the properties here, txtHousePropIncome_TextChanged is attached to this
                // box only.
                EventHandler value2 = txtHousePropIncome_TextChanged;
                TextBox txtHousePropIncome = _txtHousePropIncome;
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

        internal virtual TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box has its own handler. Setting its Text from code to a different value
                // raises TextChanged too, so the handler runs on programmatic updates as well as
                // on typing.
                EventHandler value2 = txtTotalHousePropIncome_TextChanged;
                TextBox txtTotalHousePropIncome = _txtTotalHousePropIncome;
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
        /// The partner grid wires three events: Change, Advance and MouseDown. Unlike sprSalary, it
        /// has no ButtonClicked subscription.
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
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprSchIFPartenerDetail_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value3 = sprSchIFPartenerDetail_Advance;
                MouseEventHandler value4 = sprSchIFPartenerDetail_MouseDown;
                // This follows the same outgoing-then-incoming sequence as sprSalary. The three -=
                // lines must stay paired with the three += lines below, or a re-assigned grid
                // would carry duplicate or stale subscriptions.
                FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail = _sprSchIFPartenerDetail;
                if (sprSchIFPartenerDetail != null)
                {
                    sprSchIFPartenerDetail.Change -= value2;
                    sprSchIFPartenerDetail.Advance -= value3;
                    sprSchIFPartenerDetail.MouseDown -= value4;
                }

                _sprSchIFPartenerDetail = value;
                sprSchIFPartenerDetail = _sprSchIFPartenerDetail;
                if (sprSchIFPartenerDetail != null)
                {
                    // The additions are in a different order from sprSalary's, but each handler is
                    // added once, and subscription order among different events has no effect on
                    // which handler each event calls.
                    sprSchIFPartenerDetail.Change += value2;
                    sprSchIFPartenerDetail.Advance += value3;
                    sprSchIFPartenerDetail.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// This sheet is stored alone, and the partner grid's handlers stay on the grid object
        /// rather than on the sheet.
        /// </summary>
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
        /// The setter only stores the reference, so changes to this box's text trigger nothing
        /// wired by this property.
        /// </summary>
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

        /// <summary>
        /// Like the other labels, this one has no events to carry across a replacement, so its
        /// setter just assigns the field under the instance lock.
        /// </summary>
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
    }
}
