using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win;

namespace ElveTra
{
    public partial class frmITR5U_25
    {
        internal virtual Label Label9 { get { return _Label9; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label9 = value; } }
        internal virtual TextBox txtPAN { get { return _txtPAN; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtPAN = value; } }
        internal virtual Label Label10 { get { return _Label10; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label10 = value; } }
        internal virtual TextBox txtAddress1 { get { return _txtAddress1; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtAddress1 = value; } }
        internal virtual Label Label11 { get { return _Label11; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label11 = value; } }
        internal virtual TextBox txtAddress2 { get { return _txtAddress2; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtAddress2 = value; } }
        internal virtual Label Label12 { get { return _Label12; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label12 = value; } }
        internal virtual TextBox txtAddress3 { get { return _txtAddress3; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtAddress3 = value; } }
        internal virtual TextBox txtAddress4 { get { return _txtAddress4; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtAddress4 = value; } }
        internal virtual Label Label13 { get { return _Label13; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label13 = value; } }
        internal virtual Label Label14 { get { return _Label14; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label14 = value; } }
        internal virtual ComboBox cboState { get { return _cboState; } [MethodImpl(MethodImplOptions.Synchronized)] set { _cboState = value; } }
        internal virtual TextBox txtCity { get { return _txtCity; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtCity = value; } }
        internal virtual Label Label15 { get { return _Label15; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label15 = value; } }
        internal virtual Label Label16 { get { return _Label16; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label16 = value; } }
        internal virtual TextBox txtPIN { get { return _txtPIN; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtPIN = value; } }
        internal virtual Label Label17 { get { return _Label17; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label17 = value; } }
        internal virtual Label Label18 { get { return _Label18; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label18 = value; } }
        internal virtual TextBox txtEmail1 { get { return _txtEmail1; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtEmail1 = value; } }
        internal virtual Label Label20 { get { return _Label20; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label20 = value; } }
        internal virtual TextBox txtSTDCode { get { return _txtSTDCode; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtSTDCode = value; } }
        internal virtual TextBox txtMobileNo1 { get { return _txtMobileNo1; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtMobileNo1 = value; } }
        internal virtual TextBox txtPhoneNo { get { return _txtPhoneNo; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtPhoneNo = value; } }
        internal virtual Label Label19 { get { return _Label19; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label19 = value; } }
        internal virtual Label Label204 { get { return _Label204; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label204 = value; } }
        internal virtual Label Label231 { get { return _Label231; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label231 = value; } }
        internal virtual TextBox mskReprPAN { get { return _mskReprPAN; } [MethodImpl(MethodImplOptions.Synchronized)] set { _mskReprPAN = value; } }
        internal virtual TextBox txtReprAddress { get { return _txtReprAddress; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtReprAddress = value; } }
        internal virtual TextBox txtReprName { get { return _txtReprName; } [MethodImpl(MethodImplOptions.Synchronized)] set { _txtReprName = value; } }
        internal virtual Label Label32 { get { return _Label32; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label32 = value; } }
        internal virtual Label Label31 { get { return _Label31; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label31 = value; } }
        internal virtual Label Label230 { get { return _Label230; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label230 = value; } }
        internal virtual Label Label228 { get { return _Label228; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label228 = value; } }
        internal virtual Label Label209 { get { return _Label209; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label209 = value; } }
        internal virtual Label lblBS { get { return _lblBS; } [MethodImpl(MethodImplOptions.Synchronized)] set { _lblBS = value; } }
        internal virtual FpSpread sprBalanceSheet { get { return _sprBalanceSheet; } [MethodImpl(MethodImplOptions.Synchronized)] set { _sprBalanceSheet = value; } }
        internal virtual SheetView sprBalanceSheet_Sheet1 { get { return _sprBalanceSheet_Sheet1; } [MethodImpl(MethodImplOptions.Synchronized)] set { _sprBalanceSheet_Sheet1 = value; } }
        internal virtual Label lblpl { get { return _lblpl; } [MethodImpl(MethodImplOptions.Synchronized)] set { _lblpl = value; } }
        internal virtual TextBox txtBusinessIncome { get { return _txtBusinessIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtHPIncome_TextChanged; TextBox _txtBusinessIncome = this._txtBusinessIncome; if (_txtBusinessIncome != null) { _txtBusinessIncome.TextChanged -= _hTextChanged; } this._txtBusinessIncome = value; _txtBusinessIncome = this._txtBusinessIncome; if (_txtBusinessIncome != null) { _txtBusinessIncome.TextChanged += _hTextChanged; } } }
        internal virtual Label Label178 { get { return _Label178; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label178 = value; } }
        internal virtual TextBox txtPFFromSpecifiedBusiness { get { return _txtPFFromSpecifiedBusiness; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtPGFromBusiness_TextChanged; TextBox _txtPFFromSpecifiedBusiness = this._txtPFFromSpecifiedBusiness; if (_txtPFFromSpecifiedBusiness != null) { _txtPFFromSpecifiedBusiness.TextChanged -= _hTextChanged; } this._txtPFFromSpecifiedBusiness = value; _txtPFFromSpecifiedBusiness = this._txtPFFromSpecifiedBusiness; if (_txtPFFromSpecifiedBusiness != null) { _txtPFFromSpecifiedBusiness.TextChanged += _hTextChanged; } } }
        internal virtual TextBox txtPFFromSpeculativeBusiness { get { return _txtPFFromSpeculativeBusiness; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtPGFromBusiness_TextChanged; TextBox _txtPFFromSpeculativeBusiness = this._txtPFFromSpeculativeBusiness; if (_txtPFFromSpeculativeBusiness != null) { _txtPFFromSpeculativeBusiness.TextChanged -= _hTextChanged; } this._txtPFFromSpeculativeBusiness = value; _txtPFFromSpeculativeBusiness = this._txtPFFromSpeculativeBusiness; if (_txtPFFromSpeculativeBusiness != null) { _txtPFFromSpeculativeBusiness.TextChanged += _hTextChanged; } } }
        internal virtual TextBox txtPGFromBusiness { get { return _txtPGFromBusiness; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtPGFromBusiness_TextChanged; TextBox _txtPGFromBusiness = this._txtPGFromBusiness; if (_txtPGFromBusiness != null) { _txtPGFromBusiness.TextChanged -= _hTextChanged; } this._txtPGFromBusiness = value; _txtPGFromBusiness = this._txtPGFromBusiness; if (_txtPGFromBusiness != null) { _txtPGFromBusiness.TextChanged += _hTextChanged; } } }
        internal virtual Label Label251 { get { return _Label251; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label251 = value; } }
        internal virtual Label Label250 { get { return _Label250; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label250 = value; } }
        internal virtual Label Label249 { get { return _Label249; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label249 = value; } }
        internal virtual Label Label142 { get { return _Label142; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label142 = value; } }
        internal virtual Label Label36 { get { return _Label36; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label36 = value; } }
        internal virtual TextBox txtSTCGAppRate { get { return _txtSTCGAppRate; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtSTCG15Per_TextChanged; TextBox _txtSTCGAppRate = this._txtSTCGAppRate; if (_txtSTCGAppRate != null) { _txtSTCGAppRate.TextChanged -= _hTextChanged; } this._txtSTCGAppRate = value; _txtSTCGAppRate = this._txtSTCGAppRate; if (_txtSTCGAppRate != null) { _txtSTCGAppRate.TextChanged += _hTextChanged; } } }
        internal virtual Label Label222 { get { return _Label222; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label222 = value; } }
        internal virtual Label Label37 { get { return _Label37; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label37 = value; } }
        internal virtual Label Label44 { get { return _Label44; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label44 = value; } }
        internal virtual Label Label45 { get { return _Label45; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label45 = value; } }
        internal virtual Label Label46 { get { return _Label46; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label46 = value; } }
        internal virtual Label Label47 { get { return _Label47; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label47 = value; } }
        internal virtual Label Label48 { get { return _Label48; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label48 = value; } }
        internal virtual Label Label49 { get { return _Label49; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label49 = value; } }
        internal virtual Label Label50 { get { return _Label50; } [MethodImpl(MethodImplOptions.Synchronized)] set { _Label50 = value; } }
        internal virtual TextBox txtHPIncome { get { return _txtHPIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtHPIncome_TextChanged; TextBox _txtHPIncome = this._txtHPIncome; if (_txtHPIncome != null) { _txtHPIncome.TextChanged -= _hTextChanged; } this._txtHPIncome = value; _txtHPIncome = this._txtHPIncome; if (_txtHPIncome != null) { _txtHPIncome.TextChanged += _hTextChanged; } } }
        internal virtual TextBox txtSTCG15Per { get { return _txtSTCG15Per; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtSTCG15Per_TextChanged; TextBox _txtSTCG15Per = this._txtSTCG15Per; if (_txtSTCG15Per != null) { _txtSTCG15Per.TextChanged -= _hTextChanged; } this._txtSTCG15Per = value; _txtSTCG15Per = this._txtSTCG15Per; if (_txtSTCG15Per != null) { _txtSTCG15Per.TextChanged += _hTextChanged; } } }
        internal virtual TextBox txtSTCG30Per { get { return _txtSTCG30Per; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtSTCG15Per_TextChanged; TextBox _txtSTCG30Per = this._txtSTCG30Per; if (_txtSTCG30Per != null) { _txtSTCG30Per.TextChanged -= _hTextChanged; } this._txtSTCG30Per = value; _txtSTCG30Per = this._txtSTCG30Per; if (_txtSTCG30Per != null) { _txtSTCG30Per.TextChanged += _hTextChanged; } } }
        internal virtual TextBox txtTotalSTCG { get { return _txtTotalSTCG; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtTotalSTCG_TextChanged; TextBox _txtTotalSTCG = this._txtTotalSTCG; if (_txtTotalSTCG != null) { _txtTotalSTCG.TextChanged -= _hTextChanged; } this._txtTotalSTCG = value; _txtTotalSTCG = this._txtTotalSTCG; if (_txtTotalSTCG != null) { _txtTotalSTCG.TextChanged += _hTextChanged; } } }
        internal virtual TextBox txtLTCG10Per { get { return _txtLTCG10Per; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtLTCG10Per_TextChanged; TextBox _txtLTCG10Per = this._txtLTCG10Per; if (_txtLTCG10Per != null) { _txtLTCG10Per.TextChanged -= _hTextChanged; } this._txtLTCG10Per = value; _txtLTCG10Per = this._txtLTCG10Per; if (_txtLTCG10Per != null) { _txtLTCG10Per.TextChanged += _hTextChanged; } } }
        internal virtual TextBox txtLTCG20Per { get { return _txtLTCG20Per; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtLTCG10Per_TextChanged; TextBox _txtLTCG20Per = this._txtLTCG20Per; if (_txtLTCG20Per != null) { _txtLTCG20Per.TextChanged -= _hTextChanged; } this._txtLTCG20Per = value; _txtLTCG20Per = this._txtLTCG20Per; if (_txtLTCG20Per != null) { _txtLTCG20Per.TextChanged += _hTextChanged; } } }
        internal virtual TextBox txtLTCG { get { return _txtLTCG; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtTotalSTCG_TextChanged; TextBox _txtLTCG = this._txtLTCG; if (_txtLTCG != null) { _txtLTCG.TextChanged -= _hTextChanged; } this._txtLTCG = value; _txtLTCG = this._txtLTCG; if (_txtLTCG != null) { _txtLTCG.TextChanged += _hTextChanged; } } }
        internal virtual TextBox txtCGIncome { get { return _txtCGIncome; } [MethodImpl(MethodImplOptions.Synchronized)] set { EventHandler _hTextChanged = this.txtHPIncome_TextChanged; TextBox _txtCGIncome = this._txtCGIncome; if (_txtCGIncome != null) { _txtCGIncome.TextChanged -= _hTextChanged; } this._txtCGIncome = value; _txtCGIncome = this._txtCGIncome; if (_txtCGIncome != null) { _txtCGIncome.TextChanged += _hTextChanged; } } }
    }
}
