namespace ElveTra
{
    [global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
    public partial class frmITR3_24 : global::System.Windows.Forms.Form
    {
        private global::System.Windows.Forms.TextBox _txtPAN;
        internal virtual System.Windows.Forms.TextBox txtPAN
        {
            get
            {
                return _txtPAN;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPAN = value;
            }
        }

        private global::System.Windows.Forms.MaskedTextBox _mskRetDate;
        internal virtual System.Windows.Forms.MaskedTextBox mskRetDate
        {
            get
            {
                return _mskRetDate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskRetDate = value;
            }
        }

        private global::System.Windows.Forms.Label _Label9;
        internal virtual System.Windows.Forms.Label Label9
        {
            get
            {
                return _Label9;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label9 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label26;
        internal virtual System.Windows.Forms.Label Label26
        {
            get
            {
                return _Label26;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label26 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtAddress1;
        internal virtual System.Windows.Forms.TextBox txtAddress1
        {
            get
            {
                return _txtAddress1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress1 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtReceiptNo;
        internal virtual System.Windows.Forms.TextBox txtReceiptNo
        {
            get
            {
                return _txtReceiptNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtReceiptNo = value;
            }
        }

        private global::System.Windows.Forms.Label _Label10;
        internal virtual System.Windows.Forms.Label Label10
        {
            get
            {
                return _Label10;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label10 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label25;
        internal virtual System.Windows.Forms.Label Label25
        {
            get
            {
                return _Label25;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtAddress2;
        internal virtual System.Windows.Forms.TextBox txtAddress2
        {
            get
            {
                return _txtAddress2;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress2 = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboReturnType;
        internal virtual System.Windows.Forms.ComboBox cboReturnType
        {
            get
            {
                return _cboReturnType;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboReturnType = value;
            }
        }

        private global::System.Windows.Forms.Label _Label11;
        internal virtual System.Windows.Forms.Label Label11
        {
            get
            {
                return _Label11;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label11 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label24;
        internal virtual System.Windows.Forms.Label Label24
        {
            get
            {
                return _Label24;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label24 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtAddress3;
        internal virtual System.Windows.Forms.TextBox txtAddress3
        {
            get
            {
                return _txtAddress3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress3 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtAddress4;
        internal virtual System.Windows.Forms.TextBox txtAddress4
        {
            get
            {
                return _txtAddress4;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAddress4 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label12;
        internal virtual System.Windows.Forms.Label Label12
        {
            get
            {
                return _Label12;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label12 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label22;
        internal virtual System.Windows.Forms.Label Label22
        {
            get
            {
                return _Label22;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label22 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label13;
        internal virtual System.Windows.Forms.Label Label13
        {
            get
            {
                return _Label13;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label13 = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboState;
        internal virtual System.Windows.Forms.ComboBox cboState
        {
            get
            {
                return _cboState;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboState = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtCity;
        internal virtual System.Windows.Forms.TextBox txtCity
        {
            get
            {
                return _txtCity;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler textChangedHandler = new global::System.EventHandler(txtCity_TextChanged);
                if (_txtCity != null)
                {
                    _txtCity.TextChanged -= textChangedHandler;
                }

                _txtCity = value;
                if (_txtCity != null)
                {
                    _txtCity.TextChanged += textChangedHandler;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label14;
        internal virtual System.Windows.Forms.Label Label14
        {
            get
            {
                return _Label14;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label14 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label15;
        internal virtual System.Windows.Forms.Label Label15
        {
            get
            {
                return _Label15;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label15 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtPIN;
        internal virtual System.Windows.Forms.TextBox txtPIN
        {
            get
            {
                return _txtPIN;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPIN = value;
            }
        }

        private global::System.Windows.Forms.Label _Label17;
        internal virtual System.Windows.Forms.Label Label17
        {
            get
            {
                return _Label17;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label17 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label18;
        internal virtual System.Windows.Forms.Label Label18
        {
            get
            {
                return _Label18;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label18 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtEmail1;
        internal virtual System.Windows.Forms.TextBox txtEmail1
        {
            get
            {
                return _txtEmail1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtEmail1 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label20;
        internal virtual System.Windows.Forms.Label Label20
        {
            get
            {
                return _Label20;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label20 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtSTDCode;
        internal virtual System.Windows.Forms.TextBox txtSTDCode
        {
            get
            {
                return _txtSTDCode;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTDCode = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtMobileNo1;
        internal virtual System.Windows.Forms.TextBox txtMobileNo1
        {
            get
            {
                return _txtMobileNo1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMobileNo1 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtPhoneNo;
        internal virtual System.Windows.Forms.TextBox txtPhoneNo
        {
            get
            {
                return _txtPhoneNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtPhoneNo = value;
            }
        }

        private global::System.Windows.Forms.Label _Label19;
        internal virtual System.Windows.Forms.Label Label19
        {
            get
            {
                return _Label19;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label19 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label462;
        internal virtual System.Windows.Forms.Label Label462
        {
            get
            {
                return _Label462;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label462 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label464;
        internal virtual System.Windows.Forms.Label Label464
        {
            get
            {
                return _Label464;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label464 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtsebiRegnNo;
        internal virtual System.Windows.Forms.TextBox txtsebiRegnNo
        {
            get
            {
                return _txtsebiRegnNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtsebiRegnNo = value;
            }
        }

        private global::System.Windows.Forms.Label _Label463;
        internal virtual System.Windows.Forms.Label Label463
        {
            get
            {
                return _Label463;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label463 = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboFiiFpiFlag;
        internal virtual System.Windows.Forms.ComboBox cboFiiFpiFlag
        {
            get
            {
                return _cboFiiFpiFlag;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboFiiFpiFlag = value;
            }
        }

        private global::System.Windows.Forms.Label _Label467;
        internal virtual System.Windows.Forms.Label Label467
        {
            get
            {
                return _Label467;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label467 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtIncomeNotifiedPrYr89AOS;
        internal virtual System.Windows.Forms.TextBox txtIncomeNotifiedPrYr89AOS
        {
            get
            {
                return _txtIncomeNotifiedPrYr89AOS;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler textChangedHandler = new global::System.EventHandler(txtFamilyPension_TextChanged);
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged -= textChangedHandler;
                }

                _txtIncomeNotifiedPrYr89AOS = value;
                if (_txtIncomeNotifiedPrYr89AOS != null)
                {
                    _txtIncomeNotifiedPrYr89AOS.TextChanged += textChangedHandler;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label469;
        internal virtual System.Windows.Forms.Label Label469
        {
            get
            {
                return _Label469;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label469 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label453;
        internal virtual System.Windows.Forms.Label Label453
        {
            get
            {
                return _Label453;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label453 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label418;
        internal virtual System.Windows.Forms.Label Label418
        {
            get
            {
                return _Label418;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label418 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtVerificationCity;
        public virtual System.Windows.Forms.TextBox txtVerificationCity
        {
            get
            {
                return _txtVerificationCity;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtVerificationCity = value;
            }
        }

        private global::System.Windows.Forms.Label _Label465;
        internal virtual System.Windows.Forms.Label Label465
        {
            get
            {
                return _Label465;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label465 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label466;
        internal virtual System.Windows.Forms.Label Label466
        {
            get
            {
                return _Label466;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label466 = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboITRDueDate;
        internal virtual System.Windows.Forms.ComboBox cboITRDueDate
        {
            get
            {
                return _cboITRDueDate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboOutNewTax;
        internal virtual System.Windows.Forms.ComboBox cboOutNewTax
        {
            get
            {
                return _cboOutNewTax;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboOutNewTax = value;
            }
        }

        private global::System.Windows.Forms.Label _Label468;
        internal virtual System.Windows.Forms.Label Label468
        {
            get
            {
                return _Label468;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label468 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label470;
        internal virtual System.Windows.Forms.Label Label470
        {
            get
            {
                return _Label470;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label470 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label472;
        internal virtual System.Windows.Forms.Label Label472
        {
            get
            {
                return _Label472;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label472 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label471;
        internal virtual System.Windows.Forms.Label Label471
        {
            get
            {
                return _Label471;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label471 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtLEIno;
        internal virtual System.Windows.Forms.TextBox txtLEIno
        {
            get
            {
                return _txtLEIno;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLEIno = value;
            }
        }

        private global::System.Windows.Forms.MaskedTextBox _mskLEIDate;
        internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate
        {
            get
            {
                return _mskLEIDate;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtAuditReportUDIN;
        internal virtual System.Windows.Forms.TextBox txtAuditReportUDIN
        {
            get
            {
                return _txtAuditReportUDIN;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportUDIN = value;
            }
        }

        private global::System.Windows.Forms.Label _Label474;
        internal virtual System.Windows.Forms.Label Label474
        {
            get
            {
                return _Label474;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label474 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtAuditReportAckNo;
        internal virtual System.Windows.Forms.TextBox txtAuditReportAckNo
        {
            get
            {
                return _txtAuditReportAckNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportAckNo = value;
            }
        }

        private global::System.Windows.Forms.Label _Label473;
        internal virtual System.Windows.Forms.Label Label473
        {
            get
            {
                return _Label473;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label473 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txt92EAckno;
        internal virtual System.Windows.Forms.TextBox txt92EAckno
        {
            get
            {
                return _txt92EAckno;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txt92EAckno = value;
            }
        }

        private global::System.Windows.Forms.Label _Label475;
        internal virtual System.Windows.Forms.Label Label475
        {
            get
            {
                return _Label475;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label475 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtLifeIsur56xiii;
        internal virtual System.Windows.Forms.TextBox txtLifeIsur56xiii
        {
            get
            {
                return _txtLifeIsur56xiii;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler textChangedHandler = new global::System.EventHandler(txtFamilyPension_TextChanged);
                if (_txtLifeIsur56xiii != null)
                {
                    _txtLifeIsur56xiii.TextChanged -= textChangedHandler;
                }

                _txtLifeIsur56xiii = value;
                if (_txtLifeIsur56xiii != null)
                {
                    _txtLifeIsur56xiii.TextChanged += textChangedHandler;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label476;
        internal virtual System.Windows.Forms.Label Label476
        {
            get
            {
                return _Label476;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label476 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtBussTrust56xii;
        internal virtual System.Windows.Forms.TextBox txtBussTrust56xii
        {
            get
            {
                return _txtBussTrust56xii;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler textChangedHandler = new global::System.EventHandler(txtFamilyPension_TextChanged);
                if (_txtBussTrust56xii != null)
                {
                    _txtBussTrust56xii.TextChanged -= textChangedHandler;
                }

                _txtBussTrust56xii = value;
                if (_txtBussTrust56xii != null)
                {
                    _txtBussTrust56xii.TextChanged += textChangedHandler;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label477;
        internal virtual System.Windows.Forms.Label Label477
        {
            get
            {
                return _Label477;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label477 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label480;
        internal virtual System.Windows.Forms.Label Label480
        {
            get
            {
                return _Label480;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label480 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _spr80U;
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80U
        {
            get
            {
                return _spr80U;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler enterHandler = new global::System.EventHandler(spr80U_Enter);
                global::System.EventHandler leaveHandler = new global::System.EventHandler(spr80U_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseDownHandler = new global::System.Windows.Forms.MouseEventHandler(spr80U_MouseDown);
                if (_spr80U != null)
                {
                    _spr80U.Enter -= enterHandler;
                    _spr80U.Leave -= leaveHandler;
                    _spr80U.MouseDown -= mouseDownHandler;
                }

                _spr80U = value;
                if (_spr80U != null)
                {
                    _spr80U.Enter += enterHandler;
                    _spr80U.Leave += leaveHandler;
                    _spr80U.MouseDown += mouseDownHandler;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _spr80U_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView spr80U_Sheet1
        {
            get
            {
                return _spr80U_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80U_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label479;
        internal virtual System.Windows.Forms.Label Label479
        {
            get
            {
                return _Label479;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label479 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _spr80DD;
        internal virtual global::FarPoint.Win.Spread.FpSpread spr80DD
        {
            get
            {
                return _spr80DD;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler enterHandler = new global::System.EventHandler(spr80DD_Enter);
                global::System.EventHandler leaveHandler = new global::System.EventHandler(spr80DD_Leave);
                global::System.Windows.Forms.MouseEventHandler mouseDownHandler = new global::System.Windows.Forms.MouseEventHandler(spr80DD_MouseDown);
                if (_spr80DD != null)
                {
                    _spr80DD.Enter -= enterHandler;
                    _spr80DD.Leave -= leaveHandler;
                    _spr80DD.MouseDown -= mouseDownHandler;
                }

                _spr80DD = value;
                if (_spr80DD != null)
                {
                    _spr80DD.Enter += enterHandler;
                    _spr80DD.Leave += leaveHandler;
                    _spr80DD.MouseDown += mouseDownHandler;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _spr80DD_Sheet1;
        internal virtual global::FarPoint.Win.Spread.SheetView spr80DD_Sheet1
        {
            get
            {
                return _spr80DD_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _spr80DD_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label481;
        internal virtual System.Windows.Forms.Label Label481
        {
            get
            {
                return _Label481;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label481 = value;
            }
        }
    }
}
