/*
 * Holds part of the `frmITR7U_24` form: backing fields for its labels, text boxes, masked boxes,
 * combo boxes, buttons, a group box and `FpSpread` grids and sheets. Each control is exposed
 * through an internal virtual property. Plain properties just store the control. The others also
 * move their event handlers: they unhook the handlers from the control being replaced and hook
 * them onto the new one. Handlers are therefore connected only when a control is assigned through
 * its property, and the handler methods sit in other parts of this partial class. Several text
 * boxes share one TextChanged handler, so editing any of them runs the same code.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;
public partial class frmITR7U_24 : Form
{
    /// <summary>
    /// Backing fields hold the live control instances. Code that writes a field directly, instead
    /// of going through its property, skips the event wiring done in that property's setter, and
    /// the control then raises nothing into this form.
    /// </summary>
    private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;

    /// <summary>
    /// One of the two `FpSpread` grids kept here; both grids get handlers attached in their
    /// setters, while the `SheetView` fields beside them get none.
    /// </summary>
    private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;

    private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;

    private System.Windows.Forms.Label _Label397;

    private System.Windows.Forms.Label _Label400;

    private System.Windows.Forms.Label _Label401;

    /// <summary>
    /// Like most labels and combo boxes in this part, this combo box has a property that only
    /// stores it, with no event handler attached here.
    /// </summary>
    private System.Windows.Forms.ComboBox _cboIE2AnyIncomeTaxable;

    /// <summary>
    /// The text-box fields below fall into two groups. Some have setters that attach a TextChanged
    /// handler, which may be shared with other boxes. The rest have setters that only store the
    /// control.
    /// </summary>
    private System.Windows.Forms.TextBox _txtSchAINetConsdrnTrnsfrCapAsst;

    private System.Windows.Forms.Label _Label69;

    private System.Windows.Forms.GroupBox _grbITRDetails;

    private System.Windows.Forms.Button _btnITRDetails;

    private System.Windows.Forms.TextBox _txtITRDetails;

    private FarPoint.Win.Spread.FpSpread _sprITRDetails;

    private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

    private System.Windows.Forms.Button _btnSchAI;

    private System.Windows.Forms.Label _Label402;

    private System.Windows.Forms.ComboBox _cbo92E;

    private System.Windows.Forms.TextBox _txtSchKPartE3;

    private System.Windows.Forms.Label _Label431;

    private System.Windows.Forms.ComboBox _cboCapacity;

    /// <summary>
    /// Kept as a label, yet its setter attaches a Click handler, so clicks on this label do run
    /// form code.
    /// </summary>
    private System.Windows.Forms.Label _lblInstruction;

    private System.Windows.Forms.ComboBox _cboBankFlag;

    private System.Windows.Forms.Label _Label33;

    private System.Windows.Forms.TextBox _txtNetTaxPyblOn115TDInc;

    private System.Windows.Forms.Label _Label411;

    private System.Windows.Forms.TextBox _txtFMVTotTrustInst;

    private System.Windows.Forms.Label _Label601;

    private System.Windows.Forms.TextBox _txtFMVAsstTrnfsrdSec115TD2;

    private System.Windows.Forms.Label _Label600;

    private System.Windows.Forms.TextBox _txtLiabilityRespectofAsset4Above;

    private System.Windows.Forms.Label _Label599;

    private System.Windows.Forms.TextBox _txtInterestPayable115TE;

    private System.Windows.Forms.Label _Label598;

    private System.Windows.Forms.TextBox _txtAccretedIncomeSection115TD;

    private System.Windows.Forms.Label _Label597;

    private System.Windows.Forms.Label _Label596;

    private System.Windows.Forms.TextBox _txtAddIncIntstPayb;

    private System.Windows.Forms.Label _Label561;

    private System.Windows.Forms.Label _Label560;

    private System.Windows.Forms.TextBox _txtFMVAsstAcqPeriodFromDateCrtn;

    private System.Windows.Forms.Label _Label559;

    private System.Windows.Forms.TextBox _txtFMVAsstAcqrdRfrdSec101;

    private System.Windows.Forms.Label _Label426;

    private System.Windows.Forms.TextBox _txtLessTotLiaTrustInst;

    private System.Windows.Forms.Label _Label414;

    private System.Windows.Forms.Label _Label737;

    private System.Windows.Forms.Label _Label736;

    private System.Windows.Forms.Label _Label735;

    private System.Windows.Forms.Label _Label708;

    private System.Windows.Forms.TextBox _txtNetPaybleRefble;

    private System.Windows.Forms.TextBox _txtTaxIntstPaid;

    private System.Windows.Forms.TextBox _txtAddIncPay115TDMarginalRate;

    private System.Windows.Forms.TextBox _txtNetValAsst;

    private System.Windows.Forms.TextBox _txtFMVTotal;

    /// <summary>
    /// Masked text boxes in this part are stored only, so edits to them trigger nothing wired here.
    /// </summary>
    private System.Windows.Forms.MaskedTextBox _mskSpecifiedDateUs115TD;

    private System.Windows.Forms.Label _Label602;

    private System.Windows.Forms.TextBox _txtPassThroughIncome;

    private System.Windows.Forms.ComboBox _cboFirstReturnFlag;

    private System.Windows.Forms.MaskedTextBox _mskDateOfFreshReg;

    /// <summary>
    /// Getter returns the stored sheet as-is (possibly null before assignment); setter only stores
    /// it, since sheets raise no handlers in this part.
    /// </summary>
    internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
    {
        get
        {
            return _sprSchITR2FA3_Sheet1;
        }

        // `MethodImplOptions.Synchronized` on an instance member locks on the form object itself
        // for the whole set. Two threads setting properties of the same form therefore run one at
        // a time. Getters take no lock.
        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSchITR2FA3_Sheet1 = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
    {
        get
        {
            return _sprSchITR2FA2;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Delegates are built anew on every set. Removal still works because delegate equality
            // compares target and method, so a fresh `sprSchITR2FA2_Advance` delegate matches the
            // one added on the previous set.
            FarPoint.Win.Spread.AdvanceEventHandler val = sprSchITR2FA2_Advance;
            FarPoint.Win.Spread.EditorNotifyEventHandler val2 = sprSchITR2FA2_ComboCloseUp;
            EventHandler val3 = sprSchITR2FA2_Enter;
            EventHandler val4 = sprSchITR2FA2_Leave;
            // Old grid is unhooked before the field is replaced; without this, a replaced grid
            // would keep calling `Advance`, `ComboCloseUp`, `Enter` and `Leave` handlers on this
            // form even though the form no longer references it.
            if (_sprSchITR2FA2 != null)
            {
                // `Enter` and `Leave` are reached through a `Control` cast, so the subscription
                // goes to the `Control`-level events of the grid, while `Advance` and
                // `ComboCloseUp` are grid events used directly.
                _sprSchITR2FA2.Advance -= val;
                _sprSchITR2FA2.ComboCloseUp -= val2;
                ((Control)_sprSchITR2FA2).Enter -= val3;
                ((Control)_sprSchITR2FA2).Leave -= val4;
            }

            // Example: assign grid A, then grid B. A gets four handlers added, then four removed.
            // B ends with four. Assigning B again removes and re-adds them, so B still has each
            // handler once, not twice.
            _sprSchITR2FA2 = value;
            // A null value leaves the field null with no subscriptions; the earlier removal has
            // already detached the previous grid.
            if (_sprSchITR2FA2 != null)
            {
                _sprSchITR2FA2.Advance += val;
                _sprSchITR2FA2.ComboCloseUp += val2;
                ((Control)_sprSchITR2FA2).Enter += val3;
                ((Control)_sprSchITR2FA2).Leave += val4;
            }
        }
    }

    /// <summary>
    /// Sheet of the grid above, stored without wiring; handlers for the grid are attached on the
    /// `FpSpread`, not on its sheet.
    /// </summary>
    internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
    {
        get
        {
            return _sprSchITR2FA2_Sheet1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprSchITR2FA2_Sheet1 = value;
        }
    }

    /// <summary>
    /// Labels from here on that only store their value are shown captions; changing them affects no
    /// event routing.
    /// </summary>
    internal virtual Label Label397
    {
        get
        {
            return _Label397;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label397 = value;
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

    internal virtual Label Label401
    {
        get
        {
            return _Label401;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label401 = value;
        }
    }

    internal virtual ComboBox cboIE2AnyIncomeTaxable
    {
        get
        {
            return _cboIE2AnyIncomeTaxable;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboIE2AnyIncomeTaxable = value;
        }
    }

    /// <summary>
    /// Edits to this box run `txtSchAIOthers_TextChanged`, the same handler `txtPassThroughIncome`
    /// uses, so that handler cannot tell the boxes apart except through its sender argument.
    /// </summary>
    internal virtual TextBox txtSchAINetConsdrnTrnsfrCapAsst
    {
        get
        {
            return _txtSchAINetConsdrnTrnsfrCapAsst;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // TextChanged fires on every change of Text, including changes made by code, so
            // filling this box in code also runs the handler.
            EventHandler val = txtSchAIOthers_TextChanged;
            if (_txtSchAINetConsdrnTrnsfrCapAsst != null)
            {
                _txtSchAINetConsdrnTrnsfrCapAsst.TextChanged -= val;
            }

            _txtSchAINetConsdrnTrnsfrCapAsst = value;
            if (_txtSchAINetConsdrnTrnsfrCapAsst != null)
            {
                _txtSchAINetConsdrnTrnsfrCapAsst.TextChanged += val;
            }
        }
    }

    internal virtual Label Label69
    {
        get
        {
            return _Label69;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label69 = value;
        }
    }

    /// <summary>
    /// Group box is stored only; it raises nothing wired in this part.
    /// </summary>
    internal virtual GroupBox grbITRDetails
    {
        get
        {
            return _grbITRDetails;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _grbITRDetails = value;
        }
    }

    internal virtual Button btnITRDetails
    {
        get
        {
            return _btnITRDetails;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Click handler follows the same detach-then-attach order, so a replacement button
            // does not leave the old one still calling `btnITRDetails_Click`.
            EventHandler val = btnITRDetails_Click;
            if (_btnITRDetails != null)
            {
                _btnITRDetails.Click -= val;
            }

            _btnITRDetails = value;
            if (_btnITRDetails != null)
            {
                _btnITRDetails.Click += val;
            }
        }
    }

    /// <summary>
    /// Plain text box next to the details button and grid; no handler is attached here.
    /// </summary>
    internal virtual TextBox txtITRDetails
    {
        get
        {
            return _txtITRDetails;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtITRDetails = value;
        }
    }

    internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
    {
        get
        {
            return _sprITRDetails;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Three handlers for the details grid. `Change` and `Advance` are grid events, while
            // `MouseDown` is taken from `Control` through a cast, like `Enter` and `Leave` on the
            // other grid.
            FarPoint.Win.Spread.ChangeEventHandler val = sprITRDetails_Change;
            MouseEventHandler val2 = sprITRDetails_MouseDown;
            FarPoint.Win.Spread.AdvanceEventHandler val3 = sprITRDetails_Advance;
            // Removal on the old grid mirrors the additions below one for one; a handler added
            // below but not removed here would stay attached to replaced grids.
            if (_sprITRDetails != null)
            {
                _sprITRDetails.Change -= val;
                ((Control)_sprITRDetails).MouseDown -= val2;
                _sprITRDetails.Advance -= val3;
            }

            _sprITRDetails = value;
            if (_sprITRDetails != null)
            {
                _sprITRDetails.Change += val;
                ((Control)_sprITRDetails).MouseDown += val2;
                _sprITRDetails.Advance += val3;
            }
        }
    }

    /// <summary>
    /// Details sheet stored without wiring; `Change` events come from the grid property above, not
    /// from this sheet.
    /// </summary>
    internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
    {
        get
        {
            return _sprITRDetails_Sheet1;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _sprITRDetails_Sheet1 = value;
        }
    }

    internal virtual Button btnSchAI
    {
        get
        {
            return _btnSchAI;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Second button in this part with a wired Click; it uses its own handler,
            // `btnSchAI_Click`.
            EventHandler val = btnSchAI_Click;
            if (_btnSchAI != null)
            {
                _btnSchAI.Click -= val;
            }

            _btnSchAI = value;
            if (_btnSchAI != null)
            {
                _btnSchAI.Click += val;
            }
        }
    }

    internal virtual Label Label402
    {
        get
        {
            return _Label402;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label402 = value;
        }
    }

    /// <summary>
    /// Combo box stored only; selection changes trigger nothing wired here.
    /// </summary>
    internal virtual ComboBox cbo92E
    {
        get
        {
            return _cbo92E;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cbo92E = value;
        }
    }

    /// <summary>
    /// Plain text box; no TextChanged handler is connected in this part.
    /// </summary>
    internal virtual TextBox txtSchKPartE3
    {
        get
        {
            return _txtSchKPartE3;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtSchKPartE3 = value;
        }
    }

    internal virtual Label Label431
    {
        get
        {
            return _Label431;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label431 = value;
        }
    }

    /// <summary>
    /// Combo box stored only, like the other combo boxes here.
    /// </summary>
    internal virtual ComboBox cboCapacity
    {
        get
        {
            return _cboCapacity;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboCapacity = value;
        }
    }

    internal virtual Label lblInstruction
    {
        get
        {
            return _lblInstruction;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Clicks on `lblInstruction` go to `Label411_Click`. The `Label411` property further
            // down stores its label without attaching that or any other handler.
            EventHandler val = Label411_Click;
            if (_lblInstruction != null)
            {
                _lblInstruction.Click -= val;
            }

            _lblInstruction = value;
            if (_lblInstruction != null)
            {
                _lblInstruction.Click += val;
            }
        }
    }

    /// <summary>
    /// Combo box stored only, with no selection handler in this part.
    /// </summary>
    internal virtual ComboBox cboBankFlag
    {
        get
        {
            return _cboBankFlag;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboBankFlag = value;
        }
    }

    internal virtual Label Label33
    {
        get
        {
            return _Label33;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label33 = value;
        }
    }

    /// <summary>
    /// Plain text box; edits to it run nothing wired here.
    /// </summary>
    internal virtual TextBox txtNetTaxPyblOn115TDInc
    {
        get
        {
            return _txtNetTaxPyblOn115TDInc;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtNetTaxPyblOn115TDInc = value;
        }
    }

    /// <summary>
    /// Stores the label only, even though a handler named after it is attached to `lblInstruction`
    /// above.
    /// </summary>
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
    /// Plain label pattern ends here; the next text box starts a pair that shares one handler.
    /// </summary>
    internal virtual TextBox txtFMVTotTrustInst
    {
        get
        {
            return _txtFMVTotTrustInst;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // `txtFMVTotTrustInst_TextChanged` is also attached to `txtLessTotLiaTrustInst`, so
            // editing either box runs this one handler.
            EventHandler val = txtFMVTotTrustInst_TextChanged;
            if (_txtFMVTotTrustInst != null)
            {
                _txtFMVTotTrustInst.TextChanged -= val;
            }

            _txtFMVTotTrustInst = value;
            if (_txtFMVTotTrustInst != null)
            {
                _txtFMVTotTrustInst.TextChanged += val;
            }
        }
    }

    internal virtual Label Label601
    {
        get
        {
            return _Label601;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label601 = value;
        }
    }

    /// <summary>
    /// Plain text box; it is not among the sources that feed the shared TextChanged handlers.
    /// </summary>
    internal virtual TextBox txtFMVAsstTrnfsrdSec115TD2
    {
        get
        {
            return _txtFMVAsstTrnfsrdSec115TD2;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtFMVAsstTrnfsrdSec115TD2 = value;
        }
    }

    internal virtual Label Label600
    {
        get
        {
            return _Label600;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label600 = value;
        }
    }

    /// <summary>
    /// This box feeds `txtNetValAsst_TextChanged`, not a handler of its own.
    /// </summary>
    internal virtual TextBox txtLiabilityRespectofAsset4Above
    {
        get
        {
            return _txtLiabilityRespectofAsset4Above;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Three boxes share `txtNetValAsst_TextChanged`: this one, `txtNetValAsst` and
            // `txtFMVTotal`. Because `txtNetValAsst` is itself a source, any change to its Text,
            // including one made by code, raises this handler again.
            EventHandler val = txtNetValAsst_TextChanged;
            if (_txtLiabilityRespectofAsset4Above != null)
            {
                _txtLiabilityRespectofAsset4Above.TextChanged -= val;
            }

            _txtLiabilityRespectofAsset4Above = value;
            if (_txtLiabilityRespectofAsset4Above != null)
            {
                _txtLiabilityRespectofAsset4Above.TextChanged += val;
            }
        }
    }

    internal virtual Label Label599
    {
        get
        {
            return _Label599;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label599 = value;
        }
    }

    /// <summary>
    /// Plain text box; no handler is connected in this part.
    /// </summary>
    internal virtual TextBox txtInterestPayable115TE
    {
        get
        {
            return _txtInterestPayable115TE;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtInterestPayable115TE = value;
        }
    }

    internal virtual Label Label598
    {
        get
        {
            return _Label598;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label598 = value;
        }
    }

    /// <summary>
    /// Plain text box; no handler is connected in this part.
    /// </summary>
    internal virtual TextBox txtAccretedIncomeSection115TD
    {
        get
        {
            return _txtAccretedIncomeSection115TD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtAccretedIncomeSection115TD = value;
        }
    }

    internal virtual Label Label597
    {
        get
        {
            return _Label597;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label597 = value;
        }
    }

    internal virtual Label Label596
    {
        get
        {
            return _Label596;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label596 = value;
        }
    }

    /// <summary>
    /// Plain text box; no handler is connected in this part.
    /// </summary>
    internal virtual TextBox txtAddIncIntstPayb
    {
        get
        {
            return _txtAddIncIntstPayb;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtAddIncIntstPayb = value;
        }
    }

    internal virtual Label Label561
    {
        get
        {
            return _Label561;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label561 = value;
        }
    }

    internal virtual Label Label560
    {
        get
        {
            return _Label560;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label560 = value;
        }
    }

    /// <summary>
    /// Plain text box; no handler is connected in this part.
    /// </summary>
    internal virtual TextBox txtFMVAsstAcqPeriodFromDateCrtn
    {
        get
        {
            return _txtFMVAsstAcqPeriodFromDateCrtn;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtFMVAsstAcqPeriodFromDateCrtn = value;
        }
    }

    internal virtual Label Label559
    {
        get
        {
            return _Label559;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label559 = value;
        }
    }

    /// <summary>
    /// Unlike the boxes around it, this text box gets a handler of its own,
    /// `txtFMVAsstAcqrdRfrdSec101_TextChanged`, shared with no other control here.
    /// </summary>
    internal virtual TextBox txtFMVAsstAcqrdRfrdSec101
    {
        get
        {
            return _txtFMVAsstAcqrdRfrdSec101;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Same detach-then-attach order as the other setters, so at most one subscription
            // exists per assigned box.
            EventHandler val = txtFMVAsstAcqrdRfrdSec101_TextChanged;
            if (_txtFMVAsstAcqrdRfrdSec101 != null)
            {
                _txtFMVAsstAcqrdRfrdSec101.TextChanged -= val;
            }

            _txtFMVAsstAcqrdRfrdSec101 = value;
            if (_txtFMVAsstAcqrdRfrdSec101 != null)
            {
                _txtFMVAsstAcqrdRfrdSec101.TextChanged += val;
            }
        }
    }

    internal virtual Label Label426
    {
        get
        {
            return _Label426;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label426 = value;
        }
    }

    /// <summary>
    /// Second source for `txtFMVTotTrustInst_TextChanged`. Assigning this box through the property
    /// is what joins it to that shared handler.
    /// </summary>
    internal virtual TextBox txtLessTotLiaTrustInst
    {
        get
        {
            return _txtLessTotLiaTrustInst;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Delegate equality lets this fresh delegate remove the subscription added on a
            // previous assignment of this property.
            EventHandler val = txtFMVTotTrustInst_TextChanged;
            if (_txtLessTotLiaTrustInst != null)
            {
                _txtLessTotLiaTrustInst.TextChanged -= val;
            }

            _txtLessTotLiaTrustInst = value;
            if (_txtLessTotLiaTrustInst != null)
            {
                _txtLessTotLiaTrustInst.TextChanged += val;
            }
        }
    }

    internal virtual Label Label414
    {
        get
        {
            return _Label414;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label414 = value;
        }
    }

    internal virtual Label Label737
    {
        get
        {
            return _Label737;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label737 = value;
        }
    }

    internal virtual Label Label736
    {
        get
        {
            return _Label736;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label736 = value;
        }
    }

    internal virtual Label Label735
    {
        get
        {
            return _Label735;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label735 = value;
        }
    }

    internal virtual Label Label708
    {
        get
        {
            return _Label708;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label708 = value;
        }
    }

    /// <summary>
    /// Plain text box; edits to it trigger nothing wired here.
    /// </summary>
    internal virtual TextBox txtNetPaybleRefble
    {
        get
        {
            return _txtNetPaybleRefble;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtNetPaybleRefble = value;
        }
    }

    /// <summary>
    /// Plain text box; edits to it trigger nothing wired here.
    /// </summary>
    internal virtual TextBox txtTaxIntstPaid
    {
        get
        {
            return _txtTaxIntstPaid;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _txtTaxIntstPaid = value;
        }
    }

    /// <summary>
    /// Text box with its own TextChanged handler, not shared with any other control in this part.
    /// </summary>
    internal virtual TextBox txtAddIncPay115TDMarginalRate
    {
        get
        {
            return _txtAddIncPay115TDMarginalRate;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Code that sets this box's Text also raises
            // `txtAddIncPay115TDMarginalRate_TextChanged`, just as user typing does.
            EventHandler val = txtAddIncPay115TDMarginalRate_TextChanged;
            if (_txtAddIncPay115TDMarginalRate != null)
            {
                _txtAddIncPay115TDMarginalRate.TextChanged -= val;
            }

            _txtAddIncPay115TDMarginalRate = value;
            if (_txtAddIncPay115TDMarginalRate != null)
            {
                _txtAddIncPay115TDMarginalRate.TextChanged += val;
            }
        }
    }

    /// <summary>
    /// Both a source for `txtNetValAsst_TextChanged` and the control that handler is named after.
    /// </summary>
    internal virtual TextBox txtNetValAsst
    {
        get
        {
            return _txtNetValAsst;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Same shared handler as `txtLiabilityRespectofAsset4Above` and `txtFMVTotal`.
            // Removing it here detaches only this box's subscription; the other two boxes keep
            // theirs.
            EventHandler val = txtNetValAsst_TextChanged;
            if (_txtNetValAsst != null)
            {
                _txtNetValAsst.TextChanged -= val;
            }

            _txtNetValAsst = value;
            if (_txtNetValAsst != null)
            {
                _txtNetValAsst.TextChanged += val;
            }
        }
    }

    /// <summary>
    /// Third source for `txtNetValAsst_TextChanged`.
    /// </summary>
    internal virtual TextBox txtFMVTotal
    {
        get
        {
            return _txtFMVTotal;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Example: assign all three boxes through their properties, then type in
            // `txtFMVTotal`. The shared handler runs once for that edit. Assigning `txtFMVTotal`
            // to null later stops only its own edits from reaching the handler.
            EventHandler val = txtNetValAsst_TextChanged;
            if (_txtFMVTotal != null)
            {
                _txtFMVTotal.TextChanged -= val;
            }

            _txtFMVTotal = value;
            if (_txtFMVTotal != null)
            {
                _txtFMVTotal.TextChanged += val;
            }
        }
    }

    /// <summary>
    /// Masked box stored only; no TextChanged or validation handler is attached in this part.
    /// </summary>
    internal virtual MaskedTextBox mskSpecifiedDateUs115TD
    {
        get
        {
            return _mskSpecifiedDateUs115TD;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _mskSpecifiedDateUs115TD = value;
        }
    }

    internal virtual Label Label602
    {
        get
        {
            return _Label602;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _Label602 = value;
        }
    }

    /// <summary>
    /// Second source for `txtSchAIOthers_TextChanged`, alongside `txtSchAINetConsdrnTrnsfrCapAsst`.
    /// </summary>
    internal virtual TextBox txtPassThroughIncome
    {
        get
        {
            return _txtPassThroughIncome;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            // Replacing this box moves its subscription to the new control and leaves the other
            // box's subscription to the same handler untouched.
            EventHandler val = txtSchAIOthers_TextChanged;
            if (_txtPassThroughIncome != null)
            {
                _txtPassThroughIncome.TextChanged -= val;
            }

            _txtPassThroughIncome = value;
            if (_txtPassThroughIncome != null)
            {
                _txtPassThroughIncome.TextChanged += val;
            }
        }
    }

    /// <summary>
    /// Combo box stored only; no selection handler is wired in this part.
    /// </summary>
    internal virtual ComboBox cboFirstReturnFlag
    {
        get
        {
            return _cboFirstReturnFlag;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _cboFirstReturnFlag = value;
        }
    }

    /// <summary>
    /// Last property in this part; like the other masked box, it stores the control with no handler
    /// attached.
    /// </summary>
    internal virtual MaskedTextBox mskDateOfFreshReg
    {
        get
        {
            return _mskDateOfFreshReg;
        }

        [MethodImpl(MethodImplOptions.Synchronized)]
        set
        {
            _mskDateOfFreshReg = value;
        }
    }
}
