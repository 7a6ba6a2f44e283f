/*
 * Declares part of the frmITR5U_25 form: one private backing field per control, each wrapped by an
 * internal virtual property. Most properties only store and return their field. The setters for
 * the three spreadsheets, several text boxes and one combo box also move event subscriptions from
 * the old control to the new one, so assigning a control through its property wires its handlers
 * with no separate subscribe step. The setters are synchronized on the form instance; the getters
 * are not.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR5U_25 : Form
    {
        /// <summary>
        /// Each backing field's AccessedThroughProperty attribute names the property that wraps it.
        /// Assign controls through the property rather than the field: for the wired controls,
        /// writing the field directly skips the setter, so the old control keeps its handlers and
        /// the new one gets none.
        /// </summary>
        [AccessedThroughProperty("Label454")] private Label _Label454;
        [AccessedThroughProperty("txtTotSchedule80_IB")] private TextBox _txtTotSchedule80_IB;
        [AccessedThroughProperty("Label455")] private Label _Label455;
        [AccessedThroughProperty("Label456")] private Label _Label456;
        [AccessedThroughProperty("txtINFRAFAC")] private TextBox _txtINFRAFAC;
        [AccessedThroughProperty("txtPOWER")] private TextBox _txtPOWER;
        [AccessedThroughProperty("Label448")] private Label _Label448;
        [AccessedThroughProperty("txtTotSchedule80_IA")] private TextBox _txtTotSchedule80_IA;
        [AccessedThroughProperty("Label433")] private Label _Label433;
        [AccessedThroughProperty("Label268")] private Label _Label268;
        [AccessedThroughProperty("txt80PEligiAmt")] private TextBox _txt80PEligiAmt;
        [AccessedThroughProperty("txt80PTotal")] private TextBox _txt80PTotal;
        /// <summary>
        /// The spreadsheet control and its sheet are held in separate fields. Replacing one does
        /// not update the other.
        /// </summary>
        [AccessedThroughProperty("spr80P")] private FpSpread _spr80P;
        [AccessedThroughProperty("spr80P_Sheet1")] private SheetView _spr80P_Sheet1;
        [AccessedThroughProperty("Label266")] private Label _Label266;
        [AccessedThroughProperty("txtTotalDeductionAllowable")] private TextBox _txtTotalDeductionAllowable;
        [AccessedThroughProperty("txtTotalDeduction")] private TextBox _txtTotalDeduction;
        [AccessedThroughProperty("sprDeduction")] private FpSpread _sprDeduction;
        [AccessedThroughProperty("sprDeduction_Sheet1")] private SheetView _sprDeduction_Sheet1;
        [AccessedThroughProperty("Label211")] private Label _Label211;
        [AccessedThroughProperty("Label264")] private Label _Label264;
        [AccessedThroughProperty("Label263")] private Label _Label263;
        [AccessedThroughProperty("Label202")] private Label _Label202;
        [AccessedThroughProperty("Label176")] private Label _Label176;
        [AccessedThroughProperty("txtDividend22e")] private TextBox _txtDividend22e;
        [AccessedThroughProperty("Label160")] private Label _Label160;
        [AccessedThroughProperty("txtDividendOthThan22e")] private TextBox _txtDividendOthThan22e;
        [AccessedThroughProperty("Label161")] private Label _Label161;
        [AccessedThroughProperty("txtForm10IEAckNo")] private TextBox _txtForm10IEAckNo;
        [AccessedThroughProperty("mskForm10IEDate")] private MaskedTextBox _mskForm10IEDate;
        [AccessedThroughProperty("TextBox1")] private TextBox _TextBox1;
        [AccessedThroughProperty("Label358")] private Label _Label358;
        [AccessedThroughProperty("Label378")] private Label _Label378;
        [AccessedThroughProperty("GroupBox1")] private GroupBox _GroupBox1;
        [AccessedThroughProperty("rdoNotOpt")] private RadioButton _rdoNotOpt;
        [AccessedThroughProperty("rdoOptNow")] private RadioButton _rdoOptNow;
        [AccessedThroughProperty("Label30")] private Label _Label30;
        [AccessedThroughProperty("cboNewTaxRegimeAY2122")] private ComboBox _cboNewTaxRegimeAY2122;
        [AccessedThroughProperty("Label238")] private Label _Label238;
        [AccessedThroughProperty("Label240")] private Label _Label240;
        [AccessedThroughProperty("cboSEP")] private ComboBox _cboSEP;
        /// <summary>
        /// This field is declared as a ComboBox even though its name starts with txt. Code that
        /// reads it must use ComboBox members such as Text or SelectedItem.
        /// </summary>
        [AccessedThroughProperty("txtAggrPaymentTrans")] private ComboBox _txtAggrPaymentTrans;
        [AccessedThroughProperty("Label447")] private Label _Label447;
        [AccessedThroughProperty("txtNumberOfUsers")] private TextBox _txtNumberOfUsers;
        [AccessedThroughProperty("Label449")] private Label _Label449;
        [AccessedThroughProperty("txtIntExp57")] private TextBox _txtIntExp57;
        [AccessedThroughProperty("txtUsrIntExp57")] private TextBox _txtUsrIntExp57;
        [AccessedThroughProperty("Label450")] private Label _Label450;
        [AccessedThroughProperty("Label451")] private Label _Label451;
        [AccessedThroughProperty("txtAdjustedUnderSec115JCb")] private TextBox _txtAdjustedUnderSec115JCb;
        [AccessedThroughProperty("txtAdjustedUnderSec115JCa")] private TextBox _txtAdjustedUnderSec115JCa;
        [AccessedThroughProperty("Label458")] private Label _Label458;
        [AccessedThroughProperty("Label452")] private Label _Label452;
        [AccessedThroughProperty("TabPage31")] private TabPage _TabPage31;
        [AccessedThroughProperty("sprVDA")] private FpSpread _sprVDA;
        [AccessedThroughProperty("sprVDA_Sheet1")] private SheetView _sprVDA_Sheet1;
        [AccessedThroughProperty("Label216")] private Label _Label216;
        [AccessedThroughProperty("Label269")] private Label _Label269;
        [AccessedThroughProperty("txtTotalVDACG")] private TextBox _txtTotalVDACG;
        [AccessedThroughProperty("Label446")] private Label _Label446;
        [AccessedThroughProperty("txtTotalVDABP")] private TextBox _txtTotalVDABP;
        [AccessedThroughProperty("txtCGC2")] private TextBox _txtCGC2;

        /// <summary>
        /// A plain pass-through property: the getter returns the field, and the setter replaces it
        /// with no event handling. Swapping the label only changes which object later reads see.
        /// Every Label, GroupBox, TabPage and SheetView property in this part has this same shape.
        /// </summary>
        internal virtual Label Label454
        {
            get { return _Label454; }
            // Synchronized on an instance setter locks the form object for the assignment, so
            // concurrent setters on one form run one at a time. The getter takes no lock and can
            // read while a set is in progress.
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label454 = value; }
        }

        /// <summary>
        /// Like the other schedule and total boxes here, this text box gets no handler from its
        /// setter, so edits in it run nothing wired by these properties.
        /// </summary>
        internal virtual TextBox txtTotSchedule80_IB
        {
            get { return _txtTotSchedule80_IB; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTotSchedule80_IB = value; }
        }

        internal virtual Label Label455
        {
            get { return _Label455; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label455 = value; }
        }

        internal virtual Label Label456
        {
            get { return _Label456; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label456 = value; }
        }

        /// <summary>
        /// The setter detaches txtINFRAFAC_POWER_PLNT_TextChanged from the outgoing box, stores the
        /// new box, then attaches the handler to it. Without the detach step, a replaced box would
        /// keep calling into the form. Without the null checks, assigning null would throw a
        /// NullReferenceException on the event access.
        /// </summary>
        internal virtual TextBox txtINFRAFAC
        {
            get { return _txtINFRAFAC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate is built once and used for both removal and addition. Removal
                // matches on target and method, so the -= works even though the delegate first
                // added was a different instance.
                EventHandler textChangedHandler = txtINFRAFAC_POWER_PLNT_TextChanged;
                if (_txtINFRAFAC != null)
                    _txtINFRAFAC.TextChanged -= textChangedHandler;
                _txtINFRAFAC = value;
                if (_txtINFRAFAC != null)
                    _txtINFRAFAC.TextChanged += textChangedHandler;
            }
        }

        /// <summary>
        /// Shares txtINFRAFAC's TextChanged handler, so an edit in either box runs the one method.
        /// The method receives the box that changed as its sender argument.
        /// </summary>
        internal virtual TextBox txtPOWER
        {
            get { return _txtPOWER; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtINFRAFAC_POWER_PLNT_TextChanged;
                if (_txtPOWER != null)
                    _txtPOWER.TextChanged -= textChangedHandler;
                // The null check comes before the += so that clearing the property leaves nothing
                // subscribed and does not throw.
                _txtPOWER = value;
                if (_txtPOWER != null)
                    _txtPOWER.TextChanged += textChangedHandler;
            }
        }

        internal virtual Label Label448
        {
            get { return _Label448; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label448 = value; }
        }

        internal virtual TextBox txtTotSchedule80_IA
        {
            get { return _txtTotSchedule80_IA; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTotSchedule80_IA = value; }
        }

        internal virtual Label Label433
        {
            get { return _Label433; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label433 = value; }
        }

        internal virtual Label Label268
        {
            get { return _Label268; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label268 = value; }
        }

        /// <summary>
        /// Neither of the two 80P total boxes has a handler attached by its setter. Only the spr80P
        /// grid carries events in this group.
        /// </summary>
        internal virtual TextBox txt80PEligiAmt
        {
            get { return _txt80PEligiAmt; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txt80PEligiAmt = value; }
        }

        internal virtual TextBox txt80PTotal
        {
            get { return _txt80PTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txt80PTotal = value; }
        }

        /// <summary>
        /// Three handlers travel with this spreadsheet: Advance, Change and MouseDown. All three
        /// are removed from the old control and added to the new one. Reassigning the same
        /// spreadsheet therefore leaves each handler attached once, not twice. A null value leaves
        /// the field empty with nothing attached.
        /// </summary>
        internal virtual FpSpread spr80P
        {
            get { return _spr80P; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The Advance and Change handlers use FarPoint Spread delegate types. MouseDown
                // uses the standard WinForms MouseEventHandler.
                AdvanceEventHandler advanceHandler = spr80P_Advance;
                ChangeEventHandler changeHandler = spr80P_Change;
                MouseEventHandler mouseDownHandler = spr80P_MouseDown;
                // MouseDown is reached through a cast to Control. The compiler then binds to the
                // WinForms Control.MouseDown event, whose signature matches the MouseEventHandler
                // held above.
                if (_spr80P != null)
                {
                    _spr80P.Advance -= advanceHandler;
                    _spr80P.Change -= changeHandler;
                    ((Control)_spr80P).MouseDown -= mouseDownHandler;
                }
                // The field is replaced only after the old control's three handlers are gone and
                // before the new ones are added. This order means the outgoing spreadsheet stops
                // calling into this form before the incoming one starts.
                _spr80P = value;
                if (_spr80P != null)
                {
                    _spr80P.Advance += advanceHandler;
                    _spr80P.Change += changeHandler;
                    ((Control)_spr80P).MouseDown += mouseDownHandler;
                }
            }
        }

        /// <summary>
        /// A plain property with no link to spr80P in this code. Assigning the spreadsheet does not
        /// change this sheet reference, so callers set each one separately.
        /// </summary>
        internal virtual SheetView spr80P_Sheet1
        {
            get { return _spr80P_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _spr80P_Sheet1 = value; }
        }

        internal virtual Label Label266
        {
            get { return _Label266; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label266 = value; }
        }

        /// <summary>
        /// The deduction totals are plain text boxes. Only the sprDeduction grid beside them has
        /// handlers wired here.
        /// </summary>
        internal virtual TextBox txtTotalDeductionAllowable
        {
            get { return _txtTotalDeductionAllowable; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTotalDeductionAllowable = value; }
        }

        internal virtual TextBox txtTotalDeduction
        {
            get { return _txtTotalDeduction; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTotalDeduction = value; }
        }

        /// <summary>
        /// Uses the same three-event pattern as spr80P, but with its own sprDeduction_ handlers.
        /// Events from this grid and from the 80P grid reach different methods.
        /// </summary>
        internal virtual FpSpread sprDeduction
        {
            get { return _sprDeduction; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceHandler = sprDeduction_Advance;
                ChangeEventHandler changeHandler = sprDeduction_Change;
                MouseEventHandler mouseDownHandler = sprDeduction_MouseDown;
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance -= advanceHandler;
                    _sprDeduction.Change -= changeHandler;
                    ((Control)_sprDeduction).MouseDown -= mouseDownHandler;
                }
                _sprDeduction = value;
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance += advanceHandler;
                    _sprDeduction.Change += changeHandler;
                    ((Control)_sprDeduction).MouseDown += mouseDownHandler;
                }
            }
        }

        /// <summary>
        /// Holds the deduction grid's sheet independently of sprDeduction, with no event wiring.
        /// </summary>
        internal virtual SheetView sprDeduction_Sheet1
        {
            get { return _sprDeduction_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _sprDeduction_Sheet1 = value; }
        }

        internal virtual Label Label211
        {
            get { return _Label211; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label211 = value; }
        }

        internal virtual Label Label264
        {
            get { return _Label264; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label264 = value; }
        }

        internal virtual Label Label263
        {
            get { return _Label263; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label263 = value; }
        }

        internal virtual Label Label202
        {
            get { return _Label202; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label202 = value; }
        }

        internal virtual Label Label176
        {
            get { return _Label176; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label176 = value; }
        }

        /// <summary>
        /// This box is wired to txtDividendOthThan22e_TextChanged, the same handler used by
        /// txtDividendOthThan22e. Typing in either dividend box runs one shared method, with the
        /// changed box passed as sender.
        /// </summary>
        internal virtual TextBox txtDividend22e
        {
            get { return _txtDividend22e; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = txtDividendOthThan22e_TextChanged;
                if (_txtDividend22e != null)
                    _txtDividend22e.TextChanged -= textChangedHandler;
                _txtDividend22e = value;
                if (_txtDividend22e != null)
                    _txtDividend22e.TextChanged += textChangedHandler;
            }
        }

        internal virtual Label Label160
        {
            get { return _Label160; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label160 = value; }
        }

        internal virtual TextBox txtDividendOthThan22e
        {
            get { return _txtDividendOthThan22e; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same shared dividend handler as txtDividend22e. It is detached from the old box
                // before the new box is stored, so the handler is never attached to both the
                // outgoing and incoming control.
                EventHandler textChangedHandler = txtDividendOthThan22e_TextChanged;
                if (_txtDividendOthThan22e != null)
                    _txtDividendOthThan22e.TextChanged -= textChangedHandler;
                _txtDividendOthThan22e = value;
                if (_txtDividendOthThan22e != null)
                    _txtDividendOthThan22e.TextChanged += textChangedHandler;
            }
        }

        internal virtual Label Label161
        {
            get { return _Label161; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label161 = value; }
        }

        /// <summary>
        /// The Form 10IE acknowledgement number box and the masked date box below get no handlers
        /// from their setters.
        /// </summary>
        internal virtual TextBox txtForm10IEAckNo
        {
            get { return _txtForm10IEAckNo; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtForm10IEAckNo = value; }
        }

        internal virtual MaskedTextBox mskForm10IEDate
        {
            get { return _mskForm10IEDate; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _mskForm10IEDate = value; }
        }

        internal virtual TextBox TextBox1
        {
            get { return _TextBox1; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _TextBox1 = value; }
        }

        internal virtual Label Label358
        {
            get { return _Label358; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label358 = value; }
        }

        internal virtual Label Label378
        {
            get { return _Label378; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label378 = value; }
        }

        internal virtual GroupBox GroupBox1
        {
            get { return _GroupBox1; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _GroupBox1 = value; }
        }

        /// <summary>
        /// Neither radio button has a CheckedChanged handler attached by its setter. Any reaction
        /// to switching between them is not wired through these properties.
        /// </summary>
        internal virtual RadioButton rdoNotOpt
        {
            get { return _rdoNotOpt; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _rdoNotOpt = value; }
        }

        internal virtual RadioButton rdoOptNow
        {
            get { return _rdoOptNow; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _rdoOptNow = value; }
        }

        internal virtual Label Label30
        {
            get { return _Label30; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label30 = value; }
        }

        /// <summary>
        /// The SelectedIndexChanged handler moves with the combo box. The event fires both for a
        /// user's pick and for a change to SelectedIndex in code, so filling or resetting the new
        /// box after assignment can run the handler.
        /// </summary>
        internal virtual ComboBox cboNewTaxRegimeAY2122
        {
            get { return _cboNewTaxRegimeAY2122; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler selectedIndexChangedHandler = cboNewTaxRegimeAY2122_SelectedIndexChanged;
                if (_cboNewTaxRegimeAY2122 != null)
                    _cboNewTaxRegimeAY2122.SelectedIndexChanged -= selectedIndexChangedHandler;
                _cboNewTaxRegimeAY2122 = value;
                if (_cboNewTaxRegimeAY2122 != null)
                    _cboNewTaxRegimeAY2122.SelectedIndexChanged += selectedIndexChangedHandler;
            }
        }

        internal virtual Label Label238
        {
            get { return _Label238; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label238 = value; }
        }

        internal virtual Label Label240
        {
            get { return _Label240; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label240 = value; }
        }

        /// <summary>
        /// A plain ComboBox property; its setter attaches no selection handler, unlike
        /// cboNewTaxRegimeAY2122.
        /// </summary>
        internal virtual ComboBox cboSEP
        {
            get { return _cboSEP; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _cboSEP = value; }
        }

        internal virtual ComboBox txtAggrPaymentTrans
        {
            get { return _txtAggrPaymentTrans; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtAggrPaymentTrans = value; }
        }

        internal virtual Label Label447
        {
            get { return _Label447; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label447 = value; }
        }

        /// <summary>
        /// The users count and both interest-expense boxes below are plain pass-through properties
        /// with no handlers.
        /// </summary>
        internal virtual TextBox txtNumberOfUsers
        {
            get { return _txtNumberOfUsers; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtNumberOfUsers = value; }
        }

        internal virtual Label Label449
        {
            get { return _Label449; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label449 = value; }
        }

        internal virtual TextBox txtIntExp57
        {
            get { return _txtIntExp57; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtIntExp57 = value; }
        }

        internal virtual TextBox txtUsrIntExp57
        {
            get { return _txtUsrIntExp57; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtUsrIntExp57 = value; }
        }

        internal virtual Label Label450
        {
            get { return _Label450; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label450 = value; }
        }

        internal virtual Label Label451
        {
            get { return _Label451; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label451 = value; }
        }

        /// <summary>
        /// Only the a box is wired to txtAdjustedUnderSec115JC_TextChanged. Editing this b box runs
        /// no handler attached by these setters.
        /// </summary>
        internal virtual TextBox txtAdjustedUnderSec115JCb
        {
            get { return _txtAdjustedUnderSec115JCb; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtAdjustedUnderSec115JCb = value; }
        }

        internal virtual TextBox txtAdjustedUnderSec115JCa
        {
            get { return _txtAdjustedUnderSec115JCa; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler name has no a or b suffix, but in this part it is attached only to
                // the a box.
                EventHandler textChangedHandler = txtAdjustedUnderSec115JC_TextChanged;
                if (_txtAdjustedUnderSec115JCa != null)
                    _txtAdjustedUnderSec115JCa.TextChanged -= textChangedHandler;
                _txtAdjustedUnderSec115JCa = value;
                if (_txtAdjustedUnderSec115JCa != null)
                    _txtAdjustedUnderSec115JCa.TextChanged += textChangedHandler;
            }
        }

        internal virtual Label Label458
        {
            get { return _Label458; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label458 = value; }
        }

        internal virtual Label Label452
        {
            get { return _Label452; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label452 = value; }
        }

        /// <summary>
        /// A plain TabPage property; replacing it does not move the controls that sit on the page.
        /// </summary>
        internal virtual TabPage TabPage31
        {
            get { return _TabPage31; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _TabPage31 = value; }
        }

        /// <summary>
        /// Follows the spr80P pattern with sprVDA_Advance, sprVDA_Change and sprVDA_MouseDown. Each
        /// is removed from the old grid and added to the new one, null-checked on both sides.
        /// </summary>
        internal virtual FpSpread sprVDA
        {
            get { return _sprVDA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceHandler = sprVDA_Advance;
                ChangeEventHandler changeHandler = sprVDA_Change;
                MouseEventHandler mouseDownHandler = sprVDA_MouseDown;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance -= advanceHandler;
                    _sprVDA.Change -= changeHandler;
                    ((Control)_sprVDA).MouseDown -= mouseDownHandler;
                }
                _sprVDA = value;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance += advanceHandler;
                    _sprVDA.Change += changeHandler;
                    ((Control)_sprVDA).MouseDown += mouseDownHandler;
                }
            }
        }

        /// <summary>
        /// The VDA grid's sheet is stored separately from sprVDA, with no event wiring.
        /// </summary>
        internal virtual SheetView sprVDA_Sheet1
        {
            get { return _sprVDA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _sprVDA_Sheet1 = value; }
        }

        internal virtual Label Label216
        {
            get { return _Label216; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label216 = value; }
        }

        internal virtual Label Label269
        {
            get { return _Label269; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label269 = value; }
        }

        /// <summary>
        /// Two TextChanged handlers are attached in a fixed order: txtCGC2_TextChanged first, then
        /// txtVDACG_TextChanged. A multicast event invokes subscribers in the order they were
        /// added, so on each change the first handler finishes before the second starts.
        /// </summary>
        internal virtual TextBox txtTotalVDACG
        {
            get { return _txtTotalVDACG; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // txtCGC2_TextChanged is also attached to txtCGC2 below, so changes in either box
                // reach it. Its sender argument tells which box fired.
                EventHandler cgc2Handler = txtCGC2_TextChanged;
                EventHandler vdaCgHandler = txtVDACG_TextChanged;
                if (_txtTotalVDACG != null)
                {
                    // Both handlers are removed before the field changes. Removing only one would
                    // leave the other still firing from the replaced box.
                    _txtTotalVDACG.TextChanged -= cgc2Handler;
                    _txtTotalVDACG.TextChanged -= vdaCgHandler;
                }
                _txtTotalVDACG = value;
                if (_txtTotalVDACG != null)
                {
                    _txtTotalVDACG.TextChanged += cgc2Handler;
                    _txtTotalVDACG.TextChanged += vdaCgHandler;
                }
            }
        }

        internal virtual Label Label446
        {
            get { return _Label446; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _Label446 = value; }
        }

        /// <summary>
        /// Unlike txtTotalVDACG, this total box gets no handler from its setter.
        /// </summary>
        internal virtual TextBox txtTotalVDABP
        {
            get { return _txtTotalVDABP; }
            [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTotalVDABP = value; }
        }

        /// <summary>
        /// Attaches txtTotalCG_TextChanged before txtCGC2_TextChanged, so on each edit the total-CG
        /// handler runs first. Setting Text raises TextChanged at once, so if the first handler
        /// writes to another wired box, that box's handlers run before the second handler here.
        /// </summary>
        internal virtual TextBox txtCGC2
        {
            get { return _txtCGC2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler totalCgHandler = txtTotalCG_TextChanged;
                EventHandler cgc2Handler = txtCGC2_TextChanged;
                if (_txtCGC2 != null)
                {
                    _txtCGC2.TextChanged -= totalCgHandler;
                    _txtCGC2.TextChanged -= cgc2Handler;
                }
                // The field is replaced between the two blocks, matching the other wired
                // properties. With a null value, the old box is released with both handlers
                // removed and nothing new is attached.
                _txtCGC2 = value;
                if (_txtCGC2 != null)
                {
                    _txtCGC2.TextChanged += totalCgHandler;
                    _txtCGC2.TextChanged += cgc2Handler;
                }
            }
        }
    }
}
