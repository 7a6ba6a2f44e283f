using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2U_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtIntExp57;
        internal virtual System.Windows.Forms.TextBox txtIntExp57
        {
            get
            {
                return _txtIntExp57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntExp57 = value;
            }
        }

        private System.Windows.Forms.Label _Label428;
        internal virtual System.Windows.Forms.Label Label428
        {
            get
            {
                return _Label428;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label428 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtUsrIntExp57;
        internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
        {
            get
            {
                return _txtUsrIntExp57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUsrIntExp57 = value;
            }
        }

        private System.Windows.Forms.Label _Label400;
        internal virtual System.Windows.Forms.Label Label400
        {
            get
            {
                return _Label400;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label400 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncreliefus89AOS;
        internal virtual System.Windows.Forms.TextBox txtIncreliefus89AOS
        {
            get
            {
                return _txtIncreliefus89AOS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler wrapper = new EventHandler(txtOtherGrossIncome_TextChanged);
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged -= wrapper;
                }

                _txtIncreliefus89AOS = value;
                if (_txtIncreliefus89AOS != null)
                {
                    _txtIncreliefus89AOS.TextChanged += wrapper;
                }
            }
        }

        private System.Windows.Forms.Label _Label446;
        internal virtual System.Windows.Forms.Label Label446
        {
            get
            {
                return _Label446;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label446 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTaxDeferredPayableCY;
        internal virtual System.Windows.Forms.TextBox txtTaxDeferredPayableCY
        {
            get
            {
                return _txtTaxDeferredPayableCY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxDeferredPayableCY = value;
            }
        }

        private System.Windows.Forms.Label _Label450;
        internal virtual System.Windows.Forms.Label Label450
        {
            get
            {
                return _Label450;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label450 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage23;
        internal virtual System.Windows.Forms.TabPage TabPage23
        {
            get
            {
                return _TabPage23;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage23 = value;
            }
        }

        private System.Windows.Forms.Label _Label451;
        internal virtual System.Windows.Forms.Label Label451
        {
            get
            {
                return _Label451;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label451 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprESOP;
        internal virtual FarPoint.Win.Spread.FpSpread sprESOP
        {
            get
            {
                return _sprESOP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler wrapper = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprESOP_ButtonClicked);
                FarPoint.Win.Spread.ChangeEventHandler wrapper1 = new FarPoint.Win.Spread.ChangeEventHandler(sprESOP_Change);
                if (_sprESOP != null)
                {
                    _sprESOP.ButtonClicked -= wrapper;
                    _sprESOP.Change -= wrapper1;
                }

                _sprESOP = value;
                if (_sprESOP != null)
                {
                    _sprESOP.ButtonClicked += wrapper;
                    _sprESOP.Change += wrapper1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprESOP_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprESOP_Sheet1
        {
            get
            {
                return _sprESOP_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprESOP_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalTaxAttributedAmt;
        internal virtual System.Windows.Forms.TextBox txtTotalTaxAttributedAmt
        {
            get
            {
                return _txtTotalTaxAttributedAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalTaxAttributedAmt = value;
            }
        }

        private System.Windows.Forms.TextBox _TextBox1;
        internal virtual System.Windows.Forms.TextBox TextBox1
        {
            get
            {
                return _TextBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox1 = value;
            }
        }

        private System.Windows.Forms.Label _Label452;
        internal virtual System.Windows.Forms.Label Label452
        {
            get
            {
                return _Label452;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label452 = value;
            }
        }

        private System.Windows.Forms.Label _Label455;
        internal virtual System.Windows.Forms.Label Label455
        {
            get
            {
                return _Label455;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label455 = value;
            }
        }

        private System.Windows.Forms.Label _Label425;
        internal virtual System.Windows.Forms.Label Label425
        {
            get
            {
                return _Label425;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label425 = value;
            }
        }

        private System.Windows.Forms.Label _Label422;
        internal virtual System.Windows.Forms.Label Label422
        {
            get
            {
                return _Label422;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label422 = value;
            }
        }

        private System.Windows.Forms.Label _Label423;
        internal virtual System.Windows.Forms.Label Label423
        {
            get
            {
                return _Label423;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label423 = value;
            }
        }

        private System.Windows.Forms.Label _Label424;
        internal virtual System.Windows.Forms.Label Label424
        {
            get
            {
                return _Label424;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label424 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage24;
        internal virtual System.Windows.Forms.TabPage TabPage24
        {
            get
            {
                return _TabPage24;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage24 = value;
            }
        }

        private System.Windows.Forms.Label _Label454;
        internal virtual System.Windows.Forms.Label Label454
        {
            get
            {
                return _Label454;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label454 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalVDA;
        internal virtual System.Windows.Forms.TextBox txtTotalVDA
        {
            get
            {
                return _txtTotalVDA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler wrapper = new EventHandler(txtTotalVDA_TextChanged);
                if (_txtTotalVDA != null)
                {
                    _txtTotalVDA.TextChanged -= wrapper;
                }
                _txtTotalVDA = value;
                if (_txtTotalVDA != null)
                {
                    _txtTotalVDA.TextChanged += wrapper;
                }
            }
        }

        private System.Windows.Forms.Label _Label453;
        internal virtual System.Windows.Forms.Label Label453
        {
            get
            {
                return _Label453;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label453 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprVDA;
        internal virtual FarPoint.Win.Spread.FpSpread sprVDA
        {
            get
            {
                return _sprVDA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler wrapper = new FarPoint.Win.Spread.AdvanceEventHandler(sprVDA_Advance);
                FarPoint.Win.Spread.ChangeEventHandler wrapper1 = new FarPoint.Win.Spread.ChangeEventHandler(sprVDA_Change);
                System.Windows.Forms.MouseEventHandler wrapper2 = new System.Windows.Forms.MouseEventHandler(sprVDA_MouseDown);
                if (_sprVDA != null)
                {
                    _sprVDA.Advance -= wrapper;
                    _sprVDA.Change -= wrapper1;
                    _sprVDA.MouseDown -= wrapper2;
                }

                _sprVDA = value;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance += wrapper;
                    _sprVDA.Change += wrapper1;
                    _sprVDA.MouseDown += wrapper2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
        {
            get
            {
                return _sprVDA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprVDA_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _lblITR2;
        internal virtual System.Windows.Forms.Label lblITR2
        {
            get
            {
                return _lblITR2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler wrapper = new EventHandler(lblITR2_Click);
                if (_lblITR2 != null)
                {
                    _lblITR2.Click -= wrapper;
                }

                _lblITR2 = value;
                if (_lblITR2 != null)
                {
                    _lblITR2.Click += wrapper;
                }
            }
        }

        private System.Windows.Forms.Label _Label456;
        internal virtual System.Windows.Forms.Label Label456
        {
            get
            {
                return _Label456;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label456 = value;
            }
        }

        private System.Windows.Forms.TextBox _txttotVDA;
        internal virtual System.Windows.Forms.TextBox txttotVDA
        {
            get
            {
                return _txttotVDA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler wrapper = new System.EventHandler(txtTotalCG_TextChanged);
                if (_txttotVDA != null)
                {
                    _txttotVDA.TextChanged -= wrapper;
                }

                _txttotVDA = value;
                if (_txttotVDA != null)
                {
                    _txttotVDA.TextChanged += wrapper;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtCGC3;
        internal virtual System.Windows.Forms.TextBox txtCGC3
        {
            get
            {
                return _txtCGC3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCGC3 = value;
            }
        }

        private System.Windows.Forms.Label _Label457;
        internal virtual System.Windows.Forms.Label Label457
        {
            get
            {
                return _Label457;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label457 = value;
            }
        }

        private System.Windows.Forms.Label _Label458;
        internal virtual System.Windows.Forms.Label Label458
        {
            get
            {
                return _Label458;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label458 = value;
            }
        }

        private System.Windows.Forms.Label _Label459;
        internal virtual System.Windows.Forms.Label Label459
        {
            get
            {
                return _Label459;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label459 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtBTI3d;
        internal virtual System.Windows.Forms.TextBox txtBTI3d
        {
            get
            {
                return _txtBTI3d;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler wrapper = new EventHandler(txtCGIncome_TextChanged);
                if (_txtBTI3d != null)
                {
                    _txtBTI3d.TextChanged -= wrapper;
                }

                _txtBTI3d = value;
                if (_txtBTI3d != null)
                {
                    _txtBTI3d.TextChanged += wrapper;
                }
            }
        }

        private System.Windows.Forms.Label _Label460;
        internal virtual System.Windows.Forms.Label Label460
        {
            get
            {
                return _Label460;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label460 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtBTI3e;
        internal virtual System.Windows.Forms.TextBox txtBTI3e
        {
            get
            {
                return _txtBTI3e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler wrapper = new EventHandler(txtSalIncome_TextChanged);
                if (_txtBTI3e != null)
                {
                    _txtBTI3e.TextChanged -= wrapper;
                }

                _txtBTI3e = value;
                if (_txtBTI3e != null)
                {
                    _txtBTI3e.TextChanged += wrapper;
                }
            }
        }

        private System.Windows.Forms.Label _Label461;
        internal virtual System.Windows.Forms.Label Label461
        {
            get
            {
                return _Label461;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label461 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _FpSpread1;
        internal virtual FarPoint.Win.Spread.FpSpread FpSpread1
        {
            get
            {
                return _FpSpread1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread1 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
        {
            get
            {
                return _sprTCS_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTCS_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprTCS;
        internal virtual FarPoint.Win.Spread.FpSpread sprTCS
        {
            get
            {
                return _sprTCS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler wrapper = new FarPoint.Win.Spread.ChangeEventHandler(sprTCS_Change);
                FarPoint.Win.Spread.AdvanceEventHandler wrapper1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprTCS_Advance);
                System.Windows.Forms.MouseEventHandler wrapper2 = new System.Windows.Forms.MouseEventHandler(sprTCS_MouseDown);
                System.EventHandler wrapper3 = new System.EventHandler(sprTCS_Enter);
                System.EventHandler wrapper4 = new System.EventHandler(sprTCS_Leave);
                FarPoint.Win.Spread.EditorNotifyEventHandler wrapper5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTCS_ComboCloseUp);
                if (_sprTCS != null)
                {
                    _sprTCS.Change -= wrapper;
                    _sprTCS.Advance -= wrapper1;
                    _sprTCS.MouseDown -= wrapper2;
                    _sprTCS.Enter -= wrapper3;
                    _sprTCS.Leave -= wrapper4;
                    _sprTCS.ComboCloseUp -= wrapper5;
                }

                _sprTCS = value;
                if (_sprTCS != null)
                {
                    _sprTCS.Change += wrapper;
                    _sprTCS.Advance += wrapper1;
                    _sprTCS.MouseDown += wrapper2;
                    _sprTCS.Enter += wrapper3;
                    _sprTCS.Leave += wrapper4;
                    _sprTCS.ComboCloseUp += wrapper5;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtIncomeNotifiedPrYr89AOS;
        internal virtual System.Windows.Forms.TextBox txtIncomeNotifiedPrYr89AOS
        {
            get
            {
                return _txtIncomeNotifiedPrYr89AOS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler wrapper = new EventHandler(txtFamilyPension_TextChanged);
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged -= wrapper;
                }

                _txtIncomeNotifiedPrYr89AOS = value;
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged += wrapper;
                }
            }
        }

        private System.Windows.Forms.Label _Label462;
        internal virtual System.Windows.Forms.Label Label462
        {
            get
            {
                return _Label462;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label462 = value;
            }
        }

        private System.Windows.Forms.TextBox _txt80CCHAllowable;
        internal virtual System.Windows.Forms.TextBox txt80CCHAllowable
        {
            get
            {
                return _txt80CCHAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80CCHAllowable = value;
            }
        }

        private System.Windows.Forms.TextBox _txt80CCHAmt;
        internal virtual System.Windows.Forms.TextBox txt80CCHAmt
        {
            get
            {
                return _txt80CCHAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler wrapper = new EventHandler(txt80CAmt_TextChanged);
                if (_txt80CCHAmt != null)
                {
                    _txt80CCHAmt.TextChanged -= wrapper;
                }

                _txt80CCHAmt = value;
                if (_txt80CCHAmt != null)
                {
                    _txt80CCHAmt.TextChanged += wrapper;
                }
            }
        }

        private System.Windows.Forms.Label _Label463;
        internal virtual System.Windows.Forms.Label Label463
        {
            get
            {
                return _Label463;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label463 = value;
            }
        }

        private System.Windows.Forms.Label _Label464;
        internal virtual System.Windows.Forms.Label Label464
        {
            get
            {
                return _Label464;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label464 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtsebiRegnNo;
        internal virtual System.Windows.Forms.TextBox txtsebiRegnNo
        {
            get
            {
                return _txtsebiRegnNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtsebiRegnNo = value;
            }
        }

        private System.Windows.Forms.Label _Label465;
        internal virtual System.Windows.Forms.Label Label465
        {
            get
            {
                return _Label465;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label465 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboFiiFpiFlag;
        internal virtual System.Windows.Forms.ComboBox cboFiiFpiFlag
        {
            get
            {
                return _cboFiiFpiFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboFiiFpiFlag = value;
            }
        }

        private System.Windows.Forms.Label _Label466;
        internal virtual System.Windows.Forms.Label Label466
        {
            get
            {
                return _Label466;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label466 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtVerPlace;
        internal virtual System.Windows.Forms.TextBox txtVerPlace
        {
            get
            {
                return _txtVerPlace;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtVerPlace = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboOutNewTax;

        internal virtual System.Windows.Forms.ComboBox cboOutNewTax
        {
            get
            {
                return _cboOutNewTax;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler wrapper = new System.EventHandler(cboOutNewTax_SelectedIndexChanged);
                if (_cboOutNewTax != null)
                {
                    _cboOutNewTax.SelectedIndexChanged -= wrapper;
                }

                _cboOutNewTax = value;
                if (_cboOutNewTax != null)
                {
                    _cboOutNewTax.SelectedIndexChanged += wrapper;
                }
            }
        }

        private System.Windows.Forms.Label _Label467;
        internal virtual System.Windows.Forms.Label Label467
        {
            get
            {
                return _Label467;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label467 = value;
            }
        }

        private System.Windows.Forms.Label _Label470;
        internal virtual System.Windows.Forms.Label Label470
        {
            get
            {
                return _Label470;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label470 = value;
            }
        }

        private System.Windows.Forms.Label _Label469;
        internal virtual System.Windows.Forms.Label Label469
        {
            get
            {
                return _Label469;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label469 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskLEIDate;
        internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate
        {
            get
            {
                return _mskLEIDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        private System.Windows.Forms.TextBox _txtLEINumber;
        internal virtual System.Windows.Forms.TextBox txtLEINumber
        {
            get
            {
                return _txtLEINumber;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLEINumber = value;
            }
        }

        private System.Windows.Forms.Label _Label468;
        internal virtual System.Windows.Forms.Label Label468
        {
            get
            {
                return _Label468;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label468 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSec562XIII;
        internal virtual System.Windows.Forms.TextBox txtSec562XIII
        {
            get
            {
                return _txtSec562XIII;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler wrapper = new EventHandler(txtFamilyPension_TextChanged);
                if (_txtSec562XIII != null)
                {
                    _txtSec562XIII.TextChanged -= wrapper;
                }

                _txtSec562XIII = value;
                if (_txtSec562XIII != null)
                {
                    _txtSec562XIII.TextChanged += wrapper;
                }
            }
        }

        private System.Windows.Forms.Label _Label471;
        internal virtual System.Windows.Forms.Label Label471
        {
            get
            {
                return _Label471;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label471 = value;
            }
        }
    }
}
