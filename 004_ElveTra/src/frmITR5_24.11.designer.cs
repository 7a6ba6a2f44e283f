namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {

        //Required by the Windows Form Designer
        private System.ComponentModel.IContainer components;
        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalLTCGDTAA")]
        private System.Windows.Forms.TextBox _txtTotalLTCGDTAA;

        internal virtual System.Windows.Forms.TextBox txtTotalLTCGDTAA
        {
            get
            {
                return _txtTotalLTCGDTAA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCGDTAA = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label373")]
        private System.Windows.Forms.Label _Label373;

        internal virtual System.Windows.Forms.Label Label373
        {
            get
            {
                return _Label373;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label373 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Panel2")]
        private System.Windows.Forms.Panel _Panel2;

        internal virtual System.Windows.Forms.Panel Panel2
        {
            get
            {
                return _Panel2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlLTCG52")]
        private System.Windows.Forms.Panel _pnlLTCG52;

        internal virtual System.Windows.Forms.Panel pnlLTCG52
        {
            get
            {
                return _pnlLTCG52;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG52 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnLTCG52")]
        private System.Windows.Forms.Button _btnLTCG52;

        internal virtual System.Windows.Forms.Button btnLTCG52
        {
            get
            {
                return _btnLTCG52;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG52 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDeduct52")]
        private FarPoint.Win.Spread.FpSpread _sprDeduct52;

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct52
        {
            get
            {
                return _sprDeduct52;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct52 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDeduct52_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduct52_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct52_Sheet1
        {
            get
            {
                return _sprDeduct52_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct52_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlLTCG51")]
        private System.Windows.Forms.Panel _pnlLTCG51;

        internal virtual System.Windows.Forms.Panel pnlLTCG51
        {
            get
            {
                return _pnlLTCG51;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG51 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnLTCG51")]
        private System.Windows.Forms.Button _btnLTCG51;

        internal virtual System.Windows.Forms.Button btnLTCG51
        {
            get
            {
                return _btnLTCG51;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG51 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlLTCG32")]
        private System.Windows.Forms.Panel _pnlLTCG32;

        internal virtual System.Windows.Forms.Panel pnlLTCG32
        {
            get
            {
                return _pnlLTCG32;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG32 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnLTCG32")]
        private System.Windows.Forms.Button _btnLTCG32;

        internal virtual System.Windows.Forms.Button btnLTCG32
        {
            get
            {
                return _btnLTCG32;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG32 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDeduct32")]
        private FarPoint.Win.Spread.FpSpread _sprDeduct32;

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct32
        {
            get
            {
                return _sprDeduct32;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct32 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDeduct32_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduct32_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct32_Sheet1
        {
            get
            {
                return _sprDeduct32_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct32_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlLTCG31")]
        private System.Windows.Forms.Panel _pnlLTCG31;

        internal virtual System.Windows.Forms.Panel pnlLTCG31
        {
            get
            {
                return _pnlLTCG31;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG31 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnLTCG31")]
        private System.Windows.Forms.Button _btnLTCG31;

        internal virtual System.Windows.Forms.Button btnLTCG31
        {
            get
            {
                return _btnLTCG31;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _btnLTCG31 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDeduct31")]
        private FarPoint.Win.Spread.FpSpread _sprDeduct31;

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct31
        {
            get
            {
                return _sprDeduct31;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct31 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDeduct31_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduct31_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct31_Sheet1
        {
            get
            {
                return _sprDeduct31_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct31_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label374")]
        private System.Windows.Forms.Label _Label374;

        internal virtual System.Windows.Forms.Label Label374
        {
            get
            {
                return _Label374;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label374 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label375")]
        private System.Windows.Forms.Label _Label375;

        internal virtual System.Windows.Forms.Label Label375
        {
            get
            {
                return _Label375;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label375 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlLTCG9")]
        private System.Windows.Forms.Panel _pnlLTCG9;

        internal virtual System.Windows.Forms.Panel pnlLTCG9
        {
            get
            {
                return _pnlLTCG9;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlLTCG9 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label376")]
        private System.Windows.Forms.Label _Label376;

        internal virtual System.Windows.Forms.Label Label376
        {
            get
            {
                return _Label376;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label376 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("TextBox30")]
        private System.Windows.Forms.TextBox _TextBox30;

        internal virtual System.Windows.Forms.TextBox TextBox30
        {
            get
            {
                return _TextBox30;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox30 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label377")]
        private System.Windows.Forms.Label _Label377;

        internal virtual System.Windows.Forms.Label Label377
        {
            get
            {
                return _Label377;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label377 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("TextBox31")]
        private System.Windows.Forms.TextBox _TextBox31;

        internal virtual System.Windows.Forms.TextBox TextBox31
        {
            get
            {
                return _TextBox31;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox31 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnLTCG9")]
        private System.Windows.Forms.Button _btnLTCG9;

        internal virtual System.Windows.Forms.Button btnLTCG9
        {
            get
            {
                return _btnLTCG9;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var obj = new System.EventHandler(btnLTCG9_Click);
                if (_btnLTCG9 is not null)
                {
                    _btnLTCG9.Click -= obj;
                }

                _btnLTCG9 = value;
                if (_btnLTCG9 is not null)
                {
                    _btnLTCG9.Click += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label352")]
        private System.Windows.Forms.Label _Label352;

        internal virtual System.Windows.Forms.Label Label352
        {
            get
            {
                return _Label352;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label352 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSchICDSTotalNegative")]
        private System.Windows.Forms.TextBox _txtSchICDSTotalNegative;

        internal virtual System.Windows.Forms.TextBox txtSchICDSTotalNegative
        {
            get
            {
                return _txtSchICDSTotalNegative;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotalNegative = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label384")]
        private System.Windows.Forms.Label _Label384;

        internal virtual System.Windows.Forms.Label Label384
        {
            get
            {
                return _Label384;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label384 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSchICDSTotal")]
        private System.Windows.Forms.TextBox _txtSchICDSTotal;

        internal virtual System.Windows.Forms.TextBox txtSchICDSTotal
        {
            get
            {
                return _txtSchICDSTotal;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotal = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label385")]
        private System.Windows.Forms.Label _Label385;

        internal virtual System.Windows.Forms.Label Label385
        {
            get
            {
                return _Label385;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label385 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtInt234F")]
        private System.Windows.Forms.TextBox _txtInt234F;

        internal virtual System.Windows.Forms.TextBox txtInt234F
        {
            get
            {
                return _txtInt234F;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var obj = new System.EventHandler(txtInt234A_TextChanged);
                if (_txtInt234F is not null)
                {
                    _txtInt234F.TextChanged -= obj;
                }

                _txtInt234F = value;
                if (_txtInt234F is not null)
                {
                    _txtInt234F.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label143")]
        private System.Windows.Forms.Label _Label143;

        internal virtual System.Windows.Forms.Label Label143
        {
            get
            {
                return _Label143;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label143 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalDeduction54GA")]
        private System.Windows.Forms.TextBox _txtTotalDeduction54GA;

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54GA
        {
            get
            {
                return _txtTotalDeduction54GA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var obj = new System.EventHandler(txtTotalDeduction54B_TextChanged);
                if (_txtTotalDeduction54GA is not null)
                {
                    _txtTotalDeduction54GA.TextChanged -= obj;
                }

                _txtTotalDeduction54GA = value;
                if (_txtTotalDeduction54GA is not null)
                {
                    _txtTotalDeduction54GA.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCGDeduction54GA")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54GA;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54GA
        {
            get
            {
                return _sprCGDeduction54GA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprCGDeduction54GA_Change;
                System.Windows.Forms.MouseEventHandler obj2 = sprCGDeduction54GA_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj3 = sprCGDeduction54GAC_Advance;
                if (_sprCGDeduction54GA is not null)
                {
                    _sprCGDeduction54GA.Change -= obj;
                    _sprCGDeduction54GA.MouseDown -= obj2;
                    _sprCGDeduction54GA.Advance -= obj3;
                }

                _sprCGDeduction54GA = value;
                if (_sprCGDeduction54GA is not null)
                {
                    _sprCGDeduction54GA.Change += obj;
                    _sprCGDeduction54GA.MouseDown += obj2;
                    _sprCGDeduction54GA.Advance += obj3;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCGDeduction54GA_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54GA_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54GA_Sheet1
        {
            get
            {
                return _sprCGDeduction54GA_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54GA_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label388")]
        private System.Windows.Forms.Label _Label388;

        internal virtual System.Windows.Forms.Label Label388
        {
            get
            {
                return _Label388;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label388 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalDeduction54G")]
        private System.Windows.Forms.TextBox _txtTotalDeduction54G;

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54G
        {
            get
            {
                return _txtTotalDeduction54G;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var obj = new System.EventHandler(txtTotalDeduction54B_TextChanged);
                if (_txtTotalDeduction54G is not null)
                {
                    _txtTotalDeduction54G.TextChanged -= obj;
                }

                _txtTotalDeduction54G = value;
                if (_txtTotalDeduction54G is not null)
                {
                    _txtTotalDeduction54G.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCGDeduction54G")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54G;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54G
        {
            get
            {
                return _sprCGDeduction54G;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprCGDeduction54G_Change;
                System.Windows.Forms.MouseEventHandler obj2 = sprCGDeduction54G_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj3 = sprCGDeduction54G_Advance;
                if (_sprCGDeduction54G is not null)
                {
                    _sprCGDeduction54G.Change -= obj;
                    _sprCGDeduction54G.MouseDown -= obj2;
                    _sprCGDeduction54G.Advance -= obj3;
                }

                _sprCGDeduction54G = value;
                if (_sprCGDeduction54G is not null)
                {
                    _sprCGDeduction54G.Change += obj;
                    _sprCGDeduction54G.MouseDown += obj2;
                    _sprCGDeduction54G.Advance += obj3;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCGDeduction54G_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54G_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54G_Sheet1
        {
            get
            {
                return _sprCGDeduction54G_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54G_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label390")]
        private System.Windows.Forms.Label _Label390;

        internal virtual System.Windows.Forms.Label Label390
        {
            get
            {
                return _Label390;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalDeduction54D")]
        private System.Windows.Forms.TextBox _txtTotalDeduction54D;

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54D
        {
            get
            {
                return _txtTotalDeduction54D;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var obj = new System.EventHandler(txtTotalDeduction54B_TextChanged);
                if (_txtTotalDeduction54D is not null)
                {
                    _txtTotalDeduction54D.TextChanged -= obj;
                }

                _txtTotalDeduction54D = value;
                if (_txtTotalDeduction54D is not null)
                {
                    _txtTotalDeduction54D.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label397")]
        private System.Windows.Forms.Label _Label397;

        internal virtual System.Windows.Forms.Label Label397
        {
            get
            {
                return _Label397;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label397 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCGDeduction54D")]
        private FarPoint.Win.Spread.FpSpread _sprCGDeduction54D;

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54D
        {
            get
            {
                return _sprCGDeduction54D;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprCGDeduction54D_Change;
                System.Windows.Forms.MouseEventHandler obj2 = sprCGDeduction54D_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler obj3 = sprCGDeduction54D_Advance;
                if (_sprCGDeduction54D is not null)
                {
                    _sprCGDeduction54D.Change -= obj;
                    _sprCGDeduction54D.MouseDown -= obj2;
                    _sprCGDeduction54D.Advance -= obj3;
                }

                _sprCGDeduction54D = value;
                if (_sprCGDeduction54D is not null)
                {
                    _sprCGDeduction54D.Change += obj;
                    _sprCGDeduction54D.MouseDown += obj2;
                    _sprCGDeduction54D.Advance += obj3;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprCGDeduction54D_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprCGDeduction54D_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54D_Sheet1
        {
            get
            {
                return _sprCGDeduction54D_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGDeduction54D_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label398")]
        private System.Windows.Forms.Label _Label398;

        internal virtual System.Windows.Forms.Label Label398
        {
            get
            {
                return _Label398;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label398 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalDeductClaim")]
        private System.Windows.Forms.TextBox _txtTotalDeductClaim;

        internal virtual System.Windows.Forms.TextBox txtTotalDeductClaim
        {
            get
            {
                return _txtTotalDeductClaim;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeductClaim = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDeduct9")]
        private FarPoint.Win.Spread.FpSpread _sprDeduct9;

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct9
        {
            get
            {
                return _sprDeduct9;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler obj = sprDeduct9_Advance;
                FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprDeduct9_Advance1;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj3 = sprDeduct9_ComboCloseUp;
                FarPoint.Win.Spread.ChangeEventHandler obj4 = sprDeduct9_Change;
                System.Windows.Forms.MouseEventHandler obj5 = sprDeduct9_MouseDown;
                if (_sprDeduct9 is not null)
                {
                    _sprDeduct9.Advance -= obj;
                    _sprDeduct9.Advance -= obj2;
                    _sprDeduct9.ComboCloseUp -= obj3;
                    _sprDeduct9.Change -= obj4;
                    _sprDeduct9.MouseDown -= obj5;
                }

                _sprDeduct9 = value;
                if (_sprDeduct9 is not null)
                {
                    _sprDeduct9.Advance += obj;
                    _sprDeduct9.Advance += obj2;
                    _sprDeduct9.ComboCloseUp += obj3;
                    _sprDeduct9.Change += obj4;
                    _sprDeduct9.MouseDown += obj5;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprDeduct9_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduct9_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct9_Sheet1
        {
            get
            {
                return _sprDeduct9_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduct9_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnSavePL")]
        private System.Windows.Forms.Button _btnSavePL;

        internal virtual System.Windows.Forms.Button btnSavePL
        {
            get
            {
                return _btnSavePL;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var obj = new System.EventHandler(btnSavePL_Click);
                if (_btnSavePL is not null)
                {
                    _btnSavePL.Click -= obj;
                }

                _btnSavePL = value;
                if (_btnSavePL is not null)
                {
                    _btnSavePL.Click += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("chkAutoCalculatrDEM")]
        private System.Windows.Forms.CheckBox _chkAutoCalculatrDEM;

        internal virtual System.Windows.Forms.CheckBox chkAutoCalculatrDEM
        {
            get
            {
                return _chkAutoCalculatrDEM;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var obj = new System.EventHandler(chkAutoCalculatrDEM_CheckedChanged);
                if (_chkAutoCalculatrDEM is not null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged -= obj;
                }

                _chkAutoCalculatrDEM = value;
                if (_chkAutoCalculatrDEM is not null)
                {
                    _chkAutoCalculatrDEM.CheckedChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnSaveToComputation")]
        private System.Windows.Forms.Button _btnSaveToComputation;

        internal virtual System.Windows.Forms.Button btnSaveToComputation
        {
            get
            {
                return _btnSaveToComputation;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var obj = new System.EventHandler(btnSaveToComputation_Click);
                if (_btnSaveToComputation is not null)
                {
                    _btnSaveToComputation.Click -= obj;
                }

                _btnSaveToComputation = value;
                if (_btnSaveToComputation is not null)
                {
                    _btnSaveToComputation.Click += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage28")]
        private System.Windows.Forms.TabPage _TabPage28;

        internal virtual System.Windows.Forms.TabPage TabPage28
        {
            get
            {
                return _TabPage28;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage28 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprTrading")]
        private FarPoint.Win.Spread.FpSpread _sprTrading;

        internal virtual FarPoint.Win.Spread.FpSpread sprTrading
        {
            get
            {
                return _sprTrading;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprTrading_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler obj2 = sprTrading_ButtonClicked;
                if (_sprTrading is not null)
                {
                    _sprTrading.Change -= obj;
                    _sprTrading.ButtonClicked -= obj2;
                }

                _sprTrading = value;
                if (_sprTrading is not null)
                {
                    _sprTrading.Change += obj;
                    _sprTrading.ButtonClicked += obj2;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprTrading_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprTrading_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprTrading_Sheet1
        {
            get
            {
                return _sprTrading_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTrading_Sheet1 = value;
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprManuAc")]
        private FarPoint.Win.Spread.FpSpread _sprManuAc;

        internal virtual FarPoint.Win.Spread.FpSpread sprManuAc
        {
            get
            {
                return _sprManuAc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler obj = sprManu_Ac_Ind_Change;
                if (_sprManuAc is not null)
                {
                    _sprManuAc.Change -= obj;
                }

                _sprManuAc = value;
                if (_sprManuAc is not null)
                {
                    _sprManuAc.Change += obj;
                }
            }
        }
    }
}
