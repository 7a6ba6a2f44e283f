/*
 * Defines part of a Windows Forms form (`frmITR1U_24`). The constructor sets up the handlers,
 * tables and flags the form needs, then calls `InitializeComponent`. Each control is exposed
 * through a property whose setter runs under the form's lock. Setters for event-driven controls
 * detach the handlers from the old control and attach them to the new one, so the designer code's
 * assignments are what connect the text boxes, spreadsheets, menu items and picture box to their
 * handlers. Other setters only store the control.
 */
namespace ElveTra
{
    using ElvaTec;
    using FarPoint.Win.Spread;

    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.ComponentModel;
    using System.Data;
    using System.Diagnostics.CodeAnalysis;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    public partial class frmITR1U_24 : Form
    {
        /// <summary>
        /// Subscribes the form-level handlers and prepares the shared state before
        /// `InitializeComponent` runs. This order matters because control creation can raise events
        /// whose handlers read these fields.
        /// </summary>
        public frmITR1U_24()
        {
            // `Load`, `FormClosing` and `KeyDown` are wired in code rather than through wrapper
            // properties, because they are events of the form itself.
            Load += new EventHandler(this.ITR1_Load);
            FormClosing += new FormClosingEventHandler(this.frmITR1U_FormClosing);
            this.KeyDown += new KeyEventHandler(this.frmITR1U_KeyDown);
            // Both tables start empty with no columns, so anything reading them before they are
            // filled sees zero rows instead of a null reference.
            dtTaxDetails = new DataTable();
            dtAssesseeInfo = new DataTable();
            // Both flags start false. This is also the default for a bool field, so assigning them
            // here just makes the starting state explicit before any handler can run.
            this.blnFormLoad = false;
            this.blnNonAck = false;
            // The pattern is anchored with `^` and `$` and ends in `*`, so it matches a whole
            // string made only of the listed characters. An empty string also matches.
            this.textpattern = "^[ A-Za-z0-9!@#$%&*()_+;:',.<>=?/|\\\\\\\\[\\\\]\\\"`'\\t\\r\\n{}-]*$";
            // The worker is created here but no `DoWork` or `RunWorkerCompleted` handler is
            // attached in this code, so running it does nothing until handlers are added.
            this.bw = new System.ComponentModel.BackgroundWorker();
            // The counter starts at zero on every new form instance, so its value never carries
            // over between forms.
            this.intM = 0;
            // Runs last so the wrapper setters below see the fields above already set when the
            // designer code assigns each control.
            this.InitializeComponent();
        }

        /// <summary>
        /// Wraps a donation-amount text box. Its setter routes `TextChanged` to
        /// `txtELgAmtDonationA_TextChanged`, so changes in this box run the same handler as that
        /// name.
        /// </summary>
        internal virtual TextBox txtELgAmtDonationC
        {
            get
            {
                return _txtELgAmtDonationC;
            }

            // On an instance member, `Synchronized` locks the form object for the setter's
            // duration, so two threads cannot interleave the detach, store and attach steps. The
            // getter takes no lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // A fresh delegate for the same method and target compares equal to the one added
                // earlier, which is why the `-=` below removes the existing subscription even
                // though it is a different delegate object.
                EventHandler value1 = new EventHandler(txtELgAmtDonationA_TextChanged);
                TextBox temp = _txtELgAmtDonationC;

                // The null check covers the first assignment, when no control is stored yet, and
                // lets a caller pass null to disconnect the handler entirely.
                if (temp != null)
                {
                    temp.TextChanged -= value1;
                }

                // Storing before re-reading the field means the attach step always works on the
                // control now held. Reassigning the same control detaches and reattaches once, so
                // it never ends up subscribed twice.
                _txtELgAmtDonationC = value;
                temp = _txtELgAmtDonationC;

                if (temp != null)
                {
                    temp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Plain wrapper: assignment only stores the control, and no handler follows it when it is
        /// replaced.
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
                _txtTotEligibleDonat80G = value;
            }
        }

        /// <summary>
        /// The context menu itself has no handlers here. Its two item properties below carry the
        /// `Click` wiring.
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
                _mnuOption = value;
            }
        }

        /// <summary>
        /// Moves the `Click` subscription to `mnuInsertRow_Click` from the old item to the new one.
        /// Setting null leaves the handler unattached.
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
                // A matching delegate is built on each call, so removal works without keeping the
                // delegate in a field.
                EventHandler value1 = new EventHandler(mnuInsertRow_Click);
                ToolStripMenuItem temp = _mnuInsertRow;

                if (temp != null)
                {
                    temp.Click -= value1;
                }

                _mnuInsertRow = value;
                temp = _mnuInsertRow;

                if (temp != null)
                {
                    temp.Click += value1;
                }
            }
        }

        /// <summary>
        /// Same detach-then-attach pattern as the insert item, bound to `mnuDeleteRow_Click`.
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
                EventHandler value1 = new EventHandler(mnuDeleteRow_Click);
                ToolStripMenuItem temp = _mnuDeleteRow;

                if (temp != null)
                {
                    temp.Click -= value1;
                }

                _mnuDeleteRow = value;
                temp = _mnuDeleteRow;

                if (temp != null)
                {
                    temp.Click += value1;
                }
            }
        }

        /// <summary>
        /// Labels have no event wiring. Their setters only store the reference under the form lock.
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
                _Label2 = value;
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
                _Label3 = value;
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
                _Label48 = value;
            }
        }

        /// <summary>
        /// Binds three spreadsheet events, `Advance`, `Change` and `MouseDown`, to the `sprTDS16AB`
        /// handlers. All three are moved together whenever the control is replaced.
        /// </summary>
        internal virtual FpSpread sprTDS16AB
        {
            get
            {
                return _sprTDS16AB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler for `Advance` is `sprTDS16AB_Advance1`, and it is the one subscribed
                // and unsubscribed here.
                AdvanceEventHandler value1 = new AdvanceEventHandler(sprTDS16AB_Advance1);
                ChangeEventHandler value2 = new ChangeEventHandler(sprTDS16AB_Change);
                MouseEventHandler value3 = new MouseEventHandler(sprTDS16AB_MouseDown);
                // Holding the old control in a local lets the detach step finish against it before
                // the field is overwritten.
                FpSpread temp = _sprTDS16AB;

                if (temp != null)
                {
                    // All three removals happen before the field changes. If the old control were
                    // replaced first, its handlers would keep firing for a spreadsheet the form no
                    // longer tracks.
                    temp.Advance -= value1;
                    temp.Change -= value2;
                    temp.MouseDown -= value3;
                }

                _sprTDS16AB = value;
                temp = _sprTDS16AB;

                if (temp != null)
                {
                    // The subscriptions are added in the same order they were removed, one per
                    // event, so each event gets exactly one handler per assignment.
                    temp.Advance += value1;
                    temp.Change += value2;
                    temp.MouseDown += value3;
                }
            }
        }

        /// <summary>
        /// Unlike `sprTDS16A_Sheet1`, this sheet's setter wires `CellChanged`, so cell edits on the
        /// `sprTDS16AB` sheet also reach `sprTDS16AB_Sheet1_CellChanged1`.
        /// </summary>
        internal virtual SheetView sprTDS16AB_Sheet1
        {
            get
            {
                return _sprTDS16AB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // `SheetViewEventHandler` is the delegate type for `CellChanged`. The detach and
                // attach follow the same null-guarded order as the control wrappers.
                SheetViewEventHandler value1 = new SheetViewEventHandler(sprTDS16AB_Sheet1_CellChanged1);
                SheetView temp = _sprTDS16AB_Sheet1;

                if (temp != null)
                {
                    temp.CellChanged -= value1;
                }

                _sprTDS16AB_Sheet1 = value;
                temp = _sprTDS16AB_Sheet1;

                if (temp != null)
                {
                    temp.CellChanged += value1;
                }
            }
        }

        /// <summary>
        /// Stored without a `TextChanged` handler, so text written into this box does not run a
        /// handler on its own.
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
                _txtTaxPayable = value;
            }
        }

        /// <summary>
        /// Routes `TextChanged` to `txtTotalTaxPaid_TextChanged_1`. Any code that writes to this
        /// box, including other handlers, runs that handler as well.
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
                // The `_1` suffix is part of the handler's name and must match for the `-=` to
                // remove the same subscription.
                EventHandler value1 = new EventHandler(txtTotalTaxPaid_TextChanged_1);
                TextBox temp = _txtTotalTaxPaid;

                if (temp != null)
                {
                    temp.TextChanged -= value1;
                }

                _txtTotalTaxPaid = value;
                temp = _txtTotalTaxPaid;

                if (temp != null)
                {
                    temp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Wires `txtSATaxPaid_TextChanged`, so every edit or programmatic update of this box
        /// raises it.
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
                EventHandler value1 = new EventHandler(txtSATaxPaid_TextChanged);
                TextBox temp = _txtSATaxPaid;

                if (temp != null)
                {
                    temp.TextChanged -= value1;
                }

                _txtSATaxPaid = value;
                temp = _txtSATaxPaid;

                if (temp != null)
                {
                    temp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Wires `txtTDSPaid_TextChanged` with the same detach-then-attach order as the other text
        /// box wrappers.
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
                EventHandler value1 = new EventHandler(txtTDSPaid_TextChanged);
                TextBox temp = _txtTDSPaid;

                if (temp != null)
                {
                    temp.TextChanged -= value1;
                }

                _txtTDSPaid = value;
                temp = _txtTDSPaid;

                if (temp != null)
                {
                    temp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Wires `txtAdvTaxPaid_TextChanged`. With the two boxes above, it gives three separate
        /// tax-paid inputs their own change handlers.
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
                EventHandler value1 = new EventHandler(txtAdvTaxPaid_TextChanged);
                TextBox temp = _txtAdvTaxPaid;

                if (temp != null)
                {
                    temp.TextChanged -= value1;
                }

                _txtAdvTaxPaid = value;
                temp = _txtAdvTaxPaid;

                if (temp != null)
                {
                    temp.TextChanged += value1;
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
                _Label56 = value;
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
                _Label55 = value;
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
                _Label54 = value;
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
                _Label53 = value;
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
                _Label52 = value;
            }
        }

        /// <summary>
        /// Plain wrapper for a total box: replacing it moves no handler.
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
                _txtTotAmtClaimed = value;
            }
        }

        internal virtual TextBox txtTotTaxDctdOthThanSal
        {
            get
            {
                return _txtTotTaxDctdOthThanSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxDctdOthThanSal = value;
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
                _Label49 = value;
            }
        }

        /// <summary>
        /// The most heavily wired control: `Advance`, `Change`, `MouseDown` and `CellClick` all
        /// move with each assignment. Its sheet wrapper adds no events.
        /// </summary>
        internal virtual FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler value1 = new AdvanceEventHandler(sprTDS16A_Advance1);
                ChangeEventHandler value2 = new ChangeEventHandler(sprTDS16A_Change);
                MouseEventHandler value3 = new MouseEventHandler(sprTDS16A_MouseDown);
                // `CellClick` is bound only for this spreadsheet. `sprTDS16AB` does not subscribe
                // to it, so clicks there go unhandled by this form.
                CellClickEventHandler value4 = new CellClickEventHandler(sprTDS16A_CellClick);
                FpSpread temp = _sprTDS16A;

                if (temp != null)
                {
                    // Each of the four removals pairs with one addition below. Adding an event to
                    // one list without the other would leave a stale or duplicate subscription
                    // after reassignment.
                    temp.Advance -= value1;
                    temp.Change -= value2;
                    temp.MouseDown -= value3;
                    temp.CellClick -= value4;
                }

                _sprTDS16A = value;
                temp = _sprTDS16A;

                if (temp != null)
                {
                    temp.Advance += value1;
                    temp.Change += value2;
                    temp.MouseDown += value3;
                    temp.CellClick += value4;
                }
            }
        }

        /// <summary>
        /// Only stores the sheet. Cell changes on this sheet reach the form through the
        /// spreadsheet's `Change` event, not a sheet-level `CellChanged` handler.
        /// </summary>
        internal virtual SheetView sprTDS16A_Sheet1
        {
            get
            {
                return _sprTDS16A_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS16A_Sheet1 = value;
            }
        }

        /// <summary>
        /// The refund box has no change handler, so updating it never triggers further handlers.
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
                _txtRefund = value;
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
                _Label58 = value;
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
                _txtTotAdvTxAmt = value;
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
                _Label50 = value;
            }
        }

        internal virtual TextBox txtTotTaxDeductedFrmSal
        {
            get
            {
                return _txtTotTaxDeductedFrmSal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotTaxDeductedFrmSal = value;
            }
        }

        /// <summary>
        /// Masked box for a date. The mask is configured elsewhere, and this setter adds no
        /// validation or events.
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
                _mskNoticeDate = value;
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
                _Label86 = value;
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
                _Label89 = value;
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
                _Label88 = value;
            }
        }

        /// <summary>
        /// Wires `txtTaxPayableAfterRebate_TextChanged`, so a value written here by another handler
        /// runs this one in turn.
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
                EventHandler value1 = new EventHandler(txtTaxPayableAfterRebate_TextChanged);
                TextBox temp = _txtTaxPayableAfterRebate;

                if (temp != null)
                {
                    temp.TextChanged -= value1;
                }

                _txtTaxPayableAfterRebate = value;
                temp = _txtTaxPayableAfterRebate;

                if (temp != null)
                {
                    temp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// Wires `txt87A_TextChanged`. Together with the box above, changes to either one run its
        /// own handler.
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
                EventHandler value1 = new EventHandler(txt87A_TextChanged);
                TextBox temp = _txt87A;

                if (temp != null)
                {
                    temp.TextChanged -= value1;
                }

                _txt87A = value;
                temp = _txt87A;

                if (temp != null)
                {
                    temp.TextChanged += value1;
                }
            }
        }

        /// <summary>
        /// The combo box is stored without a `SelectedIndexChanged` or similar subscription.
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
                _cboHPType = value;
            }
        }

        /// <summary>
        /// Plain label wrapper with no events.
        /// </summary>
        internal virtual Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        /// <summary>
        /// Masked input for `txtPAN`. Its mask and any checks are configured outside this setter,
        /// which only stores the control.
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
                _txtPAN = value;
            }
        }

        /// <summary>
        /// Container wrappers such as this panel and the tab page below hold no handlers, so
        /// replacing them affects only the reference.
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
                _Panel4 = value;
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
                _TabPage7 = value;
            }
        }

        /// <summary>
        /// A second masked PAN box. Like `txtPAN`, it has no handler attached here.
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
                _txtVerificationPAN = value;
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
                _Label4 = value;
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
                _Label20 = value;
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
                _Label57 = value;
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
                _Label45 = value;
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
                _Label51 = value;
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
                _Label47 = value;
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
                _Label60 = value;
            }
        }

        /// <summary>
        /// Label wrappers up to `picValidateJson` all follow the plain store-only form.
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
        /// Binds both `Click` and `MouseEnter` of the picture box, so clicking it and hovering over
        /// it each run a handler.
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
                // Two delegates are built because the two events use different methods. Both are
                // `EventHandler`, since neither event passes extra arguments.
                EventHandler value1 = new EventHandler(picValidateJson_Click);
                EventHandler value2 = new EventHandler(picValidateJson_MouseEnter);
                PictureBox temp = _picValidateJson;

                if (temp != null)
                {
                    // Both removals run before the new control is stored, so a replaced picture
                    // box stops responding to clicks and hovers.
                    temp.Click -= value1;
                    temp.MouseEnter -= value2;
                }

                // After this assignment the field and the attached handlers refer to the same
                // control. Assigning null clears both subscriptions and leaves the field null.
                _picValidateJson = value;
                temp = _picValidateJson;

                if (temp != null)
                {
                    // Attached only when the new control is not null, matching the guard on the
                    // removal side.
                    temp.Click += value1;
                    temp.MouseEnter += value2;
                }
            }
        }
    }
}
