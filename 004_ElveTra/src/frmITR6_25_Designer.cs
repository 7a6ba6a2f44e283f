/*
 * Declares the controls of the frmITR6_25 form as private fields, each exposed through an internal
 * virtual property. For the four spread grids, both buttons and one text box, the setter moves the
 * form's event handlers from the old control to the new one. It unhooks them from whatever control
 * the field held, stores the new value, then hooks them onto it if it is not null. Every other
 * property, including each SheetView, label, tab page, combo box, masked text box and remaining
 * text box, only reads and writes its field. Because wiring happens in the setters, events always
 * follow whichever instance was assigned last.
 */
namespace ElveTra
{
    public partial class frmITR6_25 : System.Windows.Forms.Form
    {

        #region "Windows Form Designer generated code "
        /// <summary>
        /// Backing field for txtBSTotal. It is null until the property setter is first called, so
        /// any code that reads txtBSTotal before then gets null.
        /// </summary>
        private System.Windows.Forms.TextBox _txtBSTotal;
        /// <summary>
        /// Pass-through property. Unlike btnClose below it attaches no handler, so replacing the
        /// text box changes nothing except the field.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtBSTotal
        {
            get
            {
                return _txtBSTotal;
            }
            set
            {
                _txtBSTotal = value;
            }
        }

        private System.Windows.Forms.Button _btnClose;
        /// <summary>
        /// Keeps btnClose_Click attached to whichever button is current. The setter removes the
        /// handler from the previous button before adding it to the new one, so any button assigned
        /// through here has at most one subscription from this property.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnClose
        {
            get
            {
                return _btnClose;
            }
            set
            {
                // Null check for the first assignment, when the field is still null. Without it,
                // the -= would dereference a null field and throw NullReferenceException.
                if (_btnClose != null)
                {
                    _btnClose.Click -= btnClose_Click;
                }

                // Stored between the detach and the attach. Assigning the same button twice runs
                // both steps on it: btnClose_Click is removed and then added again, so a click
                // still fires it once, not twice.
                _btnClose = value;
                // Assigning null stops here. The old button has already lost its handler and
                // nothing new is attached, so clicks on the old button no longer reach the form.
                if (_btnClose != null)
                {
                    _btnClose.Click += btnClose_Click;
                }
            }
        }

        /// <summary>
        /// Field for the sprIASDetails grid. Its events reach the form only through the handlers
        /// wired in the setter below.
        /// </summary>
        private FarPoint.Win.Spread.FpSpread _sprIASDetails;
        /// <summary>
        /// Moves Change, Advance and MouseDown as a set. Any event added later must be removed in
        /// the first block and added in the second. If only the add is written, the replaced grid
        /// keeps calling into the form.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprIASDetails
        {
            get
            {
                return _sprIASDetails;
            }
            set
            {
                // Unsubscribes the outgoing grid so that it can no longer raise Change, Advance or
                // MouseDown into this form once it is replaced.
                if (_sprIASDetails != null)
                {
                    _sprIASDetails.Change -= sprIASDetails_Change;
                    _sprIASDetails.Advance -= sprIASDetails_Advance;
                    _sprIASDetails.MouseDown -= sprIASDetails_MouseDown;
                }

                _sprIASDetails = value;
                // Attaches all three handlers to the new grid. A null assignment skips this,
                // leaving the form with no grid events.
                if (_sprIASDetails != null)
                {
                    _sprIASDetails.Change += sprIASDetails_Change;
                    _sprIASDetails.Advance += sprIASDetails_Advance;
                    _sprIASDetails.MouseDown += sprIASDetails_MouseDown;
                }
            }
        }

        /// <summary>
        /// The sheet of sprIASDetails is stored in its own field. The setter does not check that
        /// the SheetView belongs to that grid, so the grid and the sheet can be assigned
        /// independently.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprIASDetails_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprIASDetails_Sheet1
        {
            get
            {
                return _sprIASDetails_Sheet1;
            }
            set
            {
                _sprIASDetails_Sheet1 = value;
            }
        }

        /// <summary>
        /// Label holder with no event wiring.
        /// </summary>
        private System.Windows.Forms.Label _lblHD;
        internal virtual System.Windows.Forms.Label lblHD
        {
            get
            {
                return _lblHD;
            }
            set
            {
                _lblHD = value;
            }
        }

        /// <summary>
        /// Tab page holder. It adds no handlers and does not check which controls the page
        /// contains.
        /// </summary>
        private System.Windows.Forms.TabPage _TabPage33;
        internal virtual System.Windows.Forms.TabPage TabPage33
        {
            get
            {
                return _TabPage33;
            }
            set
            {
                _TabPage33 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprCG112A;
        /// <summary>
        /// sprCG112A carries four handlers, adding EditChange to the three used on sprIASDetails.
        /// The removal list and the add list must stay identical. Example: assign grid A, then grid
        /// B. The first call skips removal because the field is null, then hooks A. The second call
        /// removes all four from A and hooks B, so A is left silent.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }
            set
            {
                if (_sprCG112A != null)
                {
                    // Order of removal does not matter here, because each event keeps its own
                    // handler list.
                    _sprCG112A.MouseDown -= sprCG112A_MouseDown;
                    _sprCG112A.Advance -= sprCG112A_Advance;
                    _sprCG112A.Change -= sprCG112A_Change;
                    // EditChange is unhooked along with Change because they are separate events.
                    // Leaving either one attached would keep the old grid raising that event into
                    // the form.
                    _sprCG112A.EditChange -= sprCG112A_EditChange;
                }

                _sprCG112A = value;
                if (_sprCG112A != null)
                {
                    _sprCG112A.MouseDown += sprCG112A_MouseDown;
                    _sprCG112A.Advance += sprCG112A_Advance;
                    _sprCG112A.Change += sprCG112A_Change;
                    _sprCG112A.EditChange += sprCG112A_EditChange;
                }
            }
        }

        /// <summary>
        /// Plain store for the sheet of sprCG112A. It is kept separate from the grid property, so
        /// reassigning the grid does not replace it.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        /// <summary>
        /// Tab page holder with no event wiring.
        /// </summary>
        private System.Windows.Forms.TabPage _TabPage34;
        internal virtual System.Windows.Forms.TabPage TabPage34
        {
            get
            {
                return _TabPage34;
            }
            set
            {
                _TabPage34 = value;
            }
        }

        private System.Windows.Forms.Label _Label455;
        internal virtual System.Windows.Forms.Label Label455
        {
            get
            {
                return _Label455;
            }
            set
            {
                _Label455 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprCG115AD;
        /// <summary>
        /// Same four-event pattern as sprCG112A, but each event is routed to the sprCG115AD_
        /// handlers, so the two grids never share a handler through these setters.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }
            set
            {
                // Guards the first assignment, when the field is null, as in the other grid
                // setters.
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.MouseDown -= sprCG115AD_MouseDown;
                    _sprCG115AD.Advance -= sprCG115AD_Advance;
                    _sprCG115AD.Change -= sprCG115AD_Change;
                    _sprCG115AD.EditChange -= sprCG115AD_EditChange;
                }

                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.MouseDown += sprCG115AD_MouseDown;
                    _sprCG115AD.Advance += sprCG115AD_Advance;
                    _sprCG115AD.Change += sprCG115AD_Change;
                    _sprCG115AD.EditChange += sprCG115AD_EditChange;
                }
            }
        }

        /// <summary>
        /// Plain store for the sheet of sprCG115AD.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label466;
        internal virtual System.Windows.Forms.Label Label466
        {
            get
            {
                return _Label466;
            }
            set
            {
                _Label466 = value;
            }
        }

        /// <summary>
        /// No handler is attached to cboCapacity, so selecting an item raises nothing through this
        /// property. Code elsewhere must read its value when needed.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboCapacity;
        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }
            set
            {
                _cboCapacity = value;
            }
        }

        private System.Windows.Forms.Label _Label350;
        internal virtual System.Windows.Forms.Label Label350
        {
            get
            {
                return _Label350;
            }
            set
            {
                _Label350 = value;
            }
        }

        /// <summary>
        /// Holds the masked text box only. This property sets no mask and attaches no validation or
        /// event handler.
        /// </summary>
        private System.Windows.Forms.MaskedTextBox _mskDateofBusCommencement;
        internal virtual System.Windows.Forms.MaskedTextBox mskDateofBusCommencement
        {
            get
            {
                return _mskDateofBusCommencement;
            }
            set
            {
                _mskDateofBusCommencement = value;
            }
        }

        private System.Windows.Forms.Button _btnSH;
        /// <summary>
        /// Same detach-then-attach pattern as btnClose, routing Click to btnSH_Click. A null
        /// assignment leaves the previous button with no handler.
        /// </summary>
        internal virtual System.Windows.Forms.Button btnSH
        {
            get
            {
                return _btnSH;
            }
            set
            {
                if (_btnSH != null)
                {
                    _btnSH.Click -= btnSH_Click;
                }

                _btnSH = value;
                if (_btnSH != null)
                {
                    _btnSH.Click += btnSH_Click;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprGST;
        /// <summary>
        /// Wires Advance, Change and MouseDown for sprGST. These are listed in a different order
        /// from sprIASDetails, which has no effect, because each event's handler list is separate.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            get
            {
                return _sprGST;
            }
            set
            {
                // Removes all three handlers from the outgoing grid so that a replaced grid stops
                // calling the form's sprGST_ handlers.
                if (_sprGST != null)
                {
                    _sprGST.Advance -= sprGST_Advance;
                    _sprGST.Change -= sprGST_Change;
                    _sprGST.MouseDown -= sprGST_MouseDown;
                }

                _sprGST = value;
                if (_sprGST != null)
                {
                    _sprGST.Advance += sprGST_Advance;
                    _sprGST.Change += sprGST_Change;
                    _sprGST.MouseDown += sprGST_MouseDown;
                }
            }
        }

        /// <summary>
        /// Plain store for the sheet of sprGST. It is not tied to the grid by the setter.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
        {
            get
            {
                return _sprGST_Sheet1;
            }
            set
            {
                _sprGST_Sheet1 = value;
            }
        }

        /// <summary>
        /// No TextChanged or other handler here. Unlike txtBalance112A, edits to this box trigger
        /// no form code through this property.
        /// </summary>
        private System.Windows.Forms.TextBox _txtTotGST;
        internal virtual System.Windows.Forms.TextBox txtTotGST
        {
            get
            {
                return _txtTotGST;
            }
            set
            {
                _txtTotGST = value;
            }
        }

        private System.Windows.Forms.Label _Label23;
        internal virtual System.Windows.Forms.Label Label23
        {
            get
            {
                return _Label23;
            }
            set
            {
                _Label23 = value;
            }
        }

        private System.Windows.Forms.Label _Label130;
        internal virtual System.Windows.Forms.Label Label130
        {
            get
            {
                return _Label130;
            }
            set
            {
                _Label130 = value;
            }
        }

        private System.Windows.Forms.Label _Label139;
        internal virtual System.Windows.Forms.Label Label139
        {
            get
            {
                return _Label139;
            }
            set
            {
                _Label139 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSubsidaryStatus;
        /// <summary>
        /// Handles ComboCloseUp instead of Change, so the form is notified when a combo cell's list
        /// closes. No Change handler is attached to this grid, and MouseDown and Advance are wired
        /// as on the other grids.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprSubsidaryStatus
        {
            get
            {
                return _sprSubsidaryStatus;
            }
            set
            {
                if (_sprSubsidaryStatus != null)
                {
                    // All three handlers are removed before the field changes, so the outgoing
                    // grid stops reaching the form's sprSubsidaryStatus_ handlers.
                    _sprSubsidaryStatus.ComboCloseUp -= sprSubsidaryStatus_ComboCloseUp;
                    _sprSubsidaryStatus.MouseDown -= sprSubsidaryStatus_MouseDown;
                    _sprSubsidaryStatus.Advance -= sprSubsidaryStatus_Advance;
                }

                _sprSubsidaryStatus = value;
                if (_sprSubsidaryStatus != null)
                {
                    _sprSubsidaryStatus.ComboCloseUp += sprSubsidaryStatus_ComboCloseUp;
                    _sprSubsidaryStatus.MouseDown += sprSubsidaryStatus_MouseDown;
                    _sprSubsidaryStatus.Advance += sprSubsidaryStatus_Advance;
                }
            }
        }

        /// <summary>
        /// Plain store for the sheet of sprSubsidaryStatus.
        /// </summary>
        private FarPoint.Win.Spread.SheetView _sprSubsidaryStatus_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSubsidaryStatus_Sheet1
        {
            get
            {
                return _sprSubsidaryStatus_Sheet1;
            }
            set
            {
                _sprSubsidaryStatus_Sheet1 = value;
            }
        }

        /// <summary>
        /// The combo boxes from here on attach no handler, so their selection changes raise nothing
        /// through these properties.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboAgrOFAllPayMade;
        internal virtual System.Windows.Forms.ComboBox cboAgrOFAllPayMade
        {
            get
            {
                return _cboAgrOFAllPayMade;
            }
            set
            {
                _cboAgrOFAllPayMade = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboAgrOFAllAmtsRcvd;
        internal virtual System.Windows.Forms.ComboBox cboAgrOFAllAmtsRcvd
        {
            get
            {
                return _cboAgrOFAllAmtsRcvd;
            }
            set
            {
                _cboAgrOFAllAmtsRcvd = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboTotalSalesExcOneCr;
        internal virtual System.Windows.Forms.ComboBox cboTotalSalesExcOneCr
        {
            get
            {
                return _cboTotalSalesExcOneCr;
            }
            set
            {
                _cboTotalSalesExcOneCr = value;
            }
        }

        /// <summary>
        /// Plain combo box holder, like the ones above it.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboIncDclrdUs;
        internal virtual System.Windows.Forms.ComboBox cboIncDclrdUs
        {
            get
            {
                return _cboIncDclrdUs;
            }
            set
            {
                _cboIncDclrdUs = value;
            }
        }

        private System.Windows.Forms.Label _Label75;
        internal virtual System.Windows.Forms.Label Label75
        {
            get
            {
                return _Label75;
            }
            set
            {
                _Label75 = value;
            }
        }

        private System.Windows.Forms.Label _Label231;
        internal virtual System.Windows.Forms.Label Label231
        {
            get
            {
                return _Label231;
            }
            set
            {
                _Label231 = value;
            }
        }

        private System.Windows.Forms.Label _Label253;
        internal virtual System.Windows.Forms.Label Label253
        {
            get
            {
                return _Label253;
            }
            set
            {
                _Label253 = value;
            }
        }

        private System.Windows.Forms.Label _Label257;
        internal virtual System.Windows.Forms.Label Label257
        {
            get
            {
                return _Label257;
            }
            set
            {
                _Label257 = value;
            }
        }

        /// <summary>
        /// Plain text box holder with no event wiring.
        /// </summary>
        private System.Windows.Forms.TextBox _txtUD7;
        internal virtual System.Windows.Forms.TextBox txtUD7
        {
            get
            {
                return _txtUD7;
            }
            set
            {
                _txtUD7 = value;
            }
        }

        /// <summary>
        /// Plain combo box holder. Any SelectedIndexChanged handling would have to be added to this
        /// setter in the same remove-then-add form as the button setters.
        /// </summary>
        private System.Windows.Forms.ComboBox _cboBankFlag;
        internal virtual System.Windows.Forms.ComboBox cboBankFlag
        {
            get
            {
                return _cboBankFlag;
            }
            set
            {
                _cboBankFlag = value;
            }
        }

        private System.Windows.Forms.Label _Label394;
        internal virtual System.Windows.Forms.Label Label394
        {
            get
            {
                return _Label394;
            }
            set
            {
                _Label394 = value;
            }
        }

        /// <summary>
        /// Plain text box holder. It has no TextChanged wiring, unlike txtBalance112A further down.
        /// </summary>
        private System.Windows.Forms.TextBox _txtFMV112A;
        internal virtual System.Windows.Forms.TextBox txtFMV112A
        {
            get
            {
                return _txtFMV112A;
            }
            set
            {
                _txtFMV112A = value;
            }
        }

        private System.Windows.Forms.Label _Label399;
        internal virtual System.Windows.Forms.Label Label399
        {
            get
            {
                return _Label399;
            }
            set
            {
                _Label399 = value;
            }
        }

        private System.Windows.Forms.Label _Label355;
        internal virtual System.Windows.Forms.Label Label355
        {
            get
            {
                return _Label355;
            }
            set
            {
                _Label355 = value;
            }
        }

        private System.Windows.Forms.Label _Label357;
        internal virtual System.Windows.Forms.Label Label357
        {
            get
            {
                return _Label357;
            }
            set
            {
                _Label357 = value;
            }
        }

        private System.Windows.Forms.Label _Label380;
        internal virtual System.Windows.Forms.Label Label380
        {
            get
            {
                return _Label380;
            }
            set
            {
                _Label380 = value;
            }
        }

        private System.Windows.Forms.Label _Label389;
        internal virtual System.Windows.Forms.Label Label389
        {
            get
            {
                return _Label389;
            }
            set
            {
                _Label389 = value;
            }
        }

        private System.Windows.Forms.Label _Label413;
        internal virtual System.Windows.Forms.Label Label413
        {
            get
            {
                return _Label413;
            }
            set
            {
                _Label413 = value;
            }
        }

        private System.Windows.Forms.Label _Label414;
        internal virtual System.Windows.Forms.Label Label414
        {
            get
            {
                return _Label414;
            }
            set
            {
                _Label414 = value;
            }
        }

        private System.Windows.Forms.Label _Label445;
        internal virtual System.Windows.Forms.Label Label445
        {
            get
            {
                return _Label445;
            }
            set
            {
                _Label445 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtBalance112A;
        /// <summary>
        /// txtBalance112A is the only text box here with a handler. TextChanged fires on every Text
        /// change, including assignments made from code, so setting its Text runs
        /// txtBalance112A_TextChanged. Hooking a new box does not raise the event by itself; the
        /// handler first runs on that box's next text change.
        /// </summary>
        internal virtual System.Windows.Forms.TextBox txtBalance112A
        {
            get
            {
                return _txtBalance112A;
            }
            set
            {
                // Null check for the first assignment. It also removes the handler from the
                // previous box, so a box that has been replaced stops triggering the handler.
                if (_txtBalance112A != null)
                {
                    _txtBalance112A.TextChanged -= txtBalance112A_TextChanged;
                }

                _txtBalance112A = value;
                if (_txtBalance112A != null)
                {
                    _txtBalance112A.TextChanged += txtBalance112A_TextChanged;
                }
            }
        }

        /// <summary>
        /// The 112A text boxes from here down attach no handler. Among them, only an edit to
        /// txtBalance112A runs form code through these properties.
        /// </summary>
        private System.Windows.Forms.TextBox _txtCostAcqWithoutIndx112A;
        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
        {
            get
            {
                return _txtCostAcqWithoutIndx112A;
            }
            set
            {
                _txtCostAcqWithoutIndx112A = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAcquisitionCost112A;
        internal virtual System.Windows.Forms.TextBox txtAcquisitionCost112A
        {
            get
            {
                return _txtAcquisitionCost112A;
            }
            set
            {
                _txtAcquisitionCost112A = value;
            }
        }

        private System.Windows.Forms.TextBox _txtLTCGBeforelowerB1B2112A;
        internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A
        {
            get
            {
                return _txtLTCGBeforelowerB1B2112A;
            }
            set
            {
                _txtLTCGBeforelowerB1B2112A = value;
            }
        }

        /// <summary>
        /// Plain text box holder in the 112A group.
        /// </summary>
        private System.Windows.Forms.TextBox _txtFairMktValueCapAst112A;
        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A
        {
            get
            {
                return _txtFairMktValueCapAst112A;
            }
            set
            {
                _txtFairMktValueCapAst112A = value;
            }
        }

        private System.Windows.Forms.TextBox _txtExpExclCnctTransfer112A;
        internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer112A
        {
            get
            {
                return _txtExpExclCnctTransfer112A;
            }
            set
            {
                _txtExpExclCnctTransfer112A = value;
            }
        }

        /// <summary>
        /// Plain text box holder in the 112A group, with no event wiring.
        /// </summary>
        private System.Windows.Forms.TextBox _txtDeductions112A;
        internal virtual System.Windows.Forms.TextBox txtDeductions112A
        {
            get
            {
                return _txtDeductions112A;
            }
            set
            {
                _txtDeductions112A = value;
            }
        }

        /// <summary>
        /// Plain text box holder. Its value is not linked to any other box by this property.
        /// </summary>
        private System.Windows.Forms.TextBox _txtSaleValue112A;
        internal virtual System.Windows.Forms.TextBox txtSaleValue112A
        {
            get
            {
                return _txtSaleValue112A;
            }
            set
            {
                _txtSaleValue112A = value;
            }
        }

        /// <summary>
        /// The labels that follow are plain holders, each storing only its field.
        /// </summary>
        private System.Windows.Forms.Label _Label415;
        internal virtual System.Windows.Forms.Label Label415
        {
            get
            {
                return _Label415;
            }
            set
            {
                _Label415 = value;
            }
        }

        private System.Windows.Forms.Label _Label416;
        internal virtual System.Windows.Forms.Label Label416
        {
            get
            {
                return _Label416;
            }
            set
            {
                _Label416 = value;
            }
        }

        private System.Windows.Forms.Label _Label417;
        internal virtual System.Windows.Forms.Label Label417
        {
            get
            {
                return _Label417;
            }
            set
            {
                _Label417 = value;
            }
        }

        private System.Windows.Forms.Label _Label419;
        internal virtual System.Windows.Forms.Label Label419
        {
            get
            {
                return _Label419;
            }
            set
            {
                _Label419 = value;
            }
        }

        private System.Windows.Forms.Label _Label446;
        internal virtual System.Windows.Forms.Label Label446
        {
            get
            {
                return _Label446;
            }
            set
            {
                _Label446 = value;
            }
        }

        private System.Windows.Forms.Label _Label447;
        internal virtual System.Windows.Forms.Label Label447
        {
            get
            {
                return _Label447;
            }
            set
            {
                _Label447 = value;
            }
        }

        private System.Windows.Forms.Label _Label448;
        internal virtual System.Windows.Forms.Label Label448
        {
            get
            {
                return _Label448;
            }
            set
            {
                _Label448 = value;
            }
        }

        /// <summary>
        /// Last label holder. Like every label in this class, it attaches no handlers.
        /// </summary>
        private System.Windows.Forms.Label _Label449;
        internal virtual System.Windows.Forms.Label Label449
        {
            get
            {
                return _Label449;
            }
            set
            {
                _Label449 = value;
            }
        }
        #endregion
    }
}
