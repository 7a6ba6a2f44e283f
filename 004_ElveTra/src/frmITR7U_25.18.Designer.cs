namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtT3LTCG125Per;
        private System.Windows.Forms.TextBox _txtT3STCG20Per;
        private System.Windows.Forms.Label _Label878;
        private System.Windows.Forms.Label _Label880;
        private System.Windows.Forms.TextBox _txttotHPInt;
        private System.Windows.Forms.Label _Label881;
        private FarPoint.Win.Spread.FpSpread _sprHPInterest;
        private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;
        private System.Windows.Forms.TextBox _txtDividend22f;
        private System.Windows.Forms.Label _Label882;
        private System.Windows.Forms.TextBox _txtTotalLTCGImmblPrprty;
        private System.Windows.Forms.TextBox _txtTotLTCGAF23July;
        private System.Windows.Forms.TextBox _txtTotLTCGBF23July;
        private System.Windows.Forms.Label _Label883;
        private System.Windows.Forms.Label _Label884;
        private System.Windows.Forms.Label _Label885;
        private System.Windows.Forms.TabPage _TabPage31;
        private System.Windows.Forms.TabPage _TabPage32;
        private System.Windows.Forms.Label _Label886;
        private System.Windows.Forms.MaskedTextBox _mskITRUpan;
        private System.Windows.Forms.Label _Label887;
        private System.Windows.Forms.ComboBox _cboITRUITRType;
        private FarPoint.Win.Spread.FpSpread _sprITRUReturn;
        private FarPoint.Win.Spread.SheetView _sprITRUReturn_Sheet1;
        private System.Windows.Forms.ComboBox _cboITRUTaxReturn;
        private FarPoint.Win.Spread.FpSpread _sprITRUReasons;
        private FarPoint.Win.Spread.SheetView _sprITRUReasons_Sheet1;
        private System.Windows.Forms.ComboBox _cboITRUTaxcredit;
        private System.Windows.Forms.Label _Label888;
        private System.Windows.Forms.ComboBox _cboITRUAssyr;
        private System.Windows.Forms.Label _Label889;
        private System.Windows.Forms.Label _Label890;
        private System.Windows.Forms.ComboBox _cboITRUField139;
        private System.Windows.Forms.Label _Label891;
        private System.Windows.Forms.TextBox _txtITRUAssesseeName;
        private System.Windows.Forms.Label _Label892;
        private System.Windows.Forms.Label _Label893;
        private System.Windows.Forms.Label _Label894;
        private System.Windows.Forms.Label _Label895;
        private System.Windows.Forms.ComboBox _cboITRUpdatingInc;
        private System.Windows.Forms.Label _Label896;
        private System.Windows.Forms.ComboBox _cboITRUfill139;
        private System.Windows.Forms.Label _Label897;
        private System.Windows.Forms.Label _Label898;
        private System.Windows.Forms.TextBox _txtITRUAdhaarId;
        private System.Windows.Forms.Label _Label899;
        private System.Windows.Forms.Label _Label900;
        private System.Windows.Forms.TextBox _txtITRUAdhaarNo;
        private System.Windows.Forms.MaskedTextBox _mskITRUDate;
        private System.Windows.Forms.TextBox _txtITRUAck;
        private System.Windows.Forms.Label _Label901;
        private System.Windows.Forms.Label _Label902;
        private System.Windows.Forms.Label _Label903;
        private FarPoint.Win.Spread.FpSpread _sprITRUTxPayment2;
        private FarPoint.Win.Spread.SheetView _sprITRUTxPayment2_Sheet1;
        private System.Windows.Forms.TextBox _txtITRU140B2;
        private System.Windows.Forms.TextBox _txtITRURelifamt;
        private System.Windows.Forms.Label _Label904;
        private System.Windows.Forms.Label _Label905;
        private System.Windows.Forms.Label _Label906;

        internal virtual System.Windows.Forms.TextBox txtT3LTCG125Per
        {
            get
            {
                return _txtT3LTCG125Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtT3LTCGDTAA_TextChanged;
                if (_txtT3LTCG125Per != null)
                {
                    _txtT3LTCG125Per.TextChanged -= textChangedHandler;
                }
                _txtT3LTCG125Per = value;
                if (_txtT3LTCG125Per != null)
                {
                    _txtT3LTCG125Per.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtT3STCG20Per
        {
            get
            {
                return _txtT3STCG20Per;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtT3STCG30Per_TextChanged;
                if (_txtT3STCG20Per != null)
                {
                    _txtT3STCG20Per.TextChanged -= textChangedHandler;
                }
                _txtT3STCG20Per = value;
                if (_txtT3STCG20Per != null)
                {
                    _txtT3STCG20Per.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label878
        {
            get
            {
                return _Label878;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label878 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label880
        {
            get
            {
                return _Label880;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label880 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txttotHPInt
        {
            get
            {
                return _txttotHPInt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txttotHPInt = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label881
        {
            get
            {
                return _Label881;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label881 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
        {
            get
            {
                return _sprHPInterest;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprHPInterest_Change;
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprHPInterest_Advance;
                System.Windows.Forms.MouseEventHandler mouseDownHandler = sprHPInterest_MouseDown;
                if (_sprHPInterest != null)
                {
                    _sprHPInterest.Change -= changeHandler;
                    _sprHPInterest.Advance -= advanceHandler;
                    ((System.Windows.Forms.Control)_sprHPInterest).MouseDown -= mouseDownHandler;
                }
                _sprHPInterest = value;
                if (_sprHPInterest != null)
                {
                    _sprHPInterest.Change += changeHandler;
                    _sprHPInterest.Advance += advanceHandler;
                    ((System.Windows.Forms.Control)_sprHPInterest).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            get
            {
                return _sprHPInterest_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHPInterest_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDividend22f
        {
            get
            {
                return _txtDividend22f;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtDividendOthThan22e_TextChanged;
                if (_txtDividend22f != null)
                {
                    _txtDividend22f.TextChanged -= textChangedHandler;
                }
                _txtDividend22f = value;
                if (_txtDividend22f != null)
                {
                    _txtDividend22f.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label882
        {
            get
            {
                return _Label882;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label882 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalLTCGImmblPrprty
        {
            get
            {
                return _txtTotalLTCGImmblPrprty;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCGImmblPrprty = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotLTCGAF23July
        {
            get
            {
                return _txtTotLTCGAF23July;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtTotLTCGBF23July_TextChanged;
                if (_txtTotLTCGAF23July != null)
                {
                    _txtTotLTCGAF23July.TextChanged -= textChangedHandler;
                }
                _txtTotLTCGAF23July = value;
                if (_txtTotLTCGAF23July != null)
                {
                    _txtTotLTCGAF23July.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotLTCGBF23July
        {
            get
            {
                return _txtTotLTCGBF23July;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtTotLTCGBF23July_TextChanged;
                if (_txtTotLTCGBF23July != null)
                {
                    _txtTotLTCGBF23July.TextChanged -= textChangedHandler;
                }
                _txtTotLTCGBF23July = value;
                if (_txtTotLTCGBF23July != null)
                {
                    _txtTotLTCGBF23July.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label883
        {
            get
            {
                return _Label883;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label883 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label884
        {
            get
            {
                return _Label884;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label884 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label885
        {
            get
            {
                return _Label885;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label885 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage31
        {
            get
            {
                return _TabPage31;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage31 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage32
        {
            get
            {
                return _TabPage32;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage32 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label886
        {
            get
            {
                return _Label886;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label886 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskITRUpan
        {
            get
            {
                return _mskITRUpan;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskITRUpan = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label887
        {
            get
            {
                return _Label887;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label887 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUITRType
        {
            get
            {
                return _cboITRUITRType;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUITRType = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
        {
            get
            {
                return _sprITRUReturn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprReturn_Advance;
                System.Windows.Forms.MouseEventHandler mouseDownHandler = sprITRUReturn_MouseDown;
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance -= advanceHandler;
                    ((System.Windows.Forms.Control)_sprITRUReturn).MouseDown -= mouseDownHandler;
                }
                _sprITRUReturn = value;
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance += advanceHandler;
                    ((System.Windows.Forms.Control)_sprITRUReturn).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUReturn_Sheet1
        {
            get
            {
                return _sprITRUReturn_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReturn_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
        {
            get
            {
                return _cboITRUTaxReturn;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler selectedIndexChangedHandler = cboITRUTaxReturn_SelectedIndexChanged;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _cboITRUTaxReturn = value;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
        {
            get
            {
                return _sprITRUReasons;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprReasons_Advance;
                System.Windows.Forms.MouseEventHandler mouseDownHandler = sprITRUReasons_MouseDown;
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance -= advanceHandler;
                    ((System.Windows.Forms.Control)_sprITRUReasons).MouseDown -= mouseDownHandler;
                }
                _sprITRUReasons = value;
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance += advanceHandler;
                    ((System.Windows.Forms.Control)_sprITRUReasons).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUReasons_Sheet1
        {
            get
            {
                return _sprITRUReasons_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReasons_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUTaxcredit
        {
            get
            {
                return _cboITRUTaxcredit;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUTaxcredit = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label888
        {
            get
            {
                return _Label888;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label888 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUAssyr
        {
            get
            {
                return _cboITRUAssyr;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler selectedIndexChangedHandler = cboITRUAssyr_SelectedIndexChanged;
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _cboITRUAssyr = value;
                if (_cboITRUAssyr != null)
                {
                    _cboITRUAssyr.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label889
        {
            get
            {
                return _Label889;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label889 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label890
        {
            get
            {
                return _Label890;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label890 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUField139
        {
            get
            {
                return _cboITRUField139;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUField139 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label891
        {
            get
            {
                return _Label891;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label891 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAssesseeName
        {
            get
            {
                return _txtITRUAssesseeName;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAssesseeName = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label892
        {
            get
            {
                return _Label892;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label892 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label893
        {
            get
            {
                return _Label893;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label893 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label894
        {
            get
            {
                return _Label894;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label894 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label895
        {
            get
            {
                return _Label895;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label895 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUpdatingInc
        {
            get
            {
                return _cboITRUpdatingInc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUpdatingInc = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label896
        {
            get
            {
                return _Label896;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label896 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUfill139
        {
            get
            {
                return _cboITRUfill139;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUfill139 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label897
        {
            get
            {
                return _Label897;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label897 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label898
        {
            get
            {
                return _Label898;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label898 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarId
        {
            get
            {
                return _txtITRUAdhaarId;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarId = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label899
        {
            get
            {
                return _Label899;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label899 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label900
        {
            get
            {
                return _Label900;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label900 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAdhaarNo
        {
            get
            {
                return _txtITRUAdhaarNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRUAdhaarNo = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskITRUDate
        {
            get
            {
                return _mskITRUDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MaskInputRejectedEventHandler maskInputRejectedHandler = mskITRUDate_MaskInputRejected;
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.MaskInputRejected -= maskInputRejectedHandler;
                }
                _mskITRUDate = value;
                if (_mskITRUDate != null)
                {
                    _mskITRUDate.MaskInputRejected += maskInputRejectedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRUAck
        {
            get
            {
                return _txtITRUAck;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtITRUAck_TextChanged;
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged -= textChangedHandler;
                }
                _txtITRUAck = value;
                if (_txtITRUAck != null)
                {
                    _txtITRUAck.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label901
        {
            get
            {
                return _Label901;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label901 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label902
        {
            get
            {
                return _Label902;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label902 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label903
        {
            get
            {
                return _Label903;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label903 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUTxPayment2
        {
            get
            {
                return _sprITRUTxPayment2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprITRUTxPayment2_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprITRUTxPayment2_Change;
                System.Windows.Forms.MouseEventHandler mouseDownHandler = sprITRUTxPayment2_MouseDown;
                if (_sprITRUTxPayment2 != null)
                {
                    _sprITRUTxPayment2.Advance -= advanceHandler;
                    _sprITRUTxPayment2.Change -= changeHandler;
                    ((System.Windows.Forms.Control)_sprITRUTxPayment2).MouseDown -= mouseDownHandler;
                }
                _sprITRUTxPayment2 = value;
                if (_sprITRUTxPayment2 != null)
                {
                    _sprITRUTxPayment2.Advance += advanceHandler;
                    _sprITRUTxPayment2.Change += changeHandler;
                    ((System.Windows.Forms.Control)_sprITRUTxPayment2).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUTxPayment2_Sheet1
        {
            get
            {
                return _sprITRUTxPayment2_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUTxPayment2_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRU140B2
        {
            get
            {
                return _txtITRU140B2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRU140B2 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtITRURelifamt
        {
            get
            {
                return _txtITRURelifamt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtITRURelifamt = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label904
        {
            get
            {
                return _Label904;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label904 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label905
        {
            get
            {
                return _Label905;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label905 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label906
        {
            get
            {
                return _Label906;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label906 = value;
            }
        }
    }
}
