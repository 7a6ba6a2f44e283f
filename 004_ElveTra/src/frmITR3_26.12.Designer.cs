using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label414 { get { return _Label414; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label414 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboUnlisted { get { return _cboUnlisted; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboUnlisted = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboDirector { get { return _cboDirector; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboDirector = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboForeignExchangeFlag { get { return _cboForeignExchangeFlag; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboForeignExchangeFlag = value; }
        }

        internal virtual System.Windows.Forms.Label Label351 { get { return _Label351; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label351 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboBenefitUs115HFlg { get { return _cboBenefitUs115HFlg; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboBenefitUs115HFlg = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboResStatus { get { return _cboResStatus; } 
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var resstatusEventEventHandler = new System.EventHandler(this.cboResStatus_SelectedIndexChanged);
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged -= resstatusEventEventHandler;
                }

                _cboResStatus = value;
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged += resstatusEventEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted { get { return _sprUnlisted; } 
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var sprl_UnlistedEnterEventHandler = new System.EventHandler(this.sprUnlisted_Enter);
                var sprl_UnlistedLeaveEventHandler = new System.EventHandler(this.sprUnlisted_Leave);
                var spr_UnlistedAdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprUnlisted_Advance);
                var sprl_UnlistedMouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(this.sprUnlisted_MouseDown);
                if (_sprUnlisted != null)
                {
                    ((System.Windows.Forms.Control)_sprUnlisted).Enter -= sprl_UnlistedEnterEventHandler;
                    ((System.Windows.Forms.Control)_sprUnlisted).Leave -= sprl_UnlistedLeaveEventHandler;
                    _sprUnlisted.Advance -= spr_UnlistedAdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprUnlisted).MouseDown -= sprl_UnlistedMouseDownEventHandler;
                }

                _sprUnlisted = value;
                if (_sprUnlisted != null)
                {
                    ((System.Windows.Forms.Control)_sprUnlisted).Enter += sprl_UnlistedEnterEventHandler;
                    ((System.Windows.Forms.Control)_sprUnlisted).Leave += sprl_UnlistedLeaveEventHandler;
                    _sprUnlisted.Advance += spr_UnlistedAdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprUnlisted).MouseDown += sprl_UnlistedMouseDownEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1 { get { return _sprUnlisted_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprUnlisted_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label16 { get { return _Label16; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label16 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDirector { get { return _sprDirector; } 
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var sprDirectorAdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(this.sprDirector_Advance);
                var sprl_DirectorEnterEventHandler = new System.EventHandler(this.sprDirector_Enter);
                var sprl_DirectorLeaveEventHandler = new System.EventHandler(this.sprDirector_Leave);
                var sprl_DirectorMouseDownEventHandler = new System.Windows.Forms.MouseEventHandler(this.sprDirector_MouseDown);
                if (_sprDirector != null)
                {
                    _sprDirector.Advance -= sprDirectorAdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprDirector).Enter -= sprl_DirectorEnterEventHandler;
                    ((System.Windows.Forms.Control)_sprDirector).Leave -= sprl_DirectorLeaveEventHandler;
                    ((System.Windows.Forms.Control)_sprDirector).MouseDown -= sprl_DirectorMouseDownEventHandler;
                }

                _sprDirector = value;
                if (_sprDirector != null)
                {
                    _sprDirector.Advance += sprDirectorAdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprDirector).Enter += sprl_DirectorEnterEventHandler;
                    ((System.Windows.Forms.Control)_sprDirector).Leave += sprl_DirectorLeaveEventHandler;
                    ((System.Windows.Forms.Control)_sprDirector).MouseDown += sprl_DirectorMouseDownEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1 { get { return _sprDirector_Sheet1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprDirector_Sheet1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label23 { get { return _Label23; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label23 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo2 { get { return _txtCountryCodeMobileNo2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtCountryCodeMobileNo2 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo1 { get { return _txtCountryCodeMobileNo1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtCountryCodeMobileNo1 = value; }
        }

        internal virtual System.Windows.Forms.Label Label304 { get { return _Label304; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label304 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtZipCode { get { return _txtZipCode; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtZipCode = value; }
        }

        internal virtual System.Windows.Forms.Label Label302 { get { return _Label302; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label302 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAadharNo { get { return _txtAadharNo; } 
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var AadharNoEventHandler = new System.EventHandler(this.txtAadharNo_TextChanged);
                if (_txtAadharNo != null)
                {
                    _txtAadharNo.TextChanged -= AadharNoEventHandler;
                }

                _txtAadharNo = value;
                if (_txtAadharNo != null)
                {
                    _txtAadharNo.TextChanged += AadharNoEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label229 { get { return _Label229; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label229 = value; }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate { get { return _mskNoticeDate; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _mskNoticeDate = value; }
        }

        internal virtual System.Windows.Forms.Label Label33 { get { return _Label33; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label33 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboPEIndiaYes { get { return _cboPEIndiaYes; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboPEIndiaYes = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtIntermediaryCity { get { return _txtIntermediaryCity; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtIntermediaryCity = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtIntemediaryName { get { return _txtIntemediaryName; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtIntemediaryName = value; }
        }

        internal virtual System.Windows.Forms.CheckBox chkERI { get { return _chkERI; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _chkERI = value; }
        }

        internal virtual System.Windows.Forms.Label Label204 { get { return _Label204; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label204 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboCountry { get { return _cboCountry; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboCountry = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtEmail2 { get { return _txtEmail2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtEmail2 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtReprName { get { return _txtReprName; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtReprName = value; }
        }

        internal virtual System.Windows.Forms.Label Label240 { get { return _Label240; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label240 = value; }
        }

        internal virtual System.Windows.Forms.Label Label190 { get { return _Label190; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label190 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboReturnCode { get { return _cboReturnCode; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var returncodeEventHandler = new System.EventHandler(this.cboReturnCode_SelectedIndexChanged);
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged -= returncodeEventHandler;
                }

                _cboReturnCode = value;
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged += returncodeEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label166 { get { return _Label166; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label166 = value; }
        }

        internal virtual System.Windows.Forms.Label Label209 { get { return _Label209; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label209 = value; }
        }

        internal virtual System.Windows.Forms.Label Label1 { get { return _Label1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtFirstName { get { return _txtFirstName; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtFirstName = value; }
        }

        internal virtual System.Windows.Forms.Label Label4 { get { return _Label4; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label4 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtMobileNo2 { get { return _txtMobileNo2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtMobileNo2 = value; }
        }

        internal virtual System.Windows.Forms.Label Label5 { get { return _Label5; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label5 = value; }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskDOB { get { return _mskDOB; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _mskDOB = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtMiddleName { get { return _txtMiddleName; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtMiddleName = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtLastName { get { return _txtLastName; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtLastName = value; }
        }

        internal virtual System.Windows.Forms.Label Label7 { get { return _Label7; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label7 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboStatus { get { return _cboStatus; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var statusEventHandler = new System.EventHandler(this.cboStatus_SelectedIndexChanged);
                if (_cboStatus != null)
                {
                    _cboStatus.SelectedIndexChanged -= statusEventHandler;
                }

                _cboStatus = value;
                if (_cboStatus != null)
                {
                    _cboStatus.SelectedIndexChanged += statusEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label8 { get { return _Label8; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label8 = value; }
        }

        internal virtual System.Windows.Forms.Label Label27 { get { return _Label27; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label27 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtPAN { get { return _txtPAN; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtPAN = value; }
        }


        internal virtual System.Windows.Forms.MaskedTextBox mskRetDate { get { return _mskRetDate; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _mskRetDate = value; }
        }

        internal virtual System.Windows.Forms.Label Label9 { get { return _Label9; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label9 = value; }
        }

        internal virtual System.Windows.Forms.Label Label26 { get { return _Label26; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label26 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress1 { get { return _txtAddress1; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtAddress1 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtReceiptNo { get { return _txtReceiptNo; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtReceiptNo = value; }
        }

        internal virtual System.Windows.Forms.Label Label10 { get { return _Label10; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label10 = value; }
        }

        internal virtual System.Windows.Forms.Label Label25 { get { return _Label25; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label25 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress2 { get { return _txtAddress2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtAddress2 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboReturnType { get { return _cboReturnType; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboReturnType = value; }
        }

        internal virtual System.Windows.Forms.Label Label11 { get { return _Label11; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label11 = value; }
        }

        internal virtual System.Windows.Forms.Label Label24 { get { return _Label24; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label24 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress3 { get { return _txtAddress3; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtAddress3 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress4 { get { return _txtAddress4; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtAddress4 = value; }
        }

        internal virtual System.Windows.Forms.Label Label12 { get { return _Label12; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label12 = value; }
        }

        internal virtual System.Windows.Forms.Label Label22 { get { return _Label22; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label22 = value; }
        }

        internal virtual System.Windows.Forms.Label Label13 { get { return _Label13; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label13 = value; }
        }

        internal virtual System.Windows.Forms.ComboBox cboState { get { return _cboState; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboState = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtCity { get { return _txtCity; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var txtcityEventHandler = new System.EventHandler(this.txtCity_TextChanged);
                if (_txtCity != null)
                {
                    _txtCity.TextChanged -= txtcityEventHandler;
                }

                _txtCity = value;
                if (_txtCity != null)
                {
                    _txtCity.TextChanged += txtcityEventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label14 { get { return _Label14; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label14 = value; }
        }
    }
}
