namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {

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
    }
}
