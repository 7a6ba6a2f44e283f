using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {

        internal virtual ComboBox cboElectric
        {
            get => _cboElectric;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboElectric = value;
        }

        internal virtual ComboBox cboTravelExpenses
        {
            get => _cboTravelExpenses;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboTravelExpenses = value;
        }

        internal virtual ComboBox cboDiposited1Crore
        {
            get => _cboDiposited1Crore;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboDiposited1Crore = value;
        }

        internal virtual TextBox txtElectric
        {
            get => _txtElectric;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtElectric = value;
        }

        internal virtual TextBox txtTravelExpenses
        {
            get => _txtTravelExpenses;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtTravelExpenses = value;
        }

        internal virtual TextBox txtDiposited1Crore
        {
            get => _txtDiposited1Crore;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtDiposited1Crore = value;
        }

        internal virtual Label Label410
        {
            get => _Label410;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label410 = value;
        }

        internal virtual Label Label411
        {
            get => _Label411;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label411 = value;
        }

        internal virtual Label Label412
        {
            get => _Label412;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label412 = value;
        }

        internal virtual Label Label413
        {
            get => _Label413;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label413 = value;
        }

        internal virtual ComboBox cboSevenProvo
        {
            get => _cboSevenProvo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = cboSevenProvo_SelectedIndexChanged;
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged -= handler;
                }

                _cboSevenProvo = value;
                if (_cboSevenProvo != null)
                {
                    _cboSevenProvo.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual Label Label414
        {
            get => _Label414;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label414 = value;
        }

        internal virtual ComboBox cboUnlisted
        {
            get => _cboUnlisted;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboUnlisted = value;
        }

        internal virtual ComboBox cboDirector
        {
            get => _cboDirector;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboDirector = value;
        }

        internal virtual ComboBox cboForeignExchangeFlag
        {
            get => _cboForeignExchangeFlag;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboForeignExchangeFlag = value;
        }

        internal virtual Label Label351
        {
            get => _Label351;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label351 = value;
        }

        internal virtual ComboBox cboBenefitUs115HFlg
        {
            get => _cboBenefitUs115HFlg;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboBenefitUs115HFlg = value;
        }

        internal virtual ComboBox cboResStatus
        {
            get => _cboResStatus;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = cboResStatus_SelectedIndexChanged;
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged -= handler;
                }

                _cboResStatus = value;
                if (_cboResStatus != null)
                {
                    _cboResStatus.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual ComboBox cboRepCapacity
        {
            get => _cboRepCapacity;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboRepCapacity = value;
        }

        internal virtual Label Label350
        {
            get => _Label350;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label350 = value;
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
        {
            get => _sprUnlisted;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = sprUnlisted_Enter;
                EventHandler handler1 = sprUnlisted_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler handler2 = sprUnlisted_Advance;
                MouseEventHandler handler3 = sprUnlisted_MouseDown;
                if (_sprUnlisted != null)
                {
                    _sprUnlisted.Enter -= handler;
                    _sprUnlisted.Leave -= handler1;
                    _sprUnlisted.Advance -= handler2;
                    _sprUnlisted.MouseDown -= handler3;
                }

                _sprUnlisted = value;
                if (_sprUnlisted != null)
                {
                    _sprUnlisted.Enter += handler;
                    _sprUnlisted.Leave += handler1;
                    _sprUnlisted.Advance += handler2;
                    _sprUnlisted.MouseDown += handler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1
        {
            get => _sprUnlisted_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprUnlisted_Sheet1 = value;
        }

        internal virtual Label Label16
        {
            get => _Label16;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label16 = value;
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDirector
        {
            get => _sprDirector;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler handler = sprDirector_Advance;
                EventHandler handler1 = sprDirector_Enter;
                EventHandler handler2 = sprDirector_Leave;
                MouseEventHandler handler3 = sprDirector_MouseDown;
                if (_sprDirector != null)
                {
                    _sprDirector.Advance -= handler;
                    _sprDirector.Enter -= handler1;
                    _sprDirector.Leave -= handler2;
                    _sprDirector.MouseDown -= handler3;
                }

                _sprDirector = value;
                if (_sprDirector != null)
                {
                    _sprDirector.Advance += handler;
                    _sprDirector.Enter += handler1;
                    _sprDirector.Leave += handler2;
                    _sprDirector.MouseDown += handler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1
        {
            get => _sprDirector_Sheet1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _sprDirector_Sheet1 = value;
        }

        internal virtual Label Label23
        {
            get => _Label23;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label23 = value;
        }

        internal virtual TextBox txtCountryCodeMobileNo2
        {
            get => _txtCountryCodeMobileNo2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtCountryCodeMobileNo2 = value;
        }

        internal virtual TextBox txtCountryCodeMobileNo1
        {
            get => _txtCountryCodeMobileNo1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtCountryCodeMobileNo1 = value;
        }

        internal virtual Label Label304
        {
            get => _Label304;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label304 = value;
        }

        internal virtual TextBox txtZipCode
        {
            get => _txtZipCode;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtZipCode = value;
        }

        internal virtual Label Label302
        {
            get => _Label302;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label302 = value;
        }

        internal virtual TextBox txtAadharId
        {
            get => _txtAadharId;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtAadharId = value;
        }

        internal virtual Label Label303
        {
            get => _Label303;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label303 = value;
        }

        internal virtual TextBox txtAadharNo
        {
            get => _txtAadharNo;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtAadharNo = value;
        }

        internal virtual Label Label229
        {
            get => _Label229;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label229 = value;
        }

        internal virtual MaskedTextBox mskNoticeDate
        {
            get => _mskNoticeDate;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _mskNoticeDate = value;
        }

        internal virtual Label Label33
        {
            get => _Label33;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label33 = value;
        }

        internal virtual ComboBox cboPEIndiaYes
        {
            get => _cboPEIndiaYes;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboPEIndiaYes = value;
        }

        internal virtual TextBox txtIntermediaryCity
        {
            get => _txtIntermediaryCity;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtIntermediaryCity = value;
        }

        internal virtual TextBox txtIntemediaryName
        {
            get => _txtIntemediaryName;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtIntemediaryName = value;
        }

        internal virtual CheckBox chkERI
        {
            get => _chkERI;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _chkERI = value;
        }

        internal virtual Label Label204
        {
            get => _Label204;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label204 = value;
        }

        internal virtual ComboBox cboCountry
        {
            get => _cboCountry;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboCountry = value;
        }

        internal virtual TextBox txtEmail2
        {
            get => _txtEmail2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtEmail2 = value;
        }

        internal virtual Label Label192
        {
            get => _Label192;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label192 = value;
        }

        internal virtual TextBox mskReprPAN
        {
            get => _mskReprPAN;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _mskReprPAN = value;
        }

        internal virtual TextBox txtReprAddress
        {
            get => _txtReprAddress;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtReprAddress = value;
        }

        internal virtual Label Label191
        {
            get => _Label191;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label191 = value;
        }

        internal virtual TextBox txtReprName
        {
            get => _txtReprName;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtReprName = value;
        }

        internal virtual Label Label240
        {
            get => _Label240;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label240 = value;
        }

        internal virtual Label Label190
        {
            get => _Label190;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label190 = value;
        }

        internal virtual Label Label31
        {
            get => _Label31;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label31 = value;
        }

        internal virtual ComboBox cboReturnCode
        {
            get => _cboReturnCode;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = cboReturnCode_SelectedIndexChanged;
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged -= handler;
                }

                _cboReturnCode = value;
                if (_cboReturnCode != null)
                {
                    _cboReturnCode.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual Label Label230
        {
            get => _Label230;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label230 = value;
        }

        internal virtual Label Label166
        {
            get => _Label166;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label166 = value;
        }

        internal virtual Label Label209
        {
            get => _Label209;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label209 = value;
        }

        internal virtual Label Label1
        {
            get => _Label1;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label1 = value;
        }

        internal virtual TextBox txtFirstName
        {
            get => _txtFirstName;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtFirstName = value;
        }

        internal virtual Label Label4
        {
            get => _Label4;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label4 = value;
        }

        internal virtual TextBox txtMobileNo2
        {
            get => _txtMobileNo2;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtMobileNo2 = value;
        }

        internal virtual Label Label5
        {
            get => _Label5;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label5 = value;
        }

        internal virtual MaskedTextBox mskDOB
        {
            get => _mskDOB;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _mskDOB = value;
        }

        internal virtual TextBox txtMiddleName
        {
            get => _txtMiddleName;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtMiddleName = value;
        }

        internal virtual TextBox txtLastName
        {
            get => _txtLastName;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _txtLastName = value;
        }

        internal virtual Label Label7
        {
            get => _Label7;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label7 = value;
        }

        internal virtual ComboBox cboStatus
        {
            get => _cboStatus;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _cboStatus = value;
        }

        internal virtual Label Label8
        {
            get => _Label8;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label8 = value;
        }

        internal virtual Label Label27
        {
            get => _Label27;
            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label27 = value;
        }

    }
}
