using System;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		private FarPoint.Win.Spread.FpSpread _sprSchITR2FA4;
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA4
		{
			get
			{
				return _sprSchITR2FA4;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchITR2FA4_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FA4_ComboCloseUp);
				EventHandler EventHandler1 = new EventHandler(this.sprSchITR2FA4_Leave);
				EventHandler EventHandler2 = new EventHandler(this.sprSchITR2FA4_Enter);
				System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprSchITR2FA4_MouseDown);
				if (_sprSchITR2FA4 != null)
				{
					_sprSchITR2FA4.Advance -= AdvanceEventHandler1;
					_sprSchITR2FA4.ComboCloseUp -= EditorNotifyEventHandler1;
					_sprSchITR2FA4.Leave -= EventHandler1;
					_sprSchITR2FA4.Enter -= EventHandler2;
					_sprSchITR2FA4.MouseDown -= MouseEventHandler1;
				}
				_sprSchITR2FA4 = value;
				if (_sprSchITR2FA4 != null)
				{
					_sprSchITR2FA4.Advance += AdvanceEventHandler1;
					_sprSchITR2FA4.ComboCloseUp += EditorNotifyEventHandler1;
					_sprSchITR2FA4.Leave += EventHandler1;
					_sprSchITR2FA4.Enter += EventHandler2;
					_sprSchITR2FA4.MouseDown += MouseEventHandler1;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprSchITR2FA4_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
		{
			get
			{
				return _sprSchITR2FA4_Sheet1;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FA4_Sheet1 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprSchITR2FA3;
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA3
		{
			get
			{
				return _sprSchITR2FA3;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchITR2FA3_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FA3_ComboCloseUp);
				EventHandler EventHandler1 = new EventHandler(this.sprSchITR2FA3_Leave);
				EventHandler EventHandler2 = new EventHandler(this.sprSchITR2FA3_Enter);
				System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprSchITR2FA3_MouseDown);
				if (_sprSchITR2FA3 != null)
				{
					_sprSchITR2FA3.Advance -= AdvanceEventHandler1;
					_sprSchITR2FA3.ComboCloseUp -= EditorNotifyEventHandler1;
					_sprSchITR2FA3.Leave -= EventHandler1;
					_sprSchITR2FA3.Enter -= EventHandler2;
					_sprSchITR2FA3.MouseDown -= MouseEventHandler1;
				}
				_sprSchITR2FA3 = value;
				if (_sprSchITR2FA3 != null)
				{
					_sprSchITR2FA3.Advance += AdvanceEventHandler1;
					_sprSchITR2FA3.ComboCloseUp += EditorNotifyEventHandler1;
					_sprSchITR2FA3.Leave += EventHandler1;
					_sprSchITR2FA3.Enter += EventHandler2;
					_sprSchITR2FA3.MouseDown += MouseEventHandler1;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprSchITR2FA3_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
		{
			get
			{
				return _sprSchITR2FA3_Sheet1;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FA3_Sheet1 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprSchITR2FA2;
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FA2
		{
			get
			{
				return _sprSchITR2FA2;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchITR2FA2_Advance);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprSchITR2FA2_ComboCloseUp);
				EventHandler EventHandler1 = new EventHandler(this.sprSchITR2FA2_Leave);
				EventHandler EventHandler2 = new EventHandler(this.sprSchITR2FA2_Enter);
				System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprSchITR2FA2_MouseDown);
				if (_sprSchITR2FA2 != null)
				{
					_sprSchITR2FA2.Advance -= AdvanceEventHandler1;
					_sprSchITR2FA2.ComboCloseUp -= EditorNotifyEventHandler1;
					_sprSchITR2FA2.Leave -= EventHandler1;
					_sprSchITR2FA2.Enter -= EventHandler2;
					_sprSchITR2FA2.MouseDown -= MouseEventHandler1;
				}
				_sprSchITR2FA2 = value;
				if (_sprSchITR2FA2 != null)
				{
					_sprSchITR2FA2.Advance += AdvanceEventHandler1;
					_sprSchITR2FA2.ComboCloseUp += EditorNotifyEventHandler1;
					_sprSchITR2FA2.Leave += EventHandler1;
					_sprSchITR2FA2.Enter += EventHandler2;
					_sprSchITR2FA2.MouseDown += MouseEventHandler1;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprSchITR2FA2_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
		{
			get
			{
				return _sprSchITR2FA2_Sheet1;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FA2_Sheet1 = value;
			}
		}
		private System.Windows.Forms.Label _Label415;
		
		internal virtual System.Windows.Forms.Label Label415
		{
			get
			{
				return _Label415;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label417 = value;
			}
		}
		private System.Windows.Forms.ComboBox _cboBusinessTrustFlag;
		
		internal virtual System.Windows.Forms.ComboBox cboBusinessTrustFlag
		{
			get
			{
				return _cboBusinessTrustFlag;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboBusinessTrustFlag = value;
			}
		}
		private System.Windows.Forms.Label _Label418;
		
		internal virtual System.Windows.Forms.Label Label418
		{
			get
			{
				return _Label418;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label418 = value;
			}
		}
		private System.Windows.Forms.ComboBox _cboNRIPE;
		
		internal virtual System.Windows.Forms.ComboBox cboNRIPE
		{
			get
			{
				return _cboNRIPE;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboNRIPE = value;
			}
		}
		private System.Windows.Forms.ComboBox _cboForeignExchangeFlag;
		
		internal virtual System.Windows.Forms.ComboBox cboForeignExchangeFlag
		{
			get
			{
				return _cboForeignExchangeFlag;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboForeignExchangeFlag = value;
			}
		}
		private System.Windows.Forms.ComboBox _cboAsseseeRepFlg;
		
		internal virtual System.Windows.Forms.ComboBox cboAsseseeRepFlg
		{
			get
			{
				return _cboAsseseeRepFlg;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler EventHandler1 = new EventHandler(this.cboAsseseeRepFlg_SelectedIndexChanged);
				if (_cboAsseseeRepFlg != null)
				{
					_cboAsseseeRepFlg.SelectedIndexChanged -= EventHandler1;
				}
				_cboAsseseeRepFlg = value;
				if (_cboAsseseeRepFlg != null)
				{
					_cboAsseseeRepFlg.SelectedIndexChanged += EventHandler1;
				}
			}
		}
		private System.Windows.Forms.ComboBox _cboStartUpDPIITFlag;
		
		internal virtual System.Windows.Forms.ComboBox cboStartUpDPIITFlag
		{
			get
			{
				return _cboStartUpDPIITFlag;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboStartUpDPIITFlag = value;
			}
		}
		private System.Windows.Forms.Label _Label420;
		
		internal virtual System.Windows.Forms.Label Label420
		{
			get
			{
				return _Label420;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label420 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtRecgnNumAllottedByDPIIT;
		
		internal virtual System.Windows.Forms.TextBox txtRecgnNumAllottedByDPIIT
		{
			get
			{
				return _txtRecgnNumAllottedByDPIIT;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtRecgnNumAllottedByDPIIT = value;
			}
		}
		private System.Windows.Forms.Label _Label29;
		
		internal virtual System.Windows.Forms.Label Label29
		{
			get
			{
				return _Label29;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label29 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtCertificationNumber;
		
		internal virtual System.Windows.Forms.TextBox txtCertificationNumber
		{
			get
			{
				return _txtCertificationNumber;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCertificationNumber = value;
			}
		}
		private System.Windows.Forms.Label _Label421;
		
		internal virtual System.Windows.Forms.Label Label421
		{
			get
			{
				return _Label421;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label421 = value;
			}
		}
		private System.Windows.Forms.ComboBox _cboInterMinisterialCertFlag;
		
		internal virtual System.Windows.Forms.ComboBox cboInterMinisterialCertFlag
		{
			get
			{
				return _cboInterMinisterialCertFlag;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboInterMinisterialCertFlag = value;
			}
		}
		private System.Windows.Forms.Label _Label28;
		
		internal virtual System.Windows.Forms.Label Label28
		{
			get
			{
				return _Label28;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label28 = value;
			}
		}
		private System.Windows.Forms.ComboBox _cboRepCapacity;
		
		internal virtual System.Windows.Forms.ComboBox cboRepCapacity
		{
			get
			{
				return _cboRepCapacity;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboRepCapacity = value;
			}
		}
		private System.Windows.Forms.Label _Label253;
		
		internal virtual System.Windows.Forms.Label Label253
		{
			get
			{
				return _Label253;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label253 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprGST;
		
		internal virtual FarPoint.Win.Spread.FpSpread sprGST
		{
			get
			{
				return _sprGST;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprGST_MouseDown);
				if (_sprGST != null)
				{
					_sprGST.MouseDown -= MouseEventHandler1;
				}
				_sprGST = value;
				if (_sprGST != null)
				{
					_sprGST.MouseDown += MouseEventHandler1;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprGST_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
		{
			get
			{
				return _sprGST_Sheet1;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprGST_Sheet1 = value;
			}
		}
		private System.Windows.Forms.Label _Label422;
		
		internal virtual System.Windows.Forms.Label Label422
		{
			get
			{
				return _Label422;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label422 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtCapitalBalance;
		
		internal virtual System.Windows.Forms.TextBox txtCapitalBalance
		{
			get
			{
				return _txtCapitalBalance;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCapitalBalance = value;
			}
		}
		private System.Windows.Forms.TextBox _txtTotalAmtOfShare;
		
		internal virtual System.Windows.Forms.TextBox txtTotalAmtOfShare
		{
			get
			{
				return _txtTotalAmtOfShare;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalAmtOfShare = value;
			}
		}
		private System.Windows.Forms.Label _Label423;
		
		internal virtual System.Windows.Forms.Label Label423
		{
			get
			{
				return _Label423;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label423 = value;
			}
		}
		private System.Windows.Forms.Label _Label424;
		
		internal virtual System.Windows.Forms.Label Label424
		{
			get
			{
				return _Label424;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label424 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtNumberOfFirms;
		
		internal virtual System.Windows.Forms.TextBox txtNumberOfFirms
		{
			get
			{
				return _txtNumberOfFirms;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtNumberOfFirms = value;
			}
		}
		private System.Windows.Forms.Label _Label425;
		
		internal virtual System.Windows.Forms.Label Label425
		{
			get
			{
				return _Label425;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label425 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;
		
		internal virtual FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail
		{
			get
			{
				return _sprSchIFPartenerDetail;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprSchIFPartenerDetail_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprSchIFPartenerDetail_Change);
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprSchIFPartenerDetail_Advance);
				if (_sprSchIFPartenerDetail != null)
				{
					_sprSchIFPartenerDetail.MouseDown -= MouseEventHandler1;
					_sprSchIFPartenerDetail.Change -= ChangeEventHandler1;
					_sprSchIFPartenerDetail.Advance -= AdvanceEventHandler1;
				}
				_sprSchIFPartenerDetail = value;
				if (_sprSchIFPartenerDetail != null)
				{
					_sprSchIFPartenerDetail.MouseDown += MouseEventHandler1;
					_sprSchIFPartenerDetail.Change += ChangeEventHandler1;
					_sprSchIFPartenerDetail.Advance += AdvanceEventHandler1;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1
		{
			get
			{
				return _sprSchIFPartenerDetail_Sheet1;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchIFPartenerDetail_Sheet1 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprLTCG;
		
		internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
		{
			get
			{
				return _sprLTCG;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprLTCG_Change);
				FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = new FarPoint.Win.Spread.EditorNotifyEventHandler(this.sprLTCG_ButtonClicked);
				if (_sprLTCG != null)
				{
					_sprLTCG.Change -= ChangeEventHandler1;
					_sprLTCG.ButtonClicked -= EditorNotifyEventHandler1;
				}
				_sprLTCG = value;
				if (_sprLTCG != null)
				{
					_sprLTCG.Change += ChangeEventHandler1;
					_sprLTCG.ButtonClicked += EditorNotifyEventHandler1;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprLTCG_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
		{
			get
			{
				return _sprLTCG_Sheet1;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCG_Sheet1 = value;
			}
		}
		private System.Windows.Forms.ToolTip _ToolTip2;
		
		internal virtual System.Windows.Forms.ToolTip ToolTip2
		{
			get
			{
				return _ToolTip2;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_ToolTip2 = value;
			}
		}
		private System.Windows.Forms.GroupBox _grbITRDetails;
		
		internal virtual System.Windows.Forms.GroupBox grbITRDetails
		{
			get
			{
				return _grbITRDetails;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grbITRDetails = value;
			}
		}
		private System.Windows.Forms.Button _btnITRDetails;
		
		internal virtual System.Windows.Forms.Button btnITRDetails
		{
			get
			{
				return _btnITRDetails;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler EventHandler1 = new EventHandler(this.btnITRDetails_Click);
				if (_btnITRDetails != null)
				{
					_btnITRDetails.Click -= EventHandler1;
				}
				_btnITRDetails = value;
				if (_btnITRDetails != null)
				{
					_btnITRDetails.Click += EventHandler1;
				}
			}
		}
		private System.Windows.Forms.TextBox _txtITRDetails;
		
		internal virtual System.Windows.Forms.TextBox txtITRDetails
		{
			get
			{
				return _txtITRDetails;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtITRDetails = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprITRDetails;
		
		internal virtual FarPoint.Win.Spread.FpSpread sprITRDetails
		{
			get
			{
				return _sprITRDetails;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprITRDetails_Advance);
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprITRDetails_Change);
				System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprITRDetails_MouseDown);
				if (_sprITRDetails != null)
				{
					_sprITRDetails.Advance -= AdvanceEventHandler1;
					_sprITRDetails.Change -= ChangeEventHandler1;
					_sprITRDetails.MouseDown -= MouseEventHandler1;
				}
				_sprITRDetails = value;
				if (_sprITRDetails != null)
				{
					_sprITRDetails.Advance += AdvanceEventHandler1;
					_sprITRDetails.Change += ChangeEventHandler1;
					_sprITRDetails.MouseDown += MouseEventHandler1;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
		{
			get
			{
				return _sprITRDetails_Sheet1;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITRDetails_Sheet1 = value;
			}
		}
		private System.Windows.Forms.Label _Label429;
		
		internal virtual System.Windows.Forms.Label Label429
		{
			get
			{
				return _Label429;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label429 = value;
			}
		}
		private System.Windows.Forms.Label _Label428;
		
		internal virtual System.Windows.Forms.Label Label428
		{
			get
			{
				return _Label428;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label428 = value;
			}
		}
		private System.Windows.Forms.MaskedTextBox _mskDateofBusCommencement;
		
		internal virtual System.Windows.Forms.MaskedTextBox mskDateofBusCommencement
		{
			get
			{
				return _mskDateofBusCommencement;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskDateofBusCommencement = value;
			}
		}
		private System.Windows.Forms.Label _Label431;
		
		internal virtual System.Windows.Forms.Label Label431
		{
			get
			{
				return _Label431;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label431 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;
		
		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
		{
			get
			{
				return _sprCGDeduction54EC;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(this.sprCGDeduction54EC_Change);
				System.Windows.Forms.MouseEventHandler MouseEventHandler1 = new System.Windows.Forms.MouseEventHandler(this.sprCGDeduction54EC_MouseDown);
				FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprCGDeduction54EC_Advance);
				if (_sprCGDeduction54EC != null)
				{
					_sprCGDeduction54EC.Change -= ChangeEventHandler1;
					_sprCGDeduction54EC.MouseDown -= MouseEventHandler1;
					_sprCGDeduction54EC.Advance -= AdvanceEventHandler1;
				}
				_sprCGDeduction54EC = value;
				if (_sprCGDeduction54EC != null)
				{
					_sprCGDeduction54EC.Change += ChangeEventHandler1;
					_sprCGDeduction54EC.MouseDown += MouseEventHandler1;
					_sprCGDeduction54EC.Advance += AdvanceEventHandler1;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprCGDeduction54EC_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1
		{
			get
			{
				return _sprCGDeduction54EC_Sheet1;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprCGDeduction54EC_Sheet1 = value;
			}
		}
		private System.Windows.Forms.Label _Label430;
		
		internal virtual System.Windows.Forms.Label Label430
		{
			get
			{
				return _Label430;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label430 = value;
			}
		}
		private System.Windows.Forms.TextBox _txtTotalDeduction54EC;
		
		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
		{
			get
			{
				return _txtTotalDeduction54EC;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler EventHandler1 = new EventHandler(this.txtTotalDeduction54B_TextChanged);
				if (_txtTotalDeduction54EC != null)
				{
					_txtTotalDeduction54EC.TextChanged -= EventHandler1;
				}
				_txtTotalDeduction54EC = value;
				if (_txtTotalDeduction54EC != null)
				{
					_txtTotalDeduction54EC.TextChanged += EventHandler1;
				}
			}
		}
		private System.Windows.Forms.Label _Label387;
		
		internal virtual System.Windows.Forms.Label Label387
		{
			get
			{
				return _Label387;
			}
			
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label387 = value;
			}
		}
	}
	
}
