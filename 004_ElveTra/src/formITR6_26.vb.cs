/*
 * Exposes the form's text boxes, labels, tab pages and FarPoint spreads as overridable properties
 * over private backing fields, so the rest of the form class reads and swaps controls through one
 * place. Getters return the field directly, and every setter here runs under the instance lock
 * that MethodImplOptions.Synchronized applies. Setters for controls whose events the form listens
 * to first unhook the form's handlers from the control being replaced, then store the new control,
 * then hook the same handlers to it. This keeps the event wiring on whatever control the property
 * currently holds. Setters for the other controls, including every SheetView property, only store
 * the value.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {

        /// <summary>
        /// This is a plain wrapper: the setter only stores the field, so swapping this text box
        /// attaches no event from this class.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalAnnualLetableValue
        {
            // The get accessor takes no lock, so a read racing a set sees either the old or the
            // new reference; a reference assignment is atomic, so it never sees a mix of the two.
            get
            {
                return _txtTotalAnnualLetableValue;
            }

            // For an instance member, Synchronized locks on the form object itself for the whole
            // set, so two threads assigning properties of this form run their sets one after the
            // other.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotal30Perct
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

        internal virtual System.Windows.Forms.TextBox txtRentUnrealised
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

        internal virtual System.Windows.Forms.TextBox txtTotalBalance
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

        internal virtual System.Windows.Forms.TextBox txtTaxesPaidToLA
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

        internal virtual System.Windows.Forms.TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every set. Removing it from the old control still
                // works because delegates compare equal when they share a target object and
                // method, so this instance matches the one added on the previous set.
                EventHandler TextChangedEventHandler = new EventHandler(txtTotalHousePropIncome_TextChanged);
                // On the first assignment the field is still null, so there is nothing to detach.
                // Assigning null later detaches the old box and attaches nothing, which leaves the
                // handler hooked to no text box.
                if (_txtTotalHousePropIncome is not null)
                {
                    // Detaching before the field is overwritten stops a replaced text box from
                    // still calling txtTotalHousePropIncome_TextChanged on this form after it has
                    // been swapped out.
                    _txtTotalHousePropIncome.TextChanged -= TextChangedEventHandler;
                }

                _txtTotalHousePropIncome = value;
                // Assigning the same box again is harmless. The remove above drops its single
                // subscription and this add restores it, so each text change runs the handler
                // once, not twice.
                if (_txtTotalHousePropIncome is not null)
                {
                    _txtTotalHousePropIncome.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalBPlusC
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

        internal virtual System.Windows.Forms.TextBox txtTotalHPIncome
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
        /// Tab pages other than TabPage7 are plain stores; none of their setters wires an event.
        /// </summary>
        internal virtual System.Windows.Forms.TabPage TabPage8
        {
            get
            {
                return _TabPage8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage8 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNetTotalFromBP
        {
            get
            {
                return _txtNetTotalFromBP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTotalFromBP = value;
            }
        }

        /// <summary>
        /// Label properties like this one are plain stores with no event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label270
        {
            get
            {
                return _Label270;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label270 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get
            {
                return _sprBPSetOff;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // sprBPSetOff is wired only to Change. The same remove-then-add order keeps
                // exactly one sprBPSetOff_Change subscription on whichever spread the field holds.
                ChangeEventHandler ChangeEventHandler = new ChangeEventHandler(sprBPSetOff_Change);
                if (_sprBPSetOff is not null)
                {
                    _sprBPSetOff.Change -= ChangeEventHandler;
                }

                _sprBPSetOff = value;
                if (_sprBPSetOff is not null)
                {
                    _sprBPSetOff.Change += ChangeEventHandler;
                }
            }
        }

        /// <summary>
        /// This stores the sheet reference alone. The setter does not attach the sheet to
        /// sprBPSetOff or change which sheet that spread shows, so it does not keep the two in step
        /// itself.
        /// </summary>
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

        internal virtual System.Windows.Forms.Label Label179
        {
            get
            {
                return _Label179;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label179 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
        {
            get
            {
                return _sprSchBP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both delegates are built together so that one locked set can detach both events
                // from the old spread and attach both to the new one.
                EditorNotifyEventHandler ButtonClickedEventHandler = new EditorNotifyEventHandler(sprSchBP_ButtonClicked);
                ChangeEventHandler ChangeEventHandler = new ChangeEventHandler(sprSchBP_Change);
                if (_sprSchBP is not null)
                {
                    // Both events are removed before the field changes, mirroring the two adds
                    // below. An event added to this setter needs both a remove here and an add
                    // there, or a replaced spread keeps calling into the form.
                    _sprSchBP.ButtonClicked -= ButtonClickedEventHandler;
                    _sprSchBP.Change -= ChangeEventHandler;
                }

                _sprSchBP = value;
                if (_sprSchBP is not null)
                {
                    _sprSchBP.ButtonClicked += ButtonClickedEventHandler;
                    _sprSchBP.Change += ChangeEventHandler;
                }
            }
        }

        /// <summary>
        /// This is a plain reference store like the other sheet properties; replacing it does not
        /// touch sprSchBP.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
        {
            get
            {
                return _sprSchBP_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBP_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage20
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

        internal virtual System.Windows.Forms.Label Label168
        {
            get
            {
                return _Label168;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label168 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label167
        {
            get
            {
                return _Label167;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label167 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage17
        {
            get
            {
                return _TabPage17;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage17 = value;
            }
        }

        /// <summary>
        /// sprDeduction35 carries a single Change subscription, moved from the old spread to the
        /// new one by the remove-then-add order below.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
        {
            get
            {
                return _sprDeduction35;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler ChangeEventHandler = new ChangeEventHandler(sprDeduction35_Change);
                if (_sprDeduction35 is not null)
                {
                    _sprDeduction35.Change -= ChangeEventHandler;
                }

                _sprDeduction35 = value;
                if (_sprDeduction35 is not null)
                {
                    _sprDeduction35.Change += ChangeEventHandler;
                }
            }
        }

        /// <summary>
        /// This is a plain store; the setter does not link this sheet to sprDeduction35.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
        {
            get
            {
                return _sprDeduction35_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction35_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label271
        {
            get
            {
                return _Label271;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label271 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label170
        {
            get
            {
                return _Label170;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label170 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label169
        {
            get
            {
                return _Label169;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label169 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage6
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
        /// This is a plain text box store; nothing in this setter recalculates or subscribes when
        /// it is swapped.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
        {
            get
            {
                return _txtTotalCGSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCGSTCG = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label127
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

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
        {
            get
            {
                return _sprSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Here Change is built and detached first and ButtonClicked second, the reverse of
                // sprSchBP. Handlers on different events are independent, so only the rule that
                // each remove comes before the store matters.
                ChangeEventHandler ChangeEventHandler = new ChangeEventHandler(sprSTCG_Change);
                EditorNotifyEventHandler ButtonClickedEventHandler = new EditorNotifyEventHandler(sprSTCG_ButtonClicked);
                if (_sprSTCG is not null)
                {
                    _sprSTCG.Change -= ChangeEventHandler;
                    // If only the Change removal ran, the replaced spread would keep calling
                    // sprSTCG_ButtonClicked on this form after the swap.
                    _sprSTCG.ButtonClicked -= ButtonClickedEventHandler;
                }

                _sprSTCG = value;
                if (_sprSTCG is not null)
                {
                    _sprSTCG.Change += ChangeEventHandler;
                    _sprSTCG.ButtonClicked += ButtonClickedEventHandler;
                }
            }
        }

        /// <summary>
        /// This is a plain store; it does not bind this sheet to sprSTCG.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
        {
            get
            {
                return _sprSTCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label66
        {
            get
            {
                return _Label66;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage15
        {
            get
            {
                return _TabPage15;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage15 = value;
            }
        }

        /// <summary>
        /// This is a plain text box store with no handler, unlike txtTotalCG and the other total
        /// boxes that are wired to TextChanged.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalLTCG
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

        internal virtual System.Windows.Forms.Label Label126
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

        internal virtual System.Windows.Forms.Label Label77
        {
            get
            {
                return _Label77;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label77 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage16
        {
            get
            {
                return _TabPage16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage16 = value;
            }
        }

        /// <summary>
        /// Unlike the other spreads, this setter attaches no handler, so edits in sprSetOffCY call
        /// none of the form's handlers through this wiring.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            get
            {
                return _sprSetOffCY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY = value;
            }
        }

        /// <summary>
        /// This is a plain store; it is paired with sprSetOffCY by name only.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
        {
            get
            {
                return _sprSetOffCY_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label108
        {
            get
            {
                return _Label108;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label108 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalCG
        {
            get
            {
                return _txtTotalCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // txtTotalCG_TextChanged follows this box across reassignments. Assigning null
                // leaves the handler attached to nothing, so text changes on the detached box no
                // longer reach the form.
                EventHandler TextChangedEventHandler = new EventHandler(txtTotalCG_TextChanged);
                if (_txtTotalCG is not null)
                {
                    _txtTotalCG.TextChanged -= TextChangedEventHandler;
                }

                _txtTotalCG = value;
                if (_txtTotalCG is not null)
                {
                    _txtTotalCG.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label96
        {
            get
            {
                return _Label96;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label79
        {
            get
            {
                return _Label79;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage7
        {
            get
            {
                return _TabPage7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // TabPage7 is the only tab page whose setter wires an event. TabPage7_Click moves
                // to each new page with the same detach-then-attach order as the text-box
                // handlers.
                EventHandler ClickEventHandler = new EventHandler(TabPage7_Click);
                if (_TabPage7 is not null)
                {
                    _TabPage7.Click -= ClickEventHandler;
                }

                _TabPage7 = value;
                if (_TabPage7 is not null)
                {
                    _TabPage7.Click += ClickEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage9
        {
            get
            {
                return _TabPage9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage9 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label68
        {
            get
            {
                return _Label68;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage23
        {
            get
            {
                return _TabPage23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage23 = value;
            }
        }

        /// <summary>
        /// The six txtUD boxes are all plain stores; among the UD controls, only sprSchUD carries
        /// event wiring.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtUD5
        {
            get
            {
                return _txtUD5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD5 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtUD6
        {
            get
            {
                return _txtUD6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD6 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtUD4
        {
            get
            {
                return _txtUD4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD4 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtUD3
        {
            get
            {
                return _txtUD3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD3 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtUD2
        {
            get
            {
                return _txtUD2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD2 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtUD1
        {
            get
            {
                return _txtUD1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUD1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalSch10AA
        {
            get
            {
                return _txtTotalSch10AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each set hooks txtTotalSch10AA_TextChanged to the new box and unhooks it from
                // the old one, so only one box at a time feeds that handler.
                EventHandler TextChangedEventHandler = new EventHandler(txtTotalSch10AA_TextChanged);
                if (_txtTotalSch10AA is not null)
                {
                    _txtTotalSch10AA.TextChanged -= TextChangedEventHandler;
                }

                _txtTotalSch10AA = value;
                if (_txtTotalSch10AA is not null)
                {
                    _txtTotalSch10AA.TextChanged += TextChangedEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get
            {
                return _sprSch10AA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Three handlers are moved together. Advance and Change use FarPoint delegate
                // types, while MouseDown uses the Windows Forms MouseEventHandler.
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprSch10AA_Advance);
                ChangeEventHandler ChangeEventHandler = new ChangeEventHandler(sprSch10AA_Change);
                MouseEventHandler MouseDownEventHandler = new MouseEventHandler(sprSch10AA_MouseDown);
                if (_sprSch10AA is not null)
                {
                    // The MouseDown lines go through a cast to Control, which binds them to the
                    // Control.MouseDown event. The remove and the add use the same cast, so both
                    // name the same event and the detach matches the earlier attach.
                    _sprSch10AA.Advance -= AdvanceEventHandler;
                    _sprSch10AA.Change -= ChangeEventHandler;
                    ((Control)_sprSch10AA).MouseDown -= MouseDownEventHandler;
                }

                _sprSch10AA = value;
                if (_sprSch10AA is not null)
                {
                    _sprSch10AA.Advance += AdvanceEventHandler;
                    _sprSch10AA.Change += ChangeEventHandler;
                    ((Control)_sprSch10AA).MouseDown += MouseDownEventHandler;
                }
            }
        }

        /// <summary>
        /// This is a plain store; assigning it does not change the sheets shown by sprSch10AA.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprSch10AA_Sheet1
        {
            get
            {
                return _sprSch10AA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSch10AA_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBfCfLosses
        {
            get
            {
                return _sprBfCfLosses;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // sprBfCfLosses has only Change wired. A swapped spread loses its
                // sprBfCfLosses_Change subscription before the new one gains it.
                ChangeEventHandler ChangeEventHandler = new ChangeEventHandler(sprBfCfLosses_Change);
                if (_sprBfCfLosses is not null)
                {
                    _sprBfCfLosses.Change -= ChangeEventHandler;
                }

                _sprBfCfLosses = value;
                if (_sprBfCfLosses is not null)
                {
                    _sprBfCfLosses.Change += ChangeEventHandler;
                }
            }
        }

        /// <summary>
        /// This is a plain store with no link back to sprBfCfLosses.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprBfCfLosses_Sheet1
        {
            get
            {
                return _sprBfCfLosses_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBfCfLosses_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label267
        {
            get
            {
                return _Label267;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label267 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label173
        {
            get
            {
                return _Label173;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label173 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchUD
        {
            get
            {
                return _sprSchUD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This setter is wired like sprSch10AA, with the same three events, but each goes
                // to its own sprSchUD_ handler, so the two spreads share no handler method here.
                AdvanceEventHandler AdvanceEventHandler = new AdvanceEventHandler(sprSchUD_Advance);
                ChangeEventHandler ChangeEventHandler = new ChangeEventHandler(sprSchUD_Change);
                MouseEventHandler MouseDownEventHandler = new MouseEventHandler(sprSchUD_MouseDown);
                if (_sprSchUD is not null)
                {
                    // All three removals run on the old spread before the store. Assigning null
                    // therefore unhooks Advance, Change and MouseDown and attaches nothing.
                    _sprSchUD.Advance -= AdvanceEventHandler;
                    _sprSchUD.Change -= ChangeEventHandler;
                    ((Control)_sprSchUD).MouseDown -= MouseDownEventHandler;
                }

                _sprSchUD = value;
                if (_sprSchUD is not null)
                {
                    // Assigning the same spread again nets one subscription per event, because
                    // each was removed just above.
                    _sprSchUD.Advance += AdvanceEventHandler;
                    _sprSchUD.Change += ChangeEventHandler;
                    ((Control)_sprSchUD).MouseDown += MouseDownEventHandler;
                }
            }
        }

        /// <summary>
        /// This is a plain label store, like the other Label properties.
        /// </summary>
        internal virtual System.Windows.Forms.Label Label265
        {
            get
            {
                return _Label265;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label265 = value;
            }
        }
    }
}
