namespace ElveTra
{
    public partial class frmITR2_24 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS
        {
            get
            {
                return _txtIncreliefus89AOS;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged -= txtOtherGrossIncome_TextChanged;
                }
                _txtIncreliefus89AOS = value;
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged += txtOtherGrossIncome_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label446
        {
            get
            {
                return _Label446;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label446 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTaxDeferredPayableCY
        {
            get
            {
                return _txtTaxDeferredPayableCY;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxDeferredPayableCY = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label450
        {
            get
            {
                return _Label450;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label450 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage23
        {
            get
            {
                return _TabPage23;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage23 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label451
        {
            get
            {
                return _Label451;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label451 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprESOP
        {
            get
            {
                return _sprESOP;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprESOP != null)
                {
                    _sprESOP.ButtonClicked -= sprESOP_ButtonClicked;
                    _sprESOP.Change -= sprESOP_Change;
                }
                _sprESOP = value;
                if (_sprESOP != null)
                {
                    _sprESOP.ButtonClicked += sprESOP_ButtonClicked;
                    _sprESOP.Change += sprESOP_Change;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprESOP_Sheet1
        {
            get
            {
                return _sprESOP_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprESOP_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalTaxAttributedAmt
        {
            get
            {
                return _txtTotalTaxAttributedAmt;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxAttributedAmt = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox1
        {
            get
            {
                return _TextBox1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label452
        {
            get
            {
                return _Label452;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label452 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label455
        {
            get
            {
                return _Label455;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label455 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label425
        {
            get
            {
                return _Label425;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label422
        {
            get
            {
                return _Label422;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label422 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label423
        {
            get
            {
                return _Label423;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label423 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label424
        {
            get
            {
                return _Label424;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage24
        {
            get
            {
                return _TabPage24;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage24 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label454
        {
            get
            {
                return _Label454;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label454 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalVDA
        {
            get
            {
                return _txtTotalVDA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTotalVDA != null)
                {
                    _txtTotalVDA.TextChanged -= txtTotalVDA_TextChanged;
                }
                _txtTotalVDA = value;
                if (_txtTotalVDA != null)
                {
                    _txtTotalVDA.TextChanged += txtTotalVDA_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label453
        {
            get
            {
                return _Label453;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label453 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprVDA
        {
            get
            {
                return _sprVDA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprVDA != null)
                {
                    _sprVDA.Advance -= sprVDA_Advance;
                    _sprVDA.Change -= sprVDA_Change;
                    _sprVDA.MouseDown -= sprVDA_MouseDown;
                }
                _sprVDA = value;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance += sprVDA_Advance;
                    _sprVDA.Change += sprVDA_Change;
                    _sprVDA.MouseDown += sprVDA_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
        {
            get
            {
                return _sprVDA_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprVDA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblITR2
        {
            get
            {
                return _lblITR2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblITR2 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label456
        {
            get
            {
                return _Label456;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label456 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txttotVDA
        {
            get
            {
                return _txttotVDA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txttotVDA != null)
                {
                    _txttotVDA.TextChanged -= txtTotalCG_TextChanged;
                }
                _txttotVDA = value;
                if (_txttotVDA != null)
                {
                    _txttotVDA.TextChanged += txtTotalCG_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCGC3
        {
            get
            {
                return _txtCGC3;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCGC3 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label457
        {
            get
            {
                return _Label457;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label457 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label458
        {
            get
            {
                return _Label458;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label458 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label459
        {
            get
            {
                return _Label459;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label459 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBTI3d
        {
            get
            {
                return _txtBTI3d;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtBTI3d != null)
                {
                    _txtBTI3d.TextChanged -= txtCGIncome_TextChanged;
                }
                _txtBTI3d = value;
                if (_txtBTI3d != null)
                {
                    _txtBTI3d.TextChanged += txtCGIncome_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label460
        {
            get
            {
                return _Label460;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label460 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBTI3e
        {
            get
            {
                return _txtBTI3e;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtBTI3e != null)
                {
                    _txtBTI3e.TextChanged -= txtSalIncome_TextChanged;
                }
                _txtBTI3e = value;
                if (_txtBTI3e != null)
                {
                    _txtBTI3e.TextChanged += txtSalIncome_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label461
        {
            get
            {
                return _Label461;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label461 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1
        {
            get
            {
                return _FpSpread1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_sprTCS != null)
                {
                    _sprTCS.Change -= sprTCS_Change;
                    _sprTCS.Advance -= sprTCS_Advance;
                    _sprTCS.MouseDown -= sprTCS_MouseDown;
                    _sprTCS.Enter -= sprTCS_Enter;
                    _sprTCS.Leave -= sprTCS_Leave;
                    _sprTCS.ComboCloseUp -= sprTCS_ComboCloseUp;
                }
                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Change += sprTCS_Change;
                    _sprTCS.Advance += sprTCS_Advance;
                    _sprTCS.MouseDown += sprTCS_MouseDown;
                    _sprTCS.Enter += sprTCS_Enter;
                    _sprTCS.Leave += sprTCS_Leave;
                    _sprTCS.ComboCloseUp += sprTCS_ComboCloseUp;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtIncomeNotifiedPrYr89AOS
        {
            get
            {
                return _txtIncomeNotifiedPrYr89AOS;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged -= txtFamilyPension_TextChanged;
                }
                _txtIncomeNotifiedPrYr89AOS = value;
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged += txtFamilyPension_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label462
        {
            get
            {
                return _Label462;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label462 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCHAllowable
        {
            get
            {
                return _txt80CCHAllowable;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt80CCHAllowable = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt80CCHAmt
        {
            get
            {
                return _txt80CCHAmt;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txt80CCHAmt != null)
                {
                    _txt80CCHAmt.TextChanged -= txt80CAmt_TextChanged;
                }
                _txt80CCHAmt = value;
                if (_txt80CCHAmt != null)
                {
                    _txt80CCHAmt.TextChanged += txt80CAmt_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label463
        {
            get
            {
                return _Label463;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label463 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label464
        {
            get
            {
                return _Label464;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label464 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtsebiRegnNo
        {
            get
            {
                return _txtsebiRegnNo;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtsebiRegnNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label465
        {
            get
            {
                return _Label465;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label465 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboFiiFpiFlag
        {
            get
            {
                return _cboFiiFpiFlag;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboFiiFpiFlag = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label466
        {
            get
            {
                return _Label466;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label466 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtVerPlace
        {
            get
            {
                return _txtVerPlace;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtVerPlace = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax
        {
            get
            {
                return _cboOutNewTax;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_cboOutNewTax != null)
                {
                    _cboOutNewTax.SelectedIndexChanged -= cboOutNewTax_SelectedIndexChanged;
                }
                _cboOutNewTax = value;
                if (_cboOutNewTax != null)
                {
                    _cboOutNewTax.SelectedIndexChanged += cboOutNewTax_SelectedIndexChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label467
        {
            get
            {
                return _Label467;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label467 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label470
        {
            get
            {
                return _Label470;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label470 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label469
        {
            get
            {
                return _Label469;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label469 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate
        {
            get
            {
                return _mskLEIDate;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLEINumber
        {
            get
            {
                return _txtLEINumber;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLEINumber = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label468
        {
            get
            {
                return _Label468;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label468 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSec562XIII
        {
            get
            {
                return _txtSec562XIII;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSec562XIII != null)
                {
                    _txtSec562XIII.TextChanged -= txtFamilyPension_TextChanged;
                }
                _txtSec562XIII = value;
                if (_txtSec562XIII != null)
                {
                    _txtSec562XIII.TextChanged += txtFamilyPension_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label471
        {
            get
            {
                return _Label471;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label471 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSec562XII
        {
            get
            {
                return _txtSec562XII;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                if (_txtSec562XII != null)
                {
                    _txtSec562XII.TextChanged -= txtFamilyPension_TextChanged;
                }
                _txtSec562XII = value;
                if (_txtSec562XII != null)
                {
                    _txtSec562XII.TextChanged += txtFamilyPension_TextChanged;
                }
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
    }
}
