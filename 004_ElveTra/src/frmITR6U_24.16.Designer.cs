using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		internal virtual TextBox txtBSTotal
		{
			get
			{
				return _txtBSTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtBSTotal = value;
			}
		}

		internal virtual Button btnClose
		{
			get
			{
				return _btnClose;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = btnClose_Click;
				Button btnClose1 = _btnClose;
				if ((object)btnClose1 != null)
				{
					btnClose1.Click -= eventHandler;
				}
				_btnClose = value;
				btnClose1 = _btnClose;
				if ((object)btnClose1 != null)
				{
					btnClose1.Click += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprIASDetails
		{
			get
			{
				return _sprIASDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprIASDetails_Change;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprIASDetails_Advance;
				MouseEventHandler mouseEventHandler = sprIASDetails_MouseDown;
				FarPoint.Win.Spread.FpSpread _sprIASDetails1 = _sprIASDetails;
				if ((object)_sprIASDetails1 != null)
				{
					_sprIASDetails1.Change -= changeEventHandler;
					_sprIASDetails1.Advance -= advanceEventHandler;
					((Control)_sprIASDetails1).MouseDown -= mouseEventHandler;
				}
				_sprIASDetails = value;
				_sprIASDetails1 = _sprIASDetails;
				if ((object)_sprIASDetails1 != null)
				{
					_sprIASDetails1.Change += changeEventHandler;
					_sprIASDetails1.Advance += advanceEventHandler;
					((Control)_sprIASDetails1).MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprIASDetails_Sheet1
		{
			get
			{
				return _sprIASDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprIASDetails_Sheet1 = value;
			}
		}

		internal virtual Label lblHD
		{
			get
			{
				return _lblHD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblHD = value;
			}
		}

		internal virtual TabPage TabPage33
		{
			get
			{
				return _TabPage33;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage33 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
		{
			get
			{
				return _sprCG112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler mouseEventHandler = sprCG112A_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprCG112A_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprCG112A_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprCG112A_EditChange;
				FarPoint.Win.Spread.FpSpread _sprCG112A1 = _sprCG112A;
				if ((object)_sprCG112A1 != null)
				{
					((Control)_sprCG112A1).MouseDown -= mouseEventHandler;
					_sprCG112A1.Advance -= advanceEventHandler;
					_sprCG112A1.Change -= changeEventHandler;
					_sprCG112A1.EditChange -= editorNotifyEventHandler;
				}
				_sprCG112A = value;
				_sprCG112A1 = _sprCG112A;
				if ((object)_sprCG112A1 != null)
				{
					((Control)_sprCG112A1).MouseDown += mouseEventHandler;
					_sprCG112A1.Advance += advanceEventHandler;
					_sprCG112A1.Change += changeEventHandler;
					_sprCG112A1.EditChange += editorNotifyEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
		{
			get
			{
				return _sprCG112A_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCG112A_Sheet1 = value;
			}
		}

		internal virtual TabPage TabPage34
		{
			get
			{
				return _TabPage34;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage34 = value;
			}
		}

		internal virtual Label Label455
		{
			get
			{
				return _Label455;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label455 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
		{
			get
			{
				return _sprCG115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler mouseEventHandler = sprCG115AD_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprCG115AD_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprCG115AD_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprCG115AD_EditChange;
				FarPoint.Win.Spread.FpSpread _sprCG115AD1 = _sprCG115AD;
				if ((object)_sprCG115AD1 != null)
				{
					((Control)_sprCG115AD1).MouseDown -= mouseEventHandler;
					_sprCG115AD1.Advance -= advanceEventHandler;
					_sprCG115AD1.Change -= changeEventHandler;
					_sprCG115AD1.EditChange -= editorNotifyEventHandler;
				}
				_sprCG115AD = value;
				_sprCG115AD1 = _sprCG115AD;
				if ((object)_sprCG115AD1 != null)
				{
					((Control)_sprCG115AD1).MouseDown += mouseEventHandler;
					_sprCG115AD1.Advance += advanceEventHandler;
					_sprCG115AD1.Change += changeEventHandler;
					_sprCG115AD1.EditChange += editorNotifyEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
		{
			get
			{
				return _sprCG115AD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprCG115AD_Sheet1 = value;
			}
		}

		internal virtual Label Label466
		{
			get
			{
				return _Label466;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label466 = value;
			}
		}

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

		internal virtual Label Label350
		{
			get
			{
				return _Label350;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label350 = value;
			}
		}

		internal virtual MaskedTextBox mskDateofBusCommencement
		{
			get
			{
				return _mskDateofBusCommencement;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDateofBusCommencement = value;
			}
		}

		internal virtual Button btnSH
		{
			get
			{
				return _btnSH;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = btnSH_Click;
				Button btnSH1 = _btnSH;
				if ((object)btnSH1 != null)
				{
					btnSH1.Click -= eventHandler;
				}
				_btnSH = value;
				btnSH1 = _btnSH;
				if ((object)btnSH1 != null)
				{
					btnSH1.Click += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprGST
		{
			get
			{
				return _sprGST;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprGST_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprGST_Change;
				MouseEventHandler mouseEventHandler = sprGST_MouseDown;
				FarPoint.Win.Spread.FpSpread _sprGST1 = _sprGST;
				if ((object)_sprGST1 != null)
				{
					_sprGST1.Advance -= advanceEventHandler;
					_sprGST1.Change -= changeEventHandler;
					((Control)_sprGST1).MouseDown -= mouseEventHandler;
				}
				_sprGST = value;
				_sprGST1 = _sprGST;
				if ((object)_sprGST1 != null)
				{
					_sprGST1.Advance += advanceEventHandler;
					_sprGST1.Change += changeEventHandler;
					((Control)_sprGST1).MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
		{
			get
			{
				return _sprGST_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprGST_Sheet1 = value;
			}
		}

		internal virtual TextBox txtTotGST
		{
			get
			{
				return _txtTotGST;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotGST = value;
			}
		}

		internal virtual Label Label23
		{
			get
			{
				return _Label23;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label23 = value;
			}
		}

		internal virtual Label Label130
		{
			get
			{
				return _Label130;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label130 = value;
			}
		}

		internal virtual Label Label139
		{
			get
			{
				return _Label139;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label139 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSubsidaryStatus
		{
			get
			{
				return _sprSubsidaryStatus;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSubsidaryStatus_ComboCloseUp;
				MouseEventHandler mouseEventHandler = sprSubsidaryStatus_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSubsidaryStatus_Advance;
				FarPoint.Win.Spread.FpSpread _sprSubsidaryStatus1 = _sprSubsidaryStatus;
				if ((object)_sprSubsidaryStatus1 != null)
				{
					_sprSubsidaryStatus1.ComboCloseUp -= editorNotifyEventHandler;
					((Control)_sprSubsidaryStatus1).MouseDown -= mouseEventHandler;
					_sprSubsidaryStatus1.Advance -= advanceEventHandler;
				}
				_sprSubsidaryStatus = value;
				_sprSubsidaryStatus1 = _sprSubsidaryStatus;
				if ((object)_sprSubsidaryStatus1 != null)
				{
					_sprSubsidaryStatus1.ComboCloseUp += editorNotifyEventHandler;
					((Control)_sprSubsidaryStatus1).MouseDown += mouseEventHandler;
					_sprSubsidaryStatus1.Advance += advanceEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSubsidaryStatus_Sheet1
		{
			get
			{
				return _sprSubsidaryStatus_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSubsidaryStatus_Sheet1 = value;
			}
		}

		internal virtual ComboBox cboAgrOFAllPayMade
		{
			get
			{
				return _cboAgrOFAllPayMade;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboAgrOFAllPayMade = value;
			}
		}

		internal virtual ComboBox cboAgrOFAllAmtsRcvd
		{
			get
			{
				return _cboAgrOFAllAmtsRcvd;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboAgrOFAllAmtsRcvd = value;
			}
		}

		internal virtual ComboBox cboTotalSalesExcOneCr
		{
			get
			{
				return _cboTotalSalesExcOneCr;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboTotalSalesExcOneCr = value;
			}
		}

		internal virtual ComboBox cboIncDclrdUs
		{
			get
			{
				return _cboIncDclrdUs;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIncDclrdUs = value;
			}
		}

		internal virtual Label Label75
		{
			get
			{
				return _Label75;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label75 = value;
			}
		}

		internal virtual Label Label231
		{
			get
			{
				return _Label231;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label231 = value;
			}
		}

		internal virtual Label Label253
		{
			get
			{
				return _Label253;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label253 = value;
			}
		}

		internal virtual Label Label257
		{
			get
			{
				return _Label257;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label257 = value;
			}
		}

		internal virtual TextBox txtUD7
		{
			get
			{
				return _txtUD7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUD7 = value;
			}
		}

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

		internal virtual Label Label394
		{
			get
			{
				return _Label394;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label394 = value;
			}
		}

		internal virtual TextBox txtFMV112A
		{
			get
			{
				return _txtFMV112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFMV112A = value;
			}
		}

		internal virtual Label Label399
		{
			get
			{
				return _Label399;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label399 = value;
			}
		}

		internal virtual Label Label355
		{
			get
			{
				return _Label355;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label355 = value;
			}
		}

		internal virtual Label Label357
		{
			get
			{
				return _Label357;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label357 = value;
			}
		}

		internal virtual Label Label380
		{
			get
			{
				return _Label380;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label380 = value;
			}
		}

		internal virtual Label Label389
		{
			get
			{
				return _Label389;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label389 = value;
			}
		}

		internal virtual Label Label413
		{
			get
			{
				return _Label413;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label413 = value;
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

		internal virtual Label Label445
		{
			get
			{
				return _Label445;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label445 = value;
			}
		}

		internal virtual TextBox txtBalance112A
		{
			get
			{
				return _txtBalance112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler eventHandler = txtBalance112A_TextChanged;
				TextBox _txtBalance112A1 = _txtBalance112A;
				if ((object)_txtBalance112A1 != null)
				{
					_txtBalance112A1.TextChanged -= eventHandler;
				}
				_txtBalance112A = value;
				_txtBalance112A1 = _txtBalance112A;
				if ((object)_txtBalance112A1 != null)
				{
					_txtBalance112A1.TextChanged += eventHandler;
				}
			}
		}

		internal virtual TextBox txtCostAcqWithoutIndx112A
		{
			get
			{
				return _txtCostAcqWithoutIndx112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCostAcqWithoutIndx112A = value;
			}
		}

		internal virtual TextBox txtAcquisitionCost112A
		{
			get
			{
				return _txtAcquisitionCost112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAcquisitionCost112A = value;
			}
		}

		internal virtual TextBox txtLTCGBeforelowerB1B2112A
		{
			get
			{
				return _txtLTCGBeforelowerB1B2112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtLTCGBeforelowerB1B2112A = value;
			}
		}

		internal virtual TextBox txtFairMktValueCapAst112A
		{
			get
			{
				return _txtFairMktValueCapAst112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtFairMktValueCapAst112A = value;
			}
		}

		internal virtual TextBox txtExpExclCnctTransfer112A
		{
			get
			{
				return _txtExpExclCnctTransfer112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtExpExclCnctTransfer112A = value;
			}
		}

		internal virtual TextBox txtDeductions112A
		{
			get
			{
				return _txtDeductions112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDeductions112A = value;
			}
		}

		internal virtual TextBox txtSaleValue112A
		{
			get
			{
				return _txtSaleValue112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSaleValue112A = value;
			}
		}

		internal virtual Label Label415
		{
			get
			{
				return _Label415;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label415 = value;
			}
		}

		internal virtual Label Label416
		{
			get
			{
				return _Label416;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label416 = value;
			}
		}

		internal virtual Label Label417
		{
			get
			{
				return _Label417;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label417 = value;
			}
		}

		internal virtual Label Label419
		{
			get
			{
				return _Label419;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label419 = value;
			}
		}

		internal virtual Label Label446
		{
			get
			{
				return _Label446;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label446 = value;
			}
		}

		internal virtual Label Label447
		{
			get
			{
				return _Label447;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label447 = value;
			}
		}

		internal virtual Label Label448
		{
			get
			{
				return _Label448;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label448 = value;
			}
		}

		internal virtual Label Label449
		{
			get
			{
				return _Label449;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label449 = value;
			}
		}
	}
}
