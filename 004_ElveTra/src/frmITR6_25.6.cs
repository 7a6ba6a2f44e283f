/*
 * Holds a share of the form's controls: spreadsheet grids with their sheet views, tab pages,
 * labels, text boxes, combo boxes, masked boxes, a panel and buttons, each kept in a private field
 * behind an internal virtual property. Setters for the six grids, three of the text boxes and the
 * three buttons take the form's event handlers off the control stored before and put them on the
 * new one, so events always follow whichever instance the property holds at that moment. All other
 * setters only store the value. Every setter is marked Synchronized, so assignments on one form
 * instance run one at a time on that instance's lock, while getters take no lock.
 */
using System;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Firefox;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Backing store for the first grid; it should be changed only through the property below,
        /// because only the setter moves the six event subscriptions along with the reference.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTDS16A;

        /// <summary>
        /// Exposes the grid whose Advance, Change, MouseDown, Enter, Leave and EditChange events
        /// are routed to the form methods of matching name.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
        {
            get
            {
                return _sprTDS16A;
            }
            // Synchronized on an instance member locks on the form object itself, so two threads
            // setting any of these properties on the same form run one after another; reads
            // through the getter above are not part of that lock.
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // New delegate objects are built on every call; the removals below still find the
                // ones attached earlier because delegates compare equal when they point at the
                // same method on the same target.
                AdvanceEventHandler var_sprTDS16A_Advance = new AdvanceEventHandler(sprTDS16A_Advance);
                ChangeEventHandler var_sprTDS16A_Change = new ChangeEventHandler(sprTDS16A_Change);
                MouseEventHandler var_sprTDS16A_MouseDown = new MouseEventHandler(sprTDS16A_MouseDown);
                EventHandler var_sprTDS16A_Enter = new EventHandler(sprTDS16A_Enter);
                EventHandler var_sprTDS16A_Leave = new EventHandler(sprTDS16A_Leave);
                EditorNotifyEventHandler var_sprTDS16A_EditChange = new EditorNotifyEventHandler(sprTDS16A_EditChange);
                // The old grid loses its handlers before being replaced, so it can no longer call
                // into the form. Assigning the same grid twice in a row also ends with one
                // subscription per event, not two. On the first assignment the field is still null
                // and this step is skipped.
                if (_sprTDS16A != null)
                {
                    _sprTDS16A.Advance -= var_sprTDS16A_Advance;
                    _sprTDS16A.Change -= var_sprTDS16A_Change;
                    _sprTDS16A.MouseDown -= var_sprTDS16A_MouseDown;
                    _sprTDS16A.Enter -= var_sprTDS16A_Enter;
                    _sprTDS16A.Leave -= var_sprTDS16A_Leave;
                    _sprTDS16A.EditChange -= var_sprTDS16A_EditChange;
                }

                // Null may be assigned: the old grid is detached above and the check below then
                // attaches nothing, leaving the form with no grid events from this property.
                _sprTDS16A = value;
                if (_sprTDS16A != null)
                {
                    // Each of the six events gets exactly one handler from this form; the order of
                    // these additions matters only among handlers on the same event, and here each
                    // event has just one.
                    _sprTDS16A.Advance += var_sprTDS16A_Advance;
                    _sprTDS16A.Change += var_sprTDS16A_Change;
                    _sprTDS16A.MouseDown += var_sprTDS16A_MouseDown;
                    _sprTDS16A.Enter += var_sprTDS16A_Enter;
                    _sprTDS16A.Leave += var_sprTDS16A_Leave;
                    _sprTDS16A.EditChange += var_sprTDS16A_EditChange;
                }
            }
        }
        /// <summary>
        /// Sheet view paired with the first grid; its setter stores the reference and subscribes to
        /// nothing.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTDS16A_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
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
        /// Backing store for the second grid, kept in step with its property just like the first
        /// grid's field.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTDS26QB;

        /// <summary>
        /// Second grid, wired to the same six kinds of event as the first, each bound to a method
        /// carrying this grid's own prefix; Leave and Enter are listed in the other order, which
        /// has no effect because they are separate events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get
            {
                return _sprTDS26QB;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Same delegate-equality reasoning as for the first grid: the fresh objects still
                // match and remove the handlers attached on the last assignment.
                AdvanceEventHandler var_sprTDS26QB_Advance = new AdvanceEventHandler(sprTDS26QB_Advance);
                ChangeEventHandler var_sprTDS26QB_Change = new ChangeEventHandler(sprTDS26QB_Change);
                MouseEventHandler var_sprTDS26QB_MouseDown = new MouseEventHandler(sprTDS26QB_MouseDown);
                EventHandler var_sprTDS26QB_Leave = new EventHandler(sprTDS26QB_Leave);
                EventHandler var_sprTDS26QB_Enter = new EventHandler(sprTDS26QB_Enter);
                EditorNotifyEventHandler var_sprTDS26QB_EditChange = new EditorNotifyEventHandler(sprTDS26QB_EditChange);
                // With a previous grid present, all six subscriptions come off before the field is
                // overwritten; skipping this would leave the replaced grid raising events into the
                // form.
                if (_sprTDS26QB != null)
                {
                    _sprTDS26QB.Advance -= var_sprTDS26QB_Advance;
                    _sprTDS26QB.Change -= var_sprTDS26QB_Change;
                    _sprTDS26QB.MouseDown -= var_sprTDS26QB_MouseDown;
                    _sprTDS26QB.Leave -= var_sprTDS26QB_Leave;
                    _sprTDS26QB.Enter -= var_sprTDS26QB_Enter;
                    _sprTDS26QB.EditChange -= var_sprTDS26QB_EditChange;
                }

                _sprTDS26QB = value;
                // A null value leaves the field empty and nothing subscribed.
                if (_sprTDS26QB != null)
                {
                    _sprTDS26QB.Advance += var_sprTDS26QB_Advance;
                    _sprTDS26QB.Change += var_sprTDS26QB_Change;
                    _sprTDS26QB.MouseDown += var_sprTDS26QB_MouseDown;
                    _sprTDS26QB.Leave += var_sprTDS26QB_Leave;
                    _sprTDS26QB.Enter += var_sprTDS26QB_Enter;
                    _sprTDS26QB.EditChange += var_sprTDS26QB_EditChange;
                }
            }
        }
        /// <summary>
        /// Sheet view of the second grid, stored without any event wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get
            {
                return _sprTDS26QB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }

        /// <summary>
        /// Tab page held only as a reference; no events are handled through this property.
        /// </summary>
        private TabPage _TabPage19;

        internal virtual TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }

        /// <summary>
        /// This label and the ones that follow have plain setters: swapping them touches no
        /// handlers.
        /// </summary>
        private Label _Label268;

        internal virtual Label Label268
        {
            get
            {
                return _Label268;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label268 = value;
            }
        }

        private Label _Label405;

        internal virtual Label Label405
        {
            get
            {
                return _Label405;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label405 = value;
            }
        }

        private Label _Label408;

        internal virtual Label Label408
        {
            get
            {
                return _Label408;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label408 = value;
            }
        }

        /// <summary>
        /// First of four text boxes (revenue and capital receipts and payments) whose setters wire
        /// nothing, so edits in them run no form code through these properties.
        /// </summary>
        private TextBox _txtRevenueReceipts;

        internal virtual TextBox txtRevenueReceipts
        {
            get
            {
                return _txtRevenueReceipts;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRevenueReceipts = value;
            }
        }

        private Label _Label409;

        internal virtual Label Label409
        {
            get
            {
                return _Label409;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label409 = value;
            }
        }

        private TextBox _txtCapitalReceipts;

        internal virtual TextBox txtCapitalReceipts
        {
            get
            {
                return _txtCapitalReceipts;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalReceipts = value;
            }
        }

        private Label _Label407;

        internal virtual Label Label407
        {
            get
            {
                return _Label407;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label407 = value;
            }
        }

        private TextBox _txtRevenuePayments;

        internal virtual TextBox txtRevenuePayments
        {
            get
            {
                return _txtRevenuePayments;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRevenuePayments = value;
            }
        }

        private Label _Label406;

        internal virtual Label Label406
        {
            get
            {
                return _Label406;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label406 = value;
            }
        }

        private TextBox _txtCapitalPayments;

        internal virtual TextBox txtCapitalPayments
        {
            get
            {
                return _txtCapitalPayments;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalPayments = value;
            }
        }

        /// <summary>
        /// Backing store for a text box whose setter wires a change handler; assign through the
        /// property so that handler follows the box.
        /// </summary>
        private TextBox _txt115BBG;

        /// <summary>
        /// Edits in this box go to txtPGFromBusiness_TextChanged; the handler's name does not
        /// follow the property's, so trace by that method name when following what a change here
        /// sets off.
        /// </summary>
        internal virtual TextBox txt115BBG
        {
            get
            {
                return _txt115BBG;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // As with the grids, a freshly built delegate still matches and removes the one
                // attached on the previous assignment.
                EventHandler var_txtPGFromBusiness_TextChanged = new EventHandler(txtPGFromBusiness_TextChanged);
                if (_txt115BBG != null)
                {
                    _txt115BBG.TextChanged -= var_txtPGFromBusiness_TextChanged;
                }

                // TextChanged fires for changes made from code as well as typing, so setting Text
                // on this box after it is stored here also runs the handler.
                _txt115BBG = value;
                if (_txt115BBG != null)
                {
                    _txt115BBG.TextChanged += var_txtPGFromBusiness_TextChanged;
                }
            }
        }

        private Label _Label410;

        internal virtual Label Label410
        {
            get
            {
                return _Label410;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label410 = value;
            }
        }

        private Label _Label411;

        internal virtual Label Label411
        {
            get
            {
                return _Label411;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label411 = value;
            }
        }

        /// <summary>
        /// Backing store for the short-term rate box; like the other wired text boxes, replace it
        /// only through its property.
        /// </summary>
        private TextBox _txtSTCGDTAARate;

        /// <summary>
        /// Text changes in this box go to txtSTGCAppRate_TextChanged, a handler whose name differs
        /// from the property's.
        /// </summary>
        internal virtual TextBox txtSTCGDTAARate
        {
            get
            {
                return _txtSTCGDTAARate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Detach, store, then attach: the same three steps as every wired setter here, so
                // exactly one subscription exists on the current box and none on the replaced one.
                EventHandler var_txtSTGCAppRate_TextChanged = new EventHandler(txtSTGCAppRate_TextChanged);
                if (_txtSTCGDTAARate != null)
                {
                    _txtSTCGDTAARate.TextChanged -= var_txtSTGCAppRate_TextChanged;
                }

                _txtSTCGDTAARate = value;
                if (_txtSTCGDTAARate != null)
                {
                    _txtSTCGDTAARate.TextChanged += var_txtSTGCAppRate_TextChanged;
                }
            }
        }

        private Label _Label412;

        internal virtual Label Label412
        {
            get
            {
                return _Label412;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label412 = value;
            }
        }

        /// <summary>
        /// Backing store for the long-term rate box, wired through its property like the box above.
        /// </summary>
        private TextBox _txtLTCGDTAARate;

        /// <summary>
        /// Text changes in this box go to txtLTCG15Per_TextChanged; again the handler's name does
        /// not match the property's.
        /// </summary>
        internal virtual TextBox txtLTCGDTAARate
        {
            get
            {
                return _txtLTCGDTAARate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Delegate built anew each call; equality by target and method lets the removal
                // below find the previously attached one.
                EventHandler var_txtLTCG15Per_TextChanged = new EventHandler(txtLTCG15Per_TextChanged);
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged -= var_txtLTCG15Per_TextChanged;
                }

                _txtLTCGDTAARate = value;
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged += var_txtLTCG15Per_TextChanged;
                }
            }
        }

        /// <summary>
        /// Tab pages from here on are stored without events.
        /// </summary>
        private TabPage _TabPage28;

        internal virtual TabPage TabPage28
        {
            get
            {
                return _TabPage28;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage28 = value;
            }
        }

        private TabPage _TabPage30;

        internal virtual TabPage TabPage30
        {
            get
            {
                return _TabPage30;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage30 = value;
            }
        }

        /// <summary>
        /// Panel with a plain setter; any controls it contains are reached through their own
        /// properties, not through this one.
        /// </summary>
        private Panel _pnlBS;

        internal virtual Panel pnlBS
        {
            get
            {
                return _pnlBS;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlBS = value;
            }
        }

        private Label _Label420;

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
        /// Total assets box is stored without a handler; its text changes raise nothing in the form
        /// through this property.
        /// </summary>
        private TextBox _txtTotalAssets;

        internal virtual TextBox txtTotalAssets
        {
            get
            {
                return _txtTotalAssets;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAssets = value;
            }
        }

        /// <summary>
        /// Backing store for the asset grid; the setter below is what keeps its two subscriptions
        /// on the current instance.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprBSAsset;

        /// <summary>
        /// Asset grid, wired to two events only: ButtonClicked to sprBSAsset_ButtonClicked and
        /// Change to sprBSAsset_Change.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBSAsset
        {
            get
            {
                return _sprBSAsset;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // ButtonClicked uses EditorNotifyEventHandler, the same delegate type as
                // EditChange on the first two grids.
                EditorNotifyEventHandler var_sprBSAsset_ButtonClicked = new EditorNotifyEventHandler(sprBSAsset_ButtonClicked);
                ChangeEventHandler var_sprBSAsset_Change = new ChangeEventHandler(sprBSAsset_Change);
                // Both handlers come off the old grid before the swap, so a replaced grid stops
                // calling the form.
                if (_sprBSAsset != null)
                {
                    _sprBSAsset.ButtonClicked -= var_sprBSAsset_ButtonClicked;
                    _sprBSAsset.Change -= var_sprBSAsset_Change;
                }

                _sprBSAsset = value;
                if (_sprBSAsset != null)
                {
                    _sprBSAsset.ButtonClicked += var_sprBSAsset_ButtonClicked;
                    _sprBSAsset.Change += var_sprBSAsset_Change;
                }
            }
        }
        /// <summary>
        /// Sheet view of the asset grid, stored without wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprBSAsset_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBSAsset_Sheet1
        {
            get
            {
                return _sprBSAsset_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBSAsset_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing store for the liability grid, kept in step with its two handlers by the setter.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprBSLiability;

        /// <summary>
        /// Liability grid, wired exactly like the asset grid: ButtonClicked and Change, each to the
        /// method carrying this grid's prefix.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBSLiability
        {
            get
            {
                return _sprBSLiability;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Fresh delegates, matched by equality for removal, as with the other grids.
                EditorNotifyEventHandler var_sprBSLiability_ButtonClicked = new EditorNotifyEventHandler(sprBSLiability_ButtonClicked);
                ChangeEventHandler var_sprBSLiability_Change = new ChangeEventHandler(sprBSLiability_Change);
                if (_sprBSLiability != null)
                {
                    _sprBSLiability.ButtonClicked -= var_sprBSLiability_ButtonClicked;
                    _sprBSLiability.Change -= var_sprBSLiability_Change;
                }

                _sprBSLiability = value;
                if (_sprBSLiability != null)
                {
                    _sprBSLiability.ButtonClicked += var_sprBSLiability_ButtonClicked;
                    _sprBSLiability.Change += var_sprBSLiability_Change;
                }
            }
        }
        /// <summary>
        /// Sheet view of the liability grid, stored without wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprBSLiability_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBSLiability_Sheet1
        {
            get
            {
                return _sprBSLiability_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBSLiability_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing store for the first button; assign through the property so its Click handler
        /// moves with it.
        /// </summary>
        private Button _btnBussMaster;

        /// <summary>
        /// Clicks go to btnBussMaster_Click; the setter keeps exactly one subscription on the
        /// current button.
        /// </summary>
        internal virtual Button btnBussMaster
        {
            get
            {
                return _btnBussMaster;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // Replacing the button detaches the handler from the old one first; assigning null
                // leaves no click handling at all.
                EventHandler var_btnBussMaster_Click = new EventHandler(btnBussMaster_Click);
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click -= var_btnBussMaster_Click;
                }

                _btnBussMaster = value;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click += var_btnBussMaster_Click;
                }
            }
        }

        /// <summary>
        /// Backing store for the save button below.
        /// </summary>
        private Button _btnSavePL;

        /// <summary>
        /// Clicks go to btnSavePL_Click, wired with the same detach-store-attach steps as the other
        /// buttons.
        /// </summary>
        internal virtual Button btnSavePL
        {
            get
            {
                return _btnSavePL;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler var_btnSavePL_Click = new EventHandler(btnSavePL_Click);
                if (_btnSavePL != null)
                {
                    _btnSavePL.Click -= var_btnSavePL_Click;
                }

                _btnSavePL = value;
                if (_btnSavePL != null)
                {
                    _btnSavePL.Click += var_btnSavePL_Click;
                }
            }
        }

        /// <summary>
        /// Backing store for the last button.
        /// </summary>
        private Button _btnSaveToComputation;

        /// <summary>
        /// Clicks go to btnSaveToComputation_Click; without the detach step, reassigning the same
        /// button would run the handler twice per click.
        /// </summary>
        internal virtual Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler var_btnSaveToComputation_Click = new EventHandler(btnSaveToComputation_Click);
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click -= var_btnSaveToComputation_Click;
                }

                _btnSaveToComputation = value;
                if (_btnSaveToComputation != null)
                {
                    _btnSaveToComputation.Click += var_btnSaveToComputation_Click;
                }
            }
        }

        /// <summary>
        /// Masked date box stored without handlers; no validation or change event is wired here.
        /// </summary>
        private MaskedTextBox _mskNoticeDateUnderSec;

        internal virtual MaskedTextBox mskNoticeDateUnderSec
        {
            get
            {
                return _mskNoticeDateUnderSec;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskNoticeDateUnderSec = value;
            }
        }

        /// <summary>
        /// Combo boxes from here on have plain setters: selection changes in them run no form code
        /// through these properties.
        /// </summary>
        private ComboBox _cboPEIndiaNo;

        internal virtual ComboBox cboPEIndiaNo
        {
            get
            {
                return _cboPEIndiaNo;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboPEIndiaNo = value;
            }
        }

        private ComboBox _cboSec581AFlag;

        internal virtual ComboBox cboSec581AFlag
        {
            get
            {
                return _cboSec581AFlag;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSec581AFlag = value;
            }
        }

        private Label _Label203;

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

        private Label _Label256;

        internal virtual Label Label256
        {
            get
            {
                return _Label256;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label256 = value;
            }
        }

        private ComboBox _cboStartUpDPIITFlag;

        internal virtual ComboBox cboStartUpDPIITFlag
        {
            get
            {
                return _cboStartUpDPIITFlag;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboStartUpDPIITFlag = value;
            }
        }

        private Label _Label255;

        internal virtual Label Label255
        {
            get
            {
                return _Label255;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label255 = value;
            }
        }

        /// <summary>
        /// Recognition-number text box, stored with no handler.
        /// </summary>
        private TextBox _txtRecgnNumAllottedByDPIIT;

        internal virtual TextBox txtRecgnNumAllottedByDPIIT
        {
            get
            {
                return _txtRecgnNumAllottedByDPIIT;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRecgnNumAllottedByDPIIT = value;
            }
        }

        private ComboBox _cboInterMinisterialCertFlag;

        internal virtual ComboBox cboInterMinisterialCertFlag
        {
            get
            {
                return _cboInterMinisterialCertFlag;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboInterMinisterialCertFlag = value;
            }
        }

        private Label _Label261;

        internal virtual Label Label261
        {
            get
            {
                return _Label261;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label261 = value;
            }
        }

        private Label _Label260;

        internal virtual Label Label260
        {
            get
            {
                return _Label260;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label260 = value;
            }
        }

        private Label _Label259;

        internal virtual Label Label259
        {
            get
            {
                return _Label259;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label259 = value;
            }
        }

        private Label _Label258;

        internal virtual Label Label258
        {
            get
            {
                return _Label258;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label258 = value;
            }
        }

        /// <summary>
        /// Certification-number text box, also stored with no handler.
        /// </summary>
        private TextBox _txtCertificationNumber;

        internal virtual TextBox txtCertificationNumber
        {
            get
            {
                return _txtCertificationNumber;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCertificationNumber = value;
            }
        }

        private ComboBox _cboForm2AccordPara5DPIITFlag;

        internal virtual ComboBox cboForm2AccordPara5DPIITFlag
        {
            get
            {
                return _cboForm2AccordPara5DPIITFlag;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboForm2AccordPara5DPIITFlag = value;
            }
        }

        /// <summary>
        /// Second masked date box, stored without wiring like the first.
        /// </summary>
        private MaskedTextBox _mskDateOfFilingForm2;

        internal virtual MaskedTextBox mskDateOfFilingForm2
        {
            get
            {
                return _mskDateOfFilingForm2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDateOfFilingForm2 = value;
            }
        }

        private ComboBox _cboAsseseeRepFlg;

        internal virtual ComboBox cboAsseseeRepFlg
        {
            get
            {
                return _cboAsseseeRepFlg;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboAsseseeRepFlg = value;
            }
        }

        private ComboBox _cboRepCapacity;

        internal virtual ComboBox cboRepCapacity
        {
            get
            {
                return _cboRepCapacity;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboRepCapacity = value;
            }
        }

        private Label _Label262;

        internal virtual Label Label262
        {
            get
            {
                return _Label262;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label262 = value;
            }
        }

        /// <summary>
        /// Tab page stored as a plain reference.
        /// </summary>
        private TabPage _TabPage31;

        internal virtual TabPage TabPage31
        {
            get
            {
                return _TabPage31;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage31 = value;
            }
        }

        /// <summary>
        /// Backing store for the trading grid; replace it only through the property so its handlers
        /// follow.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprTrading;

        /// <summary>
        /// Trading grid, wired like the balance-sheet grids: ButtonClicked to
        /// sprTrading_ButtonClicked and Change to sprTrading_Change.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprTrading
        {
            get
            {
                return _sprTrading;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EditorNotifyEventHandler var_sprTrading_ButtonClicked = new EditorNotifyEventHandler(sprTrading_ButtonClicked);
                ChangeEventHandler var_sprTrading_Change = new ChangeEventHandler(sprTrading_Change);
                // Old grid is detached before the field changes, so it stops raising either event
                // into the form.
                if (_sprTrading != null)
                {
                    _sprTrading.ButtonClicked -= var_sprTrading_ButtonClicked;
                    _sprTrading.Change -= var_sprTrading_Change;
                }

                _sprTrading = value;
                if (_sprTrading != null)
                {
                    _sprTrading.ButtonClicked += var_sprTrading_ButtonClicked;
                    _sprTrading.Change += var_sprTrading_Change;
                }
            }
        }
        /// <summary>
        /// Sheet view of the trading grid, stored without wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
        {
            get
            {
                return _sprTrading_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTrading_Sheet1 = value;
            }
        }

        /// <summary>
        /// Backing store for the last grid; its single handler moves with it through the setter.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprManuAc;

        /// <summary>
        /// Last grid, wired to a single event: Change goes to sprManuAc_Change, and no button or
        /// editor events are handled for it here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
        {
            get
            {
                return _sprManuAc;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                // One delegate is enough since only Change is handled; it still matches the one
                // attached on the last assignment.
                ChangeEventHandler var_sprManuAc_Change = new ChangeEventHandler(sprManuAc_Change);
                if (_sprManuAc != null)
                {
                    _sprManuAc.Change -= var_sprManuAc_Change;
                }

                _sprManuAc = value;
                if (_sprManuAc != null)
                {
                    _sprManuAc.Change += var_sprManuAc_Change;
                }
            }
        }
        /// <summary>
        /// Sheet view of the last grid, stored without any event wiring.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprManuAc_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
        {
            get
            {
                return _sprManuAc_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprManuAc_Sheet1 = value;
            }
        }
    }
}
