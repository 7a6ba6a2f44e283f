namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        private FarPoint.Win.Spread.SheetView _sprSal172_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSal172_Sheet1
        {
            get
            {
                return _sprSal172_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSal172_Sheet1 = value;
            }
        }

        private System.Windows.Forms.GroupBox _grbSal173;

        internal virtual System.Windows.Forms.GroupBox grbSal173
        {
            get
            {
                return _grbSal173;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbSal173 = value;
            }
        }

        private System.Windows.Forms.Button _btnSal173;

        internal virtual System.Windows.Forms.Button btnSal173
        {
            get
            {
                return _btnSal173;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_EventHandler = btnSal173_Click;
                if (_btnSal173 != null)
                {
                    _btnSal173.Click -= value_EventHandler;
                }

                _btnSal173 = value;
                if (_btnSal173 != null)
                {
                    _btnSal173.Click += value_EventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSal173;

        internal virtual FarPoint.Win.Spread.FpSpread sprSal173
        {
            get
            {
                return _sprSal173;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_ChangeEventHandler = sprsal173_Change;
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprsal173_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value_AdvanceEventHandler = sprsal173_Advance;
                if (_sprSal173 != null)
                {
                    _sprSal173.Change -= value_ChangeEventHandler;
                    _sprSal173.MouseDown -= value_MouseDown;
                    _sprSal173.Advance -= value_AdvanceEventHandler;
                }

                _sprSal173 = value;
                if (_sprSal173 != null)
                {
                    _sprSal173.Change += value_ChangeEventHandler;
                    _sprSal173.MouseDown += value_MouseDown;
                    _sprSal173.Advance += value_AdvanceEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSal173_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSal173_Sheet1
        {
            get
            {
                return _sprSal173_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSal173_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
        {
            get
            {
                return _sprSTCGLand;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ButtonClicked = sprSTCGLand_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprSTCGLand_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprSTCGLand_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_EditChange = sprSTCGLand_EditChange;
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.ButtonClicked -= value_ButtonClicked;
                    _sprSTCGLand.Change -= value_Change;
                    _sprSTCGLand.Advance -= value_Advance;
                    _sprSTCGLand.EditChange -= value_EditChange;
                }

                _sprSTCGLand = value;
                if (_sprSTCGLand != null)
                {
                    _sprSTCGLand.ButtonClicked += value_ButtonClicked;
                    _sprSTCGLand.Change += value_Change;
                    _sprSTCGLand.Advance += value_Advance;
                    _sprSTCGLand.EditChange += value_EditChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
        {
            get
            {
                return _sprSTCGLand_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCGLand_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
        {
            get
            {
                return _sprLTCGLand;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ButtonClicked = sprLTCGLand_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprLTCGLand_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprLTCGLand_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_EditChange = sprLTCGLand_EditChange;
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.ButtonClicked -= value_ButtonClicked;
                    _sprLTCGLand.Change -= value_Change;
                    _sprLTCGLand.Advance -= value_Advance;
                    _sprLTCGLand.EditChange -= value_EditChange;
                }

                _sprLTCGLand = value;
                if (_sprLTCGLand != null)
                {
                    _sprLTCGLand.ButtonClicked += value_ButtonClicked;
                    _sprLTCGLand.Change += value_Change;
                    _sprLTCGLand.Advance += value_Advance;
                    _sprLTCGLand.EditChange += value_EditChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
        {
            get
            {
                return _sprLTCGLand_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGLand_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Panel _pnlLTCG1;

        internal virtual System.Windows.Forms.Panel pnlLTCG1
        {
            get
            {
                return _pnlLTCG1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG1 = value;
            }
        }

        private System.Windows.Forms.Button _btnLTCG1;

        internal virtual System.Windows.Forms.Button btnLTCG1
        {
            get
            {
                return _btnLTCG1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_EventHandler = btnLTCG1_Click;
                if (_btnLTCG1 != null)
                {
                    _btnLTCG1.Click -= value_EventHandler;
                }

                _btnLTCG1 = value;
                if (_btnLTCG1 != null)
                {
                    _btnLTCG1.Click += value_EventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprLTCGDeduct1;

        internal virtual FarPoint.Win.Spread.FpSpread sprLTCGDeduct1
        {
            get
            {
                return _sprLTCGDeduct1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_AdvanceEventHandler = sprLTCGDeduct1_Advance;
                if (_sprLTCGDeduct1 != null)
                {
                    _sprLTCGDeduct1.Advance -= value_AdvanceEventHandler;
                }

                _sprLTCGDeduct1 = value;
                if (_sprLTCGDeduct1 != null)
                {
                    _sprLTCGDeduct1.Advance += value_AdvanceEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprLTCGDeduct1_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprLTCGDeduct1_Sheet1
        {
            get
            {
                return _sprLTCGDeduct1_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprLTCGDeduct1_Sheet1 = value;
            }
        }

        private System.Windows.Forms.LinkLabel _LinkLabel1;

        internal virtual System.Windows.Forms.LinkLabel LinkLabel1
        {
            get
            {
                return _LinkLabel1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.LinkLabelLinkClickedEventHandler value_LinkClicked = LinkLabel1_LinkClicked;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked -= value_LinkClicked;
                }

                _LinkLabel1 = value;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked += value_LinkClicked;
                }
            }
        }

        private System.Windows.Forms.Label _Label130;

        internal virtual System.Windows.Forms.Label Label130
        {
            get
            {
                return _Label130;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label130 = value;
            }
        }

        private System.Windows.Forms.GroupBox _grbITRDetails;

        internal virtual System.Windows.Forms.GroupBox grbITRDetails
        {
            get
            {
                return _grbITRDetails;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_EventHandler = btnITRDetails_Click;
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click -= value_EventHandler;
                }

                _btnITRDetails = value;
                if (_btnITRDetails != null)
                {
                    _btnITRDetails.Click += value_EventHandler;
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

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprITRDetails_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprITRDetails_Advance;
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprITRDetails_MouseDown;
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.Change -= value_Change;
                    _sprITRDetails.Advance -= value_Advance;
                    _sprITRDetails.MouseDown -= value_MouseDown;
                }

                _sprITRDetails = value;
                if (_sprITRDetails != null)
                {
                    _sprITRDetails.Change += value_Change;
                    _sprITRDetails.Advance += value_Advance;
                    _sprITRDetails.MouseDown += value_MouseDown;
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

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRDetails_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage21;

        internal virtual System.Windows.Forms.TabPage TabPage21
        {
            get
            {
                return _TabPage21;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage21 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage22;

        internal virtual System.Windows.Forms.TabPage TabPage22
        {
            get
            {
                return _TabPage22;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage22 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprCG112A;

        internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
        {
            get
            {
                return _sprCG112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprCG112A_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprCG112A_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_EditChange = sprCG112A_EditChange;
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprCG112A_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ComboSelChange = sprCG112A_ComboSelChange;
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance -= value_Advance;
                    _sprCG112A.Change -= value_Change;
                    _sprCG112A.EditChange -= value_EditChange;
                    _sprCG112A.MouseDown -= value_MouseDown;
                    _sprCG112A.ComboSelChange -= value_ComboSelChange;
                }

                _sprCG112A = value;
                if (_sprCG112A != null)
                {
                    _sprCG112A.Advance += value_Advance;
                    _sprCG112A.Change += value_Change;
                    _sprCG112A.EditChange += value_EditChange;
                    _sprCG112A.MouseDown += value_MouseDown;
                    _sprCG112A.ComboSelChange += value_ComboSelChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
        {
            get
            {
                return _sprCG112A_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG112A_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCostAcqWithoutIndx112A;

        internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
        {
            get
            {
                return _txtCostAcqWithoutIndx112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGBeforelowerB1B2112A = value;
            }
        }

        private System.Windows.Forms.TextBox _txtFairMktValueCapAst112A;

        internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A
        {
            get
            {
                return _txtFairMktValueCapAst112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtExpExclCnctTransfer112A = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDeductions112A;

        internal virtual System.Windows.Forms.TextBox txtDeductions112A
        {
            get
            {
                return _txtDeductions112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductions112A = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSaleValue112A;

        internal virtual System.Windows.Forms.TextBox txtSaleValue112A
        {
            get
            {
                return _txtSaleValue112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSaleValue112A = value;
            }
        }

        private System.Windows.Forms.TextBox _txtBalance112A;

        internal virtual System.Windows.Forms.TextBox txtBalance112A
        {
            get
            {
                return _txtBalance112A;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_EventHandler = txtBalance112A_TextChanged;
                if (_txtBalance112A != null)
                {
                    _txtBalance112A.TextChanged -= value_EventHandler;
                }

                _txtBalance112A = value;
                if (_txtBalance112A != null)
                {
                    _txtBalance112A.TextChanged += value_EventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtFamilyPension;

        internal virtual System.Windows.Forms.TextBox txtFamilyPension
        {
            get
            {
                return _txtFamilyPension;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_EventHandler = txtFamilyPension_TextChanged;
                if (_txtFamilyPension != null)
                {
                    _txtFamilyPension.TextChanged -= value_EventHandler;
                }

                _txtFamilyPension = value;
                if (_txtFamilyPension != null)
                {
                    _txtFamilyPension.TextChanged += value_EventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label102;

        internal virtual System.Windows.Forms.Label Label102
        {
            get
            {
                return _Label102;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        private System.Windows.Forms.Label _Label155;

        internal virtual System.Windows.Forms.Label Label155
        {
            get
            {
                return _Label155;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDeductionUs57iia;

        internal virtual System.Windows.Forms.TextBox txtDeductionUs57iia
        {
            get
            {
                return _txtDeductionUs57iia;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtDeductionUs57iia = value;
            }
        }

        private System.Windows.Forms.Label _Label178;

        internal virtual System.Windows.Forms.Label Label178
        {
            get
            {
                return _Label178;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label178 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboNonResJuri;

        internal virtual System.Windows.Forms.ComboBox cboNonResJuri
        {
            get
            {
                return _cboNonResJuri;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboNonResJuri = value;
            }
        }

        private System.Windows.Forms.Label _Label203;

        internal virtual System.Windows.Forms.Label Label203
        {
            get
            {
                return _Label203;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label203 = value;
            }
        }

        private System.Windows.Forms.Label _Label320;

        internal virtual System.Windows.Forms.Label Label320
        {
            get
            {
                return _Label320;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label320 = value;
            }
        }

        private System.Windows.Forms.Label _Label318;

        internal virtual System.Windows.Forms.Label Label318
        {
            get
            {
                return _Label318;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label318 = value;
            }
        }

        private System.Windows.Forms.Label _Label314;

        internal virtual System.Windows.Forms.Label Label314
        {
            get
            {
                return _Label314;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label314 = value;
            }
        }

        private System.Windows.Forms.Label _Label312;

        internal virtual System.Windows.Forms.Label Label312
        {
            get
            {
                return _Label312;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label312 = value;
            }
        }

        private System.Windows.Forms.Label _Label310;

        internal virtual System.Windows.Forms.Label Label310
        {
            get
            {
                return _Label310;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label310 = value;
            }
        }

        private System.Windows.Forms.Label _Label298;

        internal virtual System.Windows.Forms.Label Label298
        {
            get
            {
                return _Label298;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label298 = value;
            }
        }

        private System.Windows.Forms.Label _Label208;

        internal virtual System.Windows.Forms.Label Label208
        {
            get
            {
                return _Label208;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label208 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprCG115AD;

        internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
        {
            get
            {
                return _sprCG115AD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprCG115AD_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_EditChange = sprCG115AD_EditChange;
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprCG115AD_Advance;
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprCG115AD_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ComboSelChange = sprCG115AD_ComboSelChange;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change -= value_Change;
                    _sprCG115AD.EditChange -= value_EditChange;
                    _sprCG115AD.Advance -= value_Advance;
                    _sprCG115AD.MouseDown -= value_MouseDown;
                    _sprCG115AD.ComboSelChange -= value_ComboSelChange;
                }

                _sprCG115AD = value;
                if (_sprCG115AD != null)
                {
                    _sprCG115AD.Change += value_Change;
                    _sprCG115AD.EditChange += value_EditChange;
                    _sprCG115AD.Advance += value_Advance;
                    _sprCG115AD.MouseDown += value_MouseDown;
                    _sprCG115AD.ComboSelChange += value_ComboSelChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprCG115AD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1
        {
            get
            {
                return _sprCG115AD_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCG115AD_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label398;

        internal virtual System.Windows.Forms.Label Label398
        {
            get
            {
                return _Label398;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        private System.Windows.Forms.Label _Label399;

        internal virtual System.Windows.Forms.Label Label399
        {
            get
            {
                return _Label399;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label399 = value;
            }
        }

        private System.Windows.Forms.Label _Label401;

        internal virtual System.Windows.Forms.Label Label401
        {
            get
            {
                return _Label401;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label401 = value;
            }
        }

        private System.Windows.Forms.Label _Label402;

        internal virtual System.Windows.Forms.Label Label402
        {
            get
            {
                return _Label402;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label402 = value;
            }
        }

        private System.Windows.Forms.Label _Label403;

        internal virtual System.Windows.Forms.Label Label403
        {
            get
            {
                return _Label403;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label403 = value;
            }
        }
    }
}
