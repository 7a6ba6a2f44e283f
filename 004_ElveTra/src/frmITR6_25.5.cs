/*
 * Exposes the form's panels, buttons, FarPoint spreadsheets and sheet views, text boxes and labels
 * as virtual properties, each reading and writing its own backing field. Setters carry
 * MethodImplOptions.Synchronized, so each assignment runs while holding the lock on this form
 * instance; getters take no lock. Where the form handles a control's events, the setter first
 * unhooks those handlers from the control currently stored. It then stores the new value and hooks
 * the same handlers onto it, so the subscriptions follow whatever control the property holds. The
 * four 54-series deduction total text boxes all route TextChanged into the single
 * txtTotalDeduction54B_TextChanged method.
 */
using System;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Plain pass-through property. The getter returns the field as is, and the setter only
        /// stores the value, null included, with no events wired.
        /// </summary>
        internal virtual Panel Panel22
        {
            get
            {
                return _Panel22;
            }
            // Synchronized on an instance member locks this form object for the setter's duration,
            // so two threads assigning properties of the same form run one after the other. The
            // unlocked getter can still read while a set is in progress.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Panel22 = value;
            }
        }

        /// <summary>
        /// Unlike btnSTCG4 and btnLTCG9, this button's setter attaches no Click handler, so a
        /// Button assigned here gets no handler from this class.
        /// </summary>
        internal virtual Button Button3
        {
            get
            {
                return _Button3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Button3 = value;
            }
        }

        /// <summary>
        /// Stored without any event wiring. FpSpread7 and SheetView8 are separate properties, so
        /// assigning one leaves the other's field unchanged.
        /// </summary>
        internal virtual FpSpread FpSpread7
        {
            get
            {
                return _FpSpread7;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread7 = value;
            }
        }

        internal virtual SheetView SheetView8
        {
            get
            {
                return _SheetView8;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView8 = value;
            }
        }

        /// <summary>
        /// Plain sheet-view holder; assigning it subscribes to nothing.
        /// </summary>
        internal virtual SheetView sprSTCG3_Sheet1
        {
            get
            {
                return _sprSTCG3_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG3_Sheet1 = value;
            }
        }

        internal virtual TextBox TextBox48
        {
            get
            {
                return _TextBox48;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox48 = value;
            }
        }

        internal virtual Label Label354
        {
            get
            {
                return _Label354;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label354 = value;
            }
        }

        /// <summary>
        /// Another spreadsheet kept without handlers, unlike sprSTCG4 and the deduction
        /// spreadsheets below.
        /// </summary>
        internal virtual FpSpread FpSpread9
        {
            get
            {
                return _FpSpread9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread9 = value;
            }
        }

        internal virtual SheetView SheetView9
        {
            get
            {
                return _SheetView9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _SheetView9 = value;
            }
        }

        /// <summary>
        /// Spreadsheet whose Advance, Change, ComboCloseUp and MouseDown events are handled by the
        /// form. The setter keeps those four subscriptions on whichever FpSpread the property
        /// currently holds.
        /// </summary>
        internal virtual FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegates are built once per call and reused for both removal and addition.
                // Delegate removal matches on target and method, so these fresh instances still
                // remove the handlers added by an earlier assignment.
                AdvanceEventHandler value2 = sprSTCG4_Advance;
                ChangeEventHandler value3 = sprSTCG4_Change;
                EditorNotifyEventHandler value4 = sprSTCG4_ComboCloseUp;
                MouseEventHandler value5 = sprSTCG4_MouseDown;

                // The old control is read from the field before it is overwritten. Without this
                // detach, a replaced spreadsheet would keep calling the form's handlers.
                var fpSpread = _sprSTCG4;
                // The null check covers the first assignment, when no control is stored yet, and
                // any earlier assignment of null.
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    fpSpread.ComboCloseUp -= value4;
                    fpSpread.MouseDown -= value5;
                }

                // The field is updated between the detach and attach steps so that the attach
                // below targets the new value.
                _sprSTCG4 = value;

                // Example: assigning control A and then control B leaves A with none of the four
                // handlers and B with one of each. Assigning A twice removes and then re-adds
                // them, so A still has exactly one of each.
                fpSpread = _sprSTCG4;
                // Assigning null stops here, leaving no spreadsheet subscribed through this
                // property.
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    fpSpread.ComboCloseUp += value4;
                    fpSpread.MouseDown += value5;
                }
            }
        }

        /// <summary>
        /// Panel stored with no event hookup.
        /// </summary>
        internal virtual Panel pnlstcg4
        {
            get
            {
                return _pnlstcg4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlstcg4 = value;
            }
        }

        /// <summary>
        /// Total text box stored without a TextChanged hookup, so edits to it raise nothing in this
        /// class.
        /// </summary>
        internal virtual TextBox txtTotalDTA
        {
            get
            {
                return _txtTotalDTA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDTA = value;
            }
        }

        internal virtual Label Label379
        {
            get
            {
                return _Label379;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label379 = value;
            }
        }

        internal virtual TextBox txtTotalAmtTaxUsDTAAStcg
        {
            get
            {
                return _txtTotalAmtTaxUsDTAAStcg;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtTaxUsDTAAStcg = value;
            }
        }

        internal virtual TextBox txtTotalAmtNotTaxUsDTAAStcg
        {
            get
            {
                return _txtTotalAmtNotTaxUsDTAAStcg;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtNotTaxUsDTAAStcg = value;
            }
        }

        internal virtual Label Label385
        {
            get
            {
                return _Label385;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label385 = value;
            }
        }

        internal virtual Label Label386
        {
            get
            {
                return _Label386;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label386 = value;
            }
        }

        /// <summary>
        /// Sheet view whose name pairs it with sprSTCG4. Its setter wires nothing, so all event
        /// handling for that spreadsheet comes through the sprSTCG4 setter.
        /// </summary>
        internal virtual SheetView sprSTCG4_Sheet1
        {
            get
            {
                return _sprSTCG4_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG4_Sheet1 = value;
            }
        }

        /// <summary>
        /// Button whose Click runs btnSTCG4_Click. The setter moves that single subscription from
        /// the previous button to the new one.
        /// </summary>
        internal virtual Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnSTCG4_Click;
                var button = _btnSTCG4;
                if (button != null)
                {
                    // Removing before reassigning keeps a replaced button, if it is still on
                    // screen, from firing btnSTCG4_Click.
                    button.Click -= value2;
                }

                _btnSTCG4 = value;
                button = _btnSTCG4;
                if (button != null)
                {
                    // Reassigning the same button yields one Click subscription, not two, because
                    // the removal above ran first.
                    button.Click += value2;
                }
            }
        }

        /// <summary>
        /// Panel holder with no event wiring.
        /// </summary>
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
        /// Subscribes Change, MouseDown and ComboCloseUp, using the same detach, store and attach
        /// order as sprSTCG4 but without Advance.
        /// </summary>
        internal virtual FpSpread sprDeduct9
        {
            get
            {
                return _sprDeduct9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprDeduct9_Change;
                MouseEventHandler value3 = sprDeduct9_MouseDown;
                EditorNotifyEventHandler value4 = sprDeduct9_ComboCloseUp;

                var fpSpread = _sprDeduct9;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.MouseDown -= value3;
                    fpSpread.ComboCloseUp -= value4;
                }

                _sprDeduct9 = value;

                fpSpread = _sprDeduct9;
                // Each event gets its own handler, so the order of these three additions does not
                // change which method runs for which event.
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.MouseDown += value3;
                    fpSpread.ComboCloseUp += value4;
                }
            }
        }

        internal virtual SheetView sprDeduct9_Sheet1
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

        internal virtual TextBox txtTotalAmtTaxUsDTAALtcg
        {
            get
            {
                return _txtTotalAmtTaxUsDTAALtcg;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtTaxUsDTAALtcg = value;
            }
        }

        internal virtual Label Label387
        {
            get
            {
                return _Label387;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label387 = value;
            }
        }

        internal virtual TextBox txtTotalAmtNotTaxUsDTAALtcg
        {
            get
            {
                return _txtTotalAmtNotTaxUsDTAALtcg;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtNotTaxUsDTAALtcg = value;
            }
        }

        internal virtual Label Label388
        {
            get
            {
                return _Label388;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label388 = value;
            }
        }

        internal virtual TextBox TextBox54
        {
            get
            {
                return _TextBox54;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox54 = value;
            }
        }

        /// <summary>
        /// Same single-handler Click pattern as btnSTCG4, routed to btnLTCG9_Click.
        /// </summary>
        internal virtual Button btnLTCG9
        {
            get
            {
                return _btnLTCG9;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = btnLTCG9_Click;
                var button = _btnLTCG9;
                if (button != null)
                {
                    button.Click -= value2;
                }

                _btnLTCG9 = value;
                button = _btnLTCG9;
                if (button != null)
                {
                    button.Click += value2;
                }
            }
        }

        /// <summary>
        /// Handles Change and ButtonClicked. ButtonClicked takes an EditorNotifyEventHandler, the
        /// same delegate type ComboCloseUp uses on the other spreadsheets.
        /// </summary>
        internal virtual FpSpread sprLTCG
        {
            get
            {
                return _sprLTCG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprLTCG_Change;
                EditorNotifyEventHandler value3 = sprLTCG_ButtonClicked;

                var fpSpread = _sprLTCG;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.ButtonClicked -= value3;
                }

                _sprLTCG = value;

                fpSpread = _sprLTCG;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.ButtonClicked += value3;
                }
            }
        }

        internal virtual SheetView sprLTCG_Sheet1
        {
            get
            {
                return _sprLTCG_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCG_Sheet1 = value;
            }
        }

        internal virtual Label Label143
        {
            get
            {
                return _Label143;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        /// <summary>
        /// TextChanged goes to txtTotalDeduction54B_TextChanged, the method shared with
        /// txtTotalDeduction54G, txtTotalDeduction54EC and txtTotalDeduction54D. A text change in
        /// any of the four runs the same code.
        /// </summary>
        internal virtual TextBox txtTotalDeduction54GA
        {
            get
            {
                return _txtTotalDeduction54GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Each setter removes the handler only from its own previous box. If one TextBox
                // were assigned to two of the four properties, it would carry the shared handler
                // twice, once from each setter.
                EventHandler value2 = txtTotalDeduction54B_TextChanged;
                var textBox = _txtTotalDeduction54GA;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalDeduction54GA = value;
                textBox = _txtTotalDeduction54GA;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label78
        {
            get
            {
                return _Label78;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label78 = value;
            }
        }

        /// <summary>
        /// Change and Advance go to methods named after this spreadsheet, so each 54-series
        /// spreadsheet has its own handlers, unlike the shared handler on the total text boxes.
        /// </summary>
        internal virtual FpSpread sprCGDeduction54GA
        {
            get
            {
                return _sprCGDeduction54GA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprCGDeduction54GA_Change;
                AdvanceEventHandler value3 = sprCGDeduction54GA_Advance;

                var fpSpread = _sprCGDeduction54GA;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                }

                _sprCGDeduction54GA = value;

                fpSpread = _sprCGDeduction54GA;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54GA_Sheet1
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

        /// <summary>
        /// Second of the four text boxes sharing txtTotalDeduction54B_TextChanged, wired with the
        /// same remove-then-add order.
        /// </summary>
        internal virtual TextBox txtTotalDeduction54G
        {
            get
            {
                return _txtTotalDeduction54G;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalDeduction54B_TextChanged;
                var textBox = _txtTotalDeduction54G;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalDeduction54G = value;
                textBox = _txtTotalDeduction54G;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Same Change and Advance pairing as sprCGDeduction54GA, bound to the 54G handlers.
        /// </summary>
        internal virtual FpSpread sprCGDeduction54G
        {
            get
            {
                return _sprCGDeduction54G;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprCGDeduction54G_Change;
                AdvanceEventHandler value3 = sprCGDeduction54G_Advance;

                var fpSpread = _sprCGDeduction54G;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                }

                _sprCGDeduction54G = value;

                fpSpread = _sprCGDeduction54G;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54G_Sheet1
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

        internal virtual Label Label390
        {
            get
            {
                return _Label390;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        /// <summary>
        /// Third text box routed to the shared txtTotalDeduction54B_TextChanged handler.
        /// </summary>
        internal virtual TextBox txtTotalDeduction54EC
        {
            get
            {
                return _txtTotalDeduction54EC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalDeduction54B_TextChanged;
                var textBox = _txtTotalDeduction54EC;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalDeduction54EC = value;
                textBox = _txtTotalDeduction54EC;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Change and Advance pairing bound to the 54EC handlers, moved to the new spreadsheet on
        /// each assignment.
        /// </summary>
        internal virtual FpSpread sprCGDeduction54EC
        {
            get
            {
                return _sprCGDeduction54EC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprCGDeduction54EC_Change;
                AdvanceEventHandler value3 = sprCGDeduction54EC_Advance;

                var fpSpread = _sprCGDeduction54EC;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                }

                _sprCGDeduction54EC = value;

                fpSpread = _sprCGDeduction54EC;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54EC_Sheet1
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

        internal virtual Label Label396
        {
            get
            {
                return _Label396;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label396 = value;
            }
        }

        /// <summary>
        /// Fourth and last text box routed to the shared txtTotalDeduction54B_TextChanged handler.
        /// </summary>
        internal virtual TextBox txtTotalDeduction54D
        {
            get
            {
                return _txtTotalDeduction54D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalDeduction54B_TextChanged;
                var textBox = _txtTotalDeduction54D;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalDeduction54D = value;
                textBox = _txtTotalDeduction54D;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        /// <summary>
        /// Change and Advance pairing bound to the 54D handlers, following the same detach, store
        /// and attach order.
        /// </summary>
        internal virtual FpSpread sprCGDeduction54D
        {
            get
            {
                return _sprCGDeduction54D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprCGDeduction54D_Change;
                AdvanceEventHandler value3 = sprCGDeduction54D_Advance;

                var fpSpread = _sprCGDeduction54D;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                }

                _sprCGDeduction54D = value;

                fpSpread = _sprCGDeduction54D;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                }
            }
        }

        internal virtual SheetView sprCGDeduction54D_Sheet1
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

        internal virtual Label Label398
        {
            get
            {
                return _Label398;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        /// <summary>
        /// Unlike the four deduction totals above, this text box gets no TextChanged handler, so
        /// setting its text raises nothing the form handles.
        /// </summary>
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

        internal virtual Label Label391
        {
            get
            {
                return _Label391;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label391 = value;
            }
        }

        /// <summary>
        /// Plain holder; its text changes trigger no handler from this class.
        /// </summary>
        internal virtual TextBox txtSchICDSTotalNegative
        {
            get
            {
                return _txtSchICDSTotalNegative;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotalNegative = value;
            }
        }

        internal virtual Label Label266
        {
            get
            {
                return _Label266;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label266 = value;
            }
        }

        /// <summary>
        /// Last property, stored with no event hookup like the other labels, panels and plain text
        /// boxes.
        /// </summary>
        internal virtual TextBox txtSchICDSTotal
        {
            get
            {
                return _txtSchICDSTotal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotal = value;
            }
        }
    }
}
