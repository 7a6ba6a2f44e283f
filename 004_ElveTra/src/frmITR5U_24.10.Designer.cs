namespace ElveTra
{
    public partial class frmITR5U_24 : global::System.Windows.Forms.Form
    {
        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA4
        {
            get { return _sprSchITR2FA4; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var oldSpread = _sprSchITR2FA4;
                if (oldSpread is not null)
                {
                    oldSpread.Advance -= sprSchITR2FA4_Advance;
                    oldSpread.ComboCloseUp -= sprSchITR2FA4_ComboCloseUp;
                    ((global::System.Windows.Forms.Control)oldSpread).Leave -= sprSchITR2FA4_Leave;
                    ((global::System.Windows.Forms.Control)oldSpread).Enter -= sprSchITR2FA4_Enter;
                    ((global::System.Windows.Forms.Control)oldSpread).MouseDown -= sprSchITR2FA4_MouseDown;
                }
                _sprSchITR2FA4 = value;
                if (value is not null)
                {
                    value.Advance += sprSchITR2FA4_Advance;
                    value.ComboCloseUp += sprSchITR2FA4_ComboCloseUp;
                    ((global::System.Windows.Forms.Control)value).Leave += sprSchITR2FA4_Leave;
                    ((global::System.Windows.Forms.Control)value).Enter += sprSchITR2FA4_Enter;
                    ((global::System.Windows.Forms.Control)value).MouseDown += sprSchITR2FA4_MouseDown;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchITR2FA4_Sheet1
        {
            get { return _sprSchITR2FA4_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprSchITR2FA4_Sheet1 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA3
        {
            get { return _sprSchITR2FA3; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var oldSpread = _sprSchITR2FA3;
                if (oldSpread is not null)
                {
                    oldSpread.Advance -= sprSchITR2FA3_Advance;
                    oldSpread.ComboCloseUp -= sprSchITR2FA3_ComboCloseUp;
                    ((global::System.Windows.Forms.Control)oldSpread).Leave -= sprSchITR2FA3_Leave;
                    ((global::System.Windows.Forms.Control)oldSpread).Enter -= sprSchITR2FA3_Enter;
                    ((global::System.Windows.Forms.Control)oldSpread).MouseDown -= sprSchITR2FA3_MouseDown;
                }
                _sprSchITR2FA3 = value;
                if (value is not null)
                {
                    value.Advance += sprSchITR2FA3_Advance;
                    value.ComboCloseUp += sprSchITR2FA3_ComboCloseUp;
                    ((global::System.Windows.Forms.Control)value).Leave += sprSchITR2FA3_Leave;
                    ((global::System.Windows.Forms.Control)value).Enter += sprSchITR2FA3_Enter;
                    ((global::System.Windows.Forms.Control)value).MouseDown += sprSchITR2FA3_MouseDown;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchITR2FA3_Sheet1
        {
            get { return _sprSchITR2FA3_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprSchITR2FA3_Sheet1 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchITR2FA2
        {
            get { return _sprSchITR2FA2; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var oldSpread = _sprSchITR2FA2;
                if (oldSpread is not null)
                {
                    oldSpread.Advance -= sprSchITR2FA2_Advance;
                    oldSpread.ComboCloseUp -= sprSchITR2FA2_ComboCloseUp;
                    ((global::System.Windows.Forms.Control)oldSpread).Leave -= sprSchITR2FA2_Leave;
                    ((global::System.Windows.Forms.Control)oldSpread).Enter -= sprSchITR2FA2_Enter;
                    ((global::System.Windows.Forms.Control)oldSpread).MouseDown -= sprSchITR2FA2_MouseDown;
                }
                _sprSchITR2FA2 = value;
                if (value is not null)
                {
                    value.Advance += sprSchITR2FA2_Advance;
                    value.ComboCloseUp += sprSchITR2FA2_ComboCloseUp;
                    ((global::System.Windows.Forms.Control)value).Leave += sprSchITR2FA2_Leave;
                    ((global::System.Windows.Forms.Control)value).Enter += sprSchITR2FA2_Enter;
                    ((global::System.Windows.Forms.Control)value).MouseDown += sprSchITR2FA2_MouseDown;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchITR2FA2_Sheet1
        {
            get { return _sprSchITR2FA2_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprSchITR2FA2_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label415
        {
            get { return _Label415; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label415 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label416
        {
            get { return _Label416; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label416 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label417
        {
            get { return _Label417; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label417 = value; }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboBusinessTrustFlag
        {
            get { return _cboBusinessTrustFlag; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboBusinessTrustFlag = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label418
        {
            get { return _Label418; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label418 = value; }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboSec115UB
        {
            get { return _cboSec115UB; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboSec115UB = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label419
        {
            get { return _Label419; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label419 = value; }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboNRIPE
        {
            get { return _cboNRIPE; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboNRIPE = value; }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboForeignExchangeFlag
        {
            get { return _cboForeignExchangeFlag; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboForeignExchangeFlag = value; }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboAsseseeRepFlg
        {
            get { return _cboAsseseeRepFlg; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_cboAsseseeRepFlg is not null) _cboAsseseeRepFlg.SelectedIndexChanged -= cboAsseseeRepFlg_SelectedIndexChanged;
                _cboAsseseeRepFlg = value;
                if (_cboAsseseeRepFlg is not null) _cboAsseseeRepFlg.SelectedIndexChanged += cboAsseseeRepFlg_SelectedIndexChanged;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboStartUpDPIITFlag
        {
            get { return _cboStartUpDPIITFlag; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboStartUpDPIITFlag = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label420
        {
            get { return _Label420; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label420 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtRecgnNumAllottedByDPIIT
        {
            get { return _txtRecgnNumAllottedByDPIIT; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtRecgnNumAllottedByDPIIT = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label29
        {
            get { return _Label29; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label29 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCertificationNumber
        {
            get { return _txtCertificationNumber; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtCertificationNumber = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label421
        {
            get { return _Label421; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label421 = value; }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboInterMinisterialCertFlag
        {
            get { return _cboInterMinisterialCertFlag; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboInterMinisterialCertFlag = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label28
        {
            get { return _Label28; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label28 = value; }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboRepCapacity
        {
            get { return _cboRepCapacity; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _cboRepCapacity = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label253
        {
            get { return _Label253; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label253 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprGST
        {
            get { return _sprGST; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprGST is not null) ((global::System.Windows.Forms.Control)_sprGST).MouseDown -= sprGST_MouseDown;
                _sprGST = value;
                if (_sprGST is not null) ((global::System.Windows.Forms.Control)_sprGST).MouseDown += sprGST_MouseDown;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprGST_Sheet1
        {
            get { return _sprGST_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprGST_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label422
        {
            get { return _Label422; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label422 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCapitalBalance
        {
            get { return _txtCapitalBalance; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtCapitalBalance = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalAmtOfShare
        {
            get { return _txtTotalAmtOfShare; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalAmtOfShare = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label423
        {
            get { return _Label423; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label423 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label424
        {
            get { return _Label424; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label424 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNumberOfFirms
        {
            get { return _txtNumberOfFirms; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtNumberOfFirms = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label425
        {
            get { return _Label425; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label425 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail
        {
            get { return _sprSchIFPartenerDetail; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var oldSpread = _sprSchIFPartenerDetail;
                if (oldSpread is not null)
                {
                    ((global::System.Windows.Forms.Control)oldSpread).MouseDown -= sprSchIFPartenerDetail_MouseDown;
                    oldSpread.Change -= sprSchIFPartenerDetail_Change;
                    oldSpread.Advance -= sprSchIFPartenerDetail_Advance;
                }
                _sprSchIFPartenerDetail = value;
                if (value is not null)
                {
                    ((global::System.Windows.Forms.Control)value).MouseDown += sprSchIFPartenerDetail_MouseDown;
                    value.Change += sprSchIFPartenerDetail_Change;
                    value.Advance += sprSchIFPartenerDetail_Advance;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1
        {
            get { return _sprSchIFPartenerDetail_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprSchIFPartenerDetail_Sheet1 = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprLTCG
        {
            get { return _sprLTCG; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var oldSpread = _sprLTCG;
                if (oldSpread is not null)
                {
                    oldSpread.Change -= sprLTCG_Change;
                    oldSpread.ButtonClicked -= sprLTCG_ButtonClicked;
                }
                _sprLTCG = value;
                if (value is not null)
                {
                    value.Change += sprLTCG_Change;
                    value.ButtonClicked += sprLTCG_ButtonClicked;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
        {
            get { return _sprLTCG_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprLTCG_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label365
        {
            get { return _Label365; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label365 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIncInvstmntFundRefrd
        {
            get { return _txtIncInvstmntFundRefrd; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncInvstmntFundRefrd is not null) _txtIncInvstmntFundRefrd.TextChanged -= txtDeduction10A_TextChanged;
                _txtIncInvstmntFundRefrd = value;
                if (_txtIncInvstmntFundRefrd is not null) _txtIncInvstmntFundRefrd.TextChanged += txtDeduction10A_TextChanged;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label426
        {
            get { return _Label426; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label426 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIncBusTrustRefrd
        {
            get { return _txtIncBusTrustRefrd; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncBusTrustRefrd is not null) _txtIncBusTrustRefrd.TextChanged -= txtDeduction10A_TextChanged;
                _txtIncBusTrustRefrd = value;
                if (_txtIncBusTrustRefrd is not null) _txtIncBusTrustRefrd.TextChanged += txtDeduction10A_TextChanged;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label427
        {
            get { return _Label427; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label427 = value; }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIncNtFrmngPartOfTotalInc
        {
            get { return _txtIncNtFrmngPartOfTotalInc; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncNtFrmngPartOfTotalInc is not null) _txtIncNtFrmngPartOfTotalInc.TextChanged -= txtGrossTotalIncome_TextChanged;
                _txtIncNtFrmngPartOfTotalInc = value;
                if (_txtIncNtFrmngPartOfTotalInc is not null) _txtIncNtFrmngPartOfTotalInc.TextChanged += txtGrossTotalIncome_TextChanged;
            }
        }

        internal virtual global::System.Windows.Forms.ToolTip ToolTip2
        {
            get { return _ToolTip2; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _ToolTip2 = value; }
        }

        internal virtual global::System.Windows.Forms.GroupBox grbITRDetails
        {
            get { return _grbITRDetails; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _grbITRDetails = value; }
        }

        internal virtual global::System.Windows.Forms.Button btnITRDetails
        {
            get { return _btnITRDetails; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_btnITRDetails is not null) _btnITRDetails.Click -= btnITRDetails_Click;
                _btnITRDetails = value;
                if (_btnITRDetails is not null) _btnITRDetails.Click += btnITRDetails_Click;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtITRDetails
        {
            get { return _txtITRDetails; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtITRDetails = value; }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITRDetails
        {
            get { return _sprITRDetails; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var oldSpread = _sprITRDetails;
                if (oldSpread is not null)
                {
                    oldSpread.Advance -= sprITRDetails_Advance;
                    oldSpread.Change -= sprITRDetails_Change;
                    ((global::System.Windows.Forms.Control)oldSpread).MouseDown -= sprITRDetails_MouseDown;
                }
                _sprITRDetails = value;
                if (value is not null)
                {
                    value.Advance += sprITRDetails_Advance;
                    value.Change += sprITRDetails_Change;
                    ((global::System.Windows.Forms.Control)value).MouseDown += sprITRDetails_MouseDown;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
        {
            get { return _sprITRDetails_Sheet1; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprITRDetails_Sheet1 = value; }
        }

        internal virtual global::System.Windows.Forms.Label Label429
        {
            get { return _Label429; }
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label429 = value; }
        }
    }
}
