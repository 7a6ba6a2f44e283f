namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		internal virtual FarPoint.Win.Spread.FpSpread sprGST
		{
			get
			{
				return _sprGST;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler __sprGST_Advance = sprGST_Advance;
				FarPoint.Win.Spread.ChangeEventHandler __sprGST_Change = sprGST_Change;
				System.Windows.Forms.MouseEventHandler __sprGST_MouseDown = sprGST_MouseDown;
				FarPoint.Win.Spread.FpSpread tempSprGST = _sprGST;
				if ((tempSprGST != null))
				{
					tempSprGST.Advance -= __sprGST_Advance;
					tempSprGST.Change -= __sprGST_Change;
					tempSprGST.MouseDown -= __sprGST_MouseDown;
				}
				_sprGST = value;
				tempSprGST = _sprGST;
				if ((tempSprGST != null))
				{
					tempSprGST.Advance += __sprGST_Advance;
					tempSprGST.Change += __sprGST_Change;
					tempSprGST.MouseDown += __sprGST_MouseDown;
				}
			}
		}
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
		internal virtual System.Windows.Forms.TextBox txtTotGST
		{
			get
			{
				return _txtTotGST;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotGST = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label23
		{
			get
			{
				return _Label23;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label23 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label130
		{
			get
			{
				return _Label130;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label130 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label139
		{
			get
			{
				return _Label139;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler __sprSubsidaryStatus_ComboCloseUp = sprSubsidaryStatus_ComboCloseUp;
				System.Windows.Forms.MouseEventHandler __sprSubsidaryStatus_MouseDown = sprSubsidaryStatus_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler __sprSubsidaryStatus_Advance = sprSubsidaryStatus_Advance;
				FarPoint.Win.Spread.FpSpread tempSprSubsidaryStatus = _sprSubsidaryStatus;
				if ((tempSprSubsidaryStatus != null))
				{
					tempSprSubsidaryStatus.ComboCloseUp -= __sprSubsidaryStatus_ComboCloseUp;
					tempSprSubsidaryStatus.MouseDown -= __sprSubsidaryStatus_MouseDown;
					tempSprSubsidaryStatus.Advance -= __sprSubsidaryStatus_Advance;
				}
				_sprSubsidaryStatus = value;
				tempSprSubsidaryStatus = _sprSubsidaryStatus;
				if ((tempSprSubsidaryStatus != null))
				{
					tempSprSubsidaryStatus.ComboCloseUp += __sprSubsidaryStatus_ComboCloseUp;
					tempSprSubsidaryStatus.MouseDown += __sprSubsidaryStatus_MouseDown;
					tempSprSubsidaryStatus.Advance += __sprSubsidaryStatus_Advance;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprSubsidaryStatus_Sheet1
		{
			get
			{
				return _sprSubsidaryStatus_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSubsidaryStatus_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboAgrOFAllPayMade
		{
			get
			{
				return _cboAgrOFAllPayMade;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboAgrOFAllPayMade = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboAgrOFAllAmtsRcvd
		{
			get
			{
				return _cboAgrOFAllAmtsRcvd;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboAgrOFAllAmtsRcvd = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboTotalSalesExcOneCr
		{
			get
			{
				return _cboTotalSalesExcOneCr;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboTotalSalesExcOneCr = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboIncDclrdUs
		{
			get
			{
				return _cboIncDclrdUs;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboIncDclrdUs = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label75
		{
			get
			{
				return _Label75;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label75 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label231
		{
			get
			{
				return _Label231;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label231 = value;
			}
		}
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
		internal virtual System.Windows.Forms.Label Label257
		{
			get
			{
				return _Label257;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label257 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtUD7
		{
			get
			{
				return _txtUD7;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtUD7 = value;
			}
		}
		internal virtual System.Windows.Forms.ComboBox cboBankFlag
		{
			get
			{
				return _cboBankFlag;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboBankFlag = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label394
		{
			get
			{
				return _Label394;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label394 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtFMV112A
		{
			get
			{
				return _txtFMV112A;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtFMV112A = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label399
		{
			get
			{
				return _Label399;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label399 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label355
		{
			get
			{
				return _Label355;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label355 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label357
		{
			get
			{
				return _Label357;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label357 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label380
		{
			get
			{
				return _Label380;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label380 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label389
		{
			get
			{
				return _Label389;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label389 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label413
		{
			get
			{
				return _Label413;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label413 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label414
		{
			get
			{
				return _Label414;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label414 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label445
		{
			get
			{
				return _Label445;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label445 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtBalance112A
		{
			get
			{
				return _txtBalance112A;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler __txtBalance112A_TextChanged = txtBalance112A_TextChanged;
				var tempTxtBalance112A = _txtBalance112A;
				if (tempTxtBalance112A != null)
					tempTxtBalance112A.TextChanged -= __txtBalance112A_TextChanged;
				_txtBalance112A = value;
				tempTxtBalance112A = _txtBalance112A;
				if (tempTxtBalance112A != null)
					tempTxtBalance112A.TextChanged += __txtBalance112A_TextChanged;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
		{
			get
			{
				return _txtCostAcqWithoutIndx112A;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCostAcqWithoutIndx112A = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtAcquisitionCost112A
		{
			get
			{
				return _txtAcquisitionCost112A;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAcquisitionCost112A = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A
		{
			get
			{
				return _txtLTCGBeforelowerB1B2112A;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtLTCGBeforelowerB1B2112A = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A
		{
			get
			{
				return _txtFairMktValueCapAst112A;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtFairMktValueCapAst112A = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer112A
		{
			get
			{
				return _txtExpExclCnctTransfer112A;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtExpExclCnctTransfer112A = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDeductions112A
		{
			get
			{
				return _txtDeductions112A;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtDeductions112A = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtSaleValue112A
		{
			get
			{
				return _txtSaleValue112A;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSaleValue112A = value;
			}
		}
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
		internal virtual System.Windows.Forms.Label Label419
		{
			get
			{
				return _Label419;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label419 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label446
		{
			get
			{
				return _Label446;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label446 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label447
		{
			get
			{
				return _Label447;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label447 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label448
		{
			get
			{
				return _Label448;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label448 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label449
		{
			get
			{
				return _Label449;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label449 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label450
		{
			get
			{
				return _Label450;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label450 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtBalance115AD
		{
			get
			{
				return _txtBalance115AD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler __txtBalance115AD_TextChanged = txtBalance115AD_TextChanged;
				var tempTxtBalance115AD = _txtBalance115AD;
				if (tempTxtBalance115AD != null)
					tempTxtBalance115AD.TextChanged -= __txtBalance115AD_TextChanged;
				_txtBalance115AD = value;
				tempTxtBalance115AD = _txtBalance115AD;
				if (tempTxtBalance115AD != null)
					tempTxtBalance115AD.TextChanged += __txtBalance115AD_TextChanged;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD
		{
			get
			{
				return _txtCostAcqWithoutIndx115AD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCostAcqWithoutIndx115AD = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtAcquisitionCost115AD
		{
			get
			{
				return _txtAcquisitionCost115AD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAcquisitionCost115AD = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2115AD
		{
			get
			{
				return _txtLTCGBeforelowerB1B2115AD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtLTCGBeforelowerB1B2115AD = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst115AD
		{
			get
			{
				return _txtFairMktValueCapAst115AD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtFairMktValueCapAst115AD = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtFMV115AD
		{
			get
			{
				return _txtFMV115AD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtFMV115AD = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer115AD
		{
			get
			{
				return _txtExpExclCnctTransfer115AD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtExpExclCnctTransfer115AD = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDeductions115AD
		{
			get
			{
				return _txtDeductions115AD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtDeductions115AD = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtSaleValue115AD
		{
			get
			{
				return _txtSaleValue115AD;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSaleValue115AD = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chkAccountAuditFlag
		{
			get
			{
				return _chkAccountAuditFlag;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_chkAccountAuditFlag = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtReprAadhar
		{
			get
			{
				return _txtReprAadhar;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtReprAadhar = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label501
		{
			get
			{
				return _Label501;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label501 = value;
			}
		}
		internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
		{
			get
			{
				return _sprOSPTI;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler __sprOSPTI_Change = sprOSPTI_Change;
				FarPoint.Win.Spread.FpSpread tempSprOSPTI = _sprOSPTI;
				if ((tempSprOSPTI != null))
				{
					tempSprOSPTI.Change -= __sprOSPTI_Change;
				}
				_sprOSPTI = value;
				tempSprOSPTI = _sprOSPTI;
				if ((tempSprOSPTI != null))
				{
					tempSprOSPTI.Change += __sprOSPTI_Change;
				}
			}
		}
		internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
		{
			get
			{
				return _sprOSPTI_Sheet1;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOSPTI_Sheet1 = value;
			}
		}
		internal virtual System.Windows.Forms.CheckBox chkOI
		{
			get
			{
				return _chkOI;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler __chkOI_CheckedChanged = chkOI_CheckedChanged;
				var tempChkOI = _chkOI;
				if (tempChkOI != null)
					tempChkOI.CheckedChanged -= __chkOI_CheckedChanged;
				_chkOI = value;
				tempChkOI = _chkOI;
				if (tempChkOI != null)
					tempChkOI.CheckedChanged += __chkOI_CheckedChanged;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDividend22e
		{
			get
			{
				return _txtDividend22e;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler __txtDividendOthThan22e_TextChanged = txtDividendOthThan22e_TextChanged;
				var tempTxtDividend22e = _txtDividend22e;
				if (tempTxtDividend22e != null)
					tempTxtDividend22e.TextChanged -= __txtDividendOthThan22e_TextChanged;
				_txtDividend22e = value;
				tempTxtDividend22e = _txtDividend22e;
				if (tempTxtDividend22e != null)
					tempTxtDividend22e.TextChanged += __txtDividendOthThan22e_TextChanged;
			}
		}
		internal virtual System.Windows.Forms.Label Label67
		{
			get
			{
				return _Label67;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label67 = value;
			}
		}
		internal virtual System.Windows.Forms.TextBox txtDividendOthThan22e
		{
			get
			{
				return _txtDividendOthThan22e;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler __txtDividendOthThan22e_TextChanged = txtDividendOthThan22e_TextChanged;
				var tempTxtDividendOthThan22e = _txtDividendOthThan22e;
				if (tempTxtDividendOthThan22e != null)
					tempTxtDividendOthThan22e.TextChanged -= __txtDividendOthThan22e_TextChanged;
				_txtDividendOthThan22e = value;
				tempTxtDividendOthThan22e = _txtDividendOthThan22e;
				if (tempTxtDividendOthThan22e != null)
					tempTxtDividendOthThan22e.TextChanged += __txtDividendOthThan22e_TextChanged;
			}
		}
		internal virtual System.Windows.Forms.Label Label128
		{
			get
			{
				return _Label128;
			}

			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label128 = value;
			}
		}
        internal virtual System.Windows.Forms.Label Label160
        {
            get
            {
                return _Label160;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label160 = value;
            }
        }


    }
}
