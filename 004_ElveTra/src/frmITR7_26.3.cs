/*
 * Holds part of a Windows Forms form's controls as private fields, each exposed through an
 * internal virtual property. For most controls, the property only stores and returns the
 * reference. For the spreadsheets, buttons, one label and several text boxes that drive form
 * logic, the setter also moves event subscriptions: it unhooks the form's handler from the control
 * being replaced, stores the new control, then hooks the same handler to it. Several text boxes
 * share one TextChanged handler, so editing any of them runs the same routine. Every setter is
 * marked Synchronized, while every getter reads its field without locking.
 */
using System;
using System.Data.OleDb;
using System.Runtime.CompilerServices;
using System.Security.Cryptography;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Support.UI;

namespace ElveTra;

public partial class frmITR7_26 : Form
{
    /// <summary>
    /// Backing field for the sheet property below; its setter only stores the reference and
    /// subscribes to no events.
    /// </summary>
    private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

    /// <summary>
    /// Plain pass-through property: assigning a new sheet replaces the reference and nothing else.
    /// </summary>
    internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
    {
        get => _sprSchITR2FA3_Sheet1;
        // On an instance member, Synchronized makes the setter take a lock on this form object for
        // its whole body, so concurrent assignments to any of these properties run one at a time.
        // The getter carries no attribute and reads without the lock.
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _sprSchITR2FA3_Sheet1 = value;
    }

    /// <summary>
    /// Backing field for a grid whose four events are handled by this form; code outside the
    /// property should assign through the property, not this field, or the handlers will not follow
    /// the control.
    /// </summary>
    private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

    /// <summary>
    /// Assigning this property re-targets four handlers: Advance, ComboCloseUp, Enter and Leave all
    /// move from the previous grid to the new one.
    /// </summary>
    internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
    {
        get => _sprSchITR2FA2;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The four delegates are built once, before the swap, and used for both removal and
            // addition. A delegate made from the same method on the same instance compares equal
            // to the one subscribed earlier, so the -= calls below remove that earlier
            // subscription.
            AdvanceEventHandler obj = sprSchITR2FA2_Advance;
            EditorNotifyEventHandler obj2 = sprSchITR2FA2_ComboCloseUp;
            EventHandler obj3 = sprSchITR2FA2_Enter;
            EventHandler obj4 = sprSchITR2FA2_Leave;
            // Reads the current field into a local so the unhook step works on the grid being
            // replaced.
            var sprSchITR2FA = _sprSchITR2FA2;
            // On the first assignment the field is still null, so there is nothing to unhook and
            // this block is skipped.
            if (sprSchITR2FA != null)
            {
                // Detaching first stops a replaced grid from still raising events into this form.
                // Without it, re-assigning the same grid would subscribe each handler twice, and
                // the handlers would then run twice per event. Enter and Leave are reached through
                // a Control cast because they are base Control events.
                sprSchITR2FA.Advance -= obj;
                sprSchITR2FA.ComboCloseUp -= obj2;
                ((Control)sprSchITR2FA).Enter -= obj3;
                ((Control)sprSchITR2FA).Leave -= obj4;
            }

            // The field is written before hooking so the handlers are attached to whatever is now
            // stored; the field is then read back into the local.
            _sprSchITR2FA2 = value;
            sprSchITR2FA = _sprSchITR2FA2;
            // Assigning null leaves the form holding no grid and all four handlers detached.
            if (sprSchITR2FA != null)
            {
                sprSchITR2FA.Advance += obj;
                sprSchITR2FA.ComboCloseUp += obj2;
                ((Control)sprSchITR2FA).Enter += obj3;
                ((Control)sprSchITR2FA).Leave += obj4;
            }
        }
    }

    /// <summary>
    /// Sheet for the grid above; a plain setter, so swapping it does not touch the grid's handlers.
    /// </summary>
    private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

    internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
    {
        get => _sprSchITR2FA2_Sheet1;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _sprSchITR2FA2_Sheet1 = value;
    }

    private Label _Label397;

    internal virtual Label Label397
    {
        get => _Label397;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label397 = value;
    }

    private Label _Label400;

    internal virtual Label Label400
    {
        get => _Label400;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label400 = value;
    }

    private Label _Label401;

    internal virtual Label Label401
    {
        get => _Label401;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label401 = value;
    }

    /// <summary>
    /// Combo box with a plain setter; no selection-change handler is attached through this
    /// property.
    /// </summary>
    private ComboBox _cboIE2AnyIncomeTaxable;

    internal virtual ComboBox cboIE2AnyIncomeTaxable
    {
        get => _cboIE2AnyIncomeTaxable;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _cboIE2AnyIncomeTaxable = value;
    }

    /// <summary>
    /// One of two text boxes whose TextChanged is routed to txtSchAIOthers_TextChanged.
    /// txtPassThroughIncome is the other, so a change in either runs the same handler.
    /// </summary>
    private TextBox _txtSchAINetConsdrnTrnsfrCapAsst;

    internal virtual TextBox txtSchAINetConsdrnTrnsfrCapAsst
    {
        get => _txtSchAINetConsdrnTrnsfrCapAsst;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The handler's name does not match this control; it is the shared handler, used as it
            // stands.
            EventHandler value2 = txtSchAIOthers_TextChanged;
            TextBox txtSchAINetConsdrnTrnsfrCapAsst = _txtSchAINetConsdrnTrnsfrCapAsst;
            if (txtSchAINetConsdrnTrnsfrCapAsst != null)
            {
                txtSchAINetConsdrnTrnsfrCapAsst.TextChanged -= value2;
            }

            // Same order as the grid setter: unhook from the old box, store the new one, hook the
            // new one.
            _txtSchAINetConsdrnTrnsfrCapAsst = value;
            txtSchAINetConsdrnTrnsfrCapAsst = _txtSchAINetConsdrnTrnsfrCapAsst;
            if (txtSchAINetConsdrnTrnsfrCapAsst != null)
            {
                txtSchAINetConsdrnTrnsfrCapAsst.TextChanged += value2;
            }
        }
    }

    private Label _Label69;

    internal virtual Label Label69
    {
        get => _Label69;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label69 = value;
    }

    /// <summary>
    /// Group box with a plain setter; it carries no events from this property.
    /// </summary>
    private GroupBox _grbITRDetails;

    internal virtual GroupBox grbITRDetails
    {
        get => _grbITRDetails;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _grbITRDetails = value;
    }

    /// <summary>
    /// Backing field for the button whose Click runs btnITRDetails_Click once it is assigned
    /// through the property.
    /// </summary>
    private Button _btnITRDetails;

    internal virtual Button btnITRDetails
    {
        get => _btnITRDetails;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // If the button is replaced, the old button stops invoking the handler and the new one
            // starts. Assigning null leaves no button wired.
            EventHandler value2 = btnITRDetails_Click;
            Button btnITRDetails = _btnITRDetails;
            if (btnITRDetails != null)
            {
                btnITRDetails.Click -= value2;
            }

            _btnITRDetails = value;
            btnITRDetails = _btnITRDetails;
            if (btnITRDetails != null)
            {
                btnITRDetails.Click += value2;
            }
        }
    }

    /// <summary>
    /// Plain text box field; unlike several boxes below, no TextChanged handler is attached here.
    /// </summary>
    private TextBox _txtITRDetails;

    internal virtual TextBox txtITRDetails
    {
        get => _txtITRDetails;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtITRDetails = value;
    }

    private FarPoint.Win.Spread.FpSpread _sprITRDetails;

    /// <summary>
    /// Assigning this grid moves three handlers: Change, MouseDown and Advance. MouseDown comes
    /// from the base Control class, hence the cast in both the remove and add steps.
    /// </summary>
    internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
    {
        get => _sprITRDetails;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // All three delegates are created before any removal so the same method targets are
            // used for unhooking and hooking.
            ChangeEventHandler obj = sprITRDetails_Change;
            MouseEventHandler obj2 = sprITRDetails_MouseDown;
            AdvanceEventHandler obj3 = sprITRDetails_Advance;
            var sprITRDetails = _sprITRDetails;
            if (sprITRDetails != null)
            {
                sprITRDetails.Change -= obj;
                ((Control)sprITRDetails).MouseDown -= obj2;
                sprITRDetails.Advance -= obj3;
            }

            // After this line the field points at the new grid, or at null. If it is null, no
            // handler remains attached anywhere through this property.
            _sprITRDetails = value;
            sprITRDetails = _sprITRDetails;
            if (sprITRDetails != null)
            {
                sprITRDetails.Change += obj;
                ((Control)sprITRDetails).MouseDown += obj2;
                sprITRDetails.Advance += obj3;
            }
        }
    }

    /// <summary>
    /// Sheet of the grid above; a plain setter, so replacing it does not re-wire the grid's events.
    /// </summary>
    private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

    internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
    {
        get => _sprITRDetails_Sheet1;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _sprITRDetails_Sheet1 = value;
    }

    private Button _btnSchAI;

    /// <summary>
    /// Button property whose Click is routed to btnSchAI_Click on every assignment of a non-null
    /// button.
    /// </summary>
    internal virtual Button btnSchAI
    {
        get => _btnSchAI;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = btnSchAI_Click;
            Button btnSchAI = _btnSchAI;
            if (btnSchAI != null)
            {
                btnSchAI.Click -= value2;
            }

            _btnSchAI = value;
            btnSchAI = _btnSchAI;
            if (btnSchAI != null)
            {
                btnSchAI.Click += value2;
            }
        }
    }

    private Label _Label402;

    internal virtual Label Label402
    {
        get => _Label402;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label402 = value;
    }

    /// <summary>
    /// Plain combo box; no handlers are attached by this property.
    /// </summary>
    private ComboBox _cbo92E;

    internal virtual ComboBox cbo92E
    {
        get => _cbo92E;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _cbo92E = value;
    }

    private TextBox _txtSchKPartE3;

    internal virtual TextBox txtSchKPartE3
    {
        get => _txtSchKPartE3;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtSchKPartE3 = value;
    }

    private Label _Label431;

    internal virtual Label Label431
    {
        get => _Label431;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label431 = value;
    }

    /// <summary>
    /// Plain combo box; its setter only replaces the reference.
    /// </summary>
    private ComboBox _cboCapacity;

    internal virtual ComboBox cboCapacity
    {
        get => _cboCapacity;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _cboCapacity = value;
    }

    private Label _lblInstruction;

    /// <summary>
    /// Clicks on lblInstruction are routed to Label411_Click, a handler named for a different
    /// label. The Label411 property further down has a plain setter, so clicks on Label411 itself
    /// run no handler attached here.
    /// </summary>
    internal virtual Label lblInstruction
    {
        get => _lblInstruction;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The handler is named for another label, but it is kept as it stands because this is
            // the method actually subscribed.
            EventHandler value2 = Label411_Click;
            Label lblInstruction = _lblInstruction;
            if (lblInstruction != null)
            {
                lblInstruction.Click -= value2;
            }

            _lblInstruction = value;
            lblInstruction = _lblInstruction;
            if (lblInstruction != null)
            {
                lblInstruction.Click += value2;
            }
        }
    }

    private ComboBox _cboBankFlag;

    internal virtual ComboBox cboBankFlag
    {
        get => _cboBankFlag;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _cboBankFlag = value;
    }

    private Label _Label33;

    internal virtual Label Label33
    {
        get => _Label33;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label33 = value;
    }

    /// <summary>
    /// Plain text box; any value shown here is set by code outside this property, since no event is
    /// attached.
    /// </summary>
    private TextBox _txtNetTaxPyblOn115TDInc;

    internal virtual TextBox txtNetTaxPyblOn115TDInc
    {
        get => _txtNetTaxPyblOn115TDInc;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtNetTaxPyblOn115TDInc = value;
    }

    private Label _Label411;

    internal virtual Label Label411
    {
        get => _Label411;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label411 = value;
    }

    private TextBox _txtFMVTotTrustInst;

    /// <summary>
    /// txtFMVTotTrustInst and txtLessTotLiaTrustInst both subscribe txtFMVTotTrustInst_TextChanged.
    /// An edit to either of the two values runs the same routine.
    /// </summary>
    internal virtual TextBox txtFMVTotTrustInst
    {
        get => _txtFMVTotTrustInst;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Built before the swap, so removal finds the subscription added by the previous
            // assignment.
            EventHandler value2 = txtFMVTotTrustInst_TextChanged;
            TextBox txtFMVTotTrustInst = _txtFMVTotTrustInst;
            if (txtFMVTotTrustInst != null)
            {
                txtFMVTotTrustInst.TextChanged -= value2;
            }

            _txtFMVTotTrustInst = value;
            txtFMVTotTrustInst = _txtFMVTotTrustInst;
            if (txtFMVTotTrustInst != null)
            {
                txtFMVTotTrustInst.TextChanged += value2;
            }
        }
    }

    private Label _Label601;

    internal virtual Label Label601
    {
        get => _Label601;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label601 = value;
    }

    /// <summary>
    /// Plain text box with no TextChanged subscription, unlike its neighbours that feed shared
    /// handlers.
    /// </summary>
    private TextBox _txtFMVAsstTrnfsrdSec115TD2;

    internal virtual TextBox txtFMVAsstTrnfsrdSec115TD2
    {
        get => _txtFMVAsstTrnfsrdSec115TD2;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtFMVAsstTrnfsrdSec115TD2 = value;
    }

    private Label _Label600;

    internal virtual Label Label600
    {
        get => _Label600;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label600 = value;
    }

    private TextBox _txtLiabilityRespectofAsset4Above;

    /// <summary>
    /// This liability box uses txtNetValAsst_TextChanged, the same handler as txtNetValAsst and
    /// txtFMVTotal. Any of the three changing runs that one routine.
    /// </summary>
    internal virtual TextBox txtLiabilityRespectofAsset4Above
    {
        get => _txtLiabilityRespectofAsset4Above;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The shared handler is named after another control; the sender argument is the only
            // thing that tells which of the three boxes changed.
            EventHandler value2 = txtNetValAsst_TextChanged;
            TextBox txtLiabilityRespectofAsset4Above = _txtLiabilityRespectofAsset4Above;
            if (txtLiabilityRespectofAsset4Above != null)
            {
                txtLiabilityRespectofAsset4Above.TextChanged -= value2;
            }

            _txtLiabilityRespectofAsset4Above = value;
            txtLiabilityRespectofAsset4Above = _txtLiabilityRespectofAsset4Above;
            if (txtLiabilityRespectofAsset4Above != null)
            {
                txtLiabilityRespectofAsset4Above.TextChanged += value2;
            }
        }
    }

    private Label _Label599;

    internal virtual Label Label599
    {
        get => _Label599;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label599 = value;
    }

    /// <summary>
    /// Plain text box; no handler is attached through its property.
    /// </summary>
    private TextBox _txtInterestPayable115TE;

    internal virtual TextBox txtInterestPayable115TE
    {
        get => _txtInterestPayable115TE;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtInterestPayable115TE = value;
    }

    private Label _Label598;

    internal virtual Label Label598
    {
        get => _Label598;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label598 = value;
    }

    /// <summary>
    /// Plain text box; its setter stores the reference only.
    /// </summary>
    private TextBox _txtAccretedIncomeSection115TD;

    internal virtual TextBox txtAccretedIncomeSection115TD
    {
        get => _txtAccretedIncomeSection115TD;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAccretedIncomeSection115TD = value;
    }

    private Label _Label597;

    internal virtual Label Label597
    {
        get => _Label597;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label597 = value;
    }

    private Label _Label596;

    internal virtual Label Label596
    {
        get => _Label596;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label596 = value;
    }

    private TextBox _txtAddIncIntstPayb;

    internal virtual TextBox txtAddIncIntstPayb
    {
        get => _txtAddIncIntstPayb;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtAddIncIntstPayb = value;
    }

    private Label _Label561;

    internal virtual Label Label561
    {
        get => _Label561;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label561 = value;
    }

    private Label _Label560;

    internal virtual Label Label560
    {
        get => _Label560;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label560 = value;
    }

    /// <summary>
    /// Plain text box with no event wiring.
    /// </summary>
    private TextBox _txtFMVAsstAcqPeriodFromDateCrtn;

    internal virtual TextBox txtFMVAsstAcqPeriodFromDateCrtn
    {
        get => _txtFMVAsstAcqPeriodFromDateCrtn;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtFMVAsstAcqPeriodFromDateCrtn = value;
    }

    private Label _Label559;

    internal virtual Label Label559
    {
        get => _Label559;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label559 = value;
    }

    private TextBox _txtFMVAsstAcqrdRfrdSec101;

    /// <summary>
    /// Text box property that routes TextChanged to its own handler,
    /// txtFMVAsstAcqrdRfrdSec101_TextChanged.
    /// </summary>
    internal virtual TextBox txtFMVAsstAcqrdRfrdSec101
    {
        get => _txtFMVAsstAcqrdRfrdSec101;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtFMVAsstAcqrdRfrdSec101_TextChanged;
            // The local variable's name drops the trailing digits of the field name, but it still
            // holds _txtFMVAsstAcqrdRfrdSec101.
            TextBox txtFMVAsstAcqrdRfrdSec = _txtFMVAsstAcqrdRfrdSec101;
            if (txtFMVAsstAcqrdRfrdSec != null)
            {
                txtFMVAsstAcqrdRfrdSec.TextChanged -= value2;
            }

            // Store, then re-read and hook; with a null value the block below is skipped and the
            // box is simply cleared.
            _txtFMVAsstAcqrdRfrdSec101 = value;
            txtFMVAsstAcqrdRfrdSec = _txtFMVAsstAcqrdRfrdSec101;
            if (txtFMVAsstAcqrdRfrdSec != null)
            {
                txtFMVAsstAcqrdRfrdSec.TextChanged += value2;
            }
        }
    }

    private Label _Label426;

    internal virtual Label Label426
    {
        get => _Label426;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label426 = value;
    }

    private TextBox _txtLessTotLiaTrustInst;

    /// <summary>
    /// Second subscriber of txtFMVTotTrustInst_TextChanged, paired with txtFMVTotTrustInst above.
    /// </summary>
    internal virtual TextBox txtLessTotLiaTrustInst
    {
        get => _txtLessTotLiaTrustInst;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The same method is used here as for txtFMVTotTrustInst, so the handler cannot assume
            // its sender is that box.
            EventHandler value2 = txtFMVTotTrustInst_TextChanged;
            TextBox txtLessTotLiaTrustInst = _txtLessTotLiaTrustInst;
            if (txtLessTotLiaTrustInst != null)
            {
                txtLessTotLiaTrustInst.TextChanged -= value2;
            }

            _txtLessTotLiaTrustInst = value;
            txtLessTotLiaTrustInst = _txtLessTotLiaTrustInst;
            if (txtLessTotLiaTrustInst != null)
            {
                txtLessTotLiaTrustInst.TextChanged += value2;
            }
        }
    }

    private Label _Label414;

    internal virtual Label Label414
    {
        get => _Label414;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label414 = value;
    }

    private Label _Label737;

    internal virtual Label Label737
    {
        get => _Label737;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label737 = value;
    }

    private Label _Label736;

    internal virtual Label Label736
    {
        get => _Label736;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label736 = value;
    }

    private Label _Label735;

    internal virtual Label Label735
    {
        get => _Label735;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label735 = value;
    }

    private Label _Label708;

    internal virtual Label Label708
    {
        get => _Label708;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label708 = value;
    }

    /// <summary>
    /// Plain text box; no events are attached by this setter.
    /// </summary>
    private TextBox _txtNetPaybleRefble;

    internal virtual TextBox txtNetPaybleRefble
    {
        get => _txtNetPaybleRefble;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtNetPaybleRefble = value;
    }

    private TextBox _txtTaxIntstPaid;

    internal virtual TextBox txtTaxIntstPaid
    {
        get => _txtTaxIntstPaid;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _txtTaxIntstPaid = value;
    }

    private TextBox _txtAddIncPay115TDMarginalRate;

    /// <summary>
    /// This box routes TextChanged to txtAddIncPay115TDMarginalRate_TextChanged; no other property
    /// in this part uses that handler.
    /// </summary>
    internal virtual TextBox txtAddIncPay115TDMarginalRate
    {
        get => _txtAddIncPay115TDMarginalRate;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // The delegate is taken before the field changes so the old box is unhooked from
            // exactly this handler.
            EventHandler value2 = txtAddIncPay115TDMarginalRate_TextChanged;
            TextBox txtAddIncPay115TDMarginalRate = _txtAddIncPay115TDMarginalRate;
            if (txtAddIncPay115TDMarginalRate != null)
            {
                txtAddIncPay115TDMarginalRate.TextChanged -= value2;
            }

            _txtAddIncPay115TDMarginalRate = value;
            txtAddIncPay115TDMarginalRate = _txtAddIncPay115TDMarginalRate;
            if (txtAddIncPay115TDMarginalRate != null)
            {
                txtAddIncPay115TDMarginalRate.TextChanged += value2;
            }
        }
    }

    private TextBox _txtNetValAsst;

    /// <summary>
    /// txtNetValAsst subscribes the same handler that is named after it, shared with txtFMVTotal
    /// and txtLiabilityRespectofAsset4Above.
    /// </summary>
    internal virtual TextBox txtNetValAsst
    {
        get => _txtNetValAsst;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            EventHandler value2 = txtNetValAsst_TextChanged;
            TextBox txtNetValAsst = _txtNetValAsst;
            if (txtNetValAsst != null)
            {
                txtNetValAsst.TextChanged -= value2;
            }

            _txtNetValAsst = value;
            txtNetValAsst = _txtNetValAsst;
            if (txtNetValAsst != null)
            {
                txtNetValAsst.TextChanged += value2;
            }
        }
    }

    /// <summary>
    /// Third subscriber of txtNetValAsst_TextChanged. Replacing this box moves only its own
    /// subscription and leaves the other two boxes' subscriptions untouched.
    /// </summary>
    private TextBox _txtFMVTotal;

    internal virtual TextBox txtFMVTotal
    {
        get => _txtFMVTotal;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Same delegate target as the two other boxes; removal only affects the subscription
            // on the box being replaced.
            EventHandler value2 = txtNetValAsst_TextChanged;
            TextBox txtFMVTotal = _txtFMVTotal;
            if (txtFMVTotal != null)
            {
                txtFMVTotal.TextChanged -= value2;
            }

            _txtFMVTotal = value;
            txtFMVTotal = _txtFMVTotal;
            if (txtFMVTotal != null)
            {
                txtFMVTotal.TextChanged += value2;
            }
        }
    }

    /// <summary>
    /// Masked text box with a plain setter; no validation or change handler is attached here.
    /// </summary>
    private MaskedTextBox _mskSpecifiedDateUs115TD;

    internal virtual MaskedTextBox mskSpecifiedDateUs115TD
    {
        get => _mskSpecifiedDateUs115TD;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _mskSpecifiedDateUs115TD = value;
    }

    private Label _Label602;

    internal virtual Label Label602
    {
        get => _Label602;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _Label602 = value;
    }

    /// <summary>
    /// Second subscriber of txtSchAIOthers_TextChanged, alongside txtSchAINetConsdrnTrnsfrCapAsst.
    /// </summary>
    private TextBox _txtPassThroughIncome;

    internal virtual TextBox txtPassThroughIncome
    {
        get => _txtPassThroughIncome;

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Taken before the swap so the previous box, if any, is unhooked from the shared
            // handler.
            EventHandler value2 = txtSchAIOthers_TextChanged;
            TextBox txtPassThroughIncome = _txtPassThroughIncome;
            if (txtPassThroughIncome != null)
            {
                txtPassThroughIncome.TextChanged -= value2;
            }

            _txtPassThroughIncome = value;
            txtPassThroughIncome = _txtPassThroughIncome;
            if (txtPassThroughIncome != null)
            {
                txtPassThroughIncome.TextChanged += value2;
            }
        }
    }

    /// <summary>
    /// Plain combo box; selection changes raise no handler attached through this property.
    /// </summary>
    private ComboBox _cboFirstReturnFlag;

    internal virtual ComboBox cboFirstReturnFlag
    {
        get => _cboFirstReturnFlag;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _cboFirstReturnFlag = value;
    }

    /// <summary>
    /// Masked text box with a plain setter; like the other plain properties, replacing it moves no
    /// event subscriptions.
    /// </summary>
    private MaskedTextBox _mskDateOfFreshReg;

    internal virtual MaskedTextBox mskDateOfFreshReg
    {
        get => _mskDateOfFreshReg;
        [MethodImpl(MethodImplOptions.Synchronized)]
        set => _mskDateOfFreshReg = value;
    }
}
