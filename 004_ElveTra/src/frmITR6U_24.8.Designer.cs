namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {

        private System.Windows.Forms.Panel _Panel97;

        internal virtual System.Windows.Forms.Panel Panel97
        {
            get
            {
                return _Panel97;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel97 = value;
            }
        }

        private System.Windows.Forms.Button _Button92;

        internal virtual System.Windows.Forms.Button Button92
        {
            get
            {
                return _Button92;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Button92 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _FpSpread92;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread92
        {
            get
            {
                return _FpSpread92;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread92 = value;
            }
        }

        private System.Windows.Forms.Button _Button97;

        internal virtual System.Windows.Forms.Button Button97
        {
            get
            {
                return _Button97;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Button97 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _FpSpread97;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread97
        {
            get
            {
                return _FpSpread97;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread97 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _SheetView1;

        internal virtual FarPoint.Win.Spread.SheetView SheetView1
        {
            get
            {
                return _SheetView1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _SheetView1 = value;
            }
        }

        private System.Windows.Forms.Panel _Panel103;

        internal virtual System.Windows.Forms.Panel Panel103
        {
            get
            {
                return _Panel103;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel103 = value;
            }
        }

        private System.Windows.Forms.Button _Button98;

        internal virtual System.Windows.Forms.Button Button98
        {
            get
            {
                return _Button98;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Button98 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _FpSpread98;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread98
        {
            get
            {
                return _FpSpread98;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread98 = value;
            }
        }

        private System.Windows.Forms.Panel _Panel104;

        internal virtual System.Windows.Forms.Panel Panel104
        {
            get
            {
                return _Panel104;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel104 = value;
            }
        }

        private System.Windows.Forms.Button _Button99;

        internal virtual System.Windows.Forms.Button Button99
        {
            get
            {
                return _Button99;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Button99 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _FpSpread99;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread99
        {
            get
            {
                return _FpSpread99;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread99 = value;
            }
        }

        private System.Windows.Forms.Panel _Panel105;

        internal virtual System.Windows.Forms.Panel Panel105
        {
            get
            {
                return _Panel105;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel105 = value;
            }
        }

        private System.Windows.Forms.Button _Button100;

        internal virtual System.Windows.Forms.Button Button100
        {
            get
            {
                return _Button100;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Button100 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _FpSpread100;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread100
        {
            get
            {
                return _FpSpread100;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread100 = value;
            }
        }

        private System.Windows.Forms.Panel _Panel106;

        internal virtual System.Windows.Forms.Panel Panel106
        {
            get
            {
                return _Panel106;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel106 = value;
            }
        }

        private System.Windows.Forms.Button _Button101;

        internal virtual System.Windows.Forms.Button Button101
        {
            get
            {
                return _Button101;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Button101 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _FpSpread101;

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread101
        {
            get
            {
                return _FpSpread101;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread101 = value;
            }
        }

        private System.Windows.Forms.Label _Label35;

        internal virtual System.Windows.Forms.Label Label35
        {
            get
            {
                return _Label35;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label35 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCIN;

        internal virtual System.Windows.Forms.TextBox txtCIN
        {
            get
            {
                return _txtCIN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCIN = value;
            }
        }

        private System.Windows.Forms.Label _Label16;

        internal virtual System.Windows.Forms.Label Label16
        {
            get
            {
                return _Label16;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label16 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprMAT15;

        internal virtual FarPoint.Win.Spread.FpSpread sprMAT15
        {
            get
            {
                return _sprMAT15;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = sprMAT_Change;
                if (_sprMAT15 != null)
                {
                    _sprMAT15.Change -= handler;
                }

                _sprMAT15 = value;
                if (_sprMAT15 != null)
                {
                    _sprMAT15.Change += handler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprMAT_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprMAT_Sheet1
        {
            get
            {
                return _sprMAT_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprMAT_Sheet1 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboPLAcntPrepAsperAGM;

        internal virtual System.Windows.Forms.ComboBox cboPLAcntPrepAsperAGM
        {
            get
            {
                return _cboPLAcntPrepAsperAGM;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboPLAcntPrepAsperAGM = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboPLAcctFlg;

        internal virtual System.Windows.Forms.ComboBox cboPLAcctFlg
        {
            get
            {
                return _cboPLAcctFlg;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboPLAcctFlg = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboPLAcntPrepSchedVICompAct;

        internal virtual System.Windows.Forms.ComboBox cboPLAcntPrepSchedVICompAct
        {
            get
            {
                return _cboPLAcntPrepSchedVICompAct;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboPLAcntPrepSchedVICompAct = value;
            }
        }

        private System.Windows.Forms.Label _Label64;

        internal virtual System.Windows.Forms.Label Label64
        {
            get
            {
                return _Label64;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label64 = value;
            }
        }

        private System.Windows.Forms.Label _Label71;

        internal virtual System.Windows.Forms.Label Label71
        {
            get
            {
                return _Label71;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label71 = value;
            }
        }

        private System.Windows.Forms.Label _Label133;

        internal virtual System.Windows.Forms.Label Label133
        {
            get
            {
                return _Label133;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label133 = value;
            }
        }

        private System.Windows.Forms.Label _Label199;

        internal virtual System.Windows.Forms.Label Label199
        {
            get
            {
                return _Label199;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label199 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprMATC;

        internal virtual FarPoint.Win.Spread.FpSpread sprMATC
        {
            get
            {
                return _sprMATC;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = sprMATC_Change;
                if (_sprMATC != null)
                {
                    _sprMATC.Change -= handler;
                }

                _sprMATC = value;
                if (_sprMATC != null)
                {
                    _sprMATC.Change += handler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprMATC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprMATC_Sheet1
        {
            get
            {
                return _sprMATC_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprMATC_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAmtOfTaxWithCred;

        internal virtual System.Windows.Forms.TextBox txtAmtOfTaxWithCred
        {
            get
            {
                return _txtAmtOfTaxWithCred;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAmtOfTaxWithCred = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTaxOthProvCurrAssYr;

        internal virtual System.Windows.Forms.TextBox txtTaxOthProvCurrAssYr
        {
            get
            {
                return _txtTaxOthProvCurrAssYr;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtTaxOthProvCurrAssYr_TextChanged;
                if (_txtTaxOthProvCurrAssYr != null)
                {
                    _txtTaxOthProvCurrAssYr.TextChanged -= handler;
                }

                _txtTaxOthProvCurrAssYr = value;
                if (_txtTaxOthProvCurrAssYr != null)
                {
                    _txtTaxOthProvCurrAssYr.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtTaxUs115JBCurrAssYr;

        internal virtual System.Windows.Forms.TextBox txtTaxUs115JBCurrAssYr
        {
            get
            {
                return _txtTaxUs115JBCurrAssYr;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtTaxOthProvCurrAssYr_TextChanged;
                if (_txtTaxUs115JBCurrAssYr != null)
                {
                    _txtTaxUs115JBCurrAssYr.TextChanged -= handler;
                }

                _txtTaxUs115JBCurrAssYr = value;
                if (_txtTaxUs115JBCurrAssYr != null)
                {
                    _txtTaxUs115JBCurrAssYr.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.Label _Label134;

        internal virtual System.Windows.Forms.Label Label134
        {
            get
            {
                return _Label134;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label134 = value;
            }
        }

        private System.Windows.Forms.Label _Label135;

        internal virtual System.Windows.Forms.Label Label135
        {
            get
            {
                return _Label135;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label135 = value;
            }
        }

        private System.Windows.Forms.Label _Label136;

        internal virtual System.Windows.Forms.Label Label136
        {
            get
            {
                return _Label136;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }

        private System.Windows.Forms.Label _Label163;

        internal virtual System.Windows.Forms.Label Label163
        {
            get
            {
                return _Label163;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label163 = value;
            }
        }

        private System.Windows.Forms.Label _Label164;

        internal virtual System.Windows.Forms.Label Label164
        {
            get
            {
                return _Label164;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label164 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAmtMATLiabAllAssYrAvailSubseqYr;

        internal virtual System.Windows.Forms.TextBox txtAmtMATLiabAllAssYrAvailSubseqYr
        {
            get
            {
                return _txtAmtMATLiabAllAssYrAvailSubseqYr;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAmtMATLiabAllAssYrAvailSubseqYr = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAmtTaxCredUs115JAA;

        internal virtual System.Windows.Forms.TextBox txtAmtTaxCredUs115JAA
        {
            get
            {
                return _txtAmtTaxCredUs115JAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = txtAmtTaxCredUs115JAA_TextChanged;
                if (_txtAmtTaxCredUs115JAA != null)
                {
                    _txtAmtTaxCredUs115JAA.TextChanged -= handler;
                }

                _txtAmtTaxCredUs115JAA = value;
                if (_txtAmtTaxCredUs115JAA != null)
                {
                    _txtAmtTaxCredUs115JAA.TextChanged += handler;
                }
            }
        }

        private System.Windows.Forms.Label _Label165;

        internal virtual System.Windows.Forms.Label Label165
        {
            get
            {
                return _Label165;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label165 = value;
            }
        }

        private System.Windows.Forms.Label _Label197;

        internal virtual System.Windows.Forms.Label Label197
        {
            get
            {
                return _Label197;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label197 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage4;

        internal virtual System.Windows.Forms.TabPage TabPage4
        {
            get
            {
                return _TabPage4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage4 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprBBS;

        internal virtual FarPoint.Win.Spread.FpSpread sprBBS
        {
            get
            {
                return _sprBBS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler handler = sprBBS_Advance;
                FarPoint.Win.Spread.ChangeEventHandler handler2 = sprBBS_Change;
                System.Windows.Forms.MouseEventHandler handler3 = sprBBS_MouseDown;
                if (_sprBBS != null)
                {
                    _sprBBS.Advance -= handler;
                    _sprBBS.Change -= handler2;
                    _sprBBS.MouseDown -= handler3;
                }

                _sprBBS = value;
                if (_sprBBS != null)
                {
                    _sprBBS.Advance += handler;
                    _sprBBS.Change += handler2;
                    _sprBBS.MouseDown += handler3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBBS_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBBS_Sheet1
        {
            get
            {
                return _sprBBS_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBBS_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label124;

        internal virtual System.Windows.Forms.Label Label124
        {
            get
            {
                return _Label124;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        private System.Windows.Forms.Label _Label132;

        internal virtual System.Windows.Forms.Label Label132
        {
            get
            {
                return _Label132;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label132 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncChargeableNormalRate;

        internal virtual System.Windows.Forms.TextBox txtIncChargeableNormalRate
        {
            get
            {
                return _txtIncChargeableNormalRate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIncChargeableNormalRate = value;
            }
        }

        private System.Windows.Forms.Label _Label180;

        internal virtual System.Windows.Forms.Label Label180
        {
            get
            {
                return _Label180;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label180 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprBBSDetail;

        internal virtual FarPoint.Win.Spread.FpSpread sprBBSDetail
        {
            get
            {
                return _sprBBSDetail;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler handler = sprBBSDetail_Advance;
                System.Windows.Forms.MouseEventHandler handler2 = sprBBSDetail_MouseDown;
                if (_sprBBSDetail != null)
                {
                    _sprBBSDetail.Advance -= handler;
                    _sprBBSDetail.MouseDown -= handler2;
                }

                _sprBBSDetail = value;
                if (_sprBBSDetail != null)
                {
                    _sprBBSDetail.Advance += handler;
                    _sprBBSDetail.MouseDown += handler2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBBSDetail_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBBSDetail_Sheet1
        {
            get
            {
                return _sprBBSDetail_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBBSDetail_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSetoffBfLosses;

        internal virtual FarPoint.Win.Spread.FpSpread sprSetoffBfLosses
        {
            get
            {
                return _sprSetoffBfLosses;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = sprSetoffBfLosses_Change;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change -= handler;
                }

                _sprSetoffBfLosses = value;
                if (_sprSetoffBfLosses != null)
                {
                    _sprSetoffBfLosses.Change += handler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSetoffBfLosses_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSetoffBfLosses_Sheet1
        {
            get
            {
                return _sprSetoffBfLosses_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSetoffBfLosses_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprCurrYearSetoff;

        internal virtual FarPoint.Win.Spread.FpSpread sprCurrYearSetoff
        {
            get
            {
                return _sprCurrYearSetoff;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = sprCurrYearSetoff_Change;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change -= handler;
                }

                _sprCurrYearSetoff = value;
                if (_sprCurrYearSetoff != null)
                {
                    _sprCurrYearSetoff.Change += handler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprCurrYearSetoff_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCurrYearSetoff_Sheet1
        {
            get
            {
                return _sprCurrYearSetoff_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCurrYearSetoff_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label69;

        internal virtual System.Windows.Forms.Label Label69
        {
            get
            {
                return _Label69;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label69 = value;
            }
        }

        private System.Windows.Forms.Label _lblFillFrom;

        internal virtual System.Windows.Forms.Label lblFillFrom
        {
            get
            {
                return _lblFillFrom;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblFillFrom = value;
            }
        }

        private System.Windows.Forms.PictureBox _PicPrint;

        internal virtual System.Windows.Forms.PictureBox PicPrint
        {
            get
            {
                return _PicPrint;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler handler = PicPrint_Click;
                System.EventHandler handler2 = PicPrint_MouseEnter;
                if (_PicPrint != null)
                {
                    _PicPrint.Click -= handler;
                    _PicPrint.MouseEnter -= handler2;
                }

                _PicPrint = value;
                if (_PicPrint != null)
                {
                    _PicPrint.Click += handler;
                    _PicPrint.MouseEnter += handler2;
                }
            }
        }

        private System.Windows.Forms.PictureBox _PicFillFrmComputation;
    }
}
