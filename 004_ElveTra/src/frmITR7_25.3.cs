/*
 * Part of a partial Windows Forms class that holds private fields for controls, labels and
 * spreadsheet grids, each wrapped by an internal virtual property. For plain controls the property
 * only stores and returns the field. For controls with events, the setter first detaches this
 * form's handler methods from the control currently held. It then stores the new value and
 * attaches the same handlers to it, so event wiring always follows the instance the property
 * holds. Every setter is synchronized on the form instance, while getters read the field directly.
 * Several controls share handler methods, so edits in different boxes can run the same code.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// AccessedThroughProperty names the property that wraps this field. Other code should
        /// assign the control through that property rather than the field, because only the
        /// property setter subscribes event handlers for the controls that have them. A direct
        /// field write would leave a new control with no handlers and the old one still subscribed.
        /// </summary>
        [AccessedThroughProperty("sprExmpIncomeUS1021_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprExmpIncomeUS1021_Sheet1;
        /// <summary>
        /// Holds the grid whose property subscribes Advance, Change and MouseHover. Its paired
        /// SheetView field follows and carries no events of its own.
        /// </summary>
        [AccessedThroughProperty("sprExmptIncomeUS1023C")]
        private FarPoint.Win.Spread.FpSpread _sprExmptIncomeUS1023C;
        [AccessedThroughProperty("sprExmptIncomeUS1023C_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprExmptIncomeUS1023C_Sheet1;
        [AccessedThroughProperty("Label373")]
        private Label _Label373;
        /// <summary>
        /// Backing field for a text box whose property attaches two TextChanged handlers, not one.
        /// </summary>
        [AccessedThroughProperty("txtIncChrgbleUS13B")]
        private TextBox _txtIncChrgbleUS13B;
        [AccessedThroughProperty("Label687")]
        private Label _Label687;
        /// <summary>
        /// The grid stored here gets MouseDown and Advance handlers through its property. The
        /// following SheetView field is a plain stored value.
        /// </summary>
        [AccessedThroughProperty("sprBankForeign")]
        private FarPoint.Win.Spread.FpSpread _sprBankForeign;
        [AccessedThroughProperty("sprBankForeign_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;
        [AccessedThroughProperty("Label688")]
        private Label _Label688;
        [AccessedThroughProperty("cboSubStatus")]
        private ComboBox _cboSubStatus;
        [AccessedThroughProperty("Label206")]
        private Label _Label206;
        [AccessedThroughProperty("txtZipCode")]
        private TextBox _txtZipCode;
        [AccessedThroughProperty("Label689")]
        private Label _Label689;
        [AccessedThroughProperty("txtCountryCodeMobileNo2")]
        private TextBox _txtCountryCodeMobileNo2;
        [AccessedThroughProperty("txtCountryCodeMobileNo1")]
        private TextBox _txtCountryCodeMobileNo1;
        [AccessedThroughProperty("Label418")]
        private Label _Label418;
        /// <summary>
        /// The txtInt234F, txtInt234C, txtInt234B and txtInt234A fields all hold boxes whose
        /// properties attach the same single TextChanged handler.
        /// </summary>
        [AccessedThroughProperty("txtInt234F")]
        private TextBox _txtInt234F;
        [AccessedThroughProperty("txtInt234C")]
        private TextBox _txtInt234C;
        [AccessedThroughProperty("txtInt234B")]
        private TextBox _txtInt234B;
        [AccessedThroughProperty("txtInt234A")]
        private TextBox _txtInt234A;
        [AccessedThroughProperty("Label424")]
        private Label _Label424;
        [AccessedThroughProperty("Label425")]
        private Label _Label425;
        [AccessedThroughProperty("Label691")]
        private Label _Label691;
        [AccessedThroughProperty("Label697")]
        private Label _Label697;
        [AccessedThroughProperty("txtSpecificGrants")]
        private TextBox _txtSpecificGrants;
        /// <summary>
        /// The two TDS grids below are the most heavily wired controls in this part, with six
        /// handlers each subscribed by their properties.
        /// </summary>
        [AccessedThroughProperty("sprTDS16A")]
        private FarPoint.Win.Spread.FpSpread _sprTDS16A;
        [AccessedThroughProperty("sprTDS16A_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;
        [AccessedThroughProperty("sprTDS26QB")]
        private FarPoint.Win.Spread.FpSpread _sprTDS26QB;
        [AccessedThroughProperty("sprTDS26QB_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;
        /// <summary>
        /// Holds the button whose property subscribes the save-to-computation Click handler.
        /// </summary>
        [AccessedThroughProperty("btnSaveToComputation")]
        private Button _btnSaveToComputation;
        [AccessedThroughProperty("cboProjectOrInstDtlsFlg")]
        private ComboBox _cboProjectOrInstDtlsFlg;
        [AccessedThroughProperty("Label686")]
        private Label _Label686;
        [AccessedThroughProperty("sprRegApprUnderITADtls")]
        private FarPoint.Win.Spread.FpSpread _sprRegApprUnderITADtls;
        [AccessedThroughProperty("sprRegApprUnderITADtls_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprRegApprUnderITADtls_Sheet1;
        [AccessedThroughProperty("sprRegApprUnderOthITADtls")]
        private FarPoint.Win.Spread.FpSpread _sprRegApprUnderOthITADtls;
        [AccessedThroughProperty("sprRegApprUnderOthITADtls_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprRegApprUnderOthITADtls_Sheet1;
        [AccessedThroughProperty("Label709")]
        private Label _Label709;
        [AccessedThroughProperty("cboSecExemptionClaimed")]
        private ComboBox _cboSecExemptionClaimed;
        [AccessedThroughProperty("Label710")]
        private Label _Label710;
        [AccessedThroughProperty("txtFax")]
        private TextBox _txtFax;
        [AccessedThroughProperty("Label1")]
        private Label _Label1;
        [AccessedThroughProperty("TabPage24")]
        private TabPage _TabPage24;
        [AccessedThroughProperty("Label671")]
        private Label _Label671;
        [AccessedThroughProperty("Label699")]
        private Label _Label699;
        [AccessedThroughProperty("Label698")]
        private Label _Label698;
        [AccessedThroughProperty("Label672")]
        private Label _Label672;
        [AccessedThroughProperty("Label720")]
        private Label _Label720;
        [AccessedThroughProperty("Label719")]
        private Label _Label719;
        [AccessedThroughProperty("Label718")]
        private Label _Label718;
        [AccessedThroughProperty("Label714")]
        private Label _Label714;
        [AccessedThroughProperty("Label713")]
        private Label _Label713;
        [AccessedThroughProperty("Label712")]
        private Label _Label712;
        [AccessedThroughProperty("Label716")]
        private Label _Label716;

        /// <summary>
        /// The SheetView properties here, like this one, only store and return the field. In this
        /// part, events are subscribed only on FpSpread, TextBox, Button and ComboBox properties,
        /// never on a sheet.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprExmpIncomeUS1021_Sheet1
        {
            get { return _sprExmpIncomeUS1021_Sheet1; }
            // Synchronized on an instance setter takes a lock on the form object for the duration
            // of the call. Two assignments to properties of the same form therefore run one at a
            // time. The getter has no such attribute and reads the field without locking.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprExmpIncomeUS1021_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprExmptIncomeUS1023C
        {
            get { return _sprExmptIncomeUS1023C; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegates are created fresh on every set. Removing them from the old spread
                // still finds the earlier subscriptions, because delegates compare equal when they
                // point at the same method on the same target object.
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprExmptIncomeUS1023C_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprExmptIncomeUS1023C_Change);
                EventHandler mouseHoverHandler = new EventHandler(sprExmptIncomeUS1023C_MouseHover);
                // Detaching from the held spread must happen before the field is overwritten. Once
                // the field changes, the old instance can no longer be reached here. It would then
                // keep raising Advance, Change and MouseHover into this form after being replaced.
                FarPoint.Win.Spread.FpSpread spread = _sprExmptIncomeUS1023C;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.MouseHover -= mouseHoverHandler;
                }
                // The new value is stored and then read back into the local before subscribing. If
                // the value is null, the old handlers are removed and nothing is attached. If the
                // same instance is assigned again, each handler is removed and re-added, so it
                // ends with one subscription per event rather than two.
                _sprExmptIncomeUS1023C = value;
                spread = _sprExmptIncomeUS1023C;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.MouseHover += mouseHoverHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprExmptIncomeUS1023C_Sheet1
        {
            get { return _sprExmptIncomeUS1023C_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprExmptIncomeUS1023C_Sheet1 = value; }
        }

        internal virtual Label Label373
        {
            get { return _Label373; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label373 = value; }
        }

        /// <summary>
        /// Setting this property wires one TextChanged event to two methods named after other text
        /// boxes. Each edit in this box therefore runs both methods.
        /// </summary>
        internal virtual TextBox txtIncChrgbleUS13B
        {
            get { return _txtIncChrgbleUS13B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Both handlers go on the same TextChanged event. A multicast delegate invokes
                // subscribers in the order they were added, so on each change the gross-income
                // method runs before the total-income method. Reordering the two += lines would
                // reverse that order.
                EventHandler grossIncomeHandler = new EventHandler(txtGrossIncome_TextChanged);
                EventHandler totalIncomeHandler = new EventHandler(txtt2TotIncNotPart7And11Abv_TextChanged);
                TextBox textBox = _txtIncChrgbleUS13B;
                if (textBox != null)
                {
                    textBox.TextChanged -= grossIncomeHandler;
                    textBox.TextChanged -= totalIncomeHandler;
                }
                // The field is replaced only after both handlers are removed from the previous
                // box. Both are then added to the new one, keeping the pair together on whichever
                // instance is current.
                _txtIncChrgbleUS13B = value;
                textBox = _txtIncChrgbleUS13B;
                if (textBox != null)
                {
                    textBox.TextChanged += grossIncomeHandler;
                    textBox.TextChanged += totalIncomeHandler;
                }
            }
        }

        internal virtual Label Label687
        {
            get { return _Label687; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label687 = value; }
        }

        /// <summary>
        /// The property for the foreign-bank grid subscribes only MouseDown and Advance. Cell edits
        /// in this grid raise no Change handler from this part.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            get { return _sprBankForeign; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // MouseDown is a standard Control event carrying button and position. Advance
                // comes from the spread library and is subscribed alongside it.
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprBankForeign_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprBankForeign_Advance);
                FarPoint.Win.Spread.FpSpread spread = _sprBankForeign;
                if (spread != null)
                {
                    spread.MouseDown -= mouseDownHandler;
                    spread.Advance -= advanceHandler;
                }
                _sprBankForeign = value;
                spread = _sprBankForeign;
                if (spread != null)
                {
                    spread.MouseDown += mouseDownHandler;
                    spread.Advance += advanceHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
        {
            get { return _sprBankForeign_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprBankForeign_Sheet1 = value; }
        }

        internal virtual Label Label688
        {
            get { return _Label688; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label688 = value; }
        }

        /// <summary>
        /// cboSubStatus, like cboProjectOrInstDtlsFlg below, is a plain property. Selecting an item
        /// in it runs no handler from this part.
        /// </summary>
        internal virtual ComboBox cboSubStatus
        {
            get { return _cboSubStatus; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboSubStatus = value; }
        }

        internal virtual Label Label206
        {
            get { return _Label206; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label206 = value; }
        }

        internal virtual TextBox txtZipCode
        {
            get { return _txtZipCode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtZipCode = value; }
        }

        internal virtual Label Label689
        {
            get { return _Label689; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label689 = value; }
        }

        internal virtual TextBox txtCountryCodeMobileNo2
        {
            get { return _txtCountryCodeMobileNo2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCountryCodeMobileNo2 = value; }
        }

        internal virtual TextBox txtCountryCodeMobileNo1
        {
            get { return _txtCountryCodeMobileNo1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCountryCodeMobileNo1 = value; }
        }

        internal virtual Label Label418
        {
            get { return _Label418; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label418 = value; }
        }

        /// <summary>
        /// txtInt234F, txtInt234C, txtInt234B and txtInt234A all point their TextChanged event at
        /// the single method txtInt234A_TextChanged. An edit in any of the four runs the same code,
        /// which receives the changed box as sender.
        /// </summary>
        internal virtual TextBox txtInt234F
        {
            get { return _txtInt234F; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Although this box is 234F, the handler is the method named for 234A. Giving this
                // box its own handler means changing only this line and its matching removal
                // below.
                EventHandler textChangedHandler = new EventHandler(txtInt234A_TextChanged);
                TextBox textBox = _txtInt234F;
                if (textBox != null)
                {
                    textBox.TextChanged -= textChangedHandler;
                }
                // The same detach, store, attach order keeps exactly one subscription per box.
                // That holds even when a box is reassigned more than once.
                _txtInt234F = value;
                textBox = _txtInt234F;
                if (textBox != null)
                {
                    textBox.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtInt234C
        {
            get { return _txtInt234C; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This uses the shared handler, the same as the 234F setter above.
                EventHandler textChangedHandler = new EventHandler(txtInt234A_TextChanged);
                TextBox textBox = _txtInt234C;
                if (textBox != null)
                {
                    textBox.TextChanged -= textChangedHandler;
                }
                _txtInt234C = value;
                textBox = _txtInt234C;
                if (textBox != null)
                {
                    textBox.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtInt234B
        {
            get { return _txtInt234B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This uses the shared handler, the same as the 234F and 234C setters.
                EventHandler textChangedHandler = new EventHandler(txtInt234A_TextChanged);
                TextBox textBox = _txtInt234B;
                if (textBox != null)
                {
                    textBox.TextChanged -= textChangedHandler;
                }
                _txtInt234B = value;
                textBox = _txtInt234B;
                if (textBox != null)
                {
                    textBox.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtInt234A
        {
            get { return _txtInt234A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // This box is the one the shared handler is named after, and it is wired the same
                // way as the other three.
                EventHandler textChangedHandler = new EventHandler(txtInt234A_TextChanged);
                TextBox textBox = _txtInt234A;
                if (textBox != null)
                {
                    textBox.TextChanged -= textChangedHandler;
                }
                _txtInt234A = value;
                textBox = _txtInt234A;
                if (textBox != null)
                {
                    textBox.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual Label Label424
        {
            get { return _Label424; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label424 = value; }
        }

        internal virtual Label Label425
        {
            get { return _Label425; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label425 = value; }
        }

        internal virtual Label Label691
        {
            get { return _Label691; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label691 = value; }
        }

        internal virtual Label Label697
        {
            get { return _Label697; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label697 = value; }
        }

        /// <summary>
        /// The specific-grants box reuses the TextChanged method named for the grants-received box,
        /// so both fields feed the same code when edited.
        /// </summary>
        internal virtual TextBox txtSpecificGrants
        {
            get { return _txtSpecificGrants; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The handler is bound to this form instance. Removing it from the old box in the
                // block below works by delegate equality, not by reference to an earlier delegate
                // object.
                EventHandler textChangedHandler = new EventHandler(txtGrantsReceivedFormGovt_TextChanged);
                TextBox textBox = _txtSpecificGrants;
                if (textBox != null)
                {
                    textBox.TextChanged -= textChangedHandler;
                }
                _txtSpecificGrants = value;
                textBox = _txtSpecificGrants;
                if (textBox != null)
                {
                    textBox.TextChanged += textChangedHandler;
                }
            }
        }

        /// <summary>
        /// The setter for this grid wires six events, each to its own method named with the
        /// sprTDS16A prefix. These are Advance and Change from the spread control, its EditChange
        /// notification, and the standard MouseDown, Enter and Leave events. Enter and Leave fire
        /// as focus moves into and out of the grid.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get { return _sprTDS16A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS16A_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS16A_Change);
                // EditChange takes an EditorNotifyEventHandler, not the ChangeEventHandler used
                // for Change, so its method has a different signature from the Change handler.
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS16A_EditChange);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprTDS16A_MouseDown);
                EventHandler enterHandler = new EventHandler(sprTDS16A_Enter);
                EventHandler leaveHandler = new EventHandler(sprTDS16A_Leave);
                // The removal block lists the same six handlers as the attach block below. Adding
                // a handler to one list but not the other would leave a stale subscription on a
                // replaced grid or miss one on the new grid.
                FarPoint.Win.Spread.FpSpread spread = _sprTDS16A;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.EditChange -= editChangeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }
                _sprTDS16A = value;
                spread = _sprTDS16A;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.EditChange += editChangeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
        {
            get { return _sprTDS16A_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS16A_Sheet1 = value; }
        }

        /// <summary>
        /// This setter has the same shape as the sprTDS16A setter, with the same six events. Each
        /// event is bound to its own sprTDS26QB method, so the two grids never share a handler.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get { return _sprTDS26QB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprTDS26QB_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTDS26QB_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTDS26QB_EditChange);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprTDS26QB_MouseDown);
                EventHandler enterHandler = new EventHandler(sprTDS26QB_Enter);
                EventHandler leaveHandler = new EventHandler(sprTDS26QB_Leave);
                // Like the other wired setters, this detaches all six handlers from the previous
                // grid before storing the new one. It then attaches all six to the new grid.
                FarPoint.Win.Spread.FpSpread spread = _sprTDS26QB;
                if (spread != null)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.EditChange -= editChangeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }
                _sprTDS26QB = value;
                spread = _sprTDS26QB;
                if (spread != null)
                {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.EditChange += editChangeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get { return _sprTDS26QB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS26QB_Sheet1 = value; }
        }

        /// <summary>
        /// The button's Click handler is the only event subscribed for it here. Assigning null
        /// removes it, so nothing runs on click until a new button is assigned through this
        /// property.
        /// </summary>
        internal virtual Button btnSaveToComputation
        {
            get { return _btnSaveToComputation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The delegate targets btnSaveToComputation_Click on this form. Removal on the old
                // button matches it by method and target.
                EventHandler clickHandler = new EventHandler(btnSaveToComputation_Click);
                Button button = _btnSaveToComputation;
                if (button != null)
                {
                    button.Click -= clickHandler;
                }
                _btnSaveToComputation = value;
                button = _btnSaveToComputation;
                if (button != null)
                {
                    button.Click += clickHandler;
                }
            }
        }

        internal virtual ComboBox cboProjectOrInstDtlsFlg
        {
            get { return _cboProjectOrInstDtlsFlg; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboProjectOrInstDtlsFlg = value; }
        }

        internal virtual Label Label686
        {
            get { return _Label686; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label686 = value; }
        }

        /// <summary>
        /// This grid and the sprRegApprUnderOthITADtls grid below are wired alike, with MouseDown
        /// and Advance. Each uses its own pair of methods.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprRegApprUnderITADtls
        {
            get { return _sprRegApprUnderITADtls; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // The pair of handlers built here is used both for detaching from the previous
                // grid and for attaching to the new one.
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprRegApprUnderITADtls_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprRegApprUnderITADtls_Advance);
                FarPoint.Win.Spread.FpSpread spread = _sprRegApprUnderITADtls;
                if (spread != null)
                {
                    spread.MouseDown -= mouseDownHandler;
                    spread.Advance -= advanceHandler;
                }
                _sprRegApprUnderITADtls = value;
                spread = _sprRegApprUnderITADtls;
                if (spread != null)
                {
                    spread.MouseDown += mouseDownHandler;
                    spread.Advance += advanceHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprRegApprUnderITADtls_Sheet1
        {
            get { return _sprRegApprUnderITADtls_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprRegApprUnderITADtls_Sheet1 = value; }
        }

        /// <summary>
        /// This is the second registration grid, wired with its own MouseDown and Advance methods
        /// rather than the ones used by sprRegApprUnderITADtls.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprRegApprUnderOthITADtls
        {
            get { return _sprRegApprUnderOthITADtls; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprRegApprUnderOthITADtls_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprRegApprUnderOthITADtls_Advance);
                FarPoint.Win.Spread.FpSpread spread = _sprRegApprUnderOthITADtls;
                if (spread != null)
                {
                    spread.MouseDown -= mouseDownHandler;
                    spread.Advance -= advanceHandler;
                }
                _sprRegApprUnderOthITADtls = value;
                spread = _sprRegApprUnderOthITADtls;
                if (spread != null)
                {
                    spread.MouseDown += mouseDownHandler;
                    spread.Advance += advanceHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprRegApprUnderOthITADtls_Sheet1
        {
            get { return _sprRegApprUnderOthITADtls_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprRegApprUnderOthITADtls_Sheet1 = value; }
        }

        internal virtual Label Label709
        {
            get { return _Label709; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label709 = value; }
        }

        /// <summary>
        /// Changing the selection in this combo runs cboSecExemptionClaimed_SelectedIndexChanged.
        /// That happens for a user pick and also when code sets SelectedIndex, for example while
        /// the form is being filled.
        /// </summary>
        internal virtual ComboBox cboSecExemptionClaimed
        {
            get { return _cboSecExemptionClaimed; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // If a new combo is assigned while the old one is still held, the old one loses
                // this handler first. A selection change on the old combo no longer reaches the
                // form.
                EventHandler selectedIndexChangedHandler = new EventHandler(cboSecExemptionClaimed_SelectedIndexChanged);
                ComboBox comboBox = _cboSecExemptionClaimed;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _cboSecExemptionClaimed = value;
                comboBox = _cboSecExemptionClaimed;
                if (comboBox != null)
                {
                    comboBox.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }

        internal virtual Label Label710
        {
            get { return _Label710; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label710 = value; }
        }

        /// <summary>
        /// txtFax is a plain property with no TextChanged handler, unlike the income and interest
        /// boxes above.
        /// </summary>
        internal virtual TextBox txtFax
        {
            get { return _txtFax; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtFax = value; }
        }

        internal virtual Label Label1
        {
            get { return _Label1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label1 = value; }
        }

        /// <summary>
        /// The tab page is stored and returned with no events attached in this part.
        /// </summary>
        internal virtual TabPage TabPage24
        {
            get { return _TabPage24; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage24 = value; }
        }

        internal virtual Label Label671
        {
            get { return _Label671; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label671 = value; }
        }

        internal virtual Label Label699
        {
            get { return _Label699; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label699 = value; }
        }

        internal virtual Label Label698
        {
            get { return _Label698; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label698 = value; }
        }

        internal virtual Label Label672
        {
            get { return _Label672; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label672 = value; }
        }

        internal virtual Label Label720
        {
            get { return _Label720; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label720 = value; }
        }

        internal virtual Label Label719
        {
            get { return _Label719; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label719 = value; }
        }

        internal virtual Label Label718
        {
            get { return _Label718; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label718 = value; }
        }

        internal virtual Label Label714
        {
            get { return _Label714; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label714 = value; }
        }

        internal virtual Label Label713
        {
            get { return _Label713; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label713 = value; }
        }

        internal virtual Label Label712
        {
            get { return _Label712; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label712 = value; }
        }

        /// <summary>
        /// This is the last label property in this part. Like every Label property here it only
        /// stores and returns its field, with no handlers.
        /// </summary>
        internal virtual Label Label716
        {
            get { return _Label716; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label716 = value; }
        }
    }
}
