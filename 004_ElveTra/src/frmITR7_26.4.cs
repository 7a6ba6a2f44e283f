/*
 * Holds part of a Windows Forms dialog's control references: backing fields for labels, text boxes
 * and a FarPoint spreadsheet, each exposed through an internal virtual property. Properties for
 * labels and plain boxes simply store and return the control. For text boxes and the spreadsheet,
 * the setter unhooks the form's handler from whichever control is currently stored, stores the new
 * control, and then hooks the same handler onto it, so events follow whichever instance is
 * assigned. Several text boxes share one TextChanged handler, so a change in any box of a group
 * runs the same method. Setters lock on the form instance, while getters take no lock.
 */
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Backing store for the sheet property below. Its setter wires no events, so assigning a
        /// sheet only replaces the reference.
        /// </summary>
        private SheetView _sprOSAccruDtls_Sheet1;

        /// <summary>
        /// Label fields such as this one have plain properties: nothing subscribes to their events,
        /// so swapping the reference has no side effects.
        /// </summary>
        private Label _Label703;

        /// <summary>
        /// Write these text box fields only through their properties, because the property setter
        /// is what attaches the TextChanged handler, and assigning the field directly leaves the
        /// box unwired.
        /// </summary>
        private TextBox _txtOSDed59RaceHor;

        private TextBox _txtOSDed58RaceHor;

        private Label _Label715;

        private Label _Label717;

        /// <summary>
        /// Paired with the field below. Both are routed through their properties to
        /// txtOtherGrossIncome_TextChanged, which txtTotalSec57 also uses.
        /// </summary>
        private TextBox _txtOSDed59;

        private TextBox _txtOSDed58;

        private Label _Label723;

        private Label _Label724;

        /// <summary>
        /// Unlike most text boxes here, this one gets no handler from its setter, so editing it
        /// triggers nothing through these properties.
        /// </summary>
        private TextBox _txtOtherSourceIncome;

        /// <summary>
        /// The balance box and txtOtherIncomeOthSource share txtOtherIncomeOthSource_TextChanged.
        /// </summary>
        private TextBox _txtBalanceRaceHorseIncome;

        private TextBox _txtDeductionSec57RaceHorse;

        private TextBox _txtReceiptRaceHorse;

        private TextBox _txtOtherIncomeOthSource;

        private Label _Label725;

        private Label _Label726;

        private Label _Label727;

        private Label _Label728;

        private Label _Label729;

        private Label _Label730;

        /// <summary>
        /// Shares txtIncomeFrmOthSrc_TextChanged with txtOSTotSI.
        /// </summary>
        private TextBox _txtIncomeFrmOthSrc;

        private TextBox _txtTotalSec57;

        /// <summary>
        /// Depreciation and expenses boxes both report changes to txtExpensesSec57_TextChanged.
        /// </summary>
        private TextBox _txtDepreciationSec57;

        private TextBox _txtExpensesSec57;

        private Label _Label731;

        private Label _Label732;

        private Label _Label733;

        private Label _Label734;

        /// <summary>
        /// First of five boxes whose setters subscribe txtWinningFromLotteries_TextChanged: this
        /// one, txtOS_SI_PassIncome, txtOSTot115BBE, txtIncChrgAtSpecialRate and
        /// txtWinningFromLotteries.
        /// </summary>
        private TextBox _txtDTAA;

        private Label _Label556;

        private Label _Label557;

        private TextBox _txtOS_SI_PassIncome;

        /// <summary>
        /// One of six boxes routed to txtOS68_TextChanged: txtOS68, txtOS69, txtOS69A, txtOS69B,
        /// txtOS69C and txtOS69D.
        /// </summary>
        private TextBox _txtOS69D;

        private TextBox _txtOSTotSI;

        private TextBox _txtOS68;

        private TextBox _txtOS69;

        private TextBox _txtOS69A;

        private TextBox _txtOS69B;

        private TextBox _txtOS69C;

        private TextBox _txtOSTot115BBE;

        private Label _Label558;

        /// <summary>
        /// The only control here whose setter wires more than one event: Change, Advance and
        /// MouseDown.
        /// </summary>
        private FpSpread _sprOSSI;

        private SheetView _sprOSSI_Sheet1;

        /// <summary>
        /// The labels from here down to Label695 use plain store-and-return properties.
        /// </summary>
        private Label _Label682;

        private Label _Label683;

        private Label _Label684;

        private Label _Label685;

        private Label _Label692;

        private Label _Label693;

        private Label _Label694;

        private Label _Label695;

        /// <summary>
        /// The last two fields are both wired to txtWinningFromLotteries_TextChanged.
        /// </summary>
        private TextBox _txtIncChrgAtSpecialRate;

        private TextBox _txtWinningFromLotteries;

        /// <summary>
        /// The Synchronized option on an instance setter locks on this form object for the length
        /// of the assignment. The getter has no such attribute, so a read is not blocked by a write
        /// in progress.
        /// </summary>
        internal virtual SheetView sprOSAccruDtls_Sheet1
        {
            [CompilerGenerated]
            get
            {
                return this._sprOSAccruDtls_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._sprOSAccruDtls_Sheet1 = value;
            }
        }

        /// <summary>
        /// The same plain pattern is used for every Label property here: no events are wired, and
        /// the field can hold null.
        /// </summary>
        internal virtual Label Label703
        {
            [CompilerGenerated]
            get
            {
                return this._Label703;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label703 = value;
            }
        }

        /// <summary>
        /// Wired to txtReceiptRaceHorse_TextChanged, as are txtOSDed58RaceHor,
        /// txtDeductionSec57RaceHorse and txtReceiptRaceHorse. A text change in any of the four
        /// runs that one method.
        /// </summary>
        internal virtual TextBox txtOSDed59RaceHor
        {
            [CompilerGenerated]
            get
            {
                return this._txtOSDed59RaceHor;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // A fresh delegate is built on each call. Removing it still works, because
                // delegates bound to the same method and target compare equal, so the -= matches
                // the handler added by an earlier set.
                EventHandler value2 = this.txtReceiptRaceHorse_TextChanged;
                // The old control is read before the field is overwritten, because only this
                // reference lets the handler be detached. Without this step, a replaced box would
                // keep firing the handler.
                TextBox txtOSDed59RaceHor = this._txtOSDed59RaceHor;
                if (txtOSDed59RaceHor != null)
                {
                    // Example: when box A is stored and box B is assigned, the handler is removed
                    // from A here and added to B below. If A is assigned again while already
                    // stored, it is removed and then re-added, so A ends with one subscription
                    // rather than two.
                    txtOSDed59RaceHor.TextChanged -= value2;
                }
                // The new value is stored before it is hooked, so by the time the handler can
                // fire, the property already returns the new box.
                this._txtOSDed59RaceHor = value;
                txtOSDed59RaceHor = this._txtOSDed59RaceHor;
                // Null is accepted: the old box is detached, nothing is attached, and the property
                // then returns null.
                if (txtOSDed59RaceHor != null)
                {
                    // TextChanged is raised for programmatic Text assignments as well as typing,
                    // so code that fills this box also runs the handler.
                    txtOSDed59RaceHor.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Second race-horse deduction box. It follows the same detach, store and attach order,
        /// with txtReceiptRaceHorse_TextChanged as the shared handler.
        /// </summary>
        internal virtual TextBox txtOSDed58RaceHor
        {
            [CompilerGenerated]
            get
            {
                return this._txtOSDed58RaceHor;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // The handler is the one named after the receipt box, not one named after this
                // box, so the method runs for changes in all four race-horse inputs.
                EventHandler value2 = this.txtReceiptRaceHorse_TextChanged;
                TextBox txtOSDed58RaceHor = this._txtOSDed58RaceHor;
                if (txtOSDed58RaceHor != null)
                {
                    txtOSDed58RaceHor.TextChanged -= value2;
                }
                // The field changes only between the unsubscribe and the subscribe, so at no point
                // is the handler attached to two boxes through this property.
                this._txtOSDed58RaceHor = value;
                txtOSDed58RaceHor = this._txtOSDed58RaceHor;
                if (txtOSDed58RaceHor != null)
                {
                    txtOSDed58RaceHor.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label715
        {
            [CompilerGenerated]
            get
            {
                return this._Label715;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label715 = value;
            }
        }

        internal virtual Label Label717
        {
            [CompilerGenerated]
            get
            {
                return this._Label717;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label717 = value;
            }
        }

        /// <summary>
        /// Routes changes in this box to txtOtherGrossIncome_TextChanged. The local is named
        /// txtOSDed but refers to this field.
        /// </summary>
        internal virtual TextBox txtOSDed59
        {
            [CompilerGenerated]
            get
            {
                return this._txtOSDed59;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOtherGrossIncome_TextChanged;
                // The old box is captured first so the handler can be removed before the field
                // points elsewhere.
                TextBox txtOSDed = this._txtOSDed59;
                if (txtOSDed != null)
                {
                    txtOSDed.TextChanged -= value2;
                }
                // A null value leaves the property empty, and from then on changes no longer reach
                // txtOtherGrossIncome_TextChanged through this box.
                this._txtOSDed59 = value;
                txtOSDed = this._txtOSDed59;
                if (txtOSDed != null)
                {
                    txtOSDed.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Mirrors txtOSDed59: the same handler, the same order of detach, store and attach.
        /// </summary>
        internal virtual TextBox txtOSDed58
        {
            [CompilerGenerated]
            get
            {
                return this._txtOSDed58;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOtherGrossIncome_TextChanged;
                // Skipping the removal on reassignment would leave the previous box raising
                // txtOtherGrossIncome_TextChanged alongside the new one.
                TextBox txtOSDed = this._txtOSDed58;
                if (txtOSDed != null)
                {
                    txtOSDed.TextChanged -= value2;
                }
                this._txtOSDed58 = value;
                txtOSDed = this._txtOSDed58;
                if (txtOSDed != null)
                {
                    txtOSDed.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label723
        {
            [CompilerGenerated]
            get
            {
                return this._Label723;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label723 = value;
            }
        }

        internal virtual Label Label724
        {
            [CompilerGenerated]
            get
            {
                return this._Label724;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label724 = value;
            }
        }

        /// <summary>
        /// This setter stores the box and nothing else. Unlike the other text boxes here, it
        /// attaches no handler.
        /// </summary>
        internal virtual TextBox txtOtherSourceIncome
        {
            [CompilerGenerated]
            get
            {
                return this._txtOtherSourceIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._txtOtherSourceIncome = value;
            }
        }

        /// <summary>
        /// Changes in this balance box run txtOtherIncomeOthSource_TextChanged, the same method
        /// used by txtOtherIncomeOthSource.
        /// </summary>
        internal virtual TextBox txtBalanceRaceHorseIncome
        {
            [CompilerGenerated]
            get
            {
                return this._txtBalanceRaceHorseIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // Because two boxes share this delegate target, detaching here affects only this
                // box's subscription and leaves the other box's subscription in place.
                EventHandler value2 = this.txtOtherIncomeOthSource_TextChanged;
                TextBox txtBalanceRaceHorseIncome = this._txtBalanceRaceHorseIncome;
                if (txtBalanceRaceHorseIncome != null)
                {
                    txtBalanceRaceHorseIncome.TextChanged -= value2;
                }
                this._txtBalanceRaceHorseIncome = value;
                txtBalanceRaceHorseIncome = this._txtBalanceRaceHorseIncome;
                // Re-subscription happens only for a non-null value. Assigning null permanently
                // disconnects the box until a new one is set.
                if (txtBalanceRaceHorseIncome != null)
                {
                    txtBalanceRaceHorseIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The deduction box joins the race-horse group wired to txtReceiptRaceHorse_TextChanged.
        /// </summary>
        internal virtual TextBox txtDeductionSec57RaceHorse
        {
            [CompilerGenerated]
            get
            {
                return this._txtDeductionSec57RaceHorse;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtReceiptRaceHorse_TextChanged;
                // Captured before assignment so the right instance is unhooked. The local shadows
                // the property name but holds the old control at this point.
                TextBox txtDeductionSec57RaceHorse = this._txtDeductionSec57RaceHorse;
                if (txtDeductionSec57RaceHorse != null)
                {
                    txtDeductionSec57RaceHorse.TextChanged -= value2;
                }
                this._txtDeductionSec57RaceHorse = value;
                // After the field is replaced, the local is reloaded so the subscription below
                // targets the new control, not the old one.
                txtDeductionSec57RaceHorse = this._txtDeductionSec57RaceHorse;
                if (txtDeductionSec57RaceHorse != null)
                {
                    txtDeductionSec57RaceHorse.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Owner of the handler name used by the race-horse group. Its own setter follows the same
        /// swap pattern as the others in that group.
        /// </summary>
        internal virtual TextBox txtReceiptRaceHorse
        {
            [CompilerGenerated]
            get
            {
                return this._txtReceiptRaceHorse;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtReceiptRaceHorse_TextChanged;
                TextBox txtReceiptRaceHorse = this._txtReceiptRaceHorse;
                if (txtReceiptRaceHorse != null)
                {
                    // Unsubscribing a handler that is not attached is harmless for a .NET event,
                    // so the first assignment, when the old box is null or was never hooked, does
                    // not fail.
                    txtReceiptRaceHorse.TextChanged -= value2;
                }
                this._txtReceiptRaceHorse = value;
                txtReceiptRaceHorse = this._txtReceiptRaceHorse;
                if (txtReceiptRaceHorse != null)
                {
                    txtReceiptRaceHorse.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Uses txtOtherIncomeOthSource_TextChanged, the handler also attached to
        /// txtBalanceRaceHorseIncome.
        /// </summary>
        internal virtual TextBox txtOtherIncomeOthSource
        {
            [CompilerGenerated]
            get
            {
                return this._txtOtherIncomeOthSource;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOtherIncomeOthSource_TextChanged;
                TextBox txtOtherIncomeOthSource = this._txtOtherIncomeOthSource;
                if (txtOtherIncomeOthSource != null)
                {
                    txtOtherIncomeOthSource.TextChanged -= value2;
                }
                // Store after detach and before attach. Reordering these steps could hook the old
                // box twice or leave the new one unhooked.
                this._txtOtherIncomeOthSource = value;
                txtOtherIncomeOthSource = this._txtOtherIncomeOthSource;
                if (txtOtherIncomeOthSource != null)
                {
                    txtOtherIncomeOthSource.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label725
        {
            [CompilerGenerated]
            get
            {
                return this._Label725;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label725 = value;
            }
        }

        internal virtual Label Label726
        {
            [CompilerGenerated]
            get
            {
                return this._Label726;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label726 = value;
            }
        }

        internal virtual Label Label727
        {
            [CompilerGenerated]
            get
            {
                return this._Label727;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label727 = value;
            }
        }

        internal virtual Label Label728
        {
            [CompilerGenerated]
            get
            {
                return this._Label728;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label728 = value;
            }
        }

        internal virtual Label Label729
        {
            [CompilerGenerated]
            get
            {
                return this._Label729;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label729 = value;
            }
        }

        internal virtual Label Label730
        {
            [CompilerGenerated]
            get
            {
                return this._Label730;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label730 = value;
            }
        }

        /// <summary>
        /// Subscribes txtIncomeFrmOthSrc_TextChanged. The same handler is also set by the
        /// txtOSTotSI property.
        /// </summary>
        internal virtual TextBox txtIncomeFrmOthSrc
        {
            [CompilerGenerated]
            get
            {
                return this._txtIncomeFrmOthSrc;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // The delegate is rebuilt here but compares equal to the one added earlier, so the
                // removal below finds it.
                EventHandler value2 = this.txtIncomeFrmOthSrc_TextChanged;
                TextBox txtIncomeFrmOthSrc = this._txtIncomeFrmOthSrc;
                if (txtIncomeFrmOthSrc != null)
                {
                    txtIncomeFrmOthSrc.TextChanged -= value2;
                }
                this._txtIncomeFrmOthSrc = value;
                txtIncomeFrmOthSrc = this._txtIncomeFrmOthSrc;
                // Only a non-null control is hooked. Null clears the property without error.
                if (txtIncomeFrmOthSrc != null)
                {
                    txtIncomeFrmOthSrc.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The total box is wired to txtOtherGrossIncome_TextChanged, the handler also used by the
        /// two OSDed boxes, not to txtExpensesSec57_TextChanged.
        /// </summary>
        internal virtual TextBox txtTotalSec57
        {
            [CompilerGenerated]
            get
            {
                return this._txtTotalSec57;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOtherGrossIncome_TextChanged;
                // Captured before the field changes so the old total box stops reporting its
                // changes.
                TextBox txtTotalSec = this._txtTotalSec57;
                if (txtTotalSec != null)
                {
                    txtTotalSec.TextChanged -= value2;
                }
                this._txtTotalSec57 = value;
                txtTotalSec = this._txtTotalSec57;
                if (txtTotalSec != null)
                {
                    txtTotalSec.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Depreciation shares txtExpensesSec57_TextChanged with the expenses box below.
        /// </summary>
        internal virtual TextBox txtDepreciationSec57
        {
            [CompilerGenerated]
            get
            {
                return this._txtDepreciationSec57;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // A change in either the depreciation box or the expenses box runs this one
                // method.
                EventHandler value2 = this.txtExpensesSec57_TextChanged;
                TextBox txtDepreciationSec = this._txtDepreciationSec57;
                if (txtDepreciationSec != null)
                {
                    txtDepreciationSec.TextChanged -= value2;
                }
                this._txtDepreciationSec57 = value;
                txtDepreciationSec = this._txtDepreciationSec57;
                if (txtDepreciationSec != null)
                {
                    txtDepreciationSec.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Owner of the handler name used by the depreciation box. It follows the same detach,
        /// store and attach steps.
        /// </summary>
        internal virtual TextBox txtExpensesSec57
        {
            [CompilerGenerated]
            get
            {
                return this._txtExpensesSec57;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtExpensesSec57_TextChanged;
                TextBox txtExpensesSec = this._txtExpensesSec57;
                if (txtExpensesSec != null)
                {
                    txtExpensesSec.TextChanged -= value2;
                }
                // When the same box is reassigned, the handler is removed above and added again
                // below, so the box keeps a single subscription.
                this._txtExpensesSec57 = value;
                txtExpensesSec = this._txtExpensesSec57;
                if (txtExpensesSec != null)
                {
                    txtExpensesSec.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label731
        {
            [CompilerGenerated]
            get
            {
                return this._Label731;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label731 = value;
            }
        }

        internal virtual Label Label732
        {
            [CompilerGenerated]
            get
            {
                return this._Label732;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label732 = value;
            }
        }

        internal virtual Label Label733
        {
            [CompilerGenerated]
            get
            {
                return this._Label733;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label733 = value;
            }
        }

        internal virtual Label Label734
        {
            [CompilerGenerated]
            get
            {
                return this._Label734;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label734 = value;
            }
        }

        /// <summary>
        /// Though named differently, this box reports changes to
        /// txtWinningFromLotteries_TextChanged, along with four other boxes.
        /// </summary>
        internal virtual TextBox txtDTAA
        {
            [CompilerGenerated]
            get
            {
                return this._txtDTAA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // The shared delegate target means every box in this group feeds one method. The
                // method cannot tell from this wiring alone which box changed, except through its
                // sender argument.
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtDTAA = this._txtDTAA;
                if (txtDTAA != null)
                {
                    txtDTAA.TextChanged -= value2;
                }
                this._txtDTAA = value;
                txtDTAA = this._txtDTAA;
                if (txtDTAA != null)
                {
                    txtDTAA.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label556
        {
            [CompilerGenerated]
            get
            {
                return this._Label556;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label556 = value;
            }
        }

        internal virtual Label Label557
        {
            [CompilerGenerated]
            get
            {
                return this._Label557;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label557 = value;
            }
        }

        /// <summary>
        /// Another member of the txtWinningFromLotteries_TextChanged group.
        /// </summary>
        internal virtual TextBox txtOS_SI_PassIncome
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS_SI_PassIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
                if (txtOS_SI_PassIncome != null)
                {
                    txtOS_SI_PassIncome.TextChanged -= value2;
                }
                // If the previous box was null, the removal above was skipped and only the
                // subscription below runs.
                this._txtOS_SI_PassIncome = value;
                txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
                if (txtOS_SI_PassIncome != null)
                {
                    txtOS_SI_PassIncome.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Part of the six-box group sending TextChanged to txtOS68_TextChanged.
        /// </summary>
        internal virtual TextBox txtOS69D
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS69D = this._txtOS69D;
                if (txtOS69D != null)
                {
                    txtOS69D.TextChanged -= value2;
                }
                this._txtOS69D = value;
                txtOS69D = this._txtOS69D;
                if (txtOS69D != null)
                {
                    txtOS69D.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Wired to txtIncomeFrmOthSrc_TextChanged, so a change in this total box reaches the same
        /// method as txtIncomeFrmOthSrc.
        /// </summary>
        internal virtual TextBox txtOSTotSI
        {
            [CompilerGenerated]
            get
            {
                return this._txtOSTotSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // This handler differs from the txtOS68 group's handler, even though the box name
                // resembles those boxes.
                EventHandler value2 = this.txtIncomeFrmOthSrc_TextChanged;
                TextBox txtOSTotSI = this._txtOSTotSI;
                if (txtOSTotSI != null)
                {
                    txtOSTotSI.TextChanged -= value2;
                }
                this._txtOSTotSI = value;
                txtOSTotSI = this._txtOSTotSI;
                if (txtOSTotSI != null)
                {
                    txtOSTotSI.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Owner of the handler name shared by txtOS69, txtOS69A, txtOS69B, txtOS69C and txtOS69D.
        /// </summary>
        internal virtual TextBox txtOS68
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS68;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                // The local name txtOS holds the old box here and the new box after the field is
                // replaced.
                TextBox txtOS = this._txtOS68;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                }
                this._txtOS68 = value;
                txtOS = this._txtOS68;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Same handler as txtOS68. Replacing this box moves the subscription from the old instance
        /// to the new one.
        /// </summary>
        internal virtual TextBox txtOS69
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS = this._txtOS69;
                if (txtOS != null)
                {
                    txtOS.TextChanged -= value2;
                }
                this._txtOS69 = value;
                txtOS = this._txtOS69;
                if (txtOS != null)
                {
                    txtOS.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The OS69A box is wired to txtOS68_TextChanged with the same detach, store and attach
        /// order.
        /// </summary>
        internal virtual TextBox txtOS69A
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS69A = this._txtOS69A;
                if (txtOS69A != null)
                {
                    txtOS69A.TextChanged -= value2;
                }
                this._txtOS69A = value;
                txtOS69A = this._txtOS69A;
                if (txtOS69A != null)
                {
                    txtOS69A.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The OS69B box likewise reports to txtOS68_TextChanged.
        /// </summary>
        internal virtual TextBox txtOS69B
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS69B = this._txtOS69B;
                if (txtOS69B != null)
                {
                    txtOS69B.TextChanged -= value2;
                }
                this._txtOS69B = value;
                txtOS69B = this._txtOS69B;
                if (txtOS69B != null)
                {
                    txtOS69B.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// The OS69C box completes the txtOS68_TextChanged group with txtOS69D above.
        /// </summary>
        internal virtual TextBox txtOS69C
        {
            [CompilerGenerated]
            get
            {
                return this._txtOS69C;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtOS68_TextChanged;
                TextBox txtOS69C = this._txtOS69C;
                if (txtOS69C != null)
                {
                    txtOS69C.TextChanged -= value2;
                }
                this._txtOS69C = value;
                txtOS69C = this._txtOS69C;
                if (txtOS69C != null)
                {
                    txtOS69C.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Wired to txtWinningFromLotteries_TextChanged, not to any handler named after this box.
        /// </summary>
        internal virtual TextBox txtOSTot115BBE
        {
            [CompilerGenerated]
            get
            {
                return this._txtOSTot115BBE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtOSTot115BBE = this._txtOSTot115BBE;
                if (txtOSTot115BBE != null)
                {
                    txtOSTot115BBE.TextChanged -= value2;
                }
                this._txtOSTot115BBE = value;
                txtOSTot115BBE = this._txtOSTot115BBE;
                if (txtOSTot115BBE != null)
                {
                    txtOSTot115BBE.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label558
        {
            [CompilerGenerated]
            get
            {
                return this._Label558;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label558 = value;
            }
        }

        /// <summary>
        /// The spreadsheet setter swaps three subscriptions at once. Each event removed from the
        /// old control is re-added to the new one, so the two lists must stay in step when an event
        /// is added or dropped.
        /// </summary>
        internal virtual FpSpread sprOSSI
        {
            [CompilerGenerated]
            get
            {
                return this._sprOSSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // Change and Advance use FarPoint delegate types, while MouseDown uses the Windows
                // Forms MouseEventHandler. Each delegate must match its event's type.
                ChangeEventHandler value2 = this.sprOSSI_Change;
                AdvanceEventHandler value3 = this.sprOSSI_Advance;
                MouseEventHandler value4 = this.sprOSSI_MouseDown;
                // The old spreadsheet is captured once, and all three handlers are removed from it
                // before the field is replaced.
                FpSpread sprOSSI = this._sprOSSI;
                if (sprOSSI != null)
                {
                    sprOSSI.Change -= value2;
                    sprOSSI.Advance -= value3;
                    sprOSSI.MouseDown -= value4;
                }
                // Between these blocks the field already holds the new spreadsheet, and none of
                // its three handlers is attached yet.
                this._sprOSSI = value;
                sprOSSI = this._sprOSSI;
                // A null value leaves all three events unhooked. A non-null value receives all
                // three together.
                if (sprOSSI != null)
                {
                    sprOSSI.Change += value2;
                    sprOSSI.Advance += value3;
                    sprOSSI.MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// This sheet property does no wiring, and nothing in this setter ties the sheet to
        /// sprOSSI. Assigning it only swaps the reference.
        /// </summary>
        internal virtual SheetView sprOSSI_Sheet1
        {
            [CompilerGenerated]
            get
            {
                return this._sprOSSI_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._sprOSSI_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain label property: only the reference changes, and the value may be null.
        /// </summary>
        internal virtual Label Label682
        {
            [CompilerGenerated]
            get
            {
                return this._Label682;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label682 = value;
            }
        }

        internal virtual Label Label683
        {
            [CompilerGenerated]
            get
            {
                return this._Label683;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label683 = value;
            }
        }

        internal virtual Label Label684
        {
            [CompilerGenerated]
            get
            {
                return this._Label684;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label684 = value;
            }
        }

        internal virtual Label Label685
        {
            [CompilerGenerated]
            get
            {
                return this._Label685;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label685 = value;
            }
        }

        internal virtual Label Label692
        {
            [CompilerGenerated]
            get
            {
                return this._Label692;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label692 = value;
            }
        }

        internal virtual Label Label693
        {
            [CompilerGenerated]
            get
            {
                return this._Label693;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label693 = value;
            }
        }

        internal virtual Label Label694
        {
            [CompilerGenerated]
            get
            {
                return this._Label694;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label694 = value;
            }
        }

        internal virtual Label Label695
        {
            [CompilerGenerated]
            get
            {
                return this._Label695;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                this._Label695 = value;
            }
        }

        /// <summary>
        /// Another box routed to txtWinningFromLotteries_TextChanged. Any text change here,
        /// including one made by code, runs that method.
        /// </summary>
        internal virtual TextBox txtIncChrgAtSpecialRate
        {
            [CompilerGenerated]
            get
            {
                return this._txtIncChrgAtSpecialRate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                // Building the delegate before reading the field keeps the detach and attach steps
                // symmetric. Both use an equal delegate.
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtIncChrgAtSpecialRate = this._txtIncChrgAtSpecialRate;
                if (txtIncChrgAtSpecialRate != null)
                {
                    txtIncChrgAtSpecialRate.TextChanged -= value2;
                }
                this._txtIncChrgAtSpecialRate = value;
                txtIncChrgAtSpecialRate = this._txtIncChrgAtSpecialRate;
                if (txtIncChrgAtSpecialRate != null)
                {
                    txtIncChrgAtSpecialRate.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Owner of the handler name shared with txtDTAA, txtOS_SI_PassIncome, txtOSTot115BBE and
        /// txtIncChrgAtSpecialRate.
        /// </summary>
        internal virtual TextBox txtWinningFromLotteries
        {
            [CompilerGenerated]
            get
            {
                return this._txtWinningFromLotteries;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            [CompilerGenerated]
            set
            {
                EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
                TextBox txtWinningFromLotteries = this._txtWinningFromLotteries;
                if (txtWinningFromLotteries != null)
                {
                    // Removing first guarantees a reassigned box is not subscribed twice, which
                    // would run the handler twice per change.
                    txtWinningFromLotteries.TextChanged -= value2;
                }
                this._txtWinningFromLotteries = value;
                txtWinningFromLotteries = this._txtWinningFromLotteries;
                if (txtWinningFromLotteries != null)
                {
                    // After this step the new box raises txtWinningFromLotteries_TextChanged, and
                    // the old one, if any, no longer does.
                    txtWinningFromLotteries.TextChanged += value2;
                }
            }
        }
    }
}
