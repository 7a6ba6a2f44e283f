namespace ElveTra
{
	public partial class frmITR6_25 : global::System.Windows.Forms.Form
	{
	#region "Windows Form Designer generated code "
		internal virtual global::System.Windows.Forms.Label Label343 {
			get { return _Label343; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label343 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label344 {
			get { return _Label344; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label344 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label345 {
			get { return _Label345; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label345 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label346 {
			get { return _Label346; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label346 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label347 {
			get { return _Label347; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label347 = value; }
		}

		internal virtual global::System.Windows.Forms.ComboBox ComboBox1 {
			get { return _ComboBox1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _ComboBox1 = value; }
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread FpSpread5 {
			get { return _FpSpread5; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _FpSpread5 = value; }
		}

		internal virtual global::FarPoint.Win.Spread.SheetView SheetView6 {
			get { return _SheetView6; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _SheetView6 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label348 {
			get { return _Label348; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label348 = value; }
		}

		internal virtual global::System.Windows.Forms.TextBox TextBox43 {
			get { return _TextBox43; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TextBox43 = value; }
		}

		internal virtual global::System.Windows.Forms.TextBox TextBox44 {
			get { return _TextBox44; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TextBox44 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label351 {
			get { return _Label351; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label351 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label352 {
			get { return _Label352; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label352 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label353 {
			get { return _Label353; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label353 = value; }
		}

		internal virtual global::System.Windows.Forms.TextBox TextBox45 {
			get { return _TextBox45; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TextBox45 = value; }
		}

		internal virtual global::System.Windows.Forms.TextBox TextBox46 {
			get { return _TextBox46; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _TextBox46 = value; }
		}

		internal virtual global::System.Windows.Forms.ComboBox cboYNOutsideIndia {
			get { return _cboYNOutsideIndia; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _cboYNOutsideIndia = value; }
		}

		internal virtual global::System.Windows.Forms.ComboBox ComboBox2 {
			get { return _ComboBox2; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _ComboBox2 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label356 {
			get { return _Label356; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label356 = value; }
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprHouseProperty {
			get { return _sprHouseProperty; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprHouseProperty_Advance;
				global::FarPoint.Win.Spread.ChangeEventHandler changeHandler = this.sprHouseProperty_Change;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprHouseProperty_MouseDown;
				if (_sprHouseProperty != null) {
					_sprHouseProperty.Advance -= advanceHandler;
					_sprHouseProperty.Change -= changeHandler;
					((global::System.Windows.Forms.Control)_sprHouseProperty).MouseDown -= mouseDownHandler;
				}
				_sprHouseProperty = value;
				if (_sprHouseProperty != null) {
					_sprHouseProperty.Advance += advanceHandler;
					_sprHouseProperty.Change += changeHandler;
					((global::System.Windows.Forms.Control)_sprHouseProperty).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1 {
			get { return _sprHouseProperty_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprHouseProperty_Sheet1 = value; }
		}

		internal virtual global::System.Windows.Forms.GroupBox grbTenant {
			get { return _grbTenant; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _grbTenant = value; }
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprTenantDetails {
			get { return _sprTenantDetails; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprTenantDetails_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprTenantDetails_MouseDown;
				if (_sprTenantDetails != null) {
					_sprTenantDetails.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprTenantDetails).MouseDown -= mouseDownHandler;
				}
				_sprTenantDetails = value;
				if (_sprTenantDetails != null) {
					_sprTenantDetails.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprTenantDetails).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1 {
			get { return _sprTenantDetails_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprTenantDetails_Sheet1 = value; }
		}

		internal virtual global::System.Windows.Forms.GroupBox grpITR2CoOwnProperty {
			get { return _grpITR2CoOwnProperty; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _grpITR2CoOwnProperty = value; }
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp {
			get { return _sprITR2CoOwnerProp; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2CoOwnerProp_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2CoOwnerProp_MouseDown;
				if (_sprITR2CoOwnerProp != null) {
					_sprITR2CoOwnerProp.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown -= mouseDownHandler;
				}
				_sprITR2CoOwnerProp = value;
				if (_sprITR2CoOwnerProp != null) {
					_sprITR2CoOwnerProp.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2CoOwnerProp).MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1 {
			get { return _sprITR2CoOwnerProp_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2CoOwnerProp_Sheet1 = value; }
		}

		internal virtual global::System.Windows.Forms.Button btnTenantDetails {
			get { return _btnTenantDetails; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler eventHandler = this.btnTenantDetails_Click;
				if (_btnTenantDetails != null) {
					_btnTenantDetails.Click -= eventHandler;
				}
				_btnTenantDetails = value;
				if (_btnTenantDetails != null) {
					_btnTenantDetails.Click += eventHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses {
			get { return _sprCGSetOffLOsses; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.ChangeEventHandler changeHandler = this.sprCGSetOffLOsses_Change;
				if (_sprCGSetOffLOsses != null) {
					_sprCGSetOffLOsses.Change -= changeHandler;
				}
				_sprCGSetOffLOsses = value;
				if (_sprCGSetOffLOsses != null) {
					_sprCGSetOffLOsses.Change += changeHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1 {
			get { return _sprCGSetOffLOsses_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprCGSetOffLOsses_Sheet1 = value; }
		}

		internal virtual global::System.Windows.Forms.TextBox txtTotalDedcuctionAllowable {
			get { return _txtTotalDedcuctionAllowable; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::System.EventHandler eventHandler = this.txtTotalDedcuctionAllowable_TextChanged;
				if (_txtTotalDedcuctionAllowable != null) {
					_txtTotalDedcuctionAllowable.TextChanged -= eventHandler;
				}
				_txtTotalDedcuctionAllowable = value;
				if (_txtTotalDedcuctionAllowable != null) {
					_txtTotalDedcuctionAllowable.TextChanged += eventHandler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label112 {
			get { return _Label112; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label112 = value; }
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchdFSI {
			get { return _sprITR2SchdFSI; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprITR2SchdFSI_ComboCloseUp;
				global::System.Windows.Forms.KeyEventHandler keyDownHandler = this.sprITR2SchdFSI_KeyDown;
				global::System.Windows.Forms.KeyEventHandler keyUpHandler = this.sprITR2SchdFSI_KeyUp;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchdFSI_MouseDown;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchdFSI_Advance;
				if (_sprITR2SchdFSI != null) {
					_sprITR2SchdFSI.ComboCloseUp -= comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).KeyDown -= keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).KeyUp -= keyUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).MouseDown -= mouseDownHandler;
					_sprITR2SchdFSI.Advance -= advanceHandler;
				}
				_sprITR2SchdFSI = value;
				if (_sprITR2SchdFSI != null) {
					_sprITR2SchdFSI.ComboCloseUp += comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).KeyDown += keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).KeyUp += keyUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchdFSI).MouseDown += mouseDownHandler;
					_sprITR2SchdFSI.Advance += advanceHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1 {
			get { return _sprITR2SchdFSI_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2SchdFSI_Sheet1 = value; }
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAG {
			get { return _sprITR2SchFAG; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprITR2SchFAG_ComboCloseUp;
				global::System.Windows.Forms.KeyEventHandler keyDownHandler = this.sprITR2SchFAG_KeyDown;
				global::System.Windows.Forms.KeyEventHandler keyUpHandler = this.sprITR2SchFAG_KeyUp;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchFAG_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchFAG_MouseDown;
				global::System.EventHandler leaveHandler = this.sprITR2SchFAG_Leave;
				global::System.EventHandler enterHandler = this.sprITR2SchFAG_Enter;
				if (_sprITR2SchFAG != null) {
					_sprITR2SchFAG.ComboCloseUp -= comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).KeyDown -= keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).KeyUp -= keyUpHandler;
					_sprITR2SchFAG.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).MouseDown -= mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).Leave -= leaveHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).Enter -= enterHandler;
				}
				_sprITR2SchFAG = value;
				if (_sprITR2SchFAG != null) {
					_sprITR2SchFAG.ComboCloseUp += comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).KeyDown += keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).KeyUp += keyUpHandler;
					_sprITR2SchFAG.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).MouseDown += mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).Leave += leaveHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAG).Enter += enterHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1 {
			get { return _sprITR2SchFAG_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAG_Sheet1 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label116 {
			get { return _Label116; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label116 = value; }
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAF {
			get { return _sprITR2SchFAF; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprSchITR2FAF_ComboCloseUp;
				global::System.Windows.Forms.KeyEventHandler keyDownHandler = this.sprITR2SchFAF_KeyDown;
				global::System.Windows.Forms.KeyEventHandler keyUpHandler = this.sprITR2SchFAF_KeyUp;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchFAF_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchFAF_MouseDown;
				global::System.EventHandler enterHandler = this.sprITR2SchFAF_Enter;
				global::System.EventHandler leaveHandler = this.sprITR2SchFAF_Leave;
				if (_sprITR2SchFAF != null) {
					_sprITR2SchFAF.ComboCloseUp -= comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).KeyDown -= keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).KeyUp -= keyUpHandler;
					_sprITR2SchFAF.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).MouseDown -= mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).Enter -= enterHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).Leave -= leaveHandler;
				}
				_sprITR2SchFAF = value;
				if (_sprITR2SchFAF != null) {
					_sprITR2SchFAF.ComboCloseUp += comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).KeyDown += keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).KeyUp += keyUpHandler;
					_sprITR2SchFAF.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).MouseDown += mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).Enter += enterHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAF).Leave += leaveHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1 {
			get { return _sprITR2SchFAF_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAF_Sheet1 = value; }
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAE {
			get { return _sprITR2SchFAE; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprITR2SchFAE_ComboCloseUp1;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchFAE_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchFAE_MouseDown;
				global::System.EventHandler leaveHandler = this.sprITR2SchFAE_Leave;
				global::System.EventHandler enterHandler = this.sprSchITR2FAE_Enter;
				if (_sprITR2SchFAE != null) {
					_sprITR2SchFAE.ComboCloseUp -= comboCloseUpHandler;
					_sprITR2SchFAE.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).MouseDown -= mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).Leave -= leaveHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).Enter -= enterHandler;
				}
				_sprITR2SchFAE = value;
				if (_sprITR2SchFAE != null) {
					_sprITR2SchFAE.ComboCloseUp += comboCloseUpHandler;
					_sprITR2SchFAE.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).MouseDown += mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).Leave += leaveHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAE).Enter += enterHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1 {
			get { return _sprITR2SchFAE_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAE_Sheet1 = value; }
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAD {
			get { return _sprITR2SchFAD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = this.sprSchITR2FAD_ComboCloseUp;
				global::System.Windows.Forms.KeyEventHandler keyDownHandler = this.sprITR2SchFAD_KeyDown;
				global::System.Windows.Forms.KeyEventHandler keyUpHandler = this.sprITR2SchFAD_KeyUp;
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = this.sprITR2SchFAD_Advance;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = this.sprITR2SchFAD_MouseDown;
				global::System.EventHandler enterHandler = this.sprSchITR2FAD_Enter;
				global::System.EventHandler leaveHandler = this.sprITR2SchFAD_Leave;
				if (_sprITR2SchFAD != null) {
					_sprITR2SchFAD.ComboCloseUp -= comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).KeyDown -= keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).KeyUp -= keyUpHandler;
					_sprITR2SchFAD.Advance -= advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).MouseDown -= mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).Enter -= enterHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).Leave -= leaveHandler;
				}
				_sprITR2SchFAD = value;
				if (_sprITR2SchFAD != null) {
					_sprITR2SchFAD.ComboCloseUp += comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).KeyDown += keyDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).KeyUp += keyUpHandler;
					_sprITR2SchFAD.Advance += advanceHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).MouseDown += mouseDownHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).Enter += enterHandler;
					((global::System.Windows.Forms.Control)_sprITR2SchFAD).Leave += leaveHandler;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1 {
			get { return _sprITR2SchFAD_Sheet1; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprITR2SchFAD_Sheet1 = value; }
		}
	#endregion
	}
}
