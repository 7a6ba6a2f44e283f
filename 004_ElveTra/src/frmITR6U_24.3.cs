/*
 * Exposes the form's buttons, text boxes, labels and FarPoint Spread grids as properties over
 * backing fields, and keeps the form's event handlers tied to whichever control is currently
 * stored. Each property that carries handlers follows one sequence in its setter: build the
 * delegates, unsubscribe them from the control held now, store the new value, then subscribe them
 * to it. Delegates compare equal by target and method, so a freshly built delegate removes the
 * subscription made by an earlier set. Because of that, reassigning a control neither leaves
 * handlers on the replaced control nor doubles them on a reused one. Setters are marked
 * synchronized and lock on the form instance; getters read the field without a lock.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {

        /// <summary>
        /// Routes the Click event of whichever button is stored here to btnNext_Click, moving the
        /// subscription whenever the property is reassigned.
        /// </summary>
        internal virtual Button btnNext
        {
            get
            {
                return _btnNext;
            }

            // Synchronized on an instance member locks the form object, so this setter and every
            // other synchronized setter of the same form run one at a time; the getter above takes
            // no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A new delegate is built on every set; it still matches the one subscribed
                // earlier because delegate equality compares the target form and the method, not
                // the delegate instance.
                EventHandler value1 = new EventHandler(btnNext_Click);
                Button button = _btnNext;
                // On the first assignment the field is still null, so there is nothing to detach
                // and this branch is skipped.
                if (button != null)
                {
                    // Detaching before the field is overwritten is what stops a replaced button
                    // from still calling btnNext_Click, since the old reference is gone once the
                    // field changes.
                    button.Click -= value1;
                }
                // Assigning null is accepted: the old button is detached and the check below
                // fails, so the form is left with no Next click handler.
                _btnNext = value;
                button = _btnNext;
                // Setting the same button twice removes one subscription above and adds one here,
                // so it keeps exactly one Click handler rather than two.
                if (button != null)
                {
                    button.Click += value1;
                }
            }
        }

        /// <summary>
        /// Same detach, store, attach sequence as btnNext, here tying Click to btnPrev_Click.
        /// </summary>
        internal virtual Button btnPrev
        {
            get
            {
                return _btnPrev;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value1 = new EventHandler(btnPrev_Click);
                Button button = _btnPrev;
                if (button != null)
                {
                    // Removing a delegate that is not in the event's invocation list does nothing,
                    // so a button that was never wired does not cause an error here.
                    button.Click -= value1;
                }
                _btnPrev = value;
                button = _btnPrev;
                if (button != null)
                {
                    button.Click += value1;
                }
            }
        }

        /// <summary>
        /// Store-only property: its setter wires no handlers, so swapping the text box changes no
        /// event behaviour.
        /// </summary>
        internal virtual TextBox txtTotalDeduction
        {
            get
            {
                return _txtTotalDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeduction = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
        {
            get
            {
                return _sprDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // sprDeduction gets three handlers: Advance and Change use FarPoint's own delegate
                // types, while MouseDown is the standard WinForms mouse event.
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprDeduction_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduction_Change);
                MouseEventHandler value3 = new MouseEventHandler(sprDeduction_MouseDown);
                FarPoint.Win.Spread.FpSpread fpSpread = _sprDeduction;
                if (fpSpread != null)
                {
                    // All three are removed from the grid held now before the field changes;
                    // leaving any one out would keep that event firing from a replaced grid.
                    fpSpread.Advance -= value1;
                    fpSpread.Change -= value2;
                    fpSpread.MouseDown -= value3;
                }
                _sprDeduction = value;
                fpSpread = _sprDeduction;
                if (fpSpread != null)
                {
                    // Each event here receives exactly one handler from this setter, so the order
                    // of these three lines does not affect which handler runs for a given event.
                    fpSpread.Advance += value1;
                    fpSpread.Change += value2;
                    fpSpread.MouseDown += value3;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored separately from its grid; setting sprDeduction does not update
        /// this property, and no events are wired here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
        {
            get
            {
                return _sprDeduction_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction_Sheet1 = value;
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

        internal virtual TextBox txtSchdSITotal
        {
            get
            {
                return _txtSchdSITotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Ties TextChanged of this box to txtSchdSITotal_TextChanged; the txtSITAXTotal
                // setter subscribes the same method, so it is also raised from that box.
                EventHandler value1 = new EventHandler(txtSchdSITotal_TextChanged);
                TextBox textBox = _txtSchdSITotal;
                if (textBox != null)
                {
                    textBox.TextChanged -= value1;
                }
                _txtSchdSITotal = value;
                textBox = _txtSchdSITotal;
                if (textBox != null)
                {
                    textBox.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// This grid carries the most wiring: six handlers covering Advance, Change, ComboCloseUp,
        /// MouseDown, Leave and Enter, each moved together when the grid is replaced.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
            get
            {
                return _sprIncChargebleIT3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprIncChargebleIT3_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value2 = new FarPoint.Win.Spread.ChangeEventHandler(sprIncChargebleIT3_Change);
                // ComboCloseUp uses FarPoint's EditorNotifyEventHandler, unlike the Change and
                // Advance delegates above.
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprIncChargebleIT3_ComboCloseUp);
                MouseEventHandler value4 = new MouseEventHandler(sprIncChargebleIT3_MouseDown);
                // Leave and Enter are focus events inherited from Control and take the plain
                // EventHandler signature.
                EventHandler value5 = new EventHandler(sprIncChargebleIT3_Leave);
                EventHandler value6 = new EventHandler(sprIncChargebleIT3_Enter);
                FarPoint.Win.Spread.FpSpread fpSpread = _sprIncChargebleIT3;
                if (fpSpread != null)
                {
                    // Every addition below has a matching removal here; an event added only to the
                    // lower block would be attached twice when the same grid is assigned again.
                    fpSpread.Advance -= value1;
                    fpSpread.Change -= value2;
                    fpSpread.ComboCloseUp -= value3;
                    fpSpread.MouseDown -= value4;
                    fpSpread.Leave -= value5;
                    fpSpread.Enter -= value6;
                }
                _sprIncChargebleIT3 = value;
                fpSpread = _sprIncChargebleIT3;
                if (fpSpread != null)
                {
                    // After this block the new grid has one subscription per event, and a null
                    // value leaves all six events unwired.
                    fpSpread.Advance += value1;
                    fpSpread.Change += value2;
                    fpSpread.ComboCloseUp += value3;
                    fpSpread.MouseDown += value4;
                    fpSpread.Leave += value5;
                    fpSpread.Enter += value6;
                }
            }
        }

        /// <summary>
        /// Store-only property for the grid's sheet; replacing sprIncChargebleIT3 does not change
        /// it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
            get
            {
                return _sprIncChargebleIT3_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprIncChargebleIT3_Sheet1 = value;
            }
        }

        /// <summary>
        /// This box subscribes two TextChanged handlers, so one text change runs both methods.
        /// </summary>
        internal virtual TextBox txtSITAXTotal
        {
            get
            {
                return _txtSITAXTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // value1 is txtSchdSITotal_TextChanged, the method the txtSchdSITotal box also
                // uses; a change in either box therefore calls it.
                EventHandler value1 = new EventHandler(txtSchdSITotal_TextChanged);
                EventHandler value2 = new EventHandler(txtSITAXTotal_TextChanged);
                TextBox textBox = _txtSITAXTotal;
                if (textBox != null)
                {
                    // Both handlers are removed before the field changes, so a replaced box keeps
                    // neither subscription.
                    textBox.TextChanged -= value1;
                    textBox.TextChanged -= value2;
                }
                _txtSITAXTotal = value;
                textBox = _txtSITAXTotal;
                if (textBox != null)
                {
                    // Multicast invocation follows subscription order, so on each TextChanged
                    // txtSchdSITotal_TextChanged runs before txtSITAXTotal_TextChanged; swapping
                    // these two lines swaps that order.
                    textBox.TextChanged += value1;
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Label220 and the labels after it are store-only: the setter writes the field and wires
        /// nothing.
        /// </summary>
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

        internal virtual Label Label226
        {
            get
            {
                return _Label226;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label226 = value;
            }
        }

        internal virtual Label Label252
        {
            get
            {
                return _Label252;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label252 = value;
            }
        }

        /// <summary>
        /// Unlike the two grids above, FpSpread1 wires no handlers, so its events are not routed to
        /// this form by this property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1
        {
            get
            {
                return _FpSpread1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread1 = value;
            }
        }

        /// <summary>
        /// Holds a sheet view on its own; nothing here links it to FpSpread1.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView SheetView2
        {
            get
            {
                return _SheetView2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView2 = value;
            }
        }

        internal virtual Label Label274
        {
            get
            {
                return _Label274;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label274 = value;
            }
        }

        /// <summary>
        /// TextBox1 has no TextChanged wiring, unlike the two total boxes, so text changes here
        /// trigger nothing through these properties.
        /// </summary>
        internal virtual TextBox TextBox1
        {
            get
            {
                return _TextBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox1 = value;
            }
        }

        internal virtual Label Label288
        {
            get
            {
                return _Label288;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label288 = value;
            }
        }

        /// <summary>
        /// TextBox2 through TextBox7 follow the same store-only form; none of them takes part in
        /// the event wiring.
        /// </summary>
        internal virtual TextBox TextBox2
        {
            get
            {
                return _TextBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox2 = value;
            }
        }

        internal virtual TextBox TextBox3
        {
            get
            {
                return _TextBox3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox3 = value;
            }
        }

        internal virtual TextBox TextBox4
        {
            get
            {
                return _TextBox4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox4 = value;
            }
        }

        internal virtual TextBox TextBox5
        {
            get
            {
                return _TextBox5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox5 = value;
            }
        }

        internal virtual TextBox TextBox6
        {
            get
            {
                return _TextBox6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox6 = value;
            }
        }

        internal virtual TextBox TextBox7
        {
            get
            {
                return _TextBox7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox7 = value;
            }
        }

        /// <summary>
        /// Label291 to Label298 form a run of store-only properties with no handlers.
        /// </summary>
        internal virtual Label Label291
        {
            get
            {
                return _Label291;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label291 = value;
            }
        }

        internal virtual Label Label292
        {
            get
            {
                return _Label292;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label292 = value;
            }
        }

        internal virtual Label Label293
        {
            get
            {
                return _Label293;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label293 = value;
            }
        }

        internal virtual Label Label294
        {
            get
            {
                return _Label294;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label294 = value;
            }
        }

        internal virtual Label Label295
        {
            get
            {
                return _Label295;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label295 = value;
            }
        }

        internal virtual Label Label296
        {
            get
            {
                return _Label296;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label296 = value;
            }
        }

        internal virtual Label Label297
        {
            get
            {
                return _Label297;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label297 = value;
            }
        }

        internal virtual Label Label298
        {
            get
            {
                return _Label298;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label298 = value;
            }
        }

        /// <summary>
        /// Store-only text box; its setter takes the form lock but writes only this field.
        /// </summary>
        internal virtual TextBox TextBox8
        {
            get
            {
                return _TextBox8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox8 = value;
            }
        }

        /// <summary>
        /// FpSpread2 is another grid with no handlers attached in its setter.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread2
        {
            get
            {
                return _FpSpread2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread2 = value;
            }
        }

        /// <summary>
        /// Stored apart from any grid; setting FpSpread2 does not change it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView SheetView3
        {
            get
            {
                return _SheetView3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView3 = value;
            }
        }

        internal virtual TextBox TextBox9
        {
            get
            {
                return _TextBox9;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox9 = value;
            }
        }

        /// <summary>
        /// Label299 through Label302 only store and return their labels.
        /// </summary>
        internal virtual Label Label299
        {
            get
            {
                return _Label299;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label299 = value;
            }
        }

        internal virtual Label Label300
        {
            get
            {
                return _Label300;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label300 = value;
            }
        }

        internal virtual Label Label301
        {
            get
            {
                return _Label301;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label301 = value;
            }
        }

        internal virtual Label Label302
        {
            get
            {
                return _Label302;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label302 = value;
            }
        }

        /// <summary>
        /// FpSpread3, like FpSpread1 and FpSpread2, only stores the grid and subscribes nothing.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread3
        {
            get
            {
                return _FpSpread3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread3 = value;
            }
        }

        /// <summary>
        /// Sheet view stored on its own, with no link made here to FpSpread3.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView SheetView4
        {
            get
            {
                return _SheetView4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView4 = value;
            }
        }

        internal virtual Label Label303
        {
            get
            {
                return _Label303;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label303 = value;
            }
        }

        /// <summary>
        /// TextBox13 through TextBox19 are store-only; replacing any of them changes no event
        /// behaviour.
        /// </summary>
        internal virtual TextBox TextBox13
        {
            get
            {
                return _TextBox13;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox13 = value;
            }
        }

        internal virtual Label Label304
        {
            get
            {
                return _Label304;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label304 = value;
            }
        }

        internal virtual TextBox TextBox14
        {
            get
            {
                return _TextBox14;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox14 = value;
            }
        }

        internal virtual TextBox TextBox15
        {
            get
            {
                return _TextBox15;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox15 = value;
            }
        }

        internal virtual TextBox TextBox16
        {
            get
            {
                return _TextBox16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox16 = value;
            }
        }

        internal virtual TextBox TextBox17
        {
            get
            {
                return _TextBox17;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox17 = value;
            }
        }

        internal virtual TextBox TextBox18
        {
            get
            {
                return _TextBox18;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox18 = value;
            }
        }

        internal virtual TextBox TextBox19
        {
            get
            {
                return _TextBox19;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox19 = value;
            }
        }

        /// <summary>
        /// Label305 to Label309 end the list of store-only properties; each setter still takes the
        /// form lock although it writes a single field.
        /// </summary>
        internal virtual Label Label305
        {
            get
            {
                return _Label305;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label305 = value;
            }
        }

        internal virtual Label Label306
        {
            get
            {
                return _Label306;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label306 = value;
            }
        }

        internal virtual Label Label307
        {
            get
            {
                return _Label307;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label307 = value;
            }
        }

        internal virtual Label Label308
        {
            get
            {
                return _Label308;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label308 = value;
            }
        }

        internal virtual Label Label309
        {
            get
            {
                return _Label309;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label309 = value;
            }
        }
    }
}
