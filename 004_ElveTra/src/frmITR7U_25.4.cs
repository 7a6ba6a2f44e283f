/*
 * Holds the form's references to its spreadsheet grids, their sheets, text boxes, labels, a panel
 * and a button, each behind a property whose setter keeps event subscriptions tied to whichever
 * control is currently assigned. Setters that wire events first unhook the handler from the
 * control being replaced, then store the new value, then hook the same handler onto it. The
 * handler methods in the rest of the class therefore only receive events from the controls these
 * properties hold now. Four text boxes share one TextChanged handler, so editing any of them runs
 * the same code. Every setter is Synchronized; getters just return the field.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;


using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

using Newtonsoft.Json.Linq;



namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {
        /// <summary>
        /// Backing field for the long-term gains grid; only the setter below writes it, so the
        /// Change and ButtonClicked subscriptions always follow whatever grid is stored here.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprLTCG;

        /// <summary>
        /// The getter returns the field without taking the lock the setter uses, and returns null
        /// until a grid has been assigned.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
        {
            get
            {
                return _sprLTCG;
            }

            // Synchronized on an instance accessor locks the form instance while the setter runs,
            // so two assignments cannot interleave their detach and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A delegate built from the same method group on the same instance compares equal
                // to one built earlier, which is what lets the -= below remove the subscription an
                // earlier assignment added.
                FarPoint.Win.Spread.ChangeEventHandler staticEvent = sprLTCG_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler event2 = sprLTCG_ButtonClicked;
                // The outgoing grid is captured before the field is overwritten; on the first
                // assignment the field is still null and the detach is skipped.
                FarPoint.Win.Spread.FpSpread sprLTCGTemp = _sprLTCG;
                if (sprLTCGTemp is object)
                {
                    // Both events are removed from the old grid before it is replaced; otherwise
                    // that grid, if still alive, would keep calling this form's handlers alongside
                    // the new one.
                    sprLTCGTemp.Change -= staticEvent;
                    sprLTCGTemp.ButtonClicked -= event2;
                }

                // The field is written first and then read back into the temp, so what gets wired
                // is exactly what the getter will return; assigning null leaves no subscription at
                // all.
                _sprLTCG = value;
                sprLTCGTemp = _sprLTCG;
                // Reassigning the same grid is harmless: the detach above removed its single
                // subscription, so after this attach it still has exactly one. Without the detach,
                // assigning grid A twice would make each edit in A raise Change twice.
                if (sprLTCGTemp is object)
                {
                    sprLTCGTemp.Change += staticEvent;
                    sprLTCGTemp.ButtonClicked += event2;
                }
            }
        }

        /// <summary>
        /// Plain storage for a sheet; no events are wired, and nothing in this property ties the
        /// sheet to the grid above.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
        {
            get
            {
                return _sprLTCG_Sheet1;
            }

            // The lock is still taken here, though the setter only writes the field.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCG_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for the set-off-of-losses grid, which is wired for Change only.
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
                // Only one handler is built because this grid raises no ButtonClicked or Advance
                // into the form.
                FarPoint.Win.Spread.ChangeEventHandler staticEvent = sprCGSetOffLOsses_Change;
                FarPoint.Win.Spread.FpSpread sprCGSetOffLOssesTemp = _sprCGSetOffLOsses;
                if (sprCGSetOffLOssesTemp is object)
                {
                    // Unhooking the old grid first keeps one subscription per assigned grid, as in
                    // the long-term gains setter.
                    sprCGSetOffLOssesTemp.Change -= staticEvent;
                }

                _sprCGSetOffLOsses = value;
                sprCGSetOffLOssesTemp = _sprCGSetOffLOsses;
                if (sprCGSetOffLOssesTemp is object)
                {
                    // From here on, every cell edit in the newly assigned grid runs
                    // sprCGSetOffLOsses_Change.
                    sprCGSetOffLOssesTemp.Change += staticEvent;
                }
            }
        }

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
        /// Backing field for the total capital gains box, the only total box in this part of the
        /// class with a TextChanged handler.
        /// </summary>
        private TextBox _txtTotalCG;

        internal virtual TextBox txtTotalCG
        {
            get
            {
                return _txtTotalCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // TextChanged fires for user typing and also when code sets Text, so any code that
                // writes this box's Text also runs txtTotalCG_TextChanged.
                EventHandler staticEvent = txtTotalCG_TextChanged;
                TextBox txtTotalCGTemp = _txtTotalCG;
                if (txtTotalCGTemp is object)
                {
                    // Detach from the old box before it is replaced, so a discarded box never runs
                    // this handler.
                    txtTotalCGTemp.TextChanged -= staticEvent;
                }

                _txtTotalCG = value;
                txtTotalCGTemp = _txtTotalCG;
                if (txtTotalCGTemp is object)
                {
                    // Attaching after the store means the handler is live only for the box the
                    // getter now returns.
                    txtTotalCGTemp.TextChanged += staticEvent;
                }
            }
        }

        /// <summary>
        /// Label fields like this one hold the reference and wire no events; their setters only
        /// store.
        /// </summary>
        private Label _Label750;

        internal virtual Label Label750
        {
            get
            {
                return _Label750;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label750 = value;
            }
        }

        private Label _Label751;

        internal virtual Label Label751
        {
            get
            {
                return _Label751;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label751 = value;
            }
        }

        /// <summary>
        /// Backing field for the set-off grid; unlike the other grids here its setter attaches no
        /// handlers, so edits in it reach no form code through this property.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprBPSetOff;

        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get
            {
                return _sprBPSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Plain store with no detach or attach step.
                _sprBPSetOff = value;
            }
        }

        /// <summary>
        /// Sheet for the set-off grid, stored without events.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get
            {
                return _sprBPSetOff_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBPSetOff_Sheet1 = value;
            }
        }

        /// <summary>
        /// The accumulation text boxes are plain storage; changing their text runs no handler wired
        /// here.
        /// </summary>
        private TextBox _txtAccumulate12;

        internal virtual TextBox txtAccumulate12
        {
            get
            {
                return _txtAccumulate12;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate12 = value;
            }
        }

        private TextBox _txtAccumulate11;

        internal virtual TextBox txtAccumulate11
        {
            get
            {
                return _txtAccumulate11;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate11 = value;
            }
        }

        /// <summary>
        /// Same plain pattern; the numeric suffixes are not in sequence and carry no ordering in
        /// this code.
        /// </summary>
        private TextBox _txtAccumulate4;

        internal virtual TextBox txtAccumulate4
        {
            get
            {
                return _txtAccumulate4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate4 = value;
            }
        }

        private TextBox _txtAccumulate10;

        internal virtual TextBox txtAccumulate10
        {
            get
            {
                return _txtAccumulate10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate10 = value;
            }
        }

        private TextBox _txtAccumulate13;

        internal virtual TextBox txtAccumulate13
        {
            get
            {
                return _txtAccumulate13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAccumulate13 = value;
            }
        }

        private TextBox _txtPurposeOfContribution;

        /// <summary>
        /// Declared public, unlike the internal properties around it, so code outside the assembly
        /// can read or replace this box.
        /// </summary>
        public virtual TextBox txtPurposeOfContribution
        {
            get
            {
                return _txtPurposeOfContribution;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only a store; no TextChanged handler is wired for this box.
                _txtPurposeOfContribution = value;
            }
        }

        private Label _Label757;

        internal virtual Label Label757
        {
            get
            {
                return _Label757;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label757 = value;
            }
        }

        /// <summary>
        /// The long-term total box is stored without a TextChanged handler, so writing its Text
        /// triggers no handler wired in this class.
        /// </summary>
        private TextBox _txtTotalLTCG;

        internal virtual TextBox txtTotalLTCG
        {
            get
            {
                return _txtTotalLTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCG = value;
            }
        }

        private Label _Label758;

        internal virtual Label Label758
        {
            get
            {
                return _Label758;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label758 = value;
            }
        }

        private Label _Label759;

        internal virtual Label Label759
        {
            get
            {
                return _Label759;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label759 = value;
            }
        }

        /// <summary>
        /// Plain storage for the total 54GA deduction box, which has no handler wired here.
        /// </summary>
        private TextBox _txtTotalDeduction54GA;

        internal virtual TextBox txtTotalDeduction54GA
        {
            get
            {
                return _txtTotalDeduction54GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeduction54GA = value;
            }
        }

        /// <summary>
        /// Backing field for the 54GA deduction grid; its setter wires both Change and Advance.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            get
            {
                return _sprCGDeduction54GA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Two delegates, one per event; the 54G, 54EC and 54D grids below follow the same
                // two-event pattern, each with its own handlers.
                FarPoint.Win.Spread.ChangeEventHandler staticEvent = sprCGDeduction54GA_Change;
                FarPoint.Win.Spread.AdvanceEventHandler event2 = sprCGDeduction54GA_Advance;
                FarPoint.Win.Spread.FpSpread sprCGDeduction54GATemp = _sprCGDeduction54GA;
                if (sprCGDeduction54GATemp is object)
                {
                    sprCGDeduction54GATemp.Change -= staticEvent;
                    // Change and Advance are removed together so the old grid keeps neither
                    // subscription; dropping one of these lines would leave that event still
                    // raising from a replaced grid.
                    sprCGDeduction54GATemp.Advance -= event2;
                }

                _sprCGDeduction54GA = value;
                sprCGDeduction54GATemp = _sprCGDeduction54GA;
                if (sprCGDeduction54GATemp is object)
                {
                    sprCGDeduction54GATemp.Change += staticEvent;
                    // Advance is wired alongside Change, so the form also hears about this grid
                    // through its Advance handler, not only through cell edits.
                    sprCGDeduction54GATemp.Advance += event2;
                }
            }
        }

        /// <summary>
        /// Sheet for the 54GA grid, held without events.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54GA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
        {
            get
            {
                return _sprCGDeduction54GA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54GA_Sheet1 = value;
            }
        }

        private Label _Label761;

        internal virtual Label Label761
        {
            get
            {
                return _Label761;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label761 = value;
            }
        }

        /// <summary>
        /// Plain storage for the 54G total box.
        /// </summary>
        private TextBox _txtTotalDeduction54G;

        internal virtual TextBox txtTotalDeduction54G
        {
            get
            {
                return _txtTotalDeduction54G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeduction54G = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            get
            {
                return _sprCGDeduction54G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same Change and Advance pairing as the 54GA grid, bound to the 54G handlers.
                FarPoint.Win.Spread.ChangeEventHandler staticEvent = sprCGDeduction54G_Change;
                FarPoint.Win.Spread.AdvanceEventHandler event2 = sprCGDeduction54G_Advance;
                FarPoint.Win.Spread.FpSpread sprCGDeduction54GTemp = _sprCGDeduction54G;
                if (sprCGDeduction54GTemp is object)
                {
                    sprCGDeduction54GTemp.Change -= staticEvent;
                    // Both subscriptions leave the outgoing 54G grid before it is replaced.
                    sprCGDeduction54GTemp.Advance -= event2;
                }

                _sprCGDeduction54G = value;
                sprCGDeduction54GTemp = _sprCGDeduction54G;
                if (sprCGDeduction54GTemp is object)
                {
                    sprCGDeduction54GTemp.Change += staticEvent;
                    // Reattached in the same order as removed; order does not matter for
                    // correctness, only that both happen.
                    sprCGDeduction54GTemp.Advance += event2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54G_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
        {
            get
            {
                return _sprCGDeduction54G_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54G_Sheet1 = value;
            }
        }

        private Label _Label762;

        internal virtual Label Label762
        {
            get
            {
                return _Label762;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label762 = value;
            }
        }

        /// <summary>
        /// Plain storage for the 54EC total box.
        /// </summary>
        private TextBox _txtTotalDeduction54EC;

        internal virtual TextBox txtTotalDeduction54EC
        {
            get
            {
                return _txtTotalDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeduction54EC = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
        {
            get
            {
                return _sprCGDeduction54EC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The 54EC grid gets its own Change and Advance handlers, built before the old
                // grid is read.
                FarPoint.Win.Spread.ChangeEventHandler staticEvent = sprCGDeduction54EC_Change;
                FarPoint.Win.Spread.AdvanceEventHandler event2 = sprCGDeduction54EC_Advance;
                FarPoint.Win.Spread.FpSpread sprCGDeduction54ECTemp = _sprCGDeduction54EC;
                if (sprCGDeduction54ECTemp is object)
                {
                    sprCGDeduction54ECTemp.Change -= staticEvent;
                    // Detach both from the old 54EC grid, skipped on first assignment when it is
                    // null.
                    sprCGDeduction54ECTemp.Advance -= event2;
                }

                _sprCGDeduction54EC = value;
                sprCGDeduction54ECTemp = _sprCGDeduction54EC;
                if (sprCGDeduction54ECTemp is object)
                {
                    sprCGDeduction54ECTemp.Change += staticEvent;
                    // After this, edits and Advance events in the new 54EC grid reach only the
                    // 54EC handlers.
                    sprCGDeduction54ECTemp.Advance += event2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
        {
            get
            {
                return _sprCGDeduction54EC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54EC_Sheet1 = value;
            }
        }

        private Label _Label764;

        internal virtual Label Label764
        {
            get
            {
                return _Label764;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label764 = value;
            }
        }

        /// <summary>
        /// Plain storage for the 54D total box.
        /// </summary>
        private TextBox _txtTotalDeduction54D;

        internal virtual TextBox txtTotalDeduction54D
        {
            get
            {
                return _txtTotalDeduction54D;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeduction54D = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            get
            {
                return _sprCGDeduction54D;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The 54D grid repeats the same pairing with its own two handlers.
                FarPoint.Win.Spread.ChangeEventHandler staticEvent = sprCGDeduction54D_Change;
                FarPoint.Win.Spread.AdvanceEventHandler event2 = sprCGDeduction54D_Advance;
                FarPoint.Win.Spread.FpSpread sprCGDeduction54DTemp = _sprCGDeduction54D;
                if (sprCGDeduction54DTemp is object)
                {
                    sprCGDeduction54DTemp.Change -= staticEvent;
                    // Both 54D subscriptions are dropped from the outgoing grid.
                    sprCGDeduction54DTemp.Advance -= event2;
                }

                _sprCGDeduction54D = value;
                sprCGDeduction54DTemp = _sprCGDeduction54D;
                if (sprCGDeduction54DTemp is object)
                {
                    sprCGDeduction54DTemp.Change += staticEvent;
                    // Attaching to the stored value rather than to value keeps the wired grid
                    // identical to the getter's result.
                    sprCGDeduction54DTemp.Advance += event2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprCGDeduction54D_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
        {
            get
            {
                return _sprCGDeduction54D_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54D_Sheet1 = value;
            }
        }

        private Label _Label765;

        internal virtual Label Label765
        {
            get
            {
                return _Label765;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label765 = value;
            }
        }

        private Label _Label768;

        internal virtual Label Label768
        {
            get
            {
                return _Label768;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label768 = value;
            }
        }

        /// <summary>
        /// Plain storage for the total claimed deduction box, with no handler wired here.
        /// </summary>
        private TextBox _txtTotalDeductClaim;

        internal virtual TextBox txtTotalDeductClaim
        {
            get
            {
                return _txtTotalDeductClaim;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeductClaim = value;
            }
        }

        /// <summary>
        /// The panel is stored without events; its contents and visibility are not managed by this
        /// property.
        /// </summary>
        private Panel _pnlLTCG9;

        internal virtual Panel pnlLTCG9
        {
            get
            {
                return _pnlLTCG9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG9 = value;
            }
        }

        /// <summary>
        /// The DTAA-related text boxes here are plain storage with no TextChanged wiring.
        /// </summary>
        private TextBox _txtLTCGSpecialRateIndiaDTAA;

        internal virtual TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtLTCGSpecialRateIndiaDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGSpecialRateIndiaDTAA = value;
            }
        }

        private Label _Label769;

        internal virtual Label Label769
        {
            get
            {
                return _Label769;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label769 = value;
            }
        }

        private TextBox _txtLTCGNotChargeableTaxDTAA;

        internal virtual TextBox txtLTCGNotChargeableTaxDTAA
        {
            get
            {
                return _txtLTCGNotChargeableTaxDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGNotChargeableTaxDTAA = value;
            }
        }

        private Label _Label770;

        internal virtual Label Label770
        {
            get
            {
                return _Label770;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label770 = value;
            }
        }

        /// <summary>
        /// Plain storage for the DTAA long-term total box.
        /// </summary>
        private TextBox _txtTotalLTCGDTAA;

        internal virtual TextBox txtTotalLTCGDTAA
        {
            get
            {
                return _txtTotalLTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCGDTAA = value;
            }
        }

        private Label _Label771;

        internal virtual Label Label771
        {
            get
            {
                return _Label771;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label771 = value;
            }
        }

        /// <summary>
        /// Backing field for the button tied to the pnlLTCG9 controls by name; its setter wires
        /// Click.
        /// </summary>
        private Button _btnLTCG9;

        internal virtual Button btnLTCG9
        {
            get
            {
                return _btnLTCG9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Click is the only event wired for the button.
                EventHandler staticEvent = btnLTCG9_Click;
                Button btnLTCG9Temp = _btnLTCG9;
                if (btnLTCG9Temp is object)
                {
                    // Unhooking the old button first stops a replaced button from still running
                    // btnLTCG9_Click.
                    btnLTCG9Temp.Click -= staticEvent;
                }

                _btnLTCG9 = value;
                btnLTCG9Temp = _btnLTCG9;
                if (btnLTCG9Temp is object)
                {
                    // Once attached, each click on the current button runs btnLTCG9_Click exactly
                    // once, even after reassigning the same button.
                    btnLTCG9Temp.Click += staticEvent;
                }
            }
        }

        /// <summary>
        /// Backing field for the deduction grid wired on ComboCloseUp rather than Change.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprDeduct9;

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get
            {
                return _sprDeduct9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only ComboCloseUp is handled, so typing in a cell of this grid reaches no
                // handler wired here; closing a cell's combo list does.
                FarPoint.Win.Spread.EditorNotifyEventHandler staticEvent = sprDeduct9_ComboCloseUp;
                FarPoint.Win.Spread.FpSpread sprDeduct9Temp = _sprDeduct9;
                if (sprDeduct9Temp is object)
                {
                    sprDeduct9Temp.ComboCloseUp -= staticEvent;
                }

                _sprDeduct9 = value;
                sprDeduct9Temp = _sprDeduct9;
                if (sprDeduct9Temp is object)
                {
                    // Attach to the newly stored grid; null leaves the grid unwired.
                    sprDeduct9Temp.ComboCloseUp += staticEvent;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
        {
            get
            {
                return _sprDeduct9_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct9_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing field for a short-term box that, like the three after it, is wired to
        /// txtTISTCG30Per_TextChanged.
        /// </summary>
        private TextBox _txtTISTCGDTAA;

        internal virtual TextBox txtTISTCGDTAA
        {
            get
            {
                return _txtTISTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box shares the handler named for the 30 percent box; the handler's sender
                // argument is the box that changed, so it can tell the four apart.
                EventHandler staticEvent = txtTISTCG30Per_TextChanged;
                TextBox txtTISTCGDTAATemp = _txtTISTCGDTAA;
                if (txtTISTCGDTAATemp is object)
                {
                    txtTISTCGDTAATemp.TextChanged -= staticEvent;
                }

                _txtTISTCGDTAA = value;
                txtTISTCGDTAATemp = _txtTISTCGDTAA;
                if (txtTISTCGDTAATemp is object)
                {
                    // With the shared handler attached, a change in this box reruns the same code
                    // as a change in the 30 percent box.
                    txtTISTCGDTAATemp.TextChanged += staticEvent;
                }
            }
        }

        private TextBox _txtTISTCGApp;

        internal virtual TextBox txtTISTCGApp
        {
            get
            {
                return _txtTISTCGApp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared handler; four boxes subscribe to it, one subscription each.
                EventHandler staticEvent = txtTISTCG30Per_TextChanged;
                TextBox txtTISTCGAppTemp = _txtTISTCGApp;
                if (txtTISTCGAppTemp is object)
                {
                    txtTISTCGAppTemp.TextChanged -= staticEvent;
                }

                _txtTISTCGApp = value;
                txtTISTCGAppTemp = _txtTISTCGApp;
                if (txtTISTCGAppTemp is object)
                {
                    // Attaching to this box adds a separate subscription; it does not replace the
                    // ones on the other three boxes.
                    txtTISTCGAppTemp.TextChanged += staticEvent;
                }
            }
        }

        private TextBox _txtTISTCG30Per;

        internal virtual TextBox txtTISTCG30Per
        {
            get
            {
                return _txtTISTCG30Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Here the handler name matches the box it is wired to.
                EventHandler staticEvent = txtTISTCG30Per_TextChanged;
                TextBox txtTISTCG30PerTemp = _txtTISTCG30Per;
                if (txtTISTCG30PerTemp is object)
                {
                    txtTISTCG30PerTemp.TextChanged -= staticEvent;
                }

                _txtTISTCG30Per = value;
                txtTISTCG30PerTemp = _txtTISTCG30Per;
                if (txtTISTCG30PerTemp is object)
                {
                    // Reassigning this box detaches and reattaches only this box's subscription;
                    // the other three are untouched.
                    txtTISTCG30PerTemp.TextChanged += staticEvent;
                }
            }
        }

        private TextBox _txtTISTCG15Per;

        internal virtual TextBox txtTISTCG15Per
        {
            get
            {
                return _txtTISTCG15Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The 15 percent box also runs txtTISTCG30Per_TextChanged, not a handler of its
                // own.
                EventHandler staticEvent = txtTISTCG30Per_TextChanged;
                TextBox txtTISTCG15PerTemp = _txtTISTCG15Per;
                if (txtTISTCG15PerTemp is object)
                {
                    txtTISTCG15PerTemp.TextChanged -= staticEvent;
                }

                _txtTISTCG15Per = value;
                txtTISTCG15PerTemp = _txtTISTCG15Per;
                if (txtTISTCG15PerTemp is object)
                {
                    // After this, any of the four short-term boxes changing triggers the shared
                    // handler.
                    txtTISTCG15PerTemp.TextChanged += staticEvent;
                }
            }
        }

        /// <summary>
        /// Labels in this run store only the reference.
        /// </summary>
        private Label _Label782;

        internal virtual Label Label782
        {
            get
            {
                return _Label782;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label782 = value;
            }
        }

        private Label _Label781;

        internal virtual Label Label781
        {
            get
            {
                return _Label781;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label781 = value;
            }
        }

        private Label _Label780;

        internal virtual Label Label780
        {
            get
            {
                return _Label780;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label780 = value;
            }
        }

        private Label _Label779;

        internal virtual Label Label779
        {
            get
            {
                return _Label779;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label779 = value;
            }
        }

        /// <summary>
        /// Backing field for the long-term DTAA box, whose setter wires a TextChanged handler named
        /// for the 10 percent long-term box.
        /// </summary>
        private TextBox _txtTILTCGDTAA;

        internal virtual TextBox txtTILTCGDTAA
        {
            get
            {
                return _txtTILTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is shared by name with the 10 percent box, so it must handle being
                // called with this box as sender.
                EventHandler staticEvent = txtTILTCG10Per_TextChanged;
                TextBox txtTILTCGDTAATemp = _txtTILTCGDTAA;
                if (txtTILTCGDTAATemp is object)
                {
                    // Detach from the outgoing box before replacing it, as in the other
                    // event-wired setters.
                    txtTILTCGDTAATemp.TextChanged -= staticEvent;
                }

                _txtTILTCGDTAA = value;
                txtTILTCGDTAATemp = _txtTILTCGDTAA;
                if (txtTILTCGDTAATemp is object)
                {
                    // From here on, edits in this box run txtTILTCG10Per_TextChanged.
                    txtTILTCGDTAATemp.TextChanged += staticEvent;
                }
            }
        }

        /// <summary>
        /// Last label field; plain storage like the others.
        /// </summary>
        private Label _Label785;

        internal virtual Label Label785
        {
            get
            {
                return _Label785;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label785 = value;
            }
        }
    }
}
