using Microsoft.VisualBasic;
using MySql.Data;
using MySql.Data.MySqlClient;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label503{ get{ return _Label503; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label503 = value; } }
        internal virtual System.Windows.Forms.CheckBox ChkMaxMin
        {
            get{ return _ChkMaxMin; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _ChkMaxMin != null){ _ChkMaxMin.CheckedChanged -= ChkMaxMin_CheckedChanged;}
                _ChkMaxMin = value;if (_ChkMaxMin != null)_ChkMaxMin.CheckedChanged += ChkMaxMin_CheckedChanged; }
        }
        internal virtual System.Windows.Forms.LinkLabel LinkRefBFLA
        {
            get{ return _LinkRefBFLA; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _LinkRefBFLA != null){ _LinkRefBFLA.LinkClicked -= LinkRefBFLA_LinkClicked;}
                _LinkRefBFLA = value;if (_LinkRefBFLA != null)_LinkRefBFLA.LinkClicked += LinkRefBFLA_LinkClicked; }
        }
        internal virtual System.Windows.Forms.PictureBox piclocknewregime
        {
            get{ return _piclocknewregime; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _piclocknewregime != null){ _piclocknewregime.Click -= piclocknewregime_Click;}
                _piclocknewregime = value;if (_piclocknewregime != null)_piclocknewregime.Click += piclocknewregime_Click; }
        }
        internal virtual System.Windows.Forms.Label Label512{ get{ return _Label512; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label512 = value; } }
        internal virtual System.Windows.Forms.Label Label511{ get{ return _Label511; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label511 = value; } }
        internal virtual System.Windows.Forms.Label Label510{ get{ return _Label510; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label510 = value; } }
        internal virtual System.Windows.Forms.Label Label509{ get{ return _Label509; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label509 = value; } }
        internal virtual System.Windows.Forms.Label Label508{ get{ return _Label508; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label508 = value; } }
        internal virtual System.Windows.Forms.LinkLabel LinkLabel2
        {
            get{ return _LinkLabel2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _LinkLabel2 != null){ _LinkLabel2.LinkClicked -= LinkLabel2_LinkClicked;}
                _LinkLabel2 = value;if (_LinkLabel2 != null)_LinkLabel2.LinkClicked += LinkLabel2_LinkClicked; }
        }
        internal virtual System.Windows.Forms.Button btnRecal87A
        {
            get{ return _btnRecal87A; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _btnRecal87A != null){ _btnRecal87A.Click -= btnRecal87A_Click;}
                _btnRecal87A = value;if (_btnRecal87A != null)_btnRecal87A.Click += btnRecal87A_Click; }
        }
        internal virtual System.Windows.Forms.CheckBox ChkManual{ get{ return _ChkManual; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _ChkManual = value; } }
        internal virtual System.Windows.Forms.TabPage TabPage25{ get{ return _TabPage25; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _TabPage25 = value; } }
        internal virtual System.Windows.Forms.TabPage TabPage26{ get{ return _TabPage26; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _TabPage26 = value; } }
        internal virtual System.Windows.Forms.Label Label513{ get{ return _Label513; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label513 = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox mskITRUpan{ get{ return _mskITRUpan; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _mskITRUpan = value; } }
        internal virtual System.Windows.Forms.Label Label514{ get{ return _Label514; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label514 = value; } }
        internal virtual System.Windows.Forms.ComboBox cboITRUITRType{ get{ return _cboITRUITRType; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _cboITRUITRType = value; } }
        internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
        {
            get{ return _cboITRUTaxReturn; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _cboITRUTaxReturn != null){ _cboITRUTaxReturn.SelectedIndexChanged -= cboITRUTaxReturn_SelectedIndexChanged;}
                _cboITRUTaxReturn = value;if (_cboITRUTaxReturn != null)_cboITRUTaxReturn.SelectedIndexChanged += cboITRUTaxReturn_SelectedIndexChanged; }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
        {
            get{ return _sprITRUReasons; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _sprITRUReasons != null){ _sprITRUReasons.Advance -= sprReasons_Advance;_sprITRUReasons.MouseDown -= sprITRUReasons_MouseDown;}
                _sprITRUReasons = value;if (_sprITRUReasons != null){ _sprITRUReasons.Advance += sprReasons_Advance;_sprITRUReasons.MouseDown += sprITRUReasons_MouseDown; } }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprITRUReasons_Sheet1{ get{ return _sprITRUReasons_Sheet1; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _sprITRUReasons_Sheet1 = value; } }
        internal virtual System.Windows.Forms.ComboBox cboITRUTaxcredit{ get{ return _cboITRUTaxcredit; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _cboITRUTaxcredit = value; } }
        internal virtual System.Windows.Forms.Label Label515{ get{ return _Label515; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label515 = value; } }
        internal virtual System.Windows.Forms.ComboBox cboITRUAssyr
        {
            get{ return _cboITRUAssyr; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _cboITRUAssyr != null){ _cboITRUAssyr.SelectedIndexChanged -= cboITRUAssyr_SelectedIndexChanged;}
                _cboITRUAssyr = value;if (_cboITRUAssyr != null)_cboITRUAssyr.SelectedIndexChanged += cboITRUAssyr_SelectedIndexChanged; }
        }
        internal virtual System.Windows.Forms.Label Label516{ get{ return _Label516; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label516 = value; } }
        internal virtual System.Windows.Forms.Label Label517{ get{ return _Label517; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label517 = value; } }
        internal virtual System.Windows.Forms.ComboBox cboITRUField139{ get{ return _cboITRUField139; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _cboITRUField139 = value; } }
        internal virtual System.Windows.Forms.Label Label518{ get{ return _Label518; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label518 = value; } }
        internal virtual System.Windows.Forms.TextBox txtITRUAssesseeName{ get{ return _txtITRUAssesseeName; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _txtITRUAssesseeName = value; } }
        internal virtual System.Windows.Forms.Label Label519{ get{ return _Label519; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label519 = value; } }
        internal virtual System.Windows.Forms.Label Label520{ get{ return _Label520; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label520 = value; } }
        internal virtual System.Windows.Forms.Label Label521{ get{ return _Label521; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label521 = value; } }
        internal virtual System.Windows.Forms.Label Label522{ get{ return _Label522; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label522 = value; } }
        internal virtual System.Windows.Forms.ComboBox cboITRUpdatingInc{ get{ return _cboITRUpdatingInc; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _cboITRUpdatingInc = value; } }
        internal virtual System.Windows.Forms.Label Label523{ get{ return _Label523; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label523 = value; } }
        internal virtual System.Windows.Forms.ComboBox cboITRUfill139{ get{ return _cboITRUfill139; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _cboITRUfill139 = value; } }
        internal virtual System.Windows.Forms.Label Label524{ get{ return _Label524; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label524 = value; } }
        internal virtual System.Windows.Forms.Label Label525{ get{ return _Label525; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label525 = value; } }
        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarId{ get{ return _txtITRUAdhaarId; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _txtITRUAdhaarId = value; } }
        internal virtual System.Windows.Forms.Label Label526{ get{ return _Label526; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label526 = value; } }
        internal virtual System.Windows.Forms.Label Label527{ get{ return _Label527; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label527 = value; } }
        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarNo{ get{ return _txtITRUAdhaarNo; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _txtITRUAdhaarNo = value; } }
        internal virtual System.Windows.Forms.MaskedTextBox mskITRUDate{ get{ return _mskITRUDate; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _mskITRUDate = value; } }
        internal virtual System.Windows.Forms.TextBox txtITRUAck{ get{ return _txtITRUAck; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _txtITRUAck = value; } }
        internal virtual System.Windows.Forms.Label Label528{ get{ return _Label528; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label528 = value; } }
        internal virtual System.Windows.Forms.Label Label529{ get{ return _Label529; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label529 = value; } }
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
        {
            get{ return _sprITRUReturn; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _sprITRUReturn != null){ _sprITRUReturn.Advance -= sprReturn_Advance;_sprITRUReturn.MouseDown -= sprITRUReturn_MouseDown;}
                _sprITRUReturn = value;if (_sprITRUReturn != null){ _sprITRUReturn.Advance += sprReturn_Advance;_sprITRUReturn.MouseDown += sprITRUReturn_MouseDown; } }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprITRUReturn_Sheet1{ get{ return _sprITRUReturn_Sheet1; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _sprITRUReturn_Sheet1 = value; } }
        internal virtual System.Windows.Forms.Label Label530{ get{ return _Label530; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label530 = value; } }
        internal virtual System.Windows.Forms.Label Label531{ get{ return _Label531; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label531 = value; } }
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
        {
            get{ return _sprITRUTxPayment2; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _sprITRUTxPayment2 != null){ _sprITRUTxPayment2.Advance -= sprITRUTxPayment2_Advance;_sprITRUTxPayment2.Change -= sprITRUTxPayment2_Change;_sprITRUTxPayment2.MouseDown -= sprITRUTxPayment2_MouseDown;}
                _sprITRUTxPayment2 = value;if (_sprITRUTxPayment2 != null){ _sprITRUTxPayment2.Advance += sprITRUTxPayment2_Advance;_sprITRUTxPayment2.Change += sprITRUTxPayment2_Change;_sprITRUTxPayment2.MouseDown += sprITRUTxPayment2_MouseDown; } }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1{ get{ return _sprITRUTxPayment2_Sheet1; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _sprITRUTxPayment2_Sheet1 = value; } }
        internal virtual System.Windows.Forms.TextBox txtITRU140B2{ get{ return _txtITRU140B2; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _txtITRU140B2 = value; } }
        internal virtual System.Windows.Forms.TextBox txtITRURelifamt{ get{ return _txtITRURelifamt; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _txtITRURelifamt = value; } }
        internal virtual System.Windows.Forms.Label Label532{ get{ return _Label532; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label532 = value; } }
        internal virtual System.Windows.Forms.Label Label533{ get{ return _Label533; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label533 = value; } }
        internal virtual System.Windows.Forms.Label Label534{ get{ return _Label534; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label534 = value; } }
        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment
        {
            get{ return _sprITRUTxPayment; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _sprITRUTxPayment != null){ _sprITRUTxPayment.Change -= sprITRUTxPayment_Change;_sprITRUTxPayment.Advance -= sprITRUTxPayment_Advance;_sprITRUTxPayment.MouseDown -= sprITRUTxPayment_MouseDown;}
                _sprITRUTxPayment = value;if (_sprITRUTxPayment != null){ _sprITRUTxPayment.Change += sprITRUTxPayment_Change;_sprITRUTxPayment.Advance += sprITRUTxPayment_Advance;_sprITRUTxPayment.MouseDown += sprITRUTxPayment_MouseDown; } }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment_Sheet1{ get{ return _sprITRUTxPayment_Sheet1; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _sprITRUTxPayment_Sheet1 = value; } }
        internal virtual System.Windows.Forms.TextBox txtITRU140B
        {
            get{ return _txtITRU140B; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ if( _txtITRU140B != null){ _txtITRU140B.TextChanged -= txtITRU140B_TextChanged;}
                _txtITRU140B = value;if (_txtITRU140B != null)_txtITRU140B.TextChanged += txtITRU140B_TextChanged; }
        }
        internal virtual System.Windows.Forms.Label Label535{ get{ return _Label535; } [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]set{ _Label535 = value; } }
    }
}
