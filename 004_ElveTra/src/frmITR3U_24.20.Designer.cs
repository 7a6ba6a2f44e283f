using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtPAN;
        private System.Windows.Forms.MaskedTextBox _mskRetDate;
        private System.Windows.Forms.Label _Label9;
        private System.Windows.Forms.Label _Label26;
        private System.Windows.Forms.TextBox _txtAddress1;
        private System.Windows.Forms.TextBox _txtReceiptNo;
        private System.Windows.Forms.Label _Label10;
        private System.Windows.Forms.Label _Label25;
        private System.Windows.Forms.TextBox _txtAddress2;
        private System.Windows.Forms.ComboBox _cboReturnType;
        private System.Windows.Forms.Label _Label11;
        private System.Windows.Forms.Label _Label24;
        private System.Windows.Forms.TextBox _txtAddress3;
        private System.Windows.Forms.TextBox _txtAddress4;
        private System.Windows.Forms.Label _Label12;
        private System.Windows.Forms.Label _Label22;
        private System.Windows.Forms.Label _Label13;
        private System.Windows.Forms.ComboBox _cboState;
        private System.Windows.Forms.TextBox _txtCity;
        private System.Windows.Forms.Label _Label14;
        private System.Windows.Forms.Label _Label15;
        private System.Windows.Forms.TextBox _txtPIN;
        private System.Windows.Forms.Label _Label17;
        private System.Windows.Forms.Label _Label18;
        private System.Windows.Forms.TextBox _txtEmail1;
        private System.Windows.Forms.Label _Label20;
        private System.Windows.Forms.TextBox _txtSTDCode;
        private System.Windows.Forms.TextBox _txtMobileNo1;
        private System.Windows.Forms.TextBox _txtPhoneNo;
        private System.Windows.Forms.Label _Label19;
        private System.Windows.Forms.Label _Label462;
        private System.Windows.Forms.Label _Label464;
        private System.Windows.Forms.TextBox _txtsebiRegnNo;
        private System.Windows.Forms.Label _Label463;
        private System.Windows.Forms.ComboBox _cboFiiFpiFlag;
        private System.Windows.Forms.Label _Label467;
        private System.Windows.Forms.TextBox _txtIncomeNotifiedPrYr89AOS;
        private System.Windows.Forms.Label _Label469;
        private System.Windows.Forms.Label _Label453;
        private System.Windows.Forms.Label _Label418;
        private System.Windows.Forms.TextBox _txtVerificationCity;
        private System.Windows.Forms.Label _Label465;
        private System.Windows.Forms.Label _Label466;
        private System.Windows.Forms.ComboBox _cboITRDueDate;
        private System.Windows.Forms.ComboBox _cboOutNewTax;
        private System.Windows.Forms.Label _Label468;
        private System.Windows.Forms.Label _Label470;
        private System.Windows.Forms.Label _Label472;
        private System.Windows.Forms.Label _Label471;
        private System.Windows.Forms.TextBox _txtLEIno;
        private System.Windows.Forms.MaskedTextBox _mskLEIDate;
        private System.Windows.Forms.TextBox _txtAuditReportUDIN;
        private System.Windows.Forms.Label _Label474;
        private System.Windows.Forms.TextBox _txtAuditReportAckNo;
        private System.Windows.Forms.Label _Label473;
        private System.Windows.Forms.TextBox _txt92EAckno;
        private System.Windows.Forms.Label _Label475;
        private System.Windows.Forms.TextBox _txtLifeIsur56xiii;
        private System.Windows.Forms.Label _Label476;
        private System.Windows.Forms.TextBox _txtBussTrust56xii;
        private System.Windows.Forms.Label _Label477;
        private System.Windows.Forms.Label _Label480;
        private FarPoint.Win.Spread.FpSpread _spr80U;
        private FarPoint.Win.Spread.SheetView _spr80U_Sheet1;
        private System.Windows.Forms.Label _Label479;
        private FarPoint.Win.Spread.FpSpread _spr80DD;
        private FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;
        private System.Windows.Forms.Label _Label481;
        internal virtual System.Windows.Forms.TextBox txtPAN
        {
            get
            {
                return _txtPAN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPAN = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
        {
            get
            {
                return _mskRetDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskRetDate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label9
        {
            get
            {
                return _Label9;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label9 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label26
        {
            get
            {
                return _Label26;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress1
        {
            get
            {
                return _txtAddress1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtReceiptNo
        {
            get
            {
                return _txtReceiptNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReceiptNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label10
        {
            get
            {
                return _Label10;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label10 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label25
        {
            get
            {
                return _Label25;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress2
        {
            get
            {
                return _txtAddress2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress2 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboReturnType
        {
            get
            {
                return _cboReturnType;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnType = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label11
        {
            get
            {
                return _Label11;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label11 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label24
        {
            get
            {
                return _Label24;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label24 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress3
        {
            get
            {
                return _txtAddress3;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress3 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAddress4
        {
            get
            {
                return _txtAddress4;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress4 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label12
        {
            get
            {
                return _Label12;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label12 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label22
        {
            get
            {
                return _Label22;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label13
        {
            get
            {
                return _Label13;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboState
        {
            get
            {
                return _cboState;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboState = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCity
        {
            get
            {
                return _txtCity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtCity_TextChanged);
                if (_txtCity != null)
                {
                    _txtCity.TextChanged -= eventHandler;
                }

                _txtCity = value;
                if (_txtCity != null)
                {
                    _txtCity.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label14
        {
            get
            {
                return _Label14;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label14 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label15
        {
            get
            {
                return _Label15;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPIN
        {
            get
            {
                return _txtPIN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPIN = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label17
        {
            get
            {
                return _Label17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label17 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label18
        {
            get
            {
                return _Label18;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtEmail1
        {
            get
            {
                return _txtEmail1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label20
        {
            get
            {
                return _Label20;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTDCode
        {
            get
            {
                return _txtSTDCode;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTDCode = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtMobileNo1
        {
            get
            {
                return _txtMobileNo1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobileNo1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtPhoneNo
        {
            get
            {
                return _txtPhoneNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPhoneNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label19
        {
            get
            {
                return _Label19;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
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

        internal virtual System.Windows.Forms.TextBox txtIncomeNotifiedPrYr89AOS
        {
            get
            {
                return _txtIncomeNotifiedPrYr89AOS;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtFamilyPension_TextChanged);
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged -= eventHandler;
                }

                _txtIncomeNotifiedPrYr89AOS = value;
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged += eventHandler;
                }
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

        internal virtual System.Windows.Forms.Label Label418
        {
            get
            {
                return _Label418;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }

        public virtual System.Windows.Forms.TextBox txtVerificationCity
        {
            get
            {
                return _txtVerificationCity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtVerificationCity = value;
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

        internal virtual System.Windows.Forms.ComboBox cboITRDueDate
        {
            get
            {
                return _cboITRDueDate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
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
                _cboOutNewTax = value;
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

        internal virtual System.Windows.Forms.Label Label472
        {
            get
            {
                return _Label472;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label472 = value;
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

        internal virtual System.Windows.Forms.TextBox txtLEIno
        {
            get
            {
                return _txtLEIno;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLEIno = value;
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

        internal virtual System.Windows.Forms.TextBox txtAuditReportUDIN
        {
            get
            {
                return _txtAuditReportUDIN;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportUDIN = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label474
        {
            get
            {
                return _Label474;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label474 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditReportAckNo
        {
            get
            {
                return _txtAuditReportAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportAckNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label473
        {
            get
            {
                return _Label473;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label473 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txt92EAckno
        {
            get
            {
                return _txt92EAckno;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt92EAckno = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label475
        {
            get
            {
                return _Label475;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label475 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLifeIsur56xiii
        {
            get
            {
                return _txtLifeIsur56xiii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtFamilyPension_TextChanged);
                if (_txtLifeIsur56xiii != null)
                {
                    _txtLifeIsur56xiii.TextChanged -= eventHandler;
                }

                _txtLifeIsur56xiii = value;
                if (_txtLifeIsur56xiii != null)
                {
                    _txtLifeIsur56xiii.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label476
        {
            get
            {
                return _Label476;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label476 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBussTrust56xii
        {
            get
            {
                return _txtBussTrust56xii;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(txtFamilyPension_TextChanged);
                if (_txtBussTrust56xii != null)
                {
                    _txtBussTrust56xii.TextChanged -= eventHandler;
                }

                _txtBussTrust56xii = value;
                if (_txtBussTrust56xii != null)
                {
                    _txtBussTrust56xii.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label477
        {
            get
            {
                return _Label477;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label477 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label480
        {
            get
            {
                return _Label480;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label480 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80U
        {
            get
            {
                return _spr80U;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(spr80U_Enter);
                var eventHandler1 = new System.EventHandler(spr80U_Leave);
                var mouseEventHandler = new System.Windows.Forms.MouseEventHandler(spr80U_MouseDown);
                FarPoint.Win.Spread.FpSpread withEventsField__spr80U = _spr80U;
                if (withEventsField__spr80U != null)
                {
                    withEventsField__spr80U.Enter -= eventHandler;
                    withEventsField__spr80U.Leave -= eventHandler1;
                    withEventsField__spr80U.MouseDown -= mouseEventHandler;
                }

                _spr80U = value;
                withEventsField__spr80U = _spr80U;
                if (withEventsField__spr80U != null)
                {
                    withEventsField__spr80U.Enter += eventHandler;
                    withEventsField__spr80U.Leave += eventHandler1;
                    withEventsField__spr80U.MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {
            get
            {
                return _spr80U_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80U_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label479
        {
            get
            {
                return _Label479;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label479 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80DD
        {
            get
            {
                return _spr80DD;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var eventHandler = new System.EventHandler(spr80DD_Enter);
                var eventHandler1 = new System.EventHandler(spr80DD_Leave);
                var mouseEventHandler = new System.Windows.Forms.MouseEventHandler(spr80DD_MouseDown);
                FarPoint.Win.Spread.FpSpread withEventsField__spr80DD = _spr80DD;
                if (withEventsField__spr80DD != null)
                {
                    withEventsField__spr80DD.Enter -= eventHandler;
                    withEventsField__spr80DD.Leave -= eventHandler1;
                    withEventsField__spr80DD.MouseDown -= mouseEventHandler;
                }

                _spr80DD = value;
                withEventsField__spr80DD = _spr80DD;
                if (withEventsField__spr80DD != null)
                {
                    withEventsField__spr80DD.Enter += eventHandler;
                    withEventsField__spr80DD.Leave += eventHandler1;
                    withEventsField__spr80DD.MouseDown += mouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
        {
            get
            {
                return _spr80DD_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DD_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label481
        {
            get
            {
                return _Label481;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label481 = value;
            }
        }
    }
}
