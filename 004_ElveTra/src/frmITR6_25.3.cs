/*
 * Holds a group of a Windows Forms form's controls (text boxes, labels, buttons, tab pages and
 * FarPoint Spread grids with their sheets) as private fields, each exposed through an internal
 * virtual property. Every setter carries MethodImplOptions.Synchronized, so an assignment locks on
 * the form instance for the whole body, while getters return the field without locking. Most
 * setters only store the reference. The rest also move event subscriptions: they detach a handler
 * from the control being replaced and attach it to the incoming one. This keeps a handler from
 * firing for a discarded control, and keeps it from being attached twice when the same control is
 * assigned again.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Backing fields for the properties below. Writing a field directly skips the subscription
        /// steps in its property's setter, so assign controls through the properties wherever a
        /// setter wires events.
        /// </summary>
        private TextBox _txTownedPropertyValue;
        private Label _Label65;
        private Button _cmdDetailsOfCoOwner;
        private Label _Label137;
        private Label _Label138;
        private Label _Label140;
        private TextBox _txtRentEarlierYear;
        private TextBox _txtHousePropIncome;
        private TextBox _txtTotalInterestPayable;
        private TextBox _txtTotalAnnualLetableValue;
        private TextBox _txtTotal30Perct;
        private TextBox _txtRentUnrealised;
        private TextBox _txtTotalBalance;
        private TextBox _txtTaxesPaidToLA;
        private TextBox _txtTotalHousePropIncome;
        private TextBox _txtTotalBPlusC;
        private TextBox _txtTotalHPIncome;
        private TabPage _TabPage8;
        private TextBox _txtNetTotalFromBP;
        private Label _Label270;
        /// <summary>
        /// The grid and its SheetView are stored separately, and the sheet's setter does no wiring.
        /// Assigning a new grid therefore does not change which sheet object the matching _Sheet1
        /// field holds.
        /// </summary>
        private FpSpread _sprBPSetOff;
        private SheetView _sprBPSetOff_Sheet1;
        private Label _Label179;
        private FpSpread _sprSchBP;
        private SheetView _sprSchBP_Sheet1;
        private TabPage _TabPage20;
        private Label _Label168;
        private Label _Label167;
        private TabPage _TabPage17;
        private FpSpread _sprDeduction35;
        private SheetView _sprDeduction35_Sheet1;
        private Label _Label271;
        private Label _Label170;
        private Label _Label169;
        private TabPage _TabPage6;
        private TextBox _txtTotalCGSTCG;
        private Label _Label127;
        private FpSpread _sprSTCG;
        private SheetView _sprSTCG_Sheet1;
        private Label _Label66;
        private TabPage _TabPage15;
        private TextBox _txtTotalLTCG;
        private Label _Label126;
        private Label _Label77;
        private TabPage _TabPage16;
        /// <summary>
        /// Unlike the other grids in this group, this one has a setter that subscribes no events.
        /// </summary>
        private FpSpread _sprSetOffCY;
        private SheetView _sprSetOffCY_Sheet1;
        private Label _Label108;
        private TextBox _txtTotalCG;
        private Label _Label96;
        private Label _Label79;
        private TabPage _TabPage7;
        private TabPage _TabPage9;
        private Label _Label68;
        private TabPage _TabPage23;
        /// <summary>
        /// The six UD text boxes all have plain setters, so nothing reacts to their edits through
        /// these properties.
        /// </summary>
        private TextBox _txtUD5;
        private TextBox _txtUD6;
        private TextBox _txtUD4;
        private TextBox _txtUD3;
        private TextBox _txtUD2;
        private TextBox _txtUD1;
        private TextBox _txtTotalSch10AA;

        /// <summary>
        /// Plain accessor. The getter returns the field without locking, and the setter only stores
        /// the reference, so no handler follows this control.
        /// </summary>
        internal virtual TextBox txTownedPropertyValue
        {
            get { return _txTownedPropertyValue; }
            // Synchronized makes the setter take the lock on this form instance for its entire
            // body, so two threads cannot interleave a read of the old value with a store of a new
            // one. The getter has no attribute and is not covered by the lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txTownedPropertyValue = value;
            }
        }

        internal virtual Label Label65
        {
            get { return _Label65; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label65 = value;
            }
        }

        /// <summary>
        /// Reassigning moves the Click subscription to cmdDetailsOfCoOwner_Click from the old
        /// button to the new one. Assigning null only unsubscribes the old button and leaves
        /// nothing attached.
        /// </summary>
        internal virtual Button cmdDetailsOfCoOwner
        {
            get { return _cmdDetailsOfCoOwner; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The current button is copied to a local before the field is overwritten, so the
                // unsubscribe reaches the outgoing instance and not the incoming one.
                var withEventsField_cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                // On the first assignment the field is still null and there is nothing to detach,
                // so the check avoids a null dereference.
                if (withEventsField_cmdDetailsOfCoOwner != null)
                {
                    withEventsField_cmdDetailsOfCoOwner.Click -= cmdDetailsOfCoOwner_Click;
                }
                _cmdDetailsOfCoOwner = value;
                // The test is on the new value, so assigning null leaves the form with no Click
                // subscription at all.
                if (_cmdDetailsOfCoOwner != null)
                {
                    _cmdDetailsOfCoOwner.Click += cmdDetailsOfCoOwner_Click;
                }
            }
        }

        internal virtual Label Label137
        {
            get { return _Label137; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }

        internal virtual Label Label138
        {
            get { return _Label138; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        internal virtual Label Label140
        {
            get { return _Label140; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        /// <summary>
        /// This box is wired to txtTotalHousePropIncome_TextChanged, the same handler
        /// txtTotalHousePropIncome uses. Edits in either box therefore run that one method, and the
        /// sender argument is what tells them apart.
        /// </summary>
        internal virtual TextBox txtRentEarlierYear
        {
            get { return _txtRentEarlierYear; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtRentEarlierYear = _txtRentEarlierYear;
                if (withEventsField_txtRentEarlierYear != null)
                {
                    // The unsubscribe uses the same handler name as the subscribe below. If the
                    // handler named here changes, both lines must change together, or the old box
                    // keeps raising the previous handler.
                    withEventsField_txtRentEarlierYear.TextChanged -= txtTotalHousePropIncome_TextChanged;
                }
                _txtRentEarlierYear = value;
                if (_txtRentEarlierYear != null)
                {
                    _txtRentEarlierYear.TextChanged += txtTotalHousePropIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// The setter moves the TextChanged subscription to txtHousePropIncome_TextChanged onto the
        /// new box. Unlike the totals boxes around it, this box raises its own handler.
        /// </summary>
        internal virtual TextBox txtHousePropIncome
        {
            get { return _txtHousePropIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtHousePropIncome = _txtHousePropIncome;
                if (withEventsField_txtHousePropIncome != null)
                {
                    withEventsField_txtHousePropIncome.TextChanged -= txtHousePropIncome_TextChanged;
                }
                _txtHousePropIncome = value;
                if (_txtHousePropIncome != null)
                {
                    _txtHousePropIncome.TextChanged += txtHousePropIncome_TextChanged;
                }
            }
        }

        /// <summary>
        /// The totals boxes from here to txtTotalHPIncome have plain setters, apart from
        /// txtTotalHousePropIncome. A change to their text triggers nothing through these
        /// properties.
        /// </summary>
        internal virtual TextBox txtTotalInterestPayable
        {
            get { return _txtTotalInterestPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalInterestPayable = value;
            }
        }

        internal virtual TextBox txtTotalAnnualLetableValue
        {
            get { return _txtTotalAnnualLetableValue; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        internal virtual TextBox txtTotal30Perct
        {
            get { return _txtTotal30Perct; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotal30Perct = value;
            }
        }

        internal virtual TextBox txtRentUnrealised
        {
            get { return _txtRentUnrealised; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRentUnrealised = value;
            }
        }

        internal virtual TextBox txtTotalBalance
        {
            get { return _txtTotalBalance; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBalance = value;
            }
        }

        internal virtual TextBox txtTaxesPaidToLA
        {
            get { return _txtTaxesPaidToLA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaidToLA = value;
            }
        }

        /// <summary>
        /// This setter shares its handler with txtRentEarlierYear. Replacing this box detaches and
        /// attaches only its own subscription and leaves the other box's subscription untouched.
        /// </summary>
        internal virtual TextBox txtTotalHousePropIncome
        {
            get { return _txtTotalHousePropIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old box is captured before the field is reassigned, so the detach targets
                // the instance being replaced.
                var withEventsField_txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (withEventsField_txtTotalHousePropIncome != null)
                {
                    withEventsField_txtTotalHousePropIncome.TextChanged -= txtTotalHousePropIncome_TextChanged;
                }
                _txtTotalHousePropIncome = value;
                if (_txtTotalHousePropIncome != null)
                {
                    _txtTotalHousePropIncome.TextChanged += txtTotalHousePropIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtTotalBPlusC
        {
            get { return _txtTotalBPlusC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBPlusC = value;
            }
        }

        internal virtual TextBox txtTotalHPIncome
        {
            get { return _txtTotalHPIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalHPIncome = value;
            }
        }

        /// <summary>
        /// Tab page accessor with a plain setter. Only TabPage7 in this group gets a Click handler.
        /// </summary>
        internal virtual TabPage TabPage8
        {
            get { return _TabPage8; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage8 = value;
            }
        }

        internal virtual TextBox txtNetTotalFromBP
        {
            get { return _txtNetTotalFromBP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTotalFromBP = value;
            }
        }

        internal virtual Label Label270
        {
            get { return _Label270; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label270 = value;
            }
        }

        /// <summary>
        /// Reassigning moves the Change subscription to sprBPSetOff_Change from the old grid to the
        /// new one. The sheet in sprBPSetOff_Sheet1 is not touched.
        /// </summary>
        internal virtual FpSpread sprBPSetOff
        {
            get { return _sprBPSetOff; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Capturing the old grid first means the Change handler is removed from the
                // instance being replaced, even when value is null.
                var withEventsField_sprBPSetOff = _sprBPSetOff;
                if (withEventsField_sprBPSetOff != null)
                {
                    withEventsField_sprBPSetOff.Change -= sprBPSetOff_Change;
                }
                _sprBPSetOff = value;
                if (_sprBPSetOff != null)
                {
                    _sprBPSetOff.Change += sprBPSetOff_Change;
                }
            }
        }

        internal virtual SheetView sprBPSetOff_Sheet1
        {
            get { return _sprBPSetOff_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBPSetOff_Sheet1 = value;
            }
        }

        internal virtual Label Label179
        {
            get { return _Label179; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label179 = value;
            }
        }

        /// <summary>
        /// This grid has two subscriptions, ButtonClicked and Change. Both are detached before the
        /// swap and both are re-attached after it, so adding a third event needs a matching line in
        /// each block.
        /// </summary>
        internal virtual FpSpread sprSchBP
        {
            get { return _sprSchBP; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprSchBP = _sprSchBP;
                if (withEventsField_sprSchBP != null)
                {
                    // Both events come off the outgoing grid so it raises neither handler once it
                    // has been replaced.
                    withEventsField_sprSchBP.ButtonClicked -= sprSchBP_ButtonClicked;
                    withEventsField_sprSchBP.Change -= sprSchBP_Change;
                }
                _sprSchBP = value;
                if (_sprSchBP != null)
                {
                    // The order of the two subscriptions does not affect the swap. For this one
                    // grid instance, each handler is attached once per assignment.
                    _sprSchBP.ButtonClicked += sprSchBP_ButtonClicked;
                    _sprSchBP.Change += sprSchBP_Change;
                }
            }
        }

        internal virtual SheetView sprSchBP_Sheet1
        {
            get { return _sprSchBP_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBP_Sheet1 = value;
            }
        }

        internal virtual TabPage TabPage20
        {
            get { return _TabPage20; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage20 = value;
            }
        }

        internal virtual Label Label168
        {
            get { return _Label168; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label168 = value;
            }
        }

        internal virtual Label Label167
        {
            get { return _Label167; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label167 = value;
            }
        }

        internal virtual TabPage TabPage17
        {
            get { return _TabPage17; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage17 = value;
            }
        }

        /// <summary>
        /// The setter moves the Change subscription to sprDeduction35_Change. Assigning null leaves
        /// this grid unsubscribed.
        /// </summary>
        internal virtual FpSpread sprDeduction35
        {
            get { return _sprDeduction35; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Capturing the current field before assignment is what lets the detach reach the
                // old grid.
                var withEventsField_sprDeduction35 = _sprDeduction35;
                if (withEventsField_sprDeduction35 != null)
                {
                    withEventsField_sprDeduction35.Change -= sprDeduction35_Change;
                }
                _sprDeduction35 = value;
                if (_sprDeduction35 != null)
                {
                    _sprDeduction35.Change += sprDeduction35_Change;
                }
            }
        }

        internal virtual SheetView sprDeduction35_Sheet1
        {
            get { return _sprDeduction35_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction35_Sheet1 = value;
            }
        }

        internal virtual Label Label271
        {
            get { return _Label271; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label271 = value;
            }
        }

        internal virtual Label Label170
        {
            get { return _Label170; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label170 = value;
            }
        }

        internal virtual Label Label169
        {
            get { return _Label169; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label169 = value;
            }
        }

        internal virtual TabPage TabPage6
        {
            get { return _TabPage6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage6 = value;
            }
        }

        /// <summary>
        /// Plain accessor. This total box has no TextChanged handler attached here.
        /// </summary>
        internal virtual TextBox txtTotalCGSTCG
        {
            get { return _txtTotalCGSTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCGSTCG = value;
            }
        }

        internal virtual Label Label127
        {
            get { return _Label127; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label127 = value;
            }
        }

        /// <summary>
        /// Like sprSchBP, this grid has Change and ButtonClicked moved together. Here Change is
        /// detached and attached first, which makes no difference to the swap.
        /// </summary>
        internal virtual FpSpread sprSTCG
        {
            get { return _sprSTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Capturing the old grid before assignment lets both unsubscriptions target the
                // grid being replaced.
                var withEventsField_sprSTCG = _sprSTCG;
                if (withEventsField_sprSTCG != null)
                {
                    withEventsField_sprSTCG.Change -= sprSTCG_Change;
                    withEventsField_sprSTCG.ButtonClicked -= sprSTCG_ButtonClicked;
                }
                _sprSTCG = value;
                if (_sprSTCG != null)
                {
                    _sprSTCG.Change += sprSTCG_Change;
                    _sprSTCG.ButtonClicked += sprSTCG_ButtonClicked;
                }
            }
        }

        internal virtual SheetView sprSTCG_Sheet1
        {
            get { return _sprSTCG_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG_Sheet1 = value;
            }
        }

        internal virtual Label Label66
        {
            get { return _Label66; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual TabPage TabPage15
        {
            get { return _TabPage15; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage15 = value;
            }
        }

        internal virtual TextBox txtTotalLTCG
        {
            get { return _txtTotalLTCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCG = value;
            }
        }

        internal virtual Label Label126
        {
            get { return _Label126; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label126 = value;
            }
        }

        internal virtual Label Label77
        {
            get { return _Label77; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label77 = value;
            }
        }

        internal virtual TabPage TabPage16
        {
            get { return _TabPage16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage16 = value;
            }
        }

        /// <summary>
        /// Plain setter with no Change subscription, unlike sprBPSetOff, sprSchBP, sprDeduction35
        /// and sprSTCG. Edits in this grid raise no handler through this property.
        /// </summary>
        internal virtual FpSpread sprSetOffCY
        {
            get { return _sprSetOffCY; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY = value;
            }
        }

        internal virtual SheetView sprSetOffCY_Sheet1
        {
            get { return _sprSetOffCY_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY_Sheet1 = value;
            }
        }

        internal virtual Label Label108
        {
            get { return _Label108; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label108 = value;
            }
        }

        /// <summary>
        /// The setter moves the TextChanged subscription to txtTotalCG_TextChanged. Among the
        /// totals boxes in this group, only this one, txtTotalHousePropIncome and txtTotalSch10AA
        /// subscribe a handler.
        /// </summary>
        internal virtual TextBox txtTotalCG
        {
            get { return _txtTotalCG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old box is captured first so its TextChanged handler is removed before the
                // field points at the new box.
                var withEventsField_txtTotalCG = _txtTotalCG;
                if (withEventsField_txtTotalCG != null)
                {
                    withEventsField_txtTotalCG.TextChanged -= txtTotalCG_TextChanged;
                }
                _txtTotalCG = value;
                if (_txtTotalCG != null)
                {
                    _txtTotalCG.TextChanged += txtTotalCG_TextChanged;
                }
            }
        }

        internal virtual Label Label96
        {
            get { return _Label96; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        internal virtual Label Label79
        {
            get { return _Label79; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }

        /// <summary>
        /// The only tab page here whose setter wires an event: Click goes to TabPage7_Click. A
        /// Click on a TabPage fires for clicks on the page surface itself, not for clicks on the
        /// tab header.
        /// </summary>
        internal virtual TabPage TabPage7
        {
            get { return _TabPage7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The old page is captured before reassignment so its Click subscription is
                // removed from the right instance.
                var withEventsField_TabPage7 = _TabPage7;
                if (withEventsField_TabPage7 != null)
                {
                    withEventsField_TabPage7.Click -= TabPage7_Click;
                }
                _TabPage7 = value;
                if (_TabPage7 != null)
                {
                    _TabPage7.Click += TabPage7_Click;
                }
            }
        }

        internal virtual TabPage TabPage9
        {
            get { return _TabPage9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage9 = value;
            }
        }

        internal virtual Label Label68
        {
            get { return _Label68; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }

        internal virtual TabPage TabPage23
        {
            get { return _TabPage23; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage23 = value;
            }
        }

        /// <summary>
        /// Plain setter. None of the UD text boxes subscribes a handler here.
        /// </summary>
        internal virtual TextBox txtUD5
        {
            get { return _txtUD5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD5 = value;
            }
        }

        internal virtual TextBox txtUD6
        {
            get { return _txtUD6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD6 = value;
            }
        }

        internal virtual TextBox txtUD4
        {
            get { return _txtUD4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD4 = value;
            }
        }

        internal virtual TextBox txtUD3
        {
            get { return _txtUD3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD3 = value;
            }
        }

        internal virtual TextBox txtUD2
        {
            get { return _txtUD2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD2 = value;
            }
        }

        internal virtual TextBox txtUD1
        {
            get { return _txtUD1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD1 = value;
            }
        }

        /// <summary>
        /// The setter moves the TextChanged subscription to txtTotalSch10AA_TextChanged from the
        /// old box to the new one.
        /// </summary>
        internal virtual TextBox txtTotalSch10AA
        {
            get { return _txtTotalSch10AA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Capturing the old box before assignment is what lets the detach reach the
                // outgoing instance.
                var withEventsField_txtTotalSch10AA = _txtTotalSch10AA;
                if (withEventsField_txtTotalSch10AA != null)
                {
                    withEventsField_txtTotalSch10AA.TextChanged -= txtTotalSch10AA_TextChanged;
                }
                // Assignment happens between detach and attach. The field already holds value when
                // the null test below runs, so assigning null ends with no subscription.
                _txtTotalSch10AA = value;
                if (_txtTotalSch10AA != null)
                {
                    _txtTotalSch10AA.TextChanged += txtTotalSch10AA_TextChanged;
                }
            }
        }
    }
}
