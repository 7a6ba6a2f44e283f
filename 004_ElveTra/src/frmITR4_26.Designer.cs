using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR4_26 : System.Windows.Forms.Form
    {
        internal virtual TextBox txtTotalDeduction
        {
            get { return _txtTotalDeduction; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTotalDeduction_TextChanged;
                if (_txtTotalDeduction != null) _txtTotalDeduction.TextChanged -= handler;
                _txtTotalDeduction = value;
                if (_txtTotalDeduction != null) _txtTotalDeduction.TextChanged += handler;
            }
        }
        internal virtual Label Label35 { get { return _Label35; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label35 = value; } }
        internal virtual Label Label36 { get { return _Label36; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label36 = value; } }
        internal virtual TextBox txtBusinessIncome
        {
            get { return _txtBusinessIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtBusinessIncome_TextChanged;
                if (_txtBusinessIncome != null) _txtBusinessIncome.TextChanged -= handler;
                _txtBusinessIncome = value;
                if (_txtBusinessIncome != null) _txtBusinessIncome.TextChanged += handler;
            }
        }
        internal virtual Label Label33 { get { return _Label33; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label33 = value; } }
        internal virtual Label Label41 { get { return _Label41; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label41 = value; } }
        internal virtual Label Label40 { get { return _Label40; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label40 = value; } }
        internal virtual TextBox txtInterest234C
        {
            get { return _txtInterest234C; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtInterest234A_TextChanged;
                if (_txtInterest234C != null) _txtInterest234C.TextChanged -= handler;
                _txtInterest234C = value;
                if (_txtInterest234C != null) _txtInterest234C.TextChanged += handler;
            }
        }
        internal virtual TextBox txtInterest234B
        {
            get { return _txtInterest234B; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtInterest234A_TextChanged;
                if (_txtInterest234B != null) _txtInterest234B.TextChanged -= handler;
                _txtInterest234B = value;
                if (_txtInterest234B != null) _txtInterest234B.TextChanged += handler;
            }
        }
        internal virtual TextBox txtInterest234A
        {
            get { return _txtInterest234A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtInterest234A_TextChanged;
                if (_txtInterest234A != null) _txtInterest234A.TextChanged -= handler;
                _txtInterest234A = value;
                if (_txtInterest234A != null) _txtInterest234A.TextChanged += handler;
            }
        }
        internal virtual TextBox txtTotIntrstPayable
        {
            get { return _txtTotIntrstPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTotIntrstPayable_TextChanged;
                if (_txtTotIntrstPayable != null) _txtTotIntrstPayable.TextChanged -= handler;
                _txtTotIntrstPayable = value;
                if (_txtTotIntrstPayable != null) _txtTotIntrstPayable.TextChanged += handler;
            }
        }
        internal virtual TextBox txtBalanceTaxPayable
        {
            get { return _txtBalanceTaxPayable; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtBalanceTaxPayable_TextChanged;
                if (_txtBalanceTaxPayable != null) _txtBalanceTaxPayable.TextChanged -= handler;
                _txtBalanceTaxPayable = value;
                if (_txtBalanceTaxPayable != null) _txtBalanceTaxPayable.TextChanged += handler;
            }
        }
        internal virtual TextBox txtRelief89
        {
            get { return _txtRelief89; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTaxPlusSCEduCess_TextChanged;
                if (_txtRelief89 != null) _txtRelief89.TextChanged -= handler;
                _txtRelief89 = value;
                if (_txtRelief89 != null) _txtRelief89.TextChanged += handler;
            }
        }
        internal virtual TextBox txtTaxPlusSCEduCess
        {
            get { return _txtTaxPlusSCEduCess; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTaxPlusSCEduCess_TextChanged;
                if (_txtTaxPlusSCEduCess != null) _txtTaxPlusSCEduCess.TextChanged -= handler;
                _txtTaxPlusSCEduCess = value;
                if (_txtTaxPlusSCEduCess != null) _txtTaxPlusSCEduCess.TextChanged += handler;
            }
        }
        internal virtual TextBox txtEducationCess
        {
            get { return _txtEducationCess; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtEducationCess_TextChanged;
                if (_txtEducationCess != null) _txtEducationCess.TextChanged -= handler;
                _txtEducationCess = value;
                if (_txtEducationCess != null) _txtEducationCess.TextChanged += handler;
            }
        }
        internal virtual TextBox txtTaxPayableIncome
        {
            get { return _txtTaxPayableIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTaxPayableIncome_TextChanged;
                if (_txtTaxPayableIncome != null) _txtTaxPayableIncome.TextChanged -= handler;
                _txtTaxPayableIncome = value;
                if (_txtTaxPayableIncome != null) _txtTaxPayableIncome.TextChanged += handler;
            }
        }
        internal virtual Label Label44 { get { return _Label44; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label44 = value; } }
        internal virtual Label Label43 { get { return _Label43; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label43 = value; } }
        internal virtual Label Label42 { get { return _Label42; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label42 = value; } }
        internal virtual Label Label39 { get { return _Label39; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label39 = value; } }
        internal virtual Label Label38 { get { return _Label38; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label38 = value; } }
        internal virtual Label Label37 { get { return _Label37; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label37 = value; } }
        internal virtual Label Label48 { get { return _Label48; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label48 = value; } }
        internal virtual TextBox txtTaxPayable { get { return _txtTaxPayable; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTaxPayable = value; } }
        internal virtual TextBox txtTotalTaxPaid
        {
            get { return _txtTotalTaxPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTotalTaxPaid_TextChanged;
                if (_txtTotalTaxPaid != null) _txtTotalTaxPaid.TextChanged -= handler;
                _txtTotalTaxPaid = value;
                if (_txtTotalTaxPaid != null) _txtTotalTaxPaid.TextChanged += handler;
            }
        }
        internal virtual TextBox txtSATaxPaid
        {
            get { return _txtSATaxPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAdvTaxPaid_TextChanged;
                if (_txtSATaxPaid != null) _txtSATaxPaid.TextChanged -= handler;
                _txtSATaxPaid = value;
                if (_txtSATaxPaid != null) _txtSATaxPaid.TextChanged += handler;
            }
        }
        internal virtual TextBox txtTDSPaid
        {
            get { return _txtTDSPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAdvTaxPaid_TextChanged;
                if (_txtTDSPaid != null) _txtTDSPaid.TextChanged -= handler;
                _txtTDSPaid = value;
                if (_txtTDSPaid != null) _txtTDSPaid.TextChanged += handler;
            }
        }
        internal virtual TextBox txtAdvTaxPaid
        {
            get { return _txtAdvTaxPaid; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtAdvTaxPaid_TextChanged;
                if (_txtAdvTaxPaid != null) _txtAdvTaxPaid.TextChanged -= handler;
                _txtAdvTaxPaid = value;
                if (_txtAdvTaxPaid != null) _txtAdvTaxPaid.TextChanged += handler;
            }
        }
        internal virtual Label Label56 { get { return _Label56; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label56 = value; } }
        internal virtual Label Label55 { get { return _Label55; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label55 = value; } }
        internal virtual Label Label54 { get { return _Label54; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label54 = value; } }
        internal virtual Label Label53 { get { return _Label53; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label53 = value; } }
        internal virtual Label Label52 { get { return _Label52; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label52 = value; } }
        internal virtual Label Label51 { get { return _Label51; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label51 = value; } }
        internal virtual TextBox txtRefund { get { return _txtRefund; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtRefund = value; } }
        internal virtual Label Label58 { get { return _Label58; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label58 = value; } }
        internal virtual TextBox txtTRPAmount { get { return _txtTRPAmount; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTRPAmount = value; } }
        internal virtual TextBox txtNameOfTRP { get { return _txtNameOfTRP; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtNameOfTRP = value; } }
        internal virtual TextBox txtTRPIDNo { get { return _txtTRPIDNo; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtTRPIDNo = value; } }
        internal virtual Label Label78 { get { return _Label78; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label78 = value; } }
        internal virtual Label Label77 { get { return _Label77; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label77 = value; } }
        internal virtual Label Label76 { get { return _Label76; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label76 = value; } }
        internal virtual Label Label75 { get { return _Label75; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label75 = value; } }
        internal virtual MaskedTextBox mskFormDate { get { return _mskFormDate; } [MethodImpl(MethodImplOptions.Synchronized)] set { _mskFormDate = value; } }
        internal virtual TextBox txtVerificationPAN { get { return _txtVerificationPAN; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtVerificationPAN = value; } }
        internal virtual TextBox txtFormPlace { get { return _txtFormPlace; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtFormPlace = value; } }
        internal virtual Label Label73 { get { return _Label73; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label73 = value; } }
        internal virtual Label Label72 { get { return _Label72; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label72 = value; } }
        internal virtual Label Label71 { get { return _Label71; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label71 = value; } }
        internal virtual TextBox txtFatherName { get { return _txtFatherName; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtFatherName = value; } }
        internal virtual TextBox txtFullName { get { return _txtFullName; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtFullName = value; } }
        internal virtual FpSpread spr44ADBuss
        {
            get { return _spr44ADBuss; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler handler = spr44ADBuss_MouseDown;
                if (_spr44ADBuss != null) ((Control)_spr44ADBuss).MouseDown -= handler;
                _spr44ADBuss = value;
                if (_spr44ADBuss != null) ((Control)_spr44ADBuss).MouseDown += handler;
            }
        }
        internal virtual FpSpread sprNatureOfBusiness
        {
            get { return _sprNatureOfBusiness; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler advanceHandler = sprNatureOfBusiness_Advance;
                EditorNotifyEventHandler closeUpHandler = sprNatureOfBusiness_ComboCloseUp;
                MouseEventHandler mouseDownHandler = sprNatureOfBusiness_MouseDown;
                if (_sprNatureOfBusiness != null)
                {
                    _sprNatureOfBusiness.Advance -= advanceHandler;
                    _sprNatureOfBusiness.ComboCloseUp -= closeUpHandler;
                    ((Control)_sprNatureOfBusiness).MouseDown -= mouseDownHandler;
                }
                _sprNatureOfBusiness = value;
                if (_sprNatureOfBusiness != null)
                {
                    _sprNatureOfBusiness.Advance += advanceHandler;
                    _sprNatureOfBusiness.ComboCloseUp += closeUpHandler;
                    ((Control)_sprNatureOfBusiness).MouseDown += mouseDownHandler;
                }
            }
        }
        internal virtual SheetView sprNatureOfBusiness_Sheet1 { get { return _sprNatureOfBusiness_Sheet1; } [MethodImpl(MethodImplOptions.Synchronized)] set { _sprNatureOfBusiness_Sheet1 = value; } }
        internal virtual Label Label90 { get { return _Label90; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label90 = value; } }
        internal virtual Label Label88 { get { return _Label88; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label88 = value; } }
        internal virtual Label Label84 { get { return _Label84; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label84 = value; } }
        internal virtual Label Label99 { get { return _Label99; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label99 = value; } }
        internal virtual TextBox txtPIncFrmHVehicles
        {
            get { return _txtPIncFrmHVehicles; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtPIncFrmHVehicles_TextChanged;
                if (_txtPIncFrmHVehicles != null) _txtPIncFrmHVehicles.TextChanged -= handler;
                _txtPIncFrmHVehicles = value;
                if (_txtPIncFrmHVehicles != null) _txtPIncFrmHVehicles.TextChanged += handler;
            }
        }
    }
}
