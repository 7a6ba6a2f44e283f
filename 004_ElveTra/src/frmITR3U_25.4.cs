/*
 * Holds part of a Windows Forms form's control fields and the properties that wrap them: labels,
 * text boxes, masked text boxes, combo boxes, a group box, tab pages, and FarPoint spreadsheets
 * with their sheet views. Each control sits in a private field marked with
 * AccessedThroughProperty, and an internal virtual property reads and writes it. The setters lock
 * the form instance while they run. Some setters also move event handlers from the old control to
 * the new one, so the handlers stay on whichever control the property currently holds. Those
 * handlers are named here and defined elsewhere in the partial class.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Every field below follows the same pattern: the attribute names the property that wraps
        /// the field. Other code should assign through that property, because only the property
        /// runs the setter logic (the lock and, for some controls, the event rewiring). Writing to
        /// the field directly skips both.
        /// </summary>
        [AccessedThroughProperty("Label454")]
        private Label _Label454;

        [AccessedThroughProperty("Label455")]
        private Label _Label455;

        [AccessedThroughProperty("txtSchedule80IA")]
        private TextBox _txtSchedule80IA;

        [AccessedThroughProperty("Label456")]
        private Label _Label456;

        [AccessedThroughProperty("Label417")]
        private Label _Label417;

        /// <summary>
        /// Backing field for the spread that carries the ButtonClicked and Change handlers. Those
        /// handlers are attached only to the object stored here through the sprESOP setter.
        /// </summary>
        [AccessedThroughProperty("sprESOP")]
        private FpSpread _sprESOP;

        [AccessedThroughProperty("sprESOP_Sheet1")]
        private SheetView _sprESOP_Sheet1;

        [AccessedThroughProperty("txtTotalTaxAttributedAmt")]
        private TextBox _txtTotalTaxAttributedAmt;

        [AccessedThroughProperty("lblITR3")]
        private Label _lblITR3;

        [AccessedThroughProperty("TabPage32")]
        private TabPage _TabPage32;

        [AccessedThroughProperty("Label379")]
        private Label _Label379;

        [AccessedThroughProperty("txtTotalVDACG")]
        private TextBox _txtTotalVDACG;

        [AccessedThroughProperty("Label155")]
        private Label _Label155;

        [AccessedThroughProperty("txtTotalVDABP")]
        private TextBox _txtTotalVDABP;

        [AccessedThroughProperty("Label252")]
        private Label _Label252;

        /// <summary>
        /// Backing field for the spread whose Advance, Change and MouseDown handlers the sprVDA
        /// setter keeps in step with this value.
        /// </summary>
        [AccessedThroughProperty("sprVDA")]
        private FpSpread _sprVDA;

        [AccessedThroughProperty("sprVDA_Sheet1")]
        private SheetView _sprVDA_Sheet1;

        [AccessedThroughProperty("Label400")]
        private Label _Label400;

        [AccessedThroughProperty("Label457")]
        private Label _Label457;

        [AccessedThroughProperty("txtCGC3")]
        private TextBox _txtCGC3;

        [AccessedThroughProperty("Label458")]
        private Label _Label458;

        [AccessedThroughProperty("txtCGC2")]
        private TextBox _txtCGC2;

        [AccessedThroughProperty("Label459")]
        private Label _Label459;

        [AccessedThroughProperty("txtBTI4d")]
        private TextBox _txtBTI4d;

        [AccessedThroughProperty("Label461")]
        private Label _Label461;

        [AccessedThroughProperty("txtBTI4e")]
        private TextBox _txtBTI4e;

        [AccessedThroughProperty("Label460")]
        private Label _Label460;

        /// <summary>
        /// Backing field for the spread with the most handlers in this part: six of them, all
        /// managed by the sprTCS setter.
        /// </summary>
        [AccessedThroughProperty("sprTCS")]
        private FpSpread _sprTCS;

        [AccessedThroughProperty("sprTCS_Sheet1")]
        private SheetView _sprTCS_Sheet1;

        [AccessedThroughProperty("TabPage1")]
        private TabPage _TabPage1;

        [AccessedThroughProperty("mskDOBC")]
        private MaskedTextBox _mskDOBC;

        [AccessedThroughProperty("txtAggrPaymentTrans")]
        private TextBox _txtAggrPaymentTrans;

        [AccessedThroughProperty("txtNumberOfUsers")]
        private TextBox _txtNumberOfUsers;

        [AccessedThroughProperty("Label423")]
        private Label _Label423;

        [AccessedThroughProperty("Label422")]
        private Label _Label422;

        [AccessedThroughProperty("Label421")]
        private Label _Label421;

        [AccessedThroughProperty("cboSEP")]
        private ComboBox _cboSEP;

        [AccessedThroughProperty("Label419")]
        private Label _Label419;

        [AccessedThroughProperty("sprclauseiv7provisio139iType")]
        private FpSpread _sprclauseiv7provisio139iType;

        [AccessedThroughProperty("sprclauseiv7provisio139iType_Sheet1")]
        private SheetView _sprclauseiv7provisio139iType_Sheet1;

        [AccessedThroughProperty("cboclauseiv7provisio139i")]
        private ComboBox _cboclauseiv7provisio139i;

        [AccessedThroughProperty("Label420")]
        private Label _Label420;

        [AccessedThroughProperty("mskForm10IEADate")]
        private MaskedTextBox _mskForm10IEADate;

        [AccessedThroughProperty("txtForm10IEAAckNo")]
        private TextBox _txtForm10IEAAckNo;

        [AccessedThroughProperty("Label448")]
        private Label _Label448;

        [AccessedThroughProperty("cboNewTaxRegime")]
        private ComboBox _cboNewTaxRegime;

        [AccessedThroughProperty("cboSubResident")]
        private ComboBox _cboSubResident;

        [AccessedThroughProperty("grbnonResident")]
        private GroupBox _grbnonResident;

        [AccessedThroughProperty("Label352")]
        private Label _Label352;

        [AccessedThroughProperty("cboNonResJuri")]
        private ComboBox _cboNonResJuri;

        [AccessedThroughProperty("Label353")]
        private Label _Label353;

        [AccessedThroughProperty("txtNonResPeriod")]
        private TextBox _txtNonResPeriod;

        [AccessedThroughProperty("txtNonResTIN")]
        private TextBox _txtNonResTIN;

        [AccessedThroughProperty("Label354")]
        private Label _Label354;

        [AccessedThroughProperty("Label29")]
        private Label _Label29;

        [AccessedThroughProperty("Label228")]
        private Label _Label228;

        [AccessedThroughProperty("txtNonResTIN2")]
        private TextBox _txtNonResTIN2;

        [AccessedThroughProperty("Label203")]
        private Label _Label203;

        [AccessedThroughProperty("cboRep")]
        private ComboBox _cboRep;

        [AccessedThroughProperty("txtReprAadhar")]
        private TextBox _txtReprAadhar;

        [AccessedThroughProperty("Label429")]
        private Label _Label429;

        [AccessedThroughProperty("Label415")]
        private Label _Label415;

        /// <summary>
        /// Plain wrapper: the getter returns the field without locking. The setter only stores the
        /// value, so no events are tied to this label here.
        /// </summary>
        internal virtual Label Label454
        {
            get
            {
                return _Label454;
            }
            // Synchronized on an instance member locks the form object for the length of the
            // setter. Two threads assigning different properties of the same form therefore run
            // one after the other, while reads through the getters take no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label454 = value;
            }
        }

        internal virtual Label Label455
        {
            get
            {
                return _Label455;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label455 = value;
            }
        }

        internal virtual TextBox txtSchedule80IA
        {
            get
            {
                return _txtSchedule80IA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchedule80IA = value;
            }
        }

        internal virtual Label Label456
        {
            get
            {
                return _Label456;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label456 = value;
            }
        }

        internal virtual Label Label417
        {
            get
            {
                return _Label417;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label417 = value;
            }
        }

        /// <summary>
        /// Assigning this property moves the ButtonClicked and Change handlers off the previous
        /// spread and onto the new one. Each handler stays attached to exactly one control at a
        /// time.
        /// </summary>
        internal virtual FpSpread sprESOP
        {
            get
            {
                return _sprESOP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Fresh delegates are built on every set. Removal still works, because delegates
                // compare equal when their target instance and method match, so -= finds the
                // subscription made by an earlier set.
                EditorNotifyEventHandler value2 = sprESOP_ButtonClicked;
                ChangeEventHandler value3 = sprESOP_Change;
                FpSpread sprESOP = _sprESOP;
                // On the first assignment the field is still null, so this branch is skipped and
                // nothing is detached.
                if (sprESOP != null)
                {
                    sprESOP.ButtonClicked -= value2;
                    sprESOP.Change -= value3;
                }

                // The field changes only after the old control has been detached. If the steps
                // were reversed, the old spread would keep firing sprESOP_ButtonClicked and
                // sprESOP_Change into this form after being replaced.
                _sprESOP = value;
                sprESOP = _sprESOP;
                // Assigning null leaves the property empty with no handlers attached anywhere.
                // Re-assigning the same spread detaches and then reattaches, so it still ends with
                // one subscription per handler.
                if (sprESOP != null)
                {
                    sprESOP.ButtonClicked += value2;
                    sprESOP.Change += value3;
                }
            }
        }

        internal virtual SheetView sprESOP_Sheet1
        {
            get
            {
                return _sprESOP_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprESOP_Sheet1 = value;
            }
        }

        /// <summary>
        /// Plain text box wrapper: nothing is subscribed to its events here.
        /// </summary>
        internal virtual TextBox txtTotalTaxAttributedAmt
        {
            get
            {
                return _txtTotalTaxAttributedAmt;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxAttributedAmt = value;
            }
        }

        internal virtual Label lblITR3
        {
            get
            {
                return _lblITR3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblITR3 = value;
            }
        }

        internal virtual TabPage TabPage32
        {
            get
            {
                return _TabPage32;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage32 = value;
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

        /// <summary>
        /// This text box raises the same handler as txtCGC2, named txtCGC2_TextChanged. Typing in
        /// either box runs that one method, which cannot tell the boxes apart except through its
        /// sender argument.
        /// </summary>
        internal virtual TextBox txtTotalVDACG
        {
            get
            {
                return _txtTotalVDACG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only one handler is managed here. A TextChanged subscription added to this box
                // anywhere else is not removed when the property is replaced.
                EventHandler value2 = txtCGC2_TextChanged;
                TextBox txtTotalVDACG = _txtTotalVDACG;
                if (txtTotalVDACG != null)
                    txtTotalVDACG.TextChanged -= value2;
                _txtTotalVDACG = value;
                txtTotalVDACG = _txtTotalVDACG;
                if (txtTotalVDACG != null)
                    txtTotalVDACG.TextChanged += value2;
            }
        }

        internal virtual Label Label155
        {
            get
            {
                return _Label155;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        /// <summary>
        /// Unlike txtTotalVDACG, this text box gets no TextChanged wiring in this setter.
        /// </summary>
        internal virtual TextBox txtTotalVDABP
        {
            get
            {
                return _txtTotalVDABP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalVDABP = value;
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
        /// Three handlers follow the spread stored here: Advance, Change and MouseDown. Each one is
        /// removed from the previous spread before the new spread is stored, and added to the new
        /// one after.
        /// </summary>
        internal virtual FpSpread sprVDA
        {
            get
            {
                return _sprVDA;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value2 = sprVDA_Advance;
                ChangeEventHandler value3 = sprVDA_Change;
                // The MouseDown handler uses the standard WinForms MouseEventHandler type, because
                // it subscribes to the Control-level MouseDown event.
                MouseEventHandler value4 = sprVDA_MouseDown;
                FpSpread sprVDA = _sprVDA;
                if (sprVDA != null)
                {
                    // MouseDown is reached through a cast to Control, so both the -= and the +=
                    // bind to the event declared on Control. The detach and attach lines must use
                    // the same cast, or the removal would target a different event and leave the
                    // old subscription in place.
                    sprVDA.Advance -= value2;
                    sprVDA.Change -= value3;
                    ((Control)sprVDA).MouseDown -= value4;
                }

                _sprVDA = value;
                sprVDA = _sprVDA;
                if (sprVDA != null)
                {
                    sprVDA.Advance += value2;
                    sprVDA.Change += value3;
                    ((Control)sprVDA).MouseDown += value4;
                }
            }
        }

        /// <summary>
        /// The sheet view is stored without any handlers. The events listed above are raised by the
        /// spread control itself, not by this sheet.
        /// </summary>
        internal virtual SheetView sprVDA_Sheet1
        {
            get
            {
                return _sprVDA_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprVDA_Sheet1 = value;
            }
        }

        internal virtual Label Label400
        {
            get
            {
                return _Label400;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label400 = value;
            }
        }

        internal virtual Label Label457
        {
            get
            {
                return _Label457;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label457 = value;
            }
        }

        /// <summary>
        /// Plain wrapper: nothing is subscribed to txtCGC3's events in this part, even though the
        /// name resembles txtCGC2.
        /// </summary>
        internal virtual TextBox txtCGC3
        {
            get
            {
                return _txtCGC3;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCGC3 = value;
            }
        }

        internal virtual Label Label458
        {
            get
            {
                return _Label458;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label458 = value;
            }
        }

        /// <summary>
        /// This text box carries two TextChanged handlers, txtCGC2_TextChanged and
        /// txtTotalCG_TextChanged. The first is also shared with txtTotalVDACG.
        /// </summary>
        internal virtual TextBox txtCGC2
        {
            get
            {
                return _txtCGC2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCGC2_TextChanged;
                EventHandler value3 = txtTotalCG_TextChanged;
                TextBox txtCGC = _txtCGC2;
                if (txtCGC != null)
                {
                    // Both handlers are removed from the outgoing box. If a third handler is added
                    // later, it must be added to both the detach block and the attach block to
                    // keep them symmetric.
                    txtCGC.TextChanged -= value2;
                    txtCGC.TextChanged -= value3;
                }

                _txtCGC2 = value;
                txtCGC = _txtCGC2;
                if (txtCGC != null)
                {
                    // TextChanged invokes handlers in the order they were added, so on each text
                    // change txtCGC2_TextChanged runs before txtTotalCG_TextChanged. Swapping
                    // these two lines reverses that order, which matters if the second handler
                    // reads anything the first one updates.
                    txtCGC.TextChanged += value2;
                    txtCGC.TextChanged += value3;
                }
            }
        }

        internal virtual Label Label459
        {
            get
            {
                return _Label459;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label459 = value;
            }
        }

        /// <summary>
        /// Moves txtBTI4d_TextChanged to whichever text box is assigned. It follows the same
        /// detach-store-attach order as the other wired setters.
        /// </summary>
        internal virtual TextBox txtBTI4d
        {
            get
            {
                return _txtBTI4d;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBTI4d_TextChanged;
                TextBox txtBTI4d = _txtBTI4d;
                if (txtBTI4d != null)
                    txtBTI4d.TextChanged -= value2;
                _txtBTI4d = value;
                txtBTI4d = _txtBTI4d;
                if (txtBTI4d != null)
                    txtBTI4d.TextChanged += value2;
            }
        }

        internal virtual Label Label461
        {
            get
            {
                return _Label461;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label461 = value;
            }
        }

        /// <summary>
        /// This text box is wired to the handler named txtSalIncome_TextChanged rather than one
        /// matching its own name. Edits here therefore run that shared method, and any change to it
        /// affects this box too.
        /// </summary>
        internal virtual TextBox txtBTI4e
        {
            get
            {
                return _txtBTI4e;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Only this single handler is managed. Replacing the box drops it from the old
                // instance and adds it to the new one.
                EventHandler value2 = txtSalIncome_TextChanged;
                TextBox txtBTI4e = _txtBTI4e;
                if (txtBTI4e != null)
                    txtBTI4e.TextChanged -= value2;
                _txtBTI4e = value;
                txtBTI4e = _txtBTI4e;
                if (txtBTI4e != null)
                    txtBTI4e.TextChanged += value2;
            }
        }

        internal virtual Label Label460
        {
            get
            {
                return _Label460;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label460 = value;
            }
        }

        /// <summary>
        /// Six handlers travel with this spread: Change, Advance, MouseDown, Enter, Leave and
        /// ComboCloseUp. Enter and Leave fire as the control gains and loses focus. ComboCloseUp
        /// and Change come from the spread itself.
        /// </summary>
        internal virtual FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler value2 = sprTCS_Change;
                AdvanceEventHandler value3 = sprTCS_Advance;
                MouseEventHandler value4 = sprTCS_MouseDown;
                // Enter and Leave use the plain EventHandler type because they are Control events,
                // reached through the same Control cast as MouseDown.
                EventHandler value5 = sprTCS_Enter;
                EventHandler value6 = sprTCS_Leave;
                EditorNotifyEventHandler value7 = sprTCS_ComboCloseUp;
                FpSpread sprTCS = _sprTCS;
                if (sprTCS != null)
                {
                    // All six subscriptions are removed before the field changes. The detach list
                    // must mirror the attach list exactly; an entry missing here would leave that
                    // handler bound to a discarded spread.
                    sprTCS.Change -= value2;
                    sprTCS.Advance -= value3;
                    ((Control)sprTCS).MouseDown -= value4;
                    ((Control)sprTCS).Enter -= value5;
                    ((Control)sprTCS).Leave -= value6;
                    sprTCS.ComboCloseUp -= value7;
                }

                _sprTCS = value;
                sprTCS = _sprTCS;
                if (sprTCS != null)
                {
                    sprTCS.Change += value2;
                    sprTCS.Advance += value3;
                    ((Control)sprTCS).MouseDown += value4;
                    ((Control)sprTCS).Enter += value5;
                    ((Control)sprTCS).Leave += value6;
                    // Attach order matches detach order, although order only affects invocation
                    // within a single event, and each event here has just one handler from this
                    // setter.
                    sprTCS.ComboCloseUp += value7;
                }
            }
        }

        /// <summary>
        /// Plain sheet view wrapper for the sprTCS spread: no handlers.
        /// </summary>
        internal virtual SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        /// <summary>
        /// Tab page wrapper with no event wiring. The getter returns whatever instance was last
        /// assigned, including null before initialisation.
        /// </summary>
        internal virtual TabPage TabPage1
        {
            get
            {
                return _TabPage1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage1 = value;
            }
        }

        /// <summary>
        /// Masked text box stored without handlers, so entries in it trigger nothing from this
        /// part.
        /// </summary>
        internal virtual MaskedTextBox mskDOBC
        {
            get
            {
                return _mskDOBC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDOBC = value;
            }
        }

        internal virtual TextBox txtAggrPaymentTrans
        {
            get
            {
                return _txtAggrPaymentTrans;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAggrPaymentTrans = value;
            }
        }

        internal virtual TextBox txtNumberOfUsers
        {
            get
            {
                return _txtNumberOfUsers;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNumberOfUsers = value;
            }
        }

        internal virtual Label Label423
        {
            get
            {
                return _Label423;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label423 = value;
            }
        }

        internal virtual Label Label422
        {
            get
            {
                return _Label422;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label422 = value;
            }
        }

        internal virtual Label Label421
        {
            get
            {
                return _Label421;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label421 = value;
            }
        }

        /// <summary>
        /// Plain combo box wrapper. Changes to its selection raise no handler managed here, unlike
        /// cboSubResident.
        /// </summary>
        internal virtual ComboBox cboSEP
        {
            get
            {
                return _cboSEP;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSEP = value;
            }
        }

        internal virtual Label Label419
        {
            get
            {
                return _Label419;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label419 = value;
            }
        }

        /// <summary>
        /// Keeps MouseDown and Advance on the current spread. MouseDown is again reached through
        /// the Control cast so that detach and attach bind to the same event.
        /// </summary>
        internal virtual FpSpread sprclauseiv7provisio139iType
        {
            get
            {
                return _sprclauseiv7provisio139iType;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler value2 = sprclauseiv7provisio139iType_MouseDown;
                AdvanceEventHandler value3 = sprclauseiv7provisio139iType_Advance;
                // The local copy is read once from the field. Detaching always acts on the
                // instance that was stored before this assignment, even if the incoming value is
                // the same object.
                FpSpread sprclauseiv7provisio139iType = _sprclauseiv7provisio139iType;
                if (sprclauseiv7provisio139iType != null)
                {
                    ((Control)sprclauseiv7provisio139iType).MouseDown -= value2;
                    sprclauseiv7provisio139iType.Advance -= value3;
                }

                _sprclauseiv7provisio139iType = value;
                sprclauseiv7provisio139iType = _sprclauseiv7provisio139iType;
                if (sprclauseiv7provisio139iType != null)
                {
                    ((Control)sprclauseiv7provisio139iType).MouseDown += value2;
                    sprclauseiv7provisio139iType.Advance += value3;
                }
            }
        }

        /// <summary>
        /// Sheet view wrapper for the spread above, with no handlers.
        /// </summary>
        internal virtual SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get
            {
                return _sprclauseiv7provisio139iType_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }

        /// <summary>
        /// Combo box stored without a SelectedIndexChanged subscription in this part.
        /// </summary>
        internal virtual ComboBox cboclauseiv7provisio139i
        {
            get
            {
                return _cboclauseiv7provisio139i;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboclauseiv7provisio139i = value;
            }
        }

        internal virtual Label Label420
        {
            get
            {
                return _Label420;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label420 = value;
            }
        }

        /// <summary>
        /// Masked text box wrapper: no validation or event wiring happens on assignment.
        /// </summary>
        internal virtual MaskedTextBox mskForm10IEADate
        {
            get
            {
                return _mskForm10IEADate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEADate = value;
            }
        }

        internal virtual TextBox txtForm10IEAAckNo
        {
            get
            {
                return _txtForm10IEAAckNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo = value;
            }
        }

        internal virtual Label Label448
        {
            get
            {
                return _Label448;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label448 = value;
            }
        }

        /// <summary>
        /// Plain combo box wrapper. Its selection has no handler attached by this setter.
        /// </summary>
        internal virtual ComboBox cboNewTaxRegime
        {
            get
            {
                return _cboNewTaxRegime;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboNewTaxRegime = value;
            }
        }

        /// <summary>
        /// The only combo box in this part with a managed handler. SelectedIndexChanged is moved to
        /// each newly assigned box so that selection changes keep reaching
        /// cboSubResident_SelectedIndexChanged.
        /// </summary>
        internal virtual ComboBox cboSubResident
        {
            get
            {
                return _cboSubResident;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // If cboSubResident is assigned null, the old box loses the handler and later
                // selection changes on it reach nothing in this form.
                EventHandler value2 = cboSubResident_SelectedIndexChanged;
                ComboBox cboSubResident = _cboSubResident;
                if (cboSubResident != null)
                    cboSubResident.SelectedIndexChanged -= value2;
                _cboSubResident = value;
                cboSubResident = _cboSubResident;
                if (cboSubResident != null)
                    cboSubResident.SelectedIndexChanged += value2;
            }
        }

        /// <summary>
        /// Group box stored as is. Its child controls have their own properties and are not touched
        /// by this setter.
        /// </summary>
        internal virtual GroupBox grbnonResident
        {
            get
            {
                return _grbnonResident;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbnonResident = value;
            }
        }

        internal virtual Label Label352
        {
            get
            {
                return _Label352;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label352 = value;
            }
        }

        internal virtual ComboBox cboNonResJuri
        {
            get
            {
                return _cboNonResJuri;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboNonResJuri = value;
            }
        }

        internal virtual Label Label353
        {
            get
            {
                return _Label353;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label353 = value;
            }
        }

        /// <summary>
        /// Plain text box wrapper with no handlers.
        /// </summary>
        internal virtual TextBox txtNonResPeriod
        {
            get
            {
                return _txtNonResPeriod;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNonResPeriod = value;
            }
        }

        internal virtual TextBox txtNonResTIN
        {
            get
            {
                return _txtNonResTIN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNonResTIN = value;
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

        internal virtual Label Label29
        {
            get
            {
                return _Label29;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label29 = value;
            }
        }

        internal virtual Label Label228
        {
            get
            {
                return _Label228;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label228 = value;
            }
        }

        /// <summary>
        /// Text box wrapper separate from txtNonResTIN. The two share no wiring here, and assigning
        /// one does not affect the other.
        /// </summary>
        internal virtual TextBox txtNonResTIN2
        {
            get
            {
                return _txtNonResTIN2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNonResTIN2 = value;
            }
        }

        internal virtual Label Label203
        {
            get
            {
                return _Label203;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label203 = value;
            }
        }

        /// <summary>
        /// Combo box wrapper without event wiring, so a selection change on it raises nothing
        /// managed in this part.
        /// </summary>
        internal virtual ComboBox cboRep
        {
            get
            {
                return _cboRep;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboRep = value;
            }
        }

        /// <summary>
        /// Plain text box wrapper. The setter stores any value, including null, with no checks.
        /// </summary>
        internal virtual TextBox txtReprAadhar
        {
            get
            {
                return _txtReprAadhar;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtReprAadhar = value;
            }
        }

        internal virtual Label Label429
        {
            get
            {
                return _Label429;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label429 = value;
            }
        }

        /// <summary>
        /// Last plain wrapper in this part. Like every setter here it locks the form instance, but
        /// it only replaces the stored label.
        /// </summary>
        internal virtual Label Label415
        {
            get
            {
                return _Label415;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label415 = value;
            }
        }
    }
}
