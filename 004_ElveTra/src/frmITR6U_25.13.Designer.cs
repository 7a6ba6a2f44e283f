namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtBSTotal
        {
            get
            {
                return _txtBSTotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtBSTotal = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnClose
        {
            get
            {
                return _btnClose;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_default = new System.EventHandler(btnClose_Click);
                if (_btnClose != null)
                {
                    _btnClose.Click -= value_default;
                }

                _btnClose = value;
                if (_btnClose != null)
                {
                    _btnClose.Click += value_default;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprIASDetails
        {
            get
            {
                return _sprIASDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_default = new FarPoint.Win.Spread.ChangeEventHandler(sprIASDetails_Change);
                FarPoint.Win.Spread.AdvanceEventHandler value_default1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprIASDetails_Advance);
                System.Windows.Forms.MouseEventHandler value_default2 = new System.Windows.Forms.MouseEventHandler(sprIASDetails_MouseDown);
                if (_sprIASDetails != null)
                {
                    _sprIASDetails.Change -= value_default;
                    _sprIASDetails.Advance -= value_default1;
                    _sprIASDetails.MouseDown -= value_default2;
                }

                _sprIASDetails = value;
                if (_sprIASDetails != null)
                {
                    _sprIASDetails.Change += value_default;
                    _sprIASDetails.Advance += value_default1;
                    _sprIASDetails.MouseDown += value_default2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprIASDetails_Sheet1
        {
            get
            {
                return _sprIASDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprIASDetails_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblHD
        {
            get
            {
                return _lblHD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblHD = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage33
        {
            get
            {
                return _TabPage33;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler value_default = new System.Windows.Forms.MouseEventHandler(sprCG112A_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value_default1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprCG112A_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_default2 = new FarPoint.Win.Spread.ChangeEventHandler(sprCG112A_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_EditChange);
                if (_sprCG112A != null)
                {
                    _sprCG112A.MouseDown -= value_default;
                    _sprCG112A.Advance -= value_default1;
                    _sprCG112A.Change -= value_default2;
                    _sprCG112A.EditChange -= value_default3;
                }

                _sprCG112A = value;
                if (_sprCG112A != null)
                {
                    _sprCG112A.MouseDown += value_default;
                    _sprCG112A.Advance += value_default1;
                    _sprCG112A.Change += value_default2;
                    _sprCG112A.EditChange += value_default3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage34
        {
            get
            {
                return _TabPage34;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage34 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label455
        {
            get
            {
                return _Label455;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler value_default = new System.Windows.Forms.MouseEventHandler(sprCG115AD_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value_default1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprCG115AD_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_default2 = new FarPoint.Win.Spread.ChangeEventHandler(sprCG115AD_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default3 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG115AD_EditChange);
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.MouseDown -= value_default;
                    _sprCG115AD.Advance -= value_default1;
                    _sprCG115AD.Change -= value_default2;
                    _sprCG115AD.EditChange -= value_default3;
                }

                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.MouseDown += value_default;
                    _sprCG115AD.Advance += value_default1;
                    _sprCG115AD.Change += value_default2;
                    _sprCG115AD.EditChange += value_default3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label466
        {
            get
            {
                return _Label466;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label466 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboCapacity
        {
            get
            {
                return _cboCapacity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboCapacity = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label350
        {
            get
            {
                return _Label350;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label350 = value;
            }
        }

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

        internal virtual System.Windows.Forms.Button btnSH
        {
            get
            {
                return _btnSH;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_default = new System.EventHandler(btnSH_Click);
                if (_btnSH != null)
                {
                    _btnSH.Click -= value_default;
                }

                _btnSH = value;
                if (_btnSH != null)
                {
                    _btnSH.Click += value_default;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprGST
        {
            get
            {
                return _sprGST;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_default = new FarPoint.Win.Spread.AdvanceEventHandler(sprGST_Advance);
                FarPoint.Win.Spread.ChangeEventHandler value_default1 = new FarPoint.Win.Spread.ChangeEventHandler(sprGST_Change);
                System.Windows.Forms.MouseEventHandler value_default2 = new System.Windows.Forms.MouseEventHandler(sprGST_MouseDown);
                if (_sprGST != null)
                {
                    _sprGST.Advance -= value_default;
                    _sprGST.Change -= value_default1;
                    _sprGST.MouseDown -= value_default2;
                }

                _sprGST = value;
                if (_sprGST != null)
                {
                    _sprGST.Advance += value_default;
                    _sprGST.Change += value_default1;
                    _sprGST.MouseDown += value_default2;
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
                FarPoint.Win.Spread.EditorNotifyEventHandler value_default = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSubsidaryStatus_ComboCloseUp);
                System.Windows.Forms.MouseEventHandler value_default1 = new System.Windows.Forms.MouseEventHandler(sprSubsidaryStatus_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler value_default2 = new FarPoint.Win.Spread.AdvanceEventHandler(sprSubsidaryStatus_Advance);
                if (_sprSubsidaryStatus != null)
                {
                    _sprSubsidaryStatus.ComboCloseUp -= value_default;
                    _sprSubsidaryStatus.MouseDown -= value_default1;
                    _sprSubsidaryStatus.Advance -= value_default2;
                }

                _sprSubsidaryStatus = value;
                if (_sprSubsidaryStatus != null)
                {
                    _sprSubsidaryStatus.ComboCloseUp += value_default;
                    _sprSubsidaryStatus.MouseDown += value_default1;
                    _sprSubsidaryStatus.Advance += value_default2;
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
                System.EventHandler value_default = new System.EventHandler(txtBalance112A_TextChanged);
                if (_txtBalance112A != null)
                {
                    _txtBalance112A.TextChanged -= value_default;
                }

                _txtBalance112A = value;
                if (_txtBalance112A != null)
                {
                    _txtBalance112A.TextChanged += value_default;
                }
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
    }
}
