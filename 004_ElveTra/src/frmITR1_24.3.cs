/*
 * Declares the form's controls as properties that each wrap a private backing field, and builds
 * the form in its constructor. Setters with no handler just store the control. Setters that carry
 * handlers first unhook the control they are replacing, store the new one, then hook it, so
 * exactly one live control per property raises events into this form. The constructor subscribes
 * the form's own Load, FormClosing and KeyDown events and initialises the DataTables, flags,
 * pattern, worker and counter. It then calls InitializeComponent last, so any property assignment
 * made during that call already finds these fields set.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR1_24 : System.Windows.Forms.Form
    {
        #region " Windows Form Designer generated code "

        /// <summary>
        /// Wires its TextChanged to txtELgAmtDonationA_TextChanged, the handler named for the A
        /// box, so typing in this box runs that same handler code.
        /// </summary>
        internal virtual TextBox txtELgAmtDonationC
        {
            get
            {
                // Only the setter carries the Synchronized attribute, so this read takes no lock
                // and is not serialized against a setter running on another thread.
                return _txtELgAmtDonationC;
            }

            // On an instance accessor, MethodImplOptions.Synchronized locks the form instance for
            // the whole setter, so two concurrent assignments cannot interleave their detach,
            // store and attach steps.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // One delegate serves both the unsubscribe and the subscribe; removal works
                // because delegates built from the same method on the same target compare equal.
                EventHandler eventHandler = txtELgAmtDonationA_TextChanged;
                var withEventsField__txtELgAmtDonationC = _txtELgAmtDonationC;
                // The field is null on the first assignment, so the old-control branch is skipped
                // and there is nothing to detach.
                if (withEventsField__txtELgAmtDonationC is not null)
                {
                    // Unhooking the outgoing box keeps its text edits from still reaching this
                    // form's handler after it has been replaced.
                    withEventsField__txtELgAmtDonationC.TextChanged -= eventHandler;
                }

                // Assigning null stores null and skips the attach step below, leaving the property
                // unwired.
                _txtELgAmtDonationC = value;
                // The local is reloaded from the field so the attach step acts on the newly stored
                // control, not the one just detached.
                withEventsField__txtELgAmtDonationC = _txtELgAmtDonationC;
                if (withEventsField__txtELgAmtDonationC is not null)
                {
                    withEventsField__txtELgAmtDonationC.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// Setter only stores the field; a replacement TextBox gets no event wiring from this
        /// property.
        /// </summary>
        internal virtual TextBox txtTotEligibleDonat80G
        {
            get
            {
                return _txtTotEligibleDonat80G;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _txtTotEligibleDonat80G = value;
                }
            }
        }

        /// <summary>
        /// The context menu itself carries no handlers here; the clicks are wired on its items
        /// through the mnuInsertRow and mnuDeleteRow properties.
        /// </summary>
        internal virtual ContextMenuStrip mnuOption
        {
            get
            {
                return _mnuOption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _mnuOption = value;
                }
            }
        }

        /// <summary>
        /// Routes Click on the insert-row item to mnuInsertRow_Click, following the same detach,
        /// store, attach order as the text boxes.
        /// </summary>
        internal virtual ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = mnuInsertRow_Click;
                var withEventsField__mnuInsertRow = _mnuInsertRow;
                if (withEventsField__mnuInsertRow is not null)
                {
                    // Without this removal, a replaced menu item would still call
                    // mnuInsertRow_Click when clicked.
                    withEventsField__mnuInsertRow.Click -= eventHandler;
                }

                _mnuInsertRow = value;
                withEventsField__mnuInsertRow = _mnuInsertRow;
                if (withEventsField__mnuInsertRow is not null)
                {
                    withEventsField__mnuInsertRow.Click += eventHandler;
                }
            }
        }

        /// <summary>
        /// Same pattern as the insert item, with Click routed to mnuDeleteRow_Click.
        /// </summary>
        internal virtual ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = mnuDeleteRow_Click;
                var withEventsField__mnuDeleteRow = _mnuDeleteRow;
                if (withEventsField__mnuDeleteRow is not null)
                {
                    withEventsField__mnuDeleteRow.Click -= eventHandler;
                }

                _mnuDeleteRow = value;
                withEventsField__mnuDeleteRow = _mnuDeleteRow;
                if (withEventsField__mnuDeleteRow is not null)
                {
                    withEventsField__mnuDeleteRow.Click += eventHandler;
                }
            }
        }

        /// <summary>
        /// Plain label property; the setter stores the field with no handlers, as do the other
        /// LabelNN properties.
        /// </summary>
        internal virtual Label Label2
        {
            get
            {
                return _Label2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label2 = value;
                }
            }
        }

        internal virtual Label Label3
        {
            get
            {
                return _Label3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label3 = value;
                }
            }
        }

        internal virtual Label Label48
        {
            get
            {
                return _Label48;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label48 = value;
                }
            }
        }

        /// <summary>
        /// Holds a FarPoint FpSpread grid and wires three of its events (Advance, Change,
        /// MouseDown) to this form's sprTDS16AB handlers.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16AB
        {
            get
            {
                return _sprTDS16AB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // All three delegates are built before the swap so the identical set can be
                // removed from the old grid and added to the new one.
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprTDS16AB_Advance1;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprTDS16AB_Change;
                MouseEventHandler mouseEventHandler = sprTDS16AB_MouseDown;
                var withEventsField__sprTDS16AB = _sprTDS16AB;
                if (withEventsField__sprTDS16AB is not null)
                {
                    // Each handler must be removed individually; leaving any one attached would
                    // let the outgoing grid keep calling into the form for that event.
                    withEventsField__sprTDS16AB.Advance -= advanceEventHandler;
                    withEventsField__sprTDS16AB.Change -= changeEventHandler;
                    withEventsField__sprTDS16AB.MouseDown -= mouseEventHandler;
                }

                _sprTDS16AB = value;
                withEventsField__sprTDS16AB = _sprTDS16AB;
                if (withEventsField__sprTDS16AB is not null)
                {
                    // Handlers are attached in the same order they were removed, giving the new
                    // grid the same three subscriptions the old one had.
                    withEventsField__sprTDS16AB.Advance += advanceEventHandler;
                    withEventsField__sprTDS16AB.Change += changeEventHandler;
                    withEventsField__sprTDS16AB.MouseDown += mouseEventHandler;
                }
            }
        }

        /// <summary>
        /// The sheet is wired apart from its grid: CellChanged goes to
        /// sprTDS16AB_Sheet1_CellChanged1 only through this property, and replacing sprTDS16AB does
        /// not rewire it.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16AB_Sheet1
        {
            get
            {
                return _sprTDS16AB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.SheetViewEventHandler sheetViewEventHandler = sprTDS16AB_Sheet1_CellChanged1;
                var withEventsField__sprTDS16AB_Sheet1 = _sprTDS16AB_Sheet1;
                if (withEventsField__sprTDS16AB_Sheet1 is not null)
                {
                    // Detaching from the outgoing sheet stops cell edits on it from reaching the
                    // form.
                    withEventsField__sprTDS16AB_Sheet1.CellChanged -= sheetViewEventHandler;
                }

                _sprTDS16AB_Sheet1 = value;
                withEventsField__sprTDS16AB_Sheet1 = _sprTDS16AB_Sheet1;
                if (withEventsField__sprTDS16AB_Sheet1 is not null)
                {
                    withEventsField__sprTDS16AB_Sheet1.CellChanged += sheetViewEventHandler;
                }
            }
        }

        /// <summary>
        /// Stored with no handlers, so changes to this box's text raise nothing in the form through
        /// this property.
        /// </summary>
        internal virtual TextBox txtTaxPayable
        {
            get
            {
                return _txtTaxPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _txtTaxPayable = value;
                }
            }
        }

        /// <summary>
        /// Routes TextChanged to txtTotalTaxPaid_TextChanged_1; in WinForms, TextChanged also fires
        /// when code sets Text, so programmatic updates run the handler too.
        /// </summary>
        internal virtual TextBox txtTotalTaxPaid
        {
            get
            {
                return _txtTotalTaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler named with the _1 suffix is the one bound here.
                EventHandler eventHandler = txtTotalTaxPaid_TextChanged_1;
                var withEventsField__txtTotalTaxPaid = _txtTotalTaxPaid;
                if (withEventsField__txtTotalTaxPaid is not null)
                {
                    withEventsField__txtTotalTaxPaid.TextChanged -= eventHandler;
                }

                _txtTotalTaxPaid = value;
                withEventsField__txtTotalTaxPaid = _txtTotalTaxPaid;
                if (withEventsField__txtTotalTaxPaid is not null)
                {
                    withEventsField__txtTotalTaxPaid.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// TextChanged is routed to txtSATaxPaid_TextChanged with the same swap order as the other
        /// tax-paid boxes.
        /// </summary>
        internal virtual TextBox txtSATaxPaid
        {
            get
            {
                return _txtSATaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSATaxPaid_TextChanged;
                var withEventsField__txtSATaxPaid = _txtSATaxPaid;
                if (withEventsField__txtSATaxPaid is not null)
                {
                    withEventsField__txtSATaxPaid.TextChanged -= eventHandler;
                }

                _txtSATaxPaid = value;
                withEventsField__txtSATaxPaid = _txtSATaxPaid;
                if (withEventsField__txtSATaxPaid is not null)
                {
                    withEventsField__txtSATaxPaid.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// TextChanged is routed to txtTDSPaid_TextChanged, so every edit to this box, typed or set
        /// in code, reaches that handler.
        /// </summary>
        internal virtual TextBox txtTDSPaid
        {
            get
            {
                return _txtTDSPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTDSPaid_TextChanged;
                var withEventsField__txtTDSPaid = _txtTDSPaid;
                if (withEventsField__txtTDSPaid is not null)
                {
                    withEventsField__txtTDSPaid.TextChanged -= eventHandler;
                }

                _txtTDSPaid = value;
                withEventsField__txtTDSPaid = _txtTDSPaid;
                if (withEventsField__txtTDSPaid is not null)
                {
                    withEventsField__txtTDSPaid.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// TextChanged is routed to txtAdvTaxPaid_TextChanged under the same detach, store, attach
        /// sequence.
        /// </summary>
        internal virtual TextBox txtAdvTaxPaid
        {
            get
            {
                return _txtAdvTaxPaid;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAdvTaxPaid_TextChanged;
                var withEventsField__txtAdvTaxPaid = _txtAdvTaxPaid;
                if (withEventsField__txtAdvTaxPaid is not null)
                {
                    withEventsField__txtAdvTaxPaid.TextChanged -= eventHandler;
                }

                _txtAdvTaxPaid = value;
                withEventsField__txtAdvTaxPaid = _txtAdvTaxPaid;
                if (withEventsField__txtAdvTaxPaid is not null)
                {
                    withEventsField__txtAdvTaxPaid.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label56
        {
            get
            {
                return _Label56;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label56 = value;
                }
            }
        }

        internal virtual Label Label55
        {
            get
            {
                return _Label55;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label55 = value;
                }
            }
        }

        internal virtual Label Label54
        {
            get
            {
                return _Label54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label54 = value;
                }
            }
        }

        internal virtual Label Label53
        {
            get
            {
                return _Label53;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label53 = value;
                }
            }
        }

        internal virtual Label Label52
        {
            get
            {
                return _Label52;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label52 = value;
                }
            }
        }

        /// <summary>
        /// Plain TextBox; setting it attaches no handler.
        /// </summary>
        internal virtual TextBox txtTotAmtClaimed
        {
            get
            {
                return _txtTotAmtClaimed;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _txtTotAmtClaimed = value;
                }
            }
        }

        /// <summary>
        /// Plain TextBox; setting it attaches no handler.
        /// </summary>
        internal virtual TextBox txtTotTaxDctdOthThanSal
        {
            get
            {
                return _txtTotTaxDctdOthThanSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _txtTotTaxDctdOthThanSal = value;
                }
            }
        }

        internal virtual Label Label49
        {
            get
            {
                return _Label49;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label49 = value;
                }
            }
        }

        /// <summary>
        /// Unlike sprTDS16AB, this grid wires four events, adding CellClick to Advance, Change and
        /// MouseDown.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprTDS16A_Advance1;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprTDS16A_Change;
                MouseEventHandler mouseEventHandler = sprTDS16A_MouseDown;
                // The CellClick delegate goes through the same remove and add steps as the other
                // three, so replacing the grid moves all four subscriptions together.
                FarPoint.Win.Spread.CellClickEventHandler cellClickEventHandler = sprTDS16A_CellClick;
                var withEventsField__sprTDS16A = _sprTDS16A;
                if (withEventsField__sprTDS16A is not null)
                {
                    withEventsField__sprTDS16A.Advance -= advanceEventHandler;
                    withEventsField__sprTDS16A.Change -= changeEventHandler;
                    withEventsField__sprTDS16A.MouseDown -= mouseEventHandler;
                    // All four removals run before the field changes; otherwise the old grid would
                    // keep raising the removed-late event into the form.
                    withEventsField__sprTDS16A.CellClick -= cellClickEventHandler;
                }

                _sprTDS16A = value;
                withEventsField__sprTDS16A = _sprTDS16A;
                if (withEventsField__sprTDS16A is not null)
                {
                    withEventsField__sprTDS16A.Advance += advanceEventHandler;
                    withEventsField__sprTDS16A.Change += changeEventHandler;
                    withEventsField__sprTDS16A.MouseDown += mouseEventHandler;
                    // After this line the new grid raises all four events into the form; a null
                    // value skips the whole block.
                    withEventsField__sprTDS16A.CellClick += cellClickEventHandler;
                }
            }
        }

        /// <summary>
        /// This sheet property wires no CellChanged handler, unlike sprTDS16AB_Sheet1, so only the
        /// grid-level events of sprTDS16A reach the form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get
            {
                return _sprTDS16A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _sprTDS16A_Sheet1 = value;
                }
            }
        }

        /// <summary>
        /// Plain TextBox; setting it attaches no handler.
        /// </summary>
        internal virtual TextBox txtRefund
        {
            get
            {
                return _txtRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _txtRefund = value;
                }
            }
        }

        internal virtual Label Label58
        {
            get
            {
                return _Label58;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label58 = value;
                }
            }
        }

        internal virtual TextBox txtTotAdvTxAmt
        {
            get
            {
                return _txtTotAdvTxAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _txtTotAdvTxAmt = value;
                }
            }
        }

        internal virtual Label Label50
        {
            get
            {
                return _Label50;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label50 = value;
                }
            }
        }

        /// <summary>
        /// Plain TextBox; setting it attaches no handler.
        /// </summary>
        internal virtual TextBox txtTotTaxDeductedFrmSal
        {
            get
            {
                return _txtTotTaxDeductedFrmSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _txtTotTaxDeductedFrmSal = value;
                }
            }
        }

        /// <summary>
        /// MaskedTextBox stored without handlers, so this property attaches no text-change code.
        /// </summary>
        internal virtual MaskedTextBox mskNoticeDate
        {
            get
            {
                return _mskNoticeDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _mskNoticeDate = value;
                }
            }
        }

        internal virtual Label Label86
        {
            get
            {
                return _Label86;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label86 = value;
                }
            }
        }

        internal virtual Label Label89
        {
            get
            {
                return _Label89;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label89 = value;
                }
            }
        }

        internal virtual Label Label88
        {
            get
            {
                return _Label88;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label88 = value;
                }
            }
        }

        /// <summary>
        /// TextChanged goes to txtTaxPayableAfterRebate_TextChanged; setting Text in code also
        /// fires it.
        /// </summary>
        internal virtual TextBox txtTaxPayableAfterRebate
        {
            get
            {
                return _txtTaxPayableAfterRebate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTaxPayableAfterRebate_TextChanged;
                var withEventsField__txtTaxPayableAfterRebate = _txtTaxPayableAfterRebate;
                if (withEventsField__txtTaxPayableAfterRebate is not null)
                {
                    withEventsField__txtTaxPayableAfterRebate.TextChanged -= eventHandler;
                }

                _txtTaxPayableAfterRebate = value;
                withEventsField__txtTaxPayableAfterRebate = _txtTaxPayableAfterRebate;
                if (withEventsField__txtTaxPayableAfterRebate is not null)
                {
                    withEventsField__txtTaxPayableAfterRebate.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// TextChanged goes to txt87A_TextChanged under the same detach, store, attach order.
        /// </summary>
        internal virtual TextBox txt87A
        {
            get
            {
                return _txt87A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txt87A_TextChanged;
                var withEventsField__txt87A = _txt87A;
                if (withEventsField__txt87A is not null)
                {
                    withEventsField__txt87A.TextChanged -= eventHandler;
                }

                _txt87A = value;
                withEventsField__txt87A = _txt87A;
                if (withEventsField__txt87A is not null)
                {
                    withEventsField__txt87A.TextChanged += eventHandler;
                }
            }
        }

        /// <summary>
        /// The ComboBox is stored with no handlers; this property wires no selection-change event.
        /// </summary>
        internal virtual ComboBox cboHPType
        {
            get
            {
                return _cboHPType;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _cboHPType = value;
                }
            }
        }

        internal virtual Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _lblFillFrom = value;
                }
            }
        }

        /// <summary>
        /// MaskedTextBox stored with no handlers attached.
        /// </summary>
        internal virtual MaskedTextBox txtPAN
        {
            get
            {
                return _txtPAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _txtPAN = value;
                }
            }
        }

        /// <summary>
        /// Container controls such as this panel and the tab page below only store their field.
        /// </summary>
        internal virtual Panel Panel4
        {
            get
            {
                return _Panel4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Panel4 = value;
                }
            }
        }

        internal virtual TabPage TabPage7
        {
            get
            {
                return _TabPage7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _TabPage7 = value;
                }
            }
        }

        /// <summary>
        /// MaskedTextBox stored with no handlers attached.
        /// </summary>
        internal virtual MaskedTextBox txtVerificationPAN
        {
            get
            {
                return _txtVerificationPAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _txtVerificationPAN = value;
                }
            }
        }

        internal virtual Label Label4
        {
            get
            {
                return _Label4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label4 = value;
                }
            }
        }

        internal virtual Label Label20
        {
            get
            {
                return _Label20;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label20 = value;
                }
            }
        }

        internal virtual Label Label57
        {
            get
            {
                return _Label57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label57 = value;
                }
            }
        }

        internal virtual Label Label45
        {
            get
            {
                return _Label45;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label45 = value;
                }
            }
        }

        internal virtual Label Label51
        {
            get
            {
                return _Label51;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label51 = value;
                }
            }
        }

        internal virtual Label Label47
        {
            get
            {
                return _Label47;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label47 = value;
                }
            }
        }

        internal virtual Label Label60
        {
            get
            {
                return _Label60;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                {
                    _Label60 = value;
                }
            }
        }

        #endregion

        /// <summary>
        /// Constructor order matters: form events and fields are set up first, and the controls are
        /// built last.
        /// </summary>
        public frmITR1_24()
        {
            // Subscribing to Load here only registers ITR1_Load; it runs later, when the form is
            // first shown, after InitializeComponent has finished.
            Load += ITR1_Load;
            // FormClosing and KeyDown handlers are attached once per instance, with no matching
            // removal in the constructor.
            FormClosing += frmITR1_FormClosing;
            KeyDown += frmITR1_KeyDown;
            // Both DataTables start empty, with no columns or rows, and are created before
            // InitializeComponent so they exist before any later code reads them.
            dtTaxDetails = new System.Data.DataTable();
            dtAssesseeInfo = new System.Data.DataTable();
            // Both flags start false.
            blnFormLoad = false;
            blnNonAck = false;
            // Verbatim pattern anchored with ^ and $ and quantified by *, so an empty string
            // matches and any input with a character outside the bracketed class fails as a whole.
            textpattern = @"^[ A-Za-z0-9!@#$%&*()_+;:',.<>=?/|\\\\[\\]\""`'\t\r\n{}-]*$";
            // One BackgroundWorker is created per form instance; the constructor attaches no work
            // handlers to it.
            bw = new System.ComponentModel.BackgroundWorker();
            // The counter starts at zero.
            intM = 0;
            // Called last, so the fields above are already set when the controls are created.
            InitializeComponent();
        }

        /// <summary>
        /// Plain label property; its setter, like those of the labels after it, only stores the
        /// field.
        /// </summary>
        internal virtual Label Label289
        {
            get
            {
                return _Label289;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label289 = value;
            }
        }

        internal virtual Label Label287
        {
            get
            {
                return _Label287;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label287 = value;
            }
        }

        internal virtual Label Label286
        {
            get
            {
                return _Label286;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label286 = value;
            }
        }

        internal virtual Label Label284
        {
            get
            {
                return _Label284;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label284 = value;
            }
        }

        internal virtual Label Label283
        {
            get
            {
                return _Label283;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label283 = value;
            }
        }

        internal virtual Label Label282
        {
            get
            {
                return _Label282;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label282 = value;
            }
        }

        internal virtual Label Label281
        {
            get
            {
                return _Label281;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label281 = value;
            }
        }

        internal virtual Label Label280
        {
            get
            {
                return _Label280;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label280 = value;
            }
        }

        internal virtual Label Label279
        {
            get
            {
                return _Label279;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label279 = value;
            }
        }

        /// <summary>
        /// The image box wires two handlers, Click to picValidateJson_Click and MouseEnter to
        /// picValidateJson_MouseEnter.
        /// </summary>
        internal virtual PictureBox picValidateJson
        {
            get
            {
                return _picValidateJson;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Separate delegates are kept per event so each can be removed from its own event
                // on the outgoing control.
                EventHandler eventHandler1 = picValidateJson_Click;
                EventHandler eventHandler2 = picValidateJson_MouseEnter;
                var withEventsField__picValidateJson = _picValidateJson;
                if (withEventsField__picValidateJson is not null)
                {
                    // Both events are detached before the swap so the outgoing picture box no
                    // longer triggers the click or hover handler.
                    withEventsField__picValidateJson.Click -= eventHandler1;
                    withEventsField__picValidateJson.MouseEnter -= eventHandler2;
                }

                // When value is null, the store still happens but nothing is attached to the empty
                // field.
                _picValidateJson = value;
                withEventsField__picValidateJson = _picValidateJson;
                if (withEventsField__picValidateJson is not null)
                {
                    // The new picture box gets both subscriptions, so a click and a mouse-over
                    // each reach their own handler.
                    withEventsField__picValidateJson.Click += eventHandler1;
                    withEventsField__picValidateJson.MouseEnter += eventHandler2;
                }
            }
        }
    }
}
