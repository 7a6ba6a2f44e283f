/*
 * Holds the control properties of the frmITR7U_24 form, most of them plain auto-properties for
 * labels, text boxes, a check box, a masked text box and a tab page. Some text boxes, a picture
 * box and the sprOSPTI spread instead keep a private backing field, and their setters move the
 * event subscriptions. Each such setter unhooks its handler from the control it held, stores the
 * new control, then hooks the same handler to it. Assigning a control to one of these properties
 * is therefore what makes its events reach the form's handlers, and several text boxes share one
 * TextChanged handler. TRACE is defined for this file so that calls marked conditional on it are
 * compiled here.
 */
#define TRACE
#pragma warning disable IDE1006 // Naming Styles
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex;
using BriteRex.API21;

namespace ElveTra {
    public partial class frmITR7U_24 : System.Windows.Forms.Form {
        #region "Control Properties"
        /// <summary>
        /// Plain auto-properties carry no event wiring, so replacing one of these controls takes
        /// nothing beyond the assignment.
        /// </summary>
        internal virtual Label Label669 { get; set; }
        internal virtual Label Label668 { get; set; }
        internal virtual Label Label543 { get; set; }
        internal virtual Label Label381 { get; set; }
        internal virtual Label Label380 { get; set; }
        internal virtual TextBox txtIntermediaryCity { get; set; }
        internal virtual TextBox txtIntemediaryName { get; set; }
        internal virtual CheckBox chkERI { get; set; }
        /// <summary>
        /// Backing field read by the property below. Assigning it directly skips the setter, which
        /// leaves TextChanged unwired on the new box and still wired on the old one.
        /// </summary>
        private TextBox _txtAggregateBTI17;

        internal virtual TextBox txtAggregateBTI17 {
            get {
                return _txtAggregateBTI17;
            }

            // Synchronized locks the form instance for the setter body, so two threads assigning
            // this property cannot interleave the unhook, store and hook steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // One delegate serves both removal and addition. Removal matches because delegates
                // to the same method on the same instance compare equal.
                EventHandler EventHandler = txtAggregateBTI17_TextChanged;
                TextBox textBox = _txtAggregateBTI17;
                // The null check covers the first assignment, when nothing is stored yet. It also
                // covers a later assignment of null, which only detaches the old box.
                if (textBox != null) {
                    // Detaching first stops the replaced text box from calling the handler once it
                    // is no longer this property's control.
                    textBox.TextChanged -= EventHandler;
                }

                // If the same box is assigned again, it is detached and then reattached. It ends
                // with exactly one subscription, not two.
                _txtAggregateBTI17 = value;
                textBox = _txtAggregateBTI17;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label748 { get; set; }
        private PictureBox _PicSave;

        /// <summary>
        /// Clicking the picture box runs PicSave_Click_1. The setter keeps the same detach, store,
        /// attach order as the text box properties.
        /// </summary>
        internal virtual PictureBox PicSave {
            get {
                return _PicSave;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // The handler name carries a _1 suffix. Refer to it exactly as written when
                // changing the wiring.
                EventHandler EventHandler = PicSave_Click_1;
                PictureBox pictureBox = _PicSave;
                if (pictureBox != null) {
                    pictureBox.Click -= EventHandler;
                }

                _PicSave = value;
                pictureBox = _PicSave;
                if (pictureBox != null) {
                    pictureBox.Click += EventHandler;
                }
            }
        }

        internal virtual Label Label860 { get; set; }
        internal virtual Label Label861 { get; set; }
        internal virtual TextBox txtLEIno { get; set; }
        internal virtual MaskedTextBox mskLEIDate { get; set; }
        internal virtual Label Label862 { get; set; }
        internal virtual Label Label863 { get; set; }
        internal virtual Label Label864 { get; set; }
        internal virtual TabPage TabPage12 { get; set; }
        internal virtual TextBox txtbussTrustPY56 { get; set; }
        internal virtual Label Label865 { get; set; }
        private TextBox _txtIntExp57;

        /// <summary>
        /// The TextChanged handler wired here is txtExpensesSec57_TextChanged, whose name differs
        /// from the property's. Go by this setter when tracing what an edit to the box triggers.
        /// </summary>
        internal virtual TextBox txtIntExp57 {
            get {
                return _txtIntExp57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtExpensesSec57_TextChanged;
                TextBox textBox = _txtIntExp57;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtIntExp57 = value;
                textBox = _txtIntExp57;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        private TextBox _txtUsrIntExp57;

        /// <summary>
        /// Unlike txtIntExp57, this box has a handler named after itself,
        /// txtUsrIntExp57_TextChanged.
        /// </summary>
        internal virtual TextBox txtUsrIntExp57 {
            get {
                return _txtUsrIntExp57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtUsrIntExp57_TextChanged;
                TextBox textBox = _txtUsrIntExp57;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtUsrIntExp57 = value;
                textBox = _txtUsrIntExp57;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label650 { get; set; }
        internal virtual Label Label660 { get; set; }
        private TextBox _txtDividend22e;

        /// <summary>
        /// Shares txtDividendOthThan22e_TextChanged with the txtDividendOthThan22e property below,
        /// so a text change in either box runs the same handler. The handler can tell the two apart
        /// only through its sender argument.
        /// </summary>
        internal virtual TextBox txtDividend22e {
            get {
                return _txtDividend22e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtDividendOthThan22e_TextChanged;
                TextBox textBox = _txtDividend22e;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtDividend22e = value;
                textBox = _txtDividend22e;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label613 { get; set; }
        private TextBox _txtDividendOthThan22e;

        internal virtual TextBox txtDividendOthThan22e {
            get {
                return _txtDividendOthThan22e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtDividendOthThan22e_TextChanged;
                TextBox textBox = _txtDividendOthThan22e;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtDividendOthThan22e = value;
                textBox = _txtDividendOthThan22e;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label649 { get; set; }
        private FpSpread _sprOSPTI;

        /// <summary>
        /// Two subscriptions move together here: the spread's Change event goes to sprOSPTI_Change
        /// and its MouseDown event to sprOSPTI_MouseDown.
        /// </summary>
        internal virtual FpSpread sprOSPTI {
            get {
                return _sprOSPTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // Both delegates are built before anything is detached, so the same instances
                // serve the removal from the old spread and the addition to the new one.
                ChangeEventHandler ChangeEventHandler = sprOSPTI_Change;
                MouseEventHandler MouseEventHandler = sprOSPTI_MouseDown;
                FpSpread spread = _sprOSPTI;
                if (spread != null) {
                    // Both events are removed before the field changes, so the old spread stops
                    // reporting edits and mouse presses. The cast binds to the MouseDown event as
                    // declared on Control.
                    spread.Change -= ChangeEventHandler;
                    ((Control)spread).MouseDown -= MouseEventHandler;
                }

                // If value is null, neither handler is attached, and the form gets no Change or
                // MouseDown from any spread until a new one is set.
                _sprOSPTI = value;
                spread = _sprOSPTI;
                if (spread != null) {
                    spread.Change += ChangeEventHandler;
                    ((Control)spread).MouseDown += MouseEventHandler;
                }
            }
        }

        private SheetView _sprOSPTI_Sheet1;

        /// <summary>
        /// The sheet property only stores its value and wires no events. Replacing the sheet leaves
        /// the sprOSPTI subscriptions untouched, since those live on the spread control.
        /// </summary>
        internal virtual SheetView sprOSPTI_Sheet1 {
            get {
                return _sprOSPTI_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _sprOSPTI_Sheet1 = value;
            }
        }

        private TextBox _txtOSIncDisallwnExmpUs10;

        /// <summary>
        /// Edits to this box run txtDividendsIncome_TextChanged.
        /// </summary>
        internal virtual TextBox txtOSIncDisallwnExmpUs10 {
            get {
                return _txtOSIncDisallwnExmpUs10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtDividendsIncome_TextChanged;
                TextBox textBox = _txtOSIncDisallwnExmpUs10;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtOSIncDisallwnExmpUs10 = value;
                textBox = _txtOSIncDisallwnExmpUs10;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label603 { get; set; }
        internal virtual Label Label702 { get; set; }
        private FpSpread _sprOSAccruDtls;

        /// <summary>
        /// Unlike sprOSPTI, this spread's setter attaches no handlers. Assigning it changes the
        /// stored reference only.
        /// </summary>
        internal virtual FpSpread sprOSAccruDtls {
            get {
                return _sprOSAccruDtls;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                // No detach step is needed because nothing was hooked to the previous spread
                // through this property.
                _sprOSAccruDtls = value;
            }
        }

        private SheetView _sprOSAccruDtls_Sheet1;

        /// <summary>
        /// Stored alongside sprOSAccruDtls with the same plain, synchronized setter.
        /// </summary>
        internal virtual SheetView sprOSAccruDtls_Sheet1 {
            get {
                return _sprOSAccruDtls_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        internal virtual Label Label703 { get; set; }
        private TextBox _txtOSDed59RaceHor;

        /// <summary>
        /// First of four text boxes here wired to txtReceiptRaceHorse_TextChanged. The others are
        /// txtOSDed58RaceHor, txtDeductionSec57RaceHorse and txtReceiptRaceHorse. A change in any
        /// of them runs that single handler.
        /// </summary>
        internal virtual TextBox txtOSDed59RaceHor {
            get {
                return _txtOSDed59RaceHor;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtReceiptRaceHorse_TextChanged;
                TextBox textBox = _txtOSDed59RaceHor;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtOSDed59RaceHor = value;
                textBox = _txtOSDed59RaceHor;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        private TextBox _txtOSDed58RaceHor;

        /// <summary>
        /// Second box on txtReceiptRaceHorse_TextChanged. Changing this wiring alters what edits
        /// here trigger, without touching the three other boxes.
        /// </summary>
        internal virtual TextBox txtOSDed58RaceHor {
            get {
                return _txtOSDed58RaceHor;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtReceiptRaceHorse_TextChanged;
                TextBox textBox = _txtOSDed58RaceHor;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtOSDed58RaceHor = value;
                textBox = _txtOSDed58RaceHor;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label715 { get; set; }
        internal virtual Label Label717 { get; set; }
        private TextBox _txtOSDed59;

        /// <summary>
        /// First of three boxes wired to txtOtherGrossIncome_TextChanged, together with txtOSDed58
        /// and txtTotalSec57.
        /// </summary>
        internal virtual TextBox txtOSDed59 {
            get {
                return _txtOSDed59;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtOtherGrossIncome_TextChanged;
                TextBox textBox = _txtOSDed59;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtOSDed59 = value;
                textBox = _txtOSDed59;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        private TextBox _txtOSDed58;

        /// <summary>
        /// Second box on txtOtherGrossIncome_TextChanged. Its setter is identical to txtOSDed59's
        /// apart from the field.
        /// </summary>
        internal virtual TextBox txtOSDed58 {
            get {
                return _txtOSDed58;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtOtherGrossIncome_TextChanged;
                TextBox textBox = _txtOSDed58;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtOSDed58 = value;
                textBox = _txtOSDed58;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label723 { get; set; }
        internal virtual Label Label724 { get; set; }
        private TextBox _txtOtherSourceIncome;

        /// <summary>
        /// This setter only stores the box. Text changes in txtOtherSourceIncome raise nothing
        /// through this property.
        /// </summary>
        internal virtual TextBox txtOtherSourceIncome {
            get {
                return _txtOtherSourceIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                _txtOtherSourceIncome = value;
            }
        }

        private TextBox _txtBalanceRaceHorseIncome;

        /// <summary>
        /// Shares txtOtherIncomeOthSource_TextChanged with the txtOtherIncomeOthSource property
        /// below, so edits to either box run that handler.
        /// </summary>
        internal virtual TextBox txtBalanceRaceHorseIncome {
            get {
                return _txtBalanceRaceHorseIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtOtherIncomeOthSource_TextChanged;
                TextBox textBox = _txtBalanceRaceHorseIncome;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtBalanceRaceHorseIncome = value;
                textBox = _txtBalanceRaceHorseIncome;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        private TextBox _txtDeductionSec57RaceHorse;

        /// <summary>
        /// Third box on txtReceiptRaceHorse_TextChanged.
        /// </summary>
        internal virtual TextBox txtDeductionSec57RaceHorse {
            get {
                return _txtDeductionSec57RaceHorse;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtReceiptRaceHorse_TextChanged;
                TextBox textBox = _txtDeductionSec57RaceHorse;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtDeductionSec57RaceHorse = value;
                textBox = _txtDeductionSec57RaceHorse;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        private TextBox _txtReceiptRaceHorse;

        /// <summary>
        /// Fourth box on txtReceiptRaceHorse_TextChanged, and the one the handler is named after.
        /// </summary>
        internal virtual TextBox txtReceiptRaceHorse {
            get {
                return _txtReceiptRaceHorse;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtReceiptRaceHorse_TextChanged;
                TextBox textBox = _txtReceiptRaceHorse;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtReceiptRaceHorse = value;
                textBox = _txtReceiptRaceHorse;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        private TextBox _txtOtherIncomeOthSource;

        /// <summary>
        /// Second box on txtOtherIncomeOthSource_TextChanged, the box the handler is named after.
        /// </summary>
        internal virtual TextBox txtOtherIncomeOthSource {
            get {
                return _txtOtherIncomeOthSource;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtOtherIncomeOthSource_TextChanged;
                TextBox textBox = _txtOtherIncomeOthSource;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtOtherIncomeOthSource = value;
                textBox = _txtOtherIncomeOthSource;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        internal virtual Label Label725 { get; set; }
        internal virtual Label Label726 { get; set; }
        internal virtual Label Label727 { get; set; }
        internal virtual Label Label728 { get; set; }
        internal virtual Label Label729 { get; set; }
        internal virtual Label Label730 { get; set; }
        private TextBox _txtIncomeFrmOthSrc;

        /// <summary>
        /// Has its own handler, txtIncomeFrmOthSrc_TextChanged, shared with no other property here.
        /// </summary>
        internal virtual TextBox txtIncomeFrmOthSrc {
            get {
                return _txtIncomeFrmOthSrc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtIncomeFrmOthSrc_TextChanged;
                TextBox textBox = _txtIncomeFrmOthSrc;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                _txtIncomeFrmOthSrc = value;
                textBox = _txtIncomeFrmOthSrc;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        private TextBox _txtTotalSec57;

        /// <summary>
        /// Third box on txtOtherGrossIncome_TextChanged. A change to the total, to txtOSDed58 or to
        /// txtOSDed59 runs that one handler.
        /// </summary>
        internal virtual TextBox txtTotalSec57 {
            get {
                return _txtTotalSec57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set {
                EventHandler EventHandler = txtOtherGrossIncome_TextChanged;
                TextBox textBox = _txtTotalSec57;
                if (textBox != null) {
                    textBox.TextChanged -= EventHandler;
                }

                // The field is stored between unhook and hook, so the handler ends up attached
                // only to the box this property now returns.
                _txtTotalSec57 = value;
                textBox = _txtTotalSec57;
                if (textBox != null) {
                    textBox.TextChanged += EventHandler;
                }
            }
        }

        #endregion
    }
}
