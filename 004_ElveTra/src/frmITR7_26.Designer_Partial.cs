/*
 * Holds one section of the form's controls as private fields, each exposed through an internal
 * virtual property whose setter runs under the instance lock that MethodImplOptions.Synchronized
 * takes. Most setters only store the value. The setters for two text boxes and several FarPoint
 * spreads also move the form's handler methods from the control held before to the new one, so
 * events reach the form from whichever instance the property holds. Each of those setters reads
 * the old control, unsubscribes it, stores the new value, then subscribes it if it is not null.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Backing field for txtTaxPayableOnTotalIncome; assign it through the property so that the
        /// TextChanged subscription moves along with the instance.
        /// </summary>
        private TextBox _txtTaxPayableOnTotalIncome;

        /// <summary>
        /// Virtual so a derived form can override it; the setter keeps this form's TextChanged
        /// handler on the current text box and off the previous one.
        /// </summary>
        internal virtual TextBox txtTaxPayableOnTotalIncome
        {
            // Reads the field without taking the lock the setter takes; reference reads are
            // atomic, so a caller gets either the old control or the new one.
            get{ return _txtTaxPayableOnTotalIncome; }
            // Synchronized on an instance member locks this form object, so two setters on the
            // same form never interleave their detach, store and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on each call, yet -= still removes the earlier
                // subscription, because delegates compare equal when they target the same method
                // on the same object.
                EventHandler eventHandler = txtTaxPayableOnTotalIncome_TextChanged;
                // The local shadows the property name and captures the control held before this
                // assignment, which is the one that must be unsubscribed.
                TextBox txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
                // The field starts as null, so on the first assignment there is nothing to detach.
                if (txtTaxPayableOnTotalIncome != null)
                {
                    // Detaching must come before the field is overwritten, or the replaced box
                    // keeps raising TextChanged into this form; assigning box A and then box B
                    // leaves A with no handler from here and B with one.
                    txtTaxPayableOnTotalIncome.TextChanged -= eventHandler;
                }

                // Re-reading the field right after storing it makes the attach step work on
                // exactly what was stored.
                _txtTaxPayableOnTotalIncome = value;
                txtTaxPayableOnTotalIncome = _txtTaxPayableOnTotalIncome;
                // Assigning null stops here, with the old box detached and nothing attached;
                // assigning the same box again detaches and reattaches it, so its count of this
                // handler stays at one instead of two.
                if (txtTaxPayableOnTotalIncome != null)
                {
                    txtTaxPayableOnTotalIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Label properties like this one only store the reference; no events are wired, so
        /// replacing the label needs no cleanup.
        /// </summary>
        private Label _Label408;

        /// <summary>
        /// The setter still takes the form's lock, so it waits behind any rewiring setter that is
        /// running.
        /// </summary>
        internal virtual Label Label408
        {
            get{ return _Label408; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label408 = value; }
        }

        private Label _Label409;

        internal virtual Label Label409
        {
            get{ return _Label409; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label409 = value; }
        }

        /// <summary>
        /// Backing field for a spread grid whose property moves five handlers at once: Advance,
        /// Change, MouseDown, Enter and Leave.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprAmtAccumulatedDetail;

        internal virtual FarPoint.Win.Spread.FpSpread sprAmtAccumulatedDetail
        {
            get{ return _sprAmtAccumulatedDetail; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All five delegates are created first, so the same instances serve both the
                // detach block and the attach block.
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprAmtAccumulatedDetail_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprAmtAccumulatedDetail_Change;
                MouseEventHandler mouseEventHandler = sprAmtAccumulatedDetail_MouseDown;
                EventHandler eventHandler = sprAmtAccumulatedDetail_Enter;
                // Enter and Leave share the EventHandler type, so only the choice of local tells
                // them apart; swapping these locals would cross the two handlers without a compile
                // error.
                EventHandler eventHandler1 = sprAmtAccumulatedDetail_Leave;
                FarPoint.Win.Spread.FpSpread sprAmtAccumulatedDetail = _sprAmtAccumulatedDetail;
                // Each event attached below must also be removed here; adding an event to only one
                // block would either leave the old grid calling into the form or double the
                // handler when the same grid is reassigned.
                if (sprAmtAccumulatedDetail != null)
                {
                    sprAmtAccumulatedDetail.Advance -= advanceEventHandler;
                    sprAmtAccumulatedDetail.Change -= changeEventHandler;
                    sprAmtAccumulatedDetail.MouseDown -= mouseEventHandler;
                    sprAmtAccumulatedDetail.Enter -= eventHandler;
                    sprAmtAccumulatedDetail.Leave -= eventHandler1;
                }

                // From this point the field refers to the new grid, and its handlers are attached
                // only in the next block.
                _sprAmtAccumulatedDetail = value;
                sprAmtAccumulatedDetail = _sprAmtAccumulatedDetail;
                if (sprAmtAccumulatedDetail != null)
                {
                    // The order of the attach lines matches the detach lines; what matters is that
                    // every event appears in both blocks.
                    sprAmtAccumulatedDetail.Advance += advanceEventHandler;
                    sprAmtAccumulatedDetail.Change += changeEventHandler;
                    sprAmtAccumulatedDetail.MouseDown += mouseEventHandler;
                    sprAmtAccumulatedDetail.Enter += eventHandler;
                    sprAmtAccumulatedDetail.Leave += eventHandler1;
                }
            }
        }

        private Label _Label529;

        internal virtual Label Label529
        {
            get{ return _Label529; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label529 = value; }
        }

        private Label _Label537;

        internal virtual Label Label537
        {
            get{ return _Label537; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label537 = value; }
        }

        /// <summary>
        /// Backing field for txtHousePropIncome, which uses the same one-event pattern as the
        /// tax-payable box: only TextChanged is wired, to txtHousePropIncome_TextChanged.
        /// </summary>
        private TextBox _txtHousePropIncome;

        internal virtual TextBox txtHousePropIncome
        {
            get{ return _txtHousePropIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegate built fresh each time; equality by method and target lets the -= below
                // find the earlier subscription.
                EventHandler eventHandler = txtHousePropIncome_TextChanged;
                TextBox txtHousePropIncome = _txtHousePropIncome;
                if (txtHousePropIncome != null)
                {
                    // Removes the handler from the old box before the field is overwritten.
                    txtHousePropIncome.TextChanged -= eventHandler;
                }

                _txtHousePropIncome = value;
                txtHousePropIncome = _txtHousePropIncome;
                // Skipped when null is assigned, which is how the box is detached without a
                // replacement.
                if (txtHousePropIncome != null)
                {
                    txtHousePropIncome.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Tab page holder; the setter stores the page only, and nothing here ties the page to the
        /// controls placed on it.
        /// </summary>
        private TabPage _TabPage10;

        internal virtual TabPage TabPage10
        {
            get{ return _TabPage10; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _TabPage10 = value; }
        }
        private Label _Label518;

        internal virtual Label Label518
        {
            get{ return _Label518; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label518 = value; }
        }

        private Label _Label517;

        internal virtual Label Label517
        {
            get{ return _Label517; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label517 = value; }
        }

        /// <summary>
        /// Grid whose setter wires Advance, MouseDown, Enter and Leave but not Change, so cell
        /// edits in it send no Change call to the form through this property.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchLNamePY;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLNamePY
        {
            get{ return _sprSchLNamePY; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same four-event set as sprSchLAuthorName, sprSchLRelativesName and
                // sprSchLContribution, each bound to its own name-prefixed handlers.
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchLNamePY_Advance;
                MouseEventHandler mouseEventHandler = sprSchLNamePY_MouseDown;
                EventHandler eventHandler = sprSchLNamePY_Enter;
                EventHandler eventHandler1 = sprSchLNamePY_Leave;
                // Captures the previous grid; on the first assignment it is null and the detach
                // block is skipped.
                FarPoint.Win.Spread.FpSpread sprSchLNamePY = _sprSchLNamePY;
                if (sprSchLNamePY != null)
                {
                    sprSchLNamePY.Advance -= advanceEventHandler;
                    sprSchLNamePY.MouseDown -= mouseEventHandler;
                    sprSchLNamePY.Enter -= eventHandler;
                    sprSchLNamePY.Leave -= eventHandler1;
                }

                // Storing before attaching means a null value leaves the form with no
                // subscriptions on any grid from this property.
                _sprSchLNamePY = value;
                sprSchLNamePY = _sprSchLNamePY;
                if (sprSchLNamePY != null)
                {
                    sprSchLNamePY.Advance += advanceEventHandler;
                    sprSchLNamePY.MouseDown += mouseEventHandler;
                    sprSchLNamePY.Enter += eventHandler;
                    sprSchLNamePY.Leave += eventHandler1;
                }
            }
        }
        /// <summary>
        /// Sheet kept beside its grid; the setter stores it alone and does not check that it
        /// belongs to sprSchLNamePY.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchLNamePY_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchLNamePY_Sheet1
        {
            get{ return _sprSchLNamePY_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _sprSchLNamePY_Sheet1 = value; }
        }

        private Label _Label519;

        internal virtual Label Label519
        {
            get{ return _Label519; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label519 = value; }
        }

        /// <summary>
        /// Four-event wiring as for sprSchLNamePY, bound to the sprSchLAuthorName_ handler methods.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchLAuthorName;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLAuthorName
        {
            get{ return _sprSchLAuthorName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchLAuthorName_Advance;
                MouseEventHandler mouseEventHandler = sprSchLAuthorName_MouseDown;
                EventHandler eventHandler = sprSchLAuthorName_Enter;
                EventHandler eventHandler1 = sprSchLAuthorName_Leave;
                // Old grid taken from the field so that its four handlers can be removed before
                // replacement.
                FarPoint.Win.Spread.FpSpread sprSchLAuthorName = _sprSchLAuthorName;
                if (sprSchLAuthorName != null)
                {
                    // Each -= is a no-op if that handler was never attached, so reassigning after
                    // an external removal does not throw.
                    sprSchLAuthorName.Advance -= advanceEventHandler;
                    sprSchLAuthorName.MouseDown -= mouseEventHandler;
                    sprSchLAuthorName.Enter -= eventHandler;
                    sprSchLAuthorName.Leave -= eventHandler1;
                }

                _sprSchLAuthorName = value;
                sprSchLAuthorName = _sprSchLAuthorName;
                // Reassigning the same grid nets one subscription per event, because the detach
                // above has just removed the earlier one.
                if (sprSchLAuthorName != null)
                {
                    sprSchLAuthorName.Advance += advanceEventHandler;
                    sprSchLAuthorName.MouseDown += mouseEventHandler;
                    sprSchLAuthorName.Enter += eventHandler;
                    sprSchLAuthorName.Leave += eventHandler1;
                }
            }
        }
        /// <summary>
        /// Plain holder for the author-name sheet; changing it does not touch the grid's handlers.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchLAuthorName_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchLAuthorName_Sheet1
        {
            get{ return _sprSchLAuthorName_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _sprSchLAuthorName_Sheet1 = value; }
        }

        /// <summary>
        /// Grid with the same four-event pattern, bound to the sprSchLRelativesName_ handler
        /// methods.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchLRelativesName;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLRelativesName
        {
            get{ return _sprSchLRelativesName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchLRelativesName_Advance;
                MouseEventHandler mouseEventHandler = sprSchLRelativesName_MouseDown;
                EventHandler eventHandler = sprSchLRelativesName_Enter;
                EventHandler eventHandler1 = sprSchLRelativesName_Leave;
                // Previous grid captured before the field changes; it is null the first time
                // through.
                FarPoint.Win.Spread.FpSpread sprSchLRelativesName = _sprSchLRelativesName;
                if (sprSchLRelativesName != null)
                {
                    sprSchLRelativesName.Advance -= advanceEventHandler;
                    sprSchLRelativesName.MouseDown -= mouseEventHandler;
                    sprSchLRelativesName.Enter -= eventHandler;
                    sprSchLRelativesName.Leave -= eventHandler1;
                }

                // The new grid is stored before wiring, so the attach block below sees exactly
                // what was assigned.
                _sprSchLRelativesName = value;
                sprSchLRelativesName = _sprSchLRelativesName;
                if (sprSchLRelativesName != null)
                {
                    sprSchLRelativesName.Advance += advanceEventHandler;
                    sprSchLRelativesName.MouseDown += mouseEventHandler;
                    sprSchLRelativesName.Enter += eventHandler;
                    sprSchLRelativesName.Leave += eventHandler1;
                }
            }
        }
        /// <summary>
        /// Sheet holder; stored without validation against its grid.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchLRelativesName_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchLRelativesName_Sheet1
        {
            get{ return _sprSchLRelativesName_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _sprSchLRelativesName_Sheet1 = value; }
        }

        private Label _Label521;

        internal virtual Label Label521
        {
            get{ return _Label521; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label521 = value; }
        }

        /// <summary>
        /// Grid with the same four-event pattern, bound to the sprSchLContribution_ handler
        /// methods.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchLContribution;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLContribution
        {
            get{ return _sprSchLContribution; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchLContribution_Advance;
                MouseEventHandler mouseEventHandler = sprSchLContribution_MouseDown;
                EventHandler eventHandler = sprSchLContribution_Enter;
                EventHandler eventHandler1 = sprSchLContribution_Leave;
                FarPoint.Win.Spread.FpSpread sprSchLContribution = _sprSchLContribution;
                // Detach runs only for a non-null old grid, which keeps the first assignment from
                // failing.
                if (sprSchLContribution != null)
                {
                    sprSchLContribution.Advance -= advanceEventHandler;
                    sprSchLContribution.MouseDown -= mouseEventHandler;
                    sprSchLContribution.Enter -= eventHandler;
                    sprSchLContribution.Leave -= eventHandler1;
                }

                _sprSchLContribution = value;
                sprSchLContribution = _sprSchLContribution;
                // Attach runs only for a non-null new grid; null leaves the contribution handlers
                // attached nowhere.
                if (sprSchLContribution != null)
                {
                    sprSchLContribution.Advance += advanceEventHandler;
                    sprSchLContribution.MouseDown += mouseEventHandler;
                    sprSchLContribution.Enter += eventHandler;
                    sprSchLContribution.Leave += eventHandler1;
                }
            }
        }
        /// <summary>
        /// Sheet holder for the contribution grid.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchLContribution_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchLContribution_Sheet1
        {
            get{ return _sprSchLContribution_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _sprSchLContribution_Sheet1 = value; }
        }

        private Label _Label520;

        internal virtual Label Label520
        {
            get{ return _Label520; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label520 = value; }
        }

        /// <summary>
        /// Tab page holder with a plain setter.
        /// </summary>
        private TabPage _TabPage11;

        internal virtual TabPage TabPage11
        {
            get{ return _TabPage11; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _TabPage11 = value; }
        }
        private Label _Label522;

        internal virtual Label Label522
        {
            get{ return _Label522; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label522 = value; }
        }

        /// <summary>
        /// Unlike the grids around it, this one has a plain setter, so no handler methods are
        /// attached to it through this property.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchLA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchLA
        {
            get{ return _sprSchLA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _sprSchLA = value; }
        }
        /// <summary>
        /// Sheet holder for sprSchLA, stored without any event wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchLA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchLA_Sheet1
        {
            get{ return _sprSchLA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _sprSchLA_Sheet1 = value; }
        }

        private Label _Label523;

        internal virtual Label Label523
        {
            get{ return _Label523; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label523 = value; }
        }

        /// <summary>
        /// Only Change is wired here; Advance, MouseDown, Enter and Leave are not attached through
        /// this setter.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprSchET;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchET
        {
            get{ return _sprSchET; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Single delegate reused for both the detach and attach steps.
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSchET_Change;
                FarPoint.Win.Spread.FpSpread sprSchET = _sprSchET;
                // Null before the first assignment, in which case only the attach step runs.
                if (sprSchET != null)
                {
                    sprSchET.Change -= changeEventHandler;
                }

                // Storing between detach and attach means the old grid never keeps the handler
                // after a swap.
                _sprSchET = value;
                sprSchET = _sprSchET;
                if (sprSchET != null)
                {
                    // Skipped for null, so clearing the property removes Change without adding it
                    // anywhere.
                    sprSchET.Change += changeEventHandler;
                }
            }
        }
        /// <summary>
        /// Sheet holder for sprSchET; replacing it does not rewire the grid's Change handler.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSchET_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchET_Sheet1
        {
            get{ return _sprSchET_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _sprSchET_Sheet1 = value; }
        }

        private Label _Label524;

        internal virtual Label Label524
        {
            get{ return _Label524; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label524 = value; }
        }

        private Label _Label525;

        internal virtual Label Label525
        {
            get{ return _Label525; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label525 = value; }
        }

        private Label _Label526;

        internal virtual Label Label526
        {
            get{ return _Label526; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label526 = value; }
        }

        private Label _Label527;

        internal virtual Label Label527
        {
            get{ return _Label527; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label527 = value; }
        }

        private Label _Label528;

        internal virtual Label Label528
        {
            get{ return _Label528; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label528 = value; }
        }

        private Label _Label530;

        internal virtual Label Label530
        {
            get{ return _Label530; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label530 = value; }
        }

        private Label _Label531;

        internal virtual Label Label531
        {
            get{ return _Label531; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label531 = value; }
        }

        private Label _Label532;

        internal virtual Label Label532
        {
            get{ return _Label532; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label532 = value; }
        }

        private Label _Label533;

        internal virtual Label Label533
        {
            get{ return _Label533; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label533 = value; }
        }
        /// <summary>
        /// Plain setter: no Click handler is attached through this property.
        /// </summary>
        private Button _Button2;

        internal virtual Button Button2
        {
            get{ return _Button2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Button2 = value; }
        }

        private Label _Label534;

        internal virtual Label Label534
        {
            get{ return _Label534; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label534 = value; }
        }

        /// <summary>
        /// Grid stored with a plain setter; it is paired by name with SheetView3, but nothing here
        /// links the two.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _FpSpread3;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread3
        {
            get{ return _FpSpread3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _FpSpread3 = value; }
        }
        /// <summary>
        /// Sheet holder with a plain setter.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _SheetView3;

        internal virtual FarPoint.Win.Spread.SheetView SheetView3
        {
            get{ return _SheetView3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _SheetView3 = value; }
        }

        /// <summary>
        /// Group box holder; only the reference is stored.
        /// </summary>
        private GroupBox _GroupBox3;

        internal virtual GroupBox GroupBox3
        {
            get{ return _GroupBox3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _GroupBox3 = value; }
        }

        /// <summary>
        /// Grid stored with a plain setter and paired by name with SheetView4.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _FpSpread4;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread4
        {
            get{ return _FpSpread4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _FpSpread4 = value; }
        }
        /// <summary>
        /// Sheet holder with a plain setter.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _SheetView4;

        internal virtual FarPoint.Win.Spread.SheetView SheetView4
        {
            get{ return _SheetView4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _SheetView4 = value; }
        }
        /// <summary>
        /// Tab page holder with a plain setter.
        /// </summary>
        private TabPage _TabPage9;

        internal virtual TabPage TabPage9
        {
            get{ return _TabPage9; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _TabPage9 = value; }
        }
        private Label _Label68;

        internal virtual Label Label68
        {
            get{ return _Label68; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label68 = value; }
        }

        /// <summary>
        /// Plain setter: no selection handler is attached through this property.
        /// </summary>
        private ComboBox _ComboBox6;

        internal virtual ComboBox ComboBox6
        {
            get{ return _ComboBox6; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _ComboBox6 = value; }
        }

        private Label _Label76;

        internal virtual Label Label76
        {
            get{ return _Label76; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label76 = value; }
        }

        /// <summary>
        /// Same plain pattern as ComboBox6; only the reference is stored.
        /// </summary>
        private ComboBox _ComboBox7;

        internal virtual ComboBox ComboBox7
        {
            get{ return _ComboBox7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _ComboBox7 = value; }
        }

        private Label _Label77;

        internal virtual Label Label77
        {
            get{ return _Label77; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label77 = value; }
        }

        private Label _Label78;

        internal virtual Label Label78
        {
            get{ return _Label78; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label78 = value; }
        }

        /// <summary>
        /// The remaining label properties all follow the store-only pattern, each setter taking the
        /// form's lock and nothing else.
        /// </summary>
        private Label _Label432;

        internal virtual Label Label432
        {
            get{ return _Label432; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label432 = value; }
        }

        private Label _Label433;

        internal virtual Label Label433
        {
            get{ return _Label433; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label433 = value; }
        }

        private Label _Label434;

        internal virtual Label Label434
        {
            get{ return _Label434; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label434 = value; }
        }

        private Label _Label435;

        internal virtual Label Label435
        {
            get{ return _Label435; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label435 = value; }
        }

        private Label _Label436;

        internal virtual Label Label436
        {
            get{ return _Label436; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label436 = value; }
        }

        private Label _Label437;

        internal virtual Label Label437
        {
            get{ return _Label437; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label437 = value; }
        }

        private Label _Label438;

        internal virtual Label Label438
        {
            get{ return _Label438; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label438 = value; }
        }

        /// <summary>
        /// Last of these plain label properties; like the others, it can be reassigned at any time
        /// without detaching anything.
        /// </summary>
        private Label _Label439;

        internal virtual Label Label439
        {
            get{ return _Label439; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set{ _Label439 = value; }
        }
    }
}
