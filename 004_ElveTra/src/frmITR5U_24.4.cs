/*
 * Exposes the controls of the frmITR5U_24 form as internal virtual properties over backing fields,
 * so the rest of the partial class reaches each text box, label, group box and FarPoint spread
 * through one accessor. Plain properties only read and write their field. Setters for controls
 * that drive calculations follow a fixed order: detach the form's handler from the control
 * currently held, store the new control, then attach the same handler to it. A control swapped in
 * at run time therefore keeps its event wiring, and the replaced control stops calling back into
 * the form. Assigning null clears the field and attaches nothing, and several controls share one
 * handler, so a change in any of them runs the same routine.
 */
using System;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Plain accessor: the masked date box has no form handler wired through this property, so
        /// assigning a new box attaches nothing and edits to it call back into the form only if
        /// wired elsewhere.
        /// </summary>
        internal virtual System.Windows.Forms.MaskedTextBox mskFormDate
        {
            get{ return _mskFormDate;}
            set{ _mskFormDate = value;}
        }
        /// <summary>
        /// Replacing the PAN box moves txtVerificationPAN_TextChanged with it, so the handler
        /// follows whichever box the field currently holds.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtVerificationPAN
        {
            get{ return _txtVerificationPAN;}
            set
            { 
                // One delegate serves both removal and addition; removal works because delegates
                // over the same method and the same form instance compare equal, even when built
                // as new delegate objects.
                EventHandler obj = this.txtVerificationPAN_TextChanged;
                // On a first assignment the field still holds its default null, and applying -= to
                // a null reference would throw NullReferenceException, so the guard skips
                // detaching.
                if (_txtVerificationPAN != null)
                {
                    // Detaching from the outgoing box stops it from calling
                    // txtVerificationPAN_TextChanged after it has been replaced; without this step
                    // both the old and the new box could fire the handler.
                    _txtVerificationPAN.TextChanged -= obj;
                }
                // The field is updated before subscribing, so once the setter returns the stored
                // box and the subscribed box are the same object.
                _txtVerificationPAN = value;
                // When the assigned value is null the setter ends here, leaving the old box
                // detached and no handler attached anywhere.
                if (_txtVerificationPAN != null)
                {
                    _txtVerificationPAN.TextChanged += obj;
                }
            }
        }
        /// <summary>
        /// The name boxes and the numbered labels below are plain accessors with no event wiring;
        /// assigning them only replaces the stored reference.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtFatherName
        {
            get { return _txtFatherName; }
            set { _txtFatherName = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtFullName
        {
            get { return _txtFullName; }
            set { _txtFullName = value; }
        }
        internal virtual System.Windows.Forms.Label Label129
        {
            get { return _Label129; }
            set { _Label129 = value; }
        }
        internal virtual System.Windows.Forms.Label Label136
        {
            get { return _Label136; }
            set { _Label136 = value; }
        }
        internal virtual System.Windows.Forms.Label Label205
        {
            get { return _Label205; }
            set { _Label205 = value; }
        }
        internal virtual System.Windows.Forms.Label Label137
        {
            get { return _Label137; }
            set { _Label137 = value; }
        }
        internal virtual System.Windows.Forms.Label Label206
        {
            get { return _Label206; }
            set { _Label206 = value; }
        }
        /// <summary>
        /// Each text change in the 25B arrear-rent box runs txtArrearRent25B_TextChanged; moving
        /// the subscription with the control keeps that true after the box is replaced.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtArrearRent25B
        {
            get{ return _txtArrearRent25B;}
            set
            { 
                EventHandler obj = this.txtArrearRent25B_TextChanged;
                if (_txtArrearRent25B != null)
                {
                    _txtArrearRent25B.TextChanged -= obj;
                }
                _txtArrearRent25B = value;
                if (_txtArrearRent25B != null)
                {
                    _txtArrearRent25B.TextChanged += obj;
                }
            }
        }
        /// <summary>
        /// Same detach, store, attach order as the other wired boxes; reversing the first two steps
        /// would remove the handler from the new box (a no-op) and leave it attached to the old
        /// one.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtHPTotal
        {
            get{ return _txtHPTotal;}
            set
            { 
                EventHandler obj = this.txtHPTotal_TextChanged;
                if (_txtHPTotal != null)
                {
                    _txtHPTotal.TextChanged -= obj;
                }
                _txtHPTotal = value;
                if (_txtHPTotal != null)
                {
                    _txtHPTotal.TextChanged += obj;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label179
        {
            get { return _Label179; }
            set { _Label179 = value; }
        }
        internal virtual System.Windows.Forms.Label Label167
        {
            get { return _Label167; }
            set { _Label167 = value; }
        }
        internal virtual System.Windows.Forms.Label Label168
        {
            get { return _Label168; }
            set { _Label168 = value; }
        }
        /// <summary>
        /// The long-term capital gain total box triggers txtTotalLTCG_TextChanged on every edit,
        /// including text set from code, since TextChanged fires for programmatic changes as well
        /// as typing.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalLTCG
        {
            get{ return _txtTotalLTCG;}
            set
            { 
                EventHandler obj = this.txtTotalLTCG_TextChanged;
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged -= obj;
                }
                _txtTotalLTCG = value;
                if (_txtTotalLTCG != null)
                {
                    _txtTotalLTCG.TextChanged += obj;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label77
        {
            get { return _Label77; }
            set { _Label77 = value; }
        }
        internal virtual System.Windows.Forms.Label Label66
        {
            get { return _Label66; }
            set { _Label66 = value; }
        }
        /// <summary>
        /// txtISchEITotal has a plain setter, so unlike the exempt-income input boxes that follow,
        /// a change to its text runs no handler through this property.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtISchEITotal
        {
            get { return _txtISchEITotal; }
            set { _txtISchEITotal = value; }
        }
        /// <summary>
        /// This box is wired to txtGrossAgri_TextChanged rather than a handler named for it, so
        /// editing it runs the same routine as editing txtGrossAgri or txtInterestExmptIncome.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOtherExemptIncome
        {
            get{ return _txtOtherExemptIncome;}
            set
            { 
                EventHandler obj = this.txtGrossAgri_TextChanged;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged -= obj;
                }
                _txtOtherExemptIncome = value;
                if (_txtOtherExemptIncome != null)
                {
                    _txtOtherExemptIncome.TextChanged += obj;
                }
            }
        }
        /// <summary>
        /// Three delegates are attached here, and on a text change they run in the order added, so
        /// txtExpenditureIncome_TextChanged runs after the gross-agri handler.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtGrossAgri
        {
            get{ return _txtGrossAgri;}
            set
            { 
                EventHandler obj = this.txtGrossAgri_TextChanged;
                EventHandler obj1 = this.txtGrossAgri_TextChanged;
                EventHandler obj2 = this.txtExpenditureIncome_TextChanged;
                // Removal uses the same three delegates as the later addition, so the outgoing box
                // is left with none of the subscriptions this setter made.
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged -= obj;
                    _txtGrossAgri.TextChanged -= obj1;
                    _txtGrossAgri.TextChanged -= obj2;
                }
                _txtGrossAgri = value;
                if (_txtGrossAgri != null)
                {
                    _txtGrossAgri.TextChanged += obj;
                    _txtGrossAgri.TextChanged += obj1;
                    _txtGrossAgri.TextChanged += obj2;
                }
            }
        }
        /// <summary>
        /// The interest exempt-income box also feeds txtGrossAgri_TextChanged, so the three boxes
        /// sharing that handler all lead into one routine; the handler receives the changed box as
        /// its sender argument.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtInterestExmptIncome
        {
            get{ return _txtInterestExmptIncome;}
            set
            { 
                EventHandler obj = this.txtGrossAgri_TextChanged;
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged -= obj;
                }
                _txtInterestExmptIncome = value;
                if (_txtInterestExmptIncome != null)
                {
                    _txtInterestExmptIncome.TextChanged += obj;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label75
        {
            get { return _Label75; }
            set { _Label75 = value; }
        }
        /// <summary>
        /// txtTotalTDS2 is wired to txtTotalTDS3_TextChanged, the same handler as the next box, so
        /// a change to either TDS total runs one shared routine with the changed box as sender.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalTDS2
        {
            get{ return _txtTotalTDS2;}
            set
            { 
                EventHandler obj = this.txtTotalTDS3_TextChanged;
                if (_txtTotalTDS2 != null)
                {
                    _txtTotalTDS2.TextChanged -= obj;
                }
                _txtTotalTDS2 = value;
                if (_txtTotalTDS2 != null)
                {
                    _txtTotalTDS2.TextChanged += obj;
                }
            }
        }
        /// <summary>
        /// The TDS3 box carries the handler named for it; because txtTotalTDS2 shares the delegate,
        /// replacing either box moves the subscription only for that box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtTotalTDS3
        {
            get{ return _txtTotalTDS3;}
            set
            { 
                EventHandler obj = this.txtTotalTDS3_TextChanged;
                if (_txtTotalTDS3 != null)
                {
                    _txtTotalTDS3.TextChanged -= obj;
                }
                _txtTotalTDS3 = value;
                if (_txtTotalTDS3 != null)
                {
                    _txtTotalTDS3.TextChanged += obj;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label163
        {
            get { return _Label163; }
            set { _Label163 = value; }
        }
        /// <summary>
        /// Each of the three loss boxes (OS, BP, HP) carries its own TextChanged handler, so an
        /// edit to one loss figure runs only the routine named for that box.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtOSLoss
        {
            get{ return _txtOSLoss;}
            set
            { 
                EventHandler obj = this.txtOSLoss_TextChanged;
                if (_txtOSLoss != null)
                {
                    _txtOSLoss.TextChanged -= obj;
                }
                _txtOSLoss = value;
                if (_txtOSLoss != null)
                {
                    _txtOSLoss.TextChanged += obj;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtBPLoss
        {
            get{ return _txtBPLoss;}
            set
            { 
                EventHandler obj = this.txtBPLoss_TextChanged;
                if (_txtBPLoss != null)
                {
                    _txtBPLoss.TextChanged -= obj;
                }
                _txtBPLoss = value;
                if (_txtBPLoss != null)
                {
                    _txtBPLoss.TextChanged += obj;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtHPLoss
        {
            get{ return _txtHPLoss;}
            set
            { 
                EventHandler obj = this.txtHPLoss_TextChanged;
                if (_txtHPLoss != null)
                {
                    _txtHPLoss.TextChanged -= obj;
                }
                _txtHPLoss = value;
                if (_txtHPLoss != null)
                {
                    _txtHPLoss.TextChanged += obj;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label171
        {
            get { return _Label171; }
            set { _Label171 = value; }
        }
        /// <summary>
        /// The P&amp;L spread takes two handlers: Change, for edits to cell contents, and
        /// ButtonClicked, raised when a button in a cell is clicked; both are moved together so a
        /// replacement spread never ends up with only one of them.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprPLAccount
        {
            get{ return _sprPLAccount;}
            set
            { 
                // ChangeEventHandler and EditorNotifyEventHandler have different signatures, so
                // each event needs its own delegate variable.
                ChangeEventHandler obj = this.sprPLAccount_Change;
                EditorNotifyEventHandler obj1 = this.sprPLAccount_ButtonClicked;
                if (_sprPLAccount != null)
                {
                    _sprPLAccount.Change -= obj;
                    _sprPLAccount.ButtonClicked -= obj1;
                }
                _sprPLAccount = value;
                if (_sprPLAccount != null)
                {
                    _sprPLAccount.Change += obj;
                    _sprPLAccount.ButtonClicked += obj1;
                }
            }
        }
        /// <summary>
        /// Sheet accessors hold the SheetView objects shown in the spreads; the handlers in this
        /// class are wired on the FpSpread, so setting a sheet property attaches nothing.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprPLAccount_Sheet1
        {
            get { return _sprPLAccount_Sheet1; }
            set { _sprPLAccount_Sheet1 = value; }
        }
        /// <summary>
        /// The OI spread reacts only to Change; replacing it moves sprOI_Change to the new spread
        /// and detaches it from the old one.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprOI
        {
            get{ return _sprOI;}
            set
            { 
                ChangeEventHandler obj = this.sprOI_Change;
                if (_sprOI != null)
                {
                    _sprOI.Change -= obj;
                }
                _sprOI = value;
                if (_sprOI != null)
                {
                    _sprOI.Change += obj;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprOI_Sheet1
        {
            get { return _sprOI_Sheet1; }
            set { _sprOI_Sheet1 = value; }
        }
        /// <summary>
        /// The finished-product grid reacts to Advance, raised when keyboard navigation tries to
        /// move past the sheet's edge, and to the standard MouseDown event; both follow the spread
        /// when it is replaced.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprFinishedProduct
        {
            get
            {
                return _sprFinishedProduct;
            }
            set
            {
                // Advance and MouseDown use different delegate types, so each is held in its own
                // variable and removed and added as a pair.
                AdvanceEventHandler obj = this.sprFinishedProduct_Advance;
                MouseEventHandler obj1 = this.sprFinishedProduct_MouseDown;
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance -= obj;
                    _sprFinishedProduct.MouseDown -= obj1;
                }
                _sprFinishedProduct = value;
                if (_sprFinishedProduct != null)
                {
                    _sprFinishedProduct.Advance += obj;
                    _sprFinishedProduct.MouseDown += obj1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprFinishedProduct_Sheet1
        {
            get { return _sprFinishedProduct_Sheet1; }
            set { _sprFinishedProduct_Sheet1 = value; }
        }
        /// <summary>
        /// The raw-material grid follows the same Advance and MouseDown pattern as the
        /// finished-product grid, with handlers named for this spread.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprRawmaterial
        {
            get
            {
                return _sprRawmaterial;
            }
            set
            {
                AdvanceEventHandler obj = this.sprRawmaterial_Advance;
                MouseEventHandler obj1 = this.sprRawmaterial_MouseDown;
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance -= obj;
                    _sprRawmaterial.MouseDown -= obj1;
                }
                _sprRawmaterial = value;
                if (_sprRawmaterial != null)
                {
                    _sprRawmaterial.Advance += obj;
                    _sprRawmaterial.MouseDown += obj1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprRawmaterial_Sheet1
        {
            get { return _sprRawmaterial_Sheet1; }
            set { _sprRawmaterial_Sheet1 = value; }
        }
        /// <summary>
        /// The goods-traded grid uses the same pair of events with its own handlers, so navigation
        /// and mouse clicks on it reach only the sprGoodsTraded routines.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprGoodsTraded
        {
            get
            {
                return _sprGoodsTraded;
            }
            set
            {
                AdvanceEventHandler obj = this.sprGoodsTraded_Advance;
                MouseEventHandler obj1 = this.sprGoodsTraded_MouseDown;
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance -= obj;
                    _sprGoodsTraded.MouseDown -= obj1;
                }
                _sprGoodsTraded = value;
                if (_sprGoodsTraded != null)
                {
                    _sprGoodsTraded.Advance += obj;
                    _sprGoodsTraded.MouseDown += obj1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprGoodsTraded_Sheet1
        {
            get { return _sprGoodsTraded_Sheet1; }
            set { _sprGoodsTraded_Sheet1 = value; }
        }
        /// <summary>
        /// The co-owned property group box is a plain accessor: it only holds the container
        /// reference and raises no form handler through this property.
        /// </summary>
        internal virtual GroupBox grpITR2CoOwnProperty
        {
            get
            {
                return _grpITR2CoOwnProperty;
            }
            set
            {
                _grpITR2CoOwnProperty = value;
            }
        }
        /// <summary>
        /// The co-owner property spread uses the Advance and MouseDown pattern, with
        /// sprITR2CoOwnerProp_Advance and sprITR2CoOwnerProp_MouseDown moved to any spread assigned
        /// here.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
        {
            get
            {
                return _sprITR2CoOwnerProp;
            }
            set
            {
                AdvanceEventHandler obj = this.sprITR2CoOwnerProp_Advance;
                MouseEventHandler obj1 = this.sprITR2CoOwnerProp_MouseDown;
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance -= obj;
                    _sprITR2CoOwnerProp.MouseDown -= obj1;
                }
                _sprITR2CoOwnerProp = value;
                if (_sprITR2CoOwnerProp != null)
                {
                    _sprITR2CoOwnerProp.Advance += obj;
                    _sprITR2CoOwnerProp.MouseDown += obj1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
        {
            get { return _sprITR2CoOwnerProp_Sheet1; }
            set { _sprITR2CoOwnerProp_Sheet1 = value; }
        }
        /// <summary>
        /// The BP set-off spread reacts only to Change, so cell edits run sprBPSetOff_Change and
        /// nothing is wired for mouse or navigation events.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get{ return _sprBPSetOff;}
            set
            { 
                ChangeEventHandler obj = this.sprBPSetOff_Change;
                if (_sprBPSetOff != null)
                {
                    _sprBPSetOff.Change -= obj;
                }
                _sprBPSetOff = value;
                if (_sprBPSetOff != null)
                {
                    _sprBPSetOff.Change += obj;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get { return _sprBPSetOff_Sheet1; }
            set { _sprBPSetOff_Sheet1 = value; }
        }
        /// <summary>
        /// The BP schedule spread takes both Change and ButtonClicked, like the P&amp;L spread, and
        /// both subscriptions are moved together when the spread is replaced.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
        {
            get{ return _sprSchBP;}
            set
            { 
                ChangeEventHandler obj = this.sprSchBP_Change;
                EditorNotifyEventHandler obj1 = this.sprSchBP_ButtonClicked;
                if (_sprSchBP != null)
                {
                    _sprSchBP.Change -= obj;
                    _sprSchBP.ButtonClicked -= obj1;
                }
                _sprSchBP = value;
                if (_sprSchBP != null)
                {
                    _sprSchBP.Change += obj;
                    _sprSchBP.ButtonClicked += obj1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
        {
            get { return _sprSchBP_Sheet1; }
            set { _sprSchBP_Sheet1 = value; }
        }
        /// <summary>
        /// The DOA spread reacts only to Change; assigning null detaches sprDOA_Change from the old
        /// spread and leaves the field empty.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDOA
        {
            get{ return _sprDOA;}
            set
            { 
                ChangeEventHandler obj = this.sprDOA_Change;
                if (_sprDOA != null)
                {
                    _sprDOA.Change -= obj;
                }
                _sprDOA = value;
                if (_sprDOA != null)
                {
                    _sprDOA.Change += obj;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprDOA_Sheet1
        {
            get { return _sprDOA_Sheet1; }
            set { _sprDOA_Sheet1 = value; }
        }
        /// <summary>
        /// The DPM spread follows the same single-handler Change pattern, running sprDPM_Change for
        /// edits on whichever spread the field holds.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDPM
        {
            get{ return _sprDPM;}
            set
            { 
                ChangeEventHandler obj = this.sprDPM_Change;
                if (_sprDPM != null)
                {
                    _sprDPM.Change -= obj;
                }
                _sprDPM = value;
                if (_sprDPM != null)
                {
                    _sprDPM.Change += obj;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprDPM_Sheet1
        {
            get { return _sprDPM_Sheet1; }
            set { _sprDPM_Sheet1 = value; }
        }
        /// <summary>
        /// sprDeduction35 is exposed without event wiring, so unlike sprDOA and sprDPM, edits in it
        /// run no form handler through this property.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
        {
            get { return _sprDeduction35; }
            set { _sprDeduction35 = value; }
        }
    }
}
