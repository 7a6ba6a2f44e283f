namespace ElveTra
{
    public partial class frmITR6_26 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label102;
        private System.Windows.Forms.Label _Label110;
        private System.Windows.Forms.Label _Label111;
        private System.Windows.Forms.Label _Label201;
        private System.Windows.Forms.Label _Label315;
        private System.Windows.Forms.Label _Label316;
        private System.Windows.Forms.TextBox _TextBox22;
        private System.Windows.Forms.Label _Label317;
        private System.Windows.Forms.TextBox _TextBox23;
        private System.Windows.Forms.Label _Label318;
        private System.Windows.Forms.Label _Label319;
        private System.Windows.Forms.Label _Label320;
        private System.Windows.Forms.TextBox _txtTaxPybleOnRebate;
        private System.Windows.Forms.Label _Label321;
        private System.Windows.Forms.TextBox _txtRebate87A;
        private System.Windows.Forms.Label _Label322;
        private System.Windows.Forms.TextBox _TextBox24;
        private System.Windows.Forms.Label _Label323;
        private System.Windows.Forms.TextBox _TextBox25;
        private System.Windows.Forms.Label _Label324;
        private System.Windows.Forms.TextBox _TextBox26;
        private System.Windows.Forms.Label _Label325;
        private System.Windows.Forms.TextBox _TextBox27;
        private System.Windows.Forms.Label _Label326;
        private System.Windows.Forms.TextBox _TextBox28;
        private System.Windows.Forms.Label _Label327;
        private System.Windows.Forms.TextBox _TextBox29;
        private System.Windows.Forms.Label _Label328;
        private System.Windows.Forms.TextBox _TextBox30;
        private System.Windows.Forms.TextBox _TextBox31;
        private System.Windows.Forms.Label _Label329;
        private System.Windows.Forms.Label _Label330;
        private System.Windows.Forms.Label _Label331;
        private System.Windows.Forms.TextBox _txtRelief89;
        private System.Windows.Forms.TextBox _TextBox32;
        private System.Windows.Forms.TextBox _TextBox33;
        private System.Windows.Forms.TextBox _TextBox34;
        private System.Windows.Forms.TextBox _TextBox35;
        private System.Windows.Forms.TextBox _TextBox36;
        private System.Windows.Forms.TextBox _TextBox37;
        private System.Windows.Forms.Label _Label332;
        private System.Windows.Forms.TextBox _txtRebate;
        private System.Windows.Forms.Label _Label333;
        private System.Windows.Forms.TextBox _TextBox38;
        private System.Windows.Forms.Label _Label334;
        private System.Windows.Forms.TextBox _TextBox39;
        private System.Windows.Forms.Label _Label335;
        private System.Windows.Forms.TextBox _TextBox40;
        private System.Windows.Forms.Label _Label336;
        private System.Windows.Forms.Label _Label337;
        private System.Windows.Forms.TextBox _TextBox41;
        private System.Windows.Forms.Label _Label338;
        private System.Windows.Forms.Label _Label339;
        private System.Windows.Forms.TextBox _TextBox42;
        private System.Windows.Forms.Label _Label340;
        private System.Windows.Forms.Label _Label341;
        private System.Windows.Forms.Label _Label342;
        private System.Windows.Forms.Label _Label343;
        private System.Windows.Forms.Label _Label344;
        private System.Windows.Forms.Label _Label345;
        private System.Windows.Forms.Label _Label346;
        private System.Windows.Forms.Label _Label347;
        private System.Windows.Forms.ComboBox _ComboBox1;
        private FarPoint.Win.Spread.FpSpread _FpSpread5;
        private FarPoint.Win.Spread.SheetView _SheetView6;
        private System.Windows.Forms.Label _Label348;
        private System.Windows.Forms.TextBox _TextBox43;
        private System.Windows.Forms.TextBox _TextBox44;
        private System.Windows.Forms.Label _Label351;
        private System.Windows.Forms.Label _Label352;
        private System.Windows.Forms.Label _Label353;
        private System.Windows.Forms.TextBox _TextBox45;
        private System.Windows.Forms.TextBox _TextBox46;
        private System.Windows.Forms.ComboBox _cboYNOutsideIndia;
        private System.Windows.Forms.ComboBox _ComboBox2;
        private System.Windows.Forms.Label _Label356;
        internal virtual System.Windows.Forms.Label Label102
        {
            get
            {
                return _Label102;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label102 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label110
        {
            get
            {
                return _Label110;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label110 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label111
        {
            get
            {
                return _Label111;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label111 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label201
        {
            get
            {
                return _Label201;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label201 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label315
        {
            get
            {
                return _Label315;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label315 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label316
        {
            get
            {
                return _Label316;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label316 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox22
        {
            get
            {
                return _TextBox22;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox22 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label317
        {
            get
            {
                return _Label317;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label317 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox23
        {
            get
            {
                return _TextBox23;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox23 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label318
        {
            get
            {
                return _Label318;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label318 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label319
        {
            get
            {
                return _Label319;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label319 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label320
        {
            get
            {
                return _Label320;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label320 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxPybleOnRebate
        {
            get
            {
                return _txtTaxPybleOnRebate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxPybleOnRebate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label321
        {
            get
            {
                return _Label321;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label321 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRebate87A
        {
            get
            {
                return _txtRebate87A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtRebate87A = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label322
        {
            get
            {
                return _Label322;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label322 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox24
        {
            get
            {
                return _TextBox24;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox24 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label323
        {
            get
            {
                return _Label323;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label323 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox25
        {
            get
            {
                return _TextBox25;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox25 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label324
        {
            get
            {
                return _Label324;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label324 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox26
        {
            get
            {
                return _TextBox26;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox26 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label325
        {
            get
            {
                return _Label325;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label325 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox27
        {
            get
            {
                return _TextBox27;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox27 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label326
        {
            get
            {
                return _Label326;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label326 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox28
        {
            get
            {
                return _TextBox28;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox28 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label327
        {
            get
            {
                return _Label327;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label327 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox29
        {
            get
            {
                return _TextBox29;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox29 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label328
        {
            get
            {
                return _Label328;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label328 = value;
            }
        }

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

        internal virtual System.Windows.Forms.Label Label329
        {
            get
            {
                return _Label329;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label329 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label330
        {
            get
            {
                return _Label330;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label330 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label331
        {
            get
            {
                return _Label331;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label331 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRelief89
        {
            get
            {
                return _txtRelief89;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtRelief89 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox32
        {
            get
            {
                return _TextBox32;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox32 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox33
        {
            get
            {
                return _TextBox33;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox33 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox34
        {
            get
            {
                return _TextBox34;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox34 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox35
        {
            get
            {
                return _TextBox35;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox35 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox36
        {
            get
            {
                return _TextBox36;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox36 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox37
        {
            get
            {
                return _TextBox37;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox37 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label332
        {
            get
            {
                return _Label332;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label332 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRebate
        {
            get
            {
                return _txtRebate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtRebate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label333
        {
            get
            {
                return _Label333;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label333 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox38
        {
            get
            {
                return _TextBox38;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox38 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label334
        {
            get
            {
                return _Label334;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label334 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox39
        {
            get
            {
                return _TextBox39;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox39 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label335
        {
            get
            {
                return _Label335;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label335 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox40
        {
            get
            {
                return _TextBox40;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox40 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label336
        {
            get
            {
                return _Label336;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label336 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label337
        {
            get
            {
                return _Label337;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label337 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox41
        {
            get
            {
                return _TextBox41;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox41 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label338
        {
            get
            {
                return _Label338;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label338 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label339
        {
            get
            {
                return _Label339;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label339 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox42
        {
            get
            {
                return _TextBox42;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox42 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label340
        {
            get
            {
                return _Label340;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label340 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label341
        {
            get
            {
                return _Label341;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label341 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label342
        {
            get
            {
                return _Label342;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label342 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label343
        {
            get
            {
                return _Label343;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label343 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label344
        {
            get
            {
                return _Label344;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label344 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label345
        {
            get
            {
                return _Label345;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label345 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label346
        {
            get
            {
                return _Label346;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label346 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label347
        {
            get
            {
                return _Label347;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label347 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox ComboBox1
        {
            get
            {
                return _ComboBox1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread5
        {
            get
            {
                return _FpSpread5;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread5 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView SheetView6
        {
            get
            {
                return _SheetView6;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _SheetView6 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label348
        {
            get
            {
                return _Label348;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label348 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox43
        {
            get
            {
                return _TextBox43;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox43 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox44
        {
            get
            {
                return _TextBox44;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox44 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label351
        {
            get
            {
                return _Label351;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label351 = value;
            }
        }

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

        internal virtual System.Windows.Forms.Label Label353
        {
            get
            {
                return _Label353;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label353 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox45
        {
            get
            {
                return _TextBox45;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox45 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox46
        {
            get
            {
                return _TextBox46;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox46 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
        {
            get
            {
                return _cboYNOutsideIndia;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboYNOutsideIndia = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox ComboBox2
        {
            get
            {
                return _ComboBox2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label356
        {
            get
            {
                return _Label356;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label356 = value;
            }
        }
    }
}
