namespace ElveTra
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class frmITR6_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label343 {
			get => _Label343;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label343 = value;
		}

		internal virtual System.Windows.Forms.Label Label344 {
			get => _Label344;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label344 = value;
		}

		internal virtual System.Windows.Forms.Label Label345 {
			get => _Label345;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label345 = value;
		}

		internal virtual System.Windows.Forms.Label Label346 {
			get => _Label346;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label346 = value;
		}

		internal virtual System.Windows.Forms.Label Label347 {
			get => _Label347;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label347 = value;
		}

		internal virtual System.Windows.Forms.ComboBox ComboBox1 {
			get => _ComboBox1;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _ComboBox1 = value;
		}

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread5 {
			get => _FpSpread5;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _FpSpread5 = value;
		}

		internal virtual FarPoint.Win.Spread.SheetView SheetView6 {
			get => _SheetView6;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _SheetView6 = value;
		}

		internal virtual System.Windows.Forms.Label Label348 {
			get => _Label348;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label348 = value;
		}

		internal virtual System.Windows.Forms.TextBox TextBox43 {
			get => _TextBox43;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _TextBox43 = value;
		}

		internal virtual System.Windows.Forms.TextBox TextBox44 {
			get => _TextBox44;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _TextBox44 = value;
		}

		internal virtual System.Windows.Forms.Label Label351 {
			get => _Label351;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label351 = value;
		}

		internal virtual System.Windows.Forms.Label Label352 {
			get => _Label352;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label352 = value;
		}

		internal virtual System.Windows.Forms.Label Label353 {
			get => _Label353;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label353 = value;
		}

		internal virtual System.Windows.Forms.TextBox TextBox45 {
			get => _TextBox45;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _TextBox45 = value;
		}

		internal virtual System.Windows.Forms.TextBox TextBox46 {
			get => _TextBox46;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _TextBox46 = value;
		}

		internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia {
			get => _cboYNOutsideIndia;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _cboYNOutsideIndia = value;
		}

		internal virtual System.Windows.Forms.ComboBox ComboBox2 {
			get => _ComboBox2;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _ComboBox2 = value;
		}

		internal virtual System.Windows.Forms.Label Label356 {
			get => _Label356;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label356 = value;
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty {
			get => _sprHouseProperty;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler Event = sprHouseProperty_Advance;
				FarPoint.Win.Spread.ChangeEventHandler Event1 = sprHouseProperty_Change;
				System.Windows.Forms.MouseEventHandler Event2 = sprHouseProperty_MouseDown;
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.Advance -= Event;
					_sprHouseProperty.Change -= Event1;
					_sprHouseProperty.MouseDown -= Event2;
				}

				_sprHouseProperty = value;
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.Advance += Event;
					_sprHouseProperty.Change += Event1;
					_sprHouseProperty.MouseDown += Event2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1 {
			get => _sprHouseProperty_Sheet1;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _sprHouseProperty_Sheet1 = value;
		}

		internal virtual System.Windows.Forms.GroupBox grbTenant {
			get => _grbTenant;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _grbTenant = value;
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails {
			get => _sprTenantDetails;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler Event = sprTenantDetails_Advance;
				System.Windows.Forms.MouseEventHandler Event1 = sprTenantDetails_MouseDown;
				if (_sprTenantDetails != null)
				{
					_sprTenantDetails.Advance -= Event;
					_sprTenantDetails.MouseDown -= Event1;
				}

				_sprTenantDetails = value;
				if (_sprTenantDetails != null)
				{
					_sprTenantDetails.Advance += Event;
					_sprTenantDetails.MouseDown += Event1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1 {
			get => _sprTenantDetails_Sheet1;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _sprTenantDetails_Sheet1 = value;
		}

		internal virtual System.Windows.Forms.GroupBox grpITR2CoOwnProperty {
			get => _grpITR2CoOwnProperty;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _grpITR2CoOwnProperty = value;
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp {
			get => _sprITR2CoOwnerProp;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler Event = sprITR2CoOwnerProp_Advance;
				System.Windows.Forms.MouseEventHandler Event1 = sprITR2CoOwnerProp_MouseDown;
				if (_sprITR2CoOwnerProp != null)
				{
					_sprITR2CoOwnerProp.Advance -= Event;
					_sprITR2CoOwnerProp.MouseDown -= Event1;
				}

				_sprITR2CoOwnerProp = value;
				if (_sprITR2CoOwnerProp != null)
				{
					_sprITR2CoOwnerProp.Advance += Event;
					_sprITR2CoOwnerProp.MouseDown += Event1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1 {
			get => _sprITR2CoOwnerProp_Sheet1;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _sprITR2CoOwnerProp_Sheet1 = value;
		}

		internal virtual System.Windows.Forms.Button btnTenantDetails {
			get => _btnTenantDetails;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				System.EventHandler Event = btnTenantDetails_Click;
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click -= Event;
				}

				_btnTenantDetails = value;
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click += Event;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses {
			get => _sprCGSetOffLOsses;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler Event = sprCGSetOffLOsses_Change;
				if (_sprCGSetOffLOsses != null)
				{
					_sprCGSetOffLOsses.Change -= Event;
				}

				_sprCGSetOffLOsses = value;
				if (_sprCGSetOffLOsses != null)
				{
					_sprCGSetOffLOsses.Change += Event;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalDedcuctionAllowable {
			get => _txtTotalDedcuctionAllowable;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				System.EventHandler Event = txtTotalDedcuctionAllowable_TextChanged;
				if (_txtTotalDedcuctionAllowable != null)
				{
					_txtTotalDedcuctionAllowable.TextChanged -= Event;
				}

				_txtTotalDedcuctionAllowable = value;
				if (_txtTotalDedcuctionAllowable != null)
				{
					_txtTotalDedcuctionAllowable.TextChanged += Event;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label112 {
			get => _Label112;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label112 = value;
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI {
			get => _sprITR2SchdFSI;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler Event = sprITR2SchdFSI_ComboCloseUp;
				System.Windows.Forms.KeyEventHandler Event1 = sprITR2SchdFSI_KeyDown;
				System.Windows.Forms.KeyEventHandler Event2 = sprITR2SchdFSI_KeyUp;
				System.Windows.Forms.MouseEventHandler Event3 = sprITR2SchdFSI_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler Event4 = sprITR2SchdFSI_Advance;
				if (_sprITR2SchdFSI != null)
				{
					_sprITR2SchdFSI.ComboCloseUp -= Event;
					_sprITR2SchdFSI.KeyDown -= Event1;
					_sprITR2SchdFSI.KeyUp -= Event2;
					_sprITR2SchdFSI.MouseDown -= Event3;
					_sprITR2SchdFSI.Advance -= Event4;
				}

				_sprITR2SchdFSI = value;
				if (_sprITR2SchdFSI != null)
				{
					_sprITR2SchdFSI.ComboCloseUp += Event;
					_sprITR2SchdFSI.KeyDown += Event1;
					_sprITR2SchdFSI.KeyUp += Event2;
					_sprITR2SchdFSI.MouseDown += Event3;
					_sprITR2SchdFSI.Advance += Event4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1 {
			get => _sprITR2SchdFSI_Sheet1;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _sprITR2SchdFSI_Sheet1 = value;
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG {
			get => _sprITR2SchFAG;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler Event = sprITR2SchFAG_ComboCloseUp;
				System.Windows.Forms.KeyEventHandler Event1 = sprITR2SchFAG_KeyDown;
				System.Windows.Forms.KeyEventHandler Event2 = sprITR2SchFAG_KeyUp;
				FarPoint.Win.Spread.AdvanceEventHandler Event3 = sprITR2SchFAG_Advance;
				System.Windows.Forms.MouseEventHandler Event4 = sprITR2SchFAG_MouseDown;
				System.EventHandler Event5 = sprITR2SchFAG_Leave;
				System.EventHandler Event6 = sprITR2SchFAG_Enter;
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.ComboCloseUp -= Event;
					_sprITR2SchFAG.KeyDown -= Event1;
					_sprITR2SchFAG.KeyUp -= Event2;
					_sprITR2SchFAG.Advance -= Event3;
					_sprITR2SchFAG.MouseDown -= Event4;
					_sprITR2SchFAG.Leave -= Event5;
					_sprITR2SchFAG.Enter -= Event6;
				}

				_sprITR2SchFAG = value;
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.ComboCloseUp += Event;
					_sprITR2SchFAG.KeyDown += Event1;
					_sprITR2SchFAG.KeyUp += Event2;
					_sprITR2SchFAG.Advance += Event3;
					_sprITR2SchFAG.MouseDown += Event4;
					_sprITR2SchFAG.Leave += Event5;
					_sprITR2SchFAG.Enter += Event6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1 {
			get => _sprITR2SchFAG_Sheet1;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _sprITR2SchFAG_Sheet1 = value;
		}

		internal virtual System.Windows.Forms.Label Label116 {
			get => _Label116;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _Label116 = value;
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF {
			get => _sprITR2SchFAF;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler Event = sprSchITR2FAF_ComboCloseUp;
				System.Windows.Forms.KeyEventHandler Event1 = sprITR2SchFAF_KeyDown;
				System.Windows.Forms.KeyEventHandler Event2 = sprITR2SchFAF_KeyUp;
				FarPoint.Win.Spread.AdvanceEventHandler Event3 = sprITR2SchFAF_Advance;
				System.Windows.Forms.MouseEventHandler Event4 = sprITR2SchFAF_MouseDown;
				System.EventHandler Event5 = sprITR2SchFAF_Enter;
				System.EventHandler Event6 = sprITR2SchFAF_Leave;
				if (_sprITR2SchFAF != null)
				{
					_sprITR2SchFAF.ComboCloseUp -= Event;
					_sprITR2SchFAF.KeyDown -= Event1;
					_sprITR2SchFAF.KeyUp -= Event2;
					_sprITR2SchFAF.Advance -= Event3;
					_sprITR2SchFAF.MouseDown -= Event4;
					_sprITR2SchFAF.Enter -= Event5;
					_sprITR2SchFAF.Leave -= Event6;
				}

				_sprITR2SchFAF = value;
				if (_sprITR2SchFAF != null)
				{
					_sprITR2SchFAF.ComboCloseUp += Event;
					_sprITR2SchFAF.KeyDown += Event1;
					_sprITR2SchFAF.KeyUp += Event2;
					_sprITR2SchFAF.Advance += Event3;
					_sprITR2SchFAF.MouseDown += Event4;
					_sprITR2SchFAF.Enter += Event5;
					_sprITR2SchFAF.Leave += Event6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1 {
			get => _sprITR2SchFAF_Sheet1;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _sprITR2SchFAF_Sheet1 = value;
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE {
			get => _sprITR2SchFAE;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler Event = sprITR2SchFAE_ComboCloseUp1;
				FarPoint.Win.Spread.AdvanceEventHandler Event1 = sprITR2SchFAE_Advance;
				System.Windows.Forms.MouseEventHandler Event2 = sprITR2SchFAE_MouseDown;
				System.EventHandler Event3 = sprITR2SchFAE_Leave;
				System.EventHandler Event4 = sprSchITR2FAE_Enter;
				if (_sprITR2SchFAE != null)
				{
					_sprITR2SchFAE.ComboCloseUp -= Event;
					_sprITR2SchFAE.Advance -= Event1;
					_sprITR2SchFAE.MouseDown -= Event2;
					_sprITR2SchFAE.Leave -= Event3;
					_sprITR2SchFAE.Enter -= Event4;
				}

				_sprITR2SchFAE = value;
				if (_sprITR2SchFAE != null)
				{
					_sprITR2SchFAE.ComboCloseUp += Event;
					_sprITR2SchFAE.Advance += Event1;
					_sprITR2SchFAE.MouseDown += Event2;
					_sprITR2SchFAE.Leave += Event3;
					_sprITR2SchFAE.Enter += Event4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1 {
			get => _sprITR2SchFAE_Sheet1;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _sprITR2SchFAE_Sheet1 = value;
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD {
			get => _sprITR2SchFAD;

			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler Event = sprSchITR2FAD_ComboCloseUp;
				System.Windows.Forms.KeyEventHandler Event1 = sprITR2SchFAD_KeyDown;
				System.Windows.Forms.KeyEventHandler Event2 = sprITR2SchFAD_KeyUp;
				FarPoint.Win.Spread.AdvanceEventHandler Event3 = sprITR2SchFAD_Advance;
				System.Windows.Forms.MouseEventHandler Event4 = sprITR2SchFAD_MouseDown;
				System.EventHandler Event5 = sprSchITR2FAD_Enter;
				System.EventHandler Event6 = sprITR2SchFAD_Leave;
				if (_sprITR2SchFAD != null)
				{
					_sprITR2SchFAD.ComboCloseUp -= Event;
					_sprITR2SchFAD.KeyDown -= Event1;
					_sprITR2SchFAD.KeyUp -= Event2;
					_sprITR2SchFAD.Advance -= Event3;
					_sprITR2SchFAD.MouseDown -= Event4;
					_sprITR2SchFAD.Enter -= Event5;
					_sprITR2SchFAD.Leave -= Event6;
				}

				_sprITR2SchFAD = value;
				if (_sprITR2SchFAD != null)
				{
					_sprITR2SchFAD.ComboCloseUp += Event;
					_sprITR2SchFAD.KeyDown += Event1;
					_sprITR2SchFAD.KeyUp += Event2;
					_sprITR2SchFAD.Advance += Event3;
					_sprITR2SchFAD.MouseDown += Event4;
					_sprITR2SchFAD.Enter += Event5;
					_sprITR2SchFAD.Leave += Event6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1 {
			get => _sprITR2SchFAD_Sheet1;
			[System.Diagnostics.DebuggerNonUserCode, System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set => _sprITR2SchFAD_Sheet1 = value;
		}
	}
}
