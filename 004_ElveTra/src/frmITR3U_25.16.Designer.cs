using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        internal virtual TextBox txtNoticeNumber
        {
            get { return _txtNoticeNumber; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtNoticeNumber = value; }
        }

        internal virtual ComboBox cboElectric
        {
            get { return _cboElectric; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboElectric = value; }
        }

        internal virtual ComboBox cboTravelExpenses
        {
            get { return _cboTravelExpenses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboTravelExpenses = value; }
        }

        internal virtual ComboBox cboDiposited1Crore
        {
            get { return _cboDiposited1Crore; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboDiposited1Crore = value; }
        }

        internal virtual TextBox txtElectric
        {
            get { return _txtElectric; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtElectric = value; }
        }

        internal virtual TextBox txtTravelExpenses
        {
            get { return _txtTravelExpenses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtTravelExpenses = value; }
        }

        internal virtual TextBox txtDiposited1Crore
        {
            get { return _txtDiposited1Crore; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtDiposited1Crore = value; }
        }

        internal virtual Label Label410
        {
            get { return _Label410; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label410 = value; }
        }

        internal virtual Label Label411
        {
            get { return _Label411; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label411 = value; }
        }

        internal virtual Label Label412
        {
            get { return _Label412; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label412 = value; }
        }

        internal virtual Label Label413
        {
            get { return _Label413; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label413 = value; }
        }

        internal virtual ComboBox cboSevenProvo
        {
            get { return _cboSevenProvo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler selectedIndexChangedHandler = new EventHandler(cboSevenProvo_SelectedIndexChanged);
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _cboSevenProvo = value;
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }

        internal virtual Label Label414
        {
            get { return _Label414; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label414 = value; }
        }

        internal virtual ComboBox cboUnlisted
        {
            get { return _cboUnlisted; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboUnlisted = value; }
        }

        internal virtual ComboBox cboDirector
        {
            get { return _cboDirector; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboDirector = value; }
        }

        internal virtual ComboBox cboForeignExchangeFlag
        {
            get { return _cboForeignExchangeFlag; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboForeignExchangeFlag = value; }
        }

        internal virtual Label Label351
        {
            get { return _Label351; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label351 = value; }
        }

        internal virtual ComboBox cboBenefitUs115HFlg
        {
            get { return _cboBenefitUs115HFlg; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboBenefitUs115HFlg = value; }
        }

        internal virtual ComboBox cboResStatus
        {
            get { return _cboResStatus; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler selectedIndexChangedHandler = new EventHandler(cboResStatus_SelectedIndexChanged);
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _cboResStatus = value;
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }

        internal virtual ComboBox cboRepCapacity
        {
            get { return _cboRepCapacity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboRepCapacity = value; }
        }

        internal virtual Label Label350
        {
            get { return _Label350; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label350 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
        {
            get { return _sprUnlisted; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler enterHandler = new EventHandler(sprUnlisted_Enter);
                EventHandler leaveHandler = new EventHandler(sprUnlisted_Leave);
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprUnlisted_Advance);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprUnlisted_MouseDown);
                if (_sprUnlisted != null)
                {
                    _sprUnlisted.Enter -= enterHandler;
                    _sprUnlisted.Leave -= leaveHandler;
                    _sprUnlisted.Advance -= advanceHandler;
                    _sprUnlisted.MouseDown -= mouseDownHandler;
                }
                _sprUnlisted = value;
                if (_sprUnlisted != null)
                {
                    _sprUnlisted.Enter += enterHandler;
                    _sprUnlisted.Leave += leaveHandler;
                    _sprUnlisted.Advance += advanceHandler;
                    _sprUnlisted.MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1
        {
            get { return _sprUnlisted_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprUnlisted_Sheet1 = value; }
        }

        internal virtual Label Label16
        {
            get { return _Label16; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label16 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDirector
        {
            get { return _sprDirector; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprDirector_Advance);
                EventHandler enterHandler = new EventHandler(sprDirector_Enter);
                EventHandler leaveHandler = new EventHandler(sprDirector_Leave);
                MouseEventHandler mouseDownHandler = new MouseEventHandler(sprDirector_MouseDown);
                if (_sprDirector != null)
                {
                    _sprDirector.Advance -= advanceHandler;
                    _sprDirector.Enter -= enterHandler;
                    _sprDirector.Leave -= leaveHandler;
                    _sprDirector.MouseDown -= mouseDownHandler;
                }
                _sprDirector = value;
                if (_sprDirector != null)
                {
                    _sprDirector.Advance += advanceHandler;
                    _sprDirector.Enter += enterHandler;
                    _sprDirector.Leave += leaveHandler;
                    _sprDirector.MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1
        {
            get { return _sprDirector_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprDirector_Sheet1 = value; }
        }

        internal virtual Label Label23
        {
            get { return _Label23; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label23 = value; }
        }

        internal virtual TextBox txtCountryCodeMobileNo2
        {
            get { return _txtCountryCodeMobileNo2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCountryCodeMobileNo2 = value; }
        }

        internal virtual TextBox txtCountryCodeMobileNo1
        {
            get { return _txtCountryCodeMobileNo1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtCountryCodeMobileNo1 = value; }
        }

        internal virtual Label Label304
        {
            get { return _Label304; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label304 = value; }
        }

        internal virtual TextBox txtZipCode
        {
            get { return _txtZipCode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtZipCode = value; }
        }

        internal virtual Label Label302
        {
            get { return _Label302; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label302 = value; }
        }

        internal virtual TextBox txtAadharId
        {
            get { return _txtAadharId; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAadharId = value; }
        }

        internal virtual Label Label303
        {
            get { return _Label303; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label303 = value; }
        }

        internal virtual TextBox txtAadharNo
        {
            get { return _txtAadharNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtAadharNo = value; }
        }

        internal virtual Label Label229
        {
            get { return _Label229; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label229 = value; }
        }

        internal virtual MaskedTextBox mskNoticeDate
        {
            get { return _mskNoticeDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskNoticeDate = value; }
        }

        internal virtual Label Label33
        {
            get { return _Label33; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label33 = value; }
        }

        internal virtual ComboBox cboPEIndiaYes
        {
            get { return _cboPEIndiaYes; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboPEIndiaYes = value; }
        }

        internal virtual TextBox txtIntermediaryCity
        {
            get { return _txtIntermediaryCity; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtIntermediaryCity = value; }
        }

        internal virtual TextBox txtIntemediaryName
        {
            get { return _txtIntemediaryName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtIntemediaryName = value; }
        }

        internal virtual CheckBox chkERI
        {
            get { return _chkERI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _chkERI = value; }
        }

        internal virtual Label Label204
        {
            get { return _Label204; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label204 = value; }
        }

        internal virtual ComboBox cboCountry
        {
            get { return _cboCountry; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboCountry = value; }
        }

        internal virtual TextBox txtEmail2
        {
            get { return _txtEmail2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtEmail2 = value; }
        }

        internal virtual Label Label192
        {
            get { return _Label192; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label192 = value; }
        }

        internal virtual TextBox mskReprPAN
        {
            get { return _mskReprPAN; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskReprPAN = value; }
        }

        internal virtual TextBox txtReprAddress
        {
            get { return _txtReprAddress; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtReprAddress = value; }
        }

        internal virtual Label Label191
        {
            get { return _Label191; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label191 = value; }
        }

        internal virtual TextBox txtReprName
        {
            get { return _txtReprName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtReprName = value; }
        }

        internal virtual Label Label240
        {
            get { return _Label240; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label240 = value; }
        }

        internal virtual Label Label190
        {
            get { return _Label190; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label190 = value; }
        }

        internal virtual Label Label31
        {
            get { return _Label31; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label31 = value; }
        }

        internal virtual ComboBox cboReturnCode
        {
            get { return _cboReturnCode; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler selectedIndexChangedHandler = new EventHandler(cboReturnCode_SelectedIndexChanged);
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _cboReturnCode = value;
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }

        internal virtual Label Label230
        {
            get { return _Label230; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label230 = value; }
        }

        internal virtual Label Label166
        {
            get { return _Label166; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label166 = value; }
        }

        internal virtual Label Label209
        {
            get { return _Label209; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label209 = value; }
        }

        internal virtual Label Label1
        {
            get { return _Label1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label1 = value; }
        }

        internal virtual TextBox txtFirstName
        {
            get { return _txtFirstName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler textChangedHandler = new EventHandler(txtFirstName_TextChanged);
                if (_txtFirstName != null)
                {
                    _txtFirstName.TextChanged -= textChangedHandler;
                }
                _txtFirstName = value;
                if (_txtFirstName != null)
                {
                    _txtFirstName.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual Label Label4
        {
            get { return _Label4; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label4 = value; }
        }

        internal virtual TextBox txtMobileNo2
        {
            get { return _txtMobileNo2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtMobileNo2 = value; }
        }

        internal virtual Label Label5
        {
            get { return _Label5; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label5 = value; }
        }

        internal virtual MaskedTextBox mskDOB
        {
            get { return _mskDOB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskDOB = value; }
        }

        internal virtual TextBox txtMiddleName
        {
            get { return _txtMiddleName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtMiddleName = value; }
        }

        internal virtual TextBox txtLastName
        {
            get { return _txtLastName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtLastName = value; }
        }

        internal virtual Label Label7
        {
            get { return _Label7; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label7 = value; }
        }
    }
}
