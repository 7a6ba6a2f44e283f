namespace ElveTra
{
	public partial class frmITR5U_25 : global::System.Windows.Forms.Form
	{

        internal virtual global::System.Windows.Forms.Label Label482
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label482;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label482 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtCGC3
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCGC3;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCGC3 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label459
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label459;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label459 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalCGTI
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalCGTI;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtHPIncome_TextChanged;
                global::System.Windows.Forms.TextBox tmp = _txtTotalCGTI;
                if ((tmp != null))
                {
                    tmp.TextChanged -= obj;
                }

                _txtTotalCGTI = value;
                tmp = _txtTotalCGTI;
                if ((tmp != null))
                {
                    tmp.TextChanged += obj;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label484
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label484;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label484 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtVDACG
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtVDACG;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtHPIncome_TextChanged;
                global::System.EventHandler obj1 = txtVDACG_TextChanged;
                global::System.Windows.Forms.TextBox tmp = _txtVDACG;
                if ((tmp != null))
                {
                    tmp.TextChanged -= obj;
                    tmp.TextChanged -= obj1;
                }

                _txtVDACG = value;
                tmp = _txtVDACG;
                if ((tmp != null))
                {
                    tmp.TextChanged += obj;
                    tmp.TextChanged += obj1;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label483
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label483;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label483 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label lblITR5
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblITR5;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblITR5 = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox CBBFLAEditFlag
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CBBFLAEditFlag;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _CBBFLAEditFlag = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox CBCYLAEditFlag
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _CBCYLAEditFlag;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _CBCYLAEditFlag = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label155
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label155;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprTPSAPaymentDetails;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.EditorNotifyEventHandler obj = sprTPSAPaymentDetails_EditChange;
                global::FarPoint.Win.Spread.AdvanceEventHandler obj1 = sprTPSAPaymentDetails_Advance;
                global::FarPoint.Win.Spread.FpSpread tmp = _sprTPSAPaymentDetails;
                if ((tmp != null))
                {
                    tmp.EditChange -= obj;
                    tmp.Advance -= obj1;
                }

                _sprTPSAPaymentDetails = value;
                tmp = _sprTPSAPaymentDetails;
                if ((tmp != null))
                {
                    tmp.EditChange += obj;
                    tmp.Advance += obj1;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprTPSAPaymentDetails_Sheet1;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTPSAPaymentDetails_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label lblDDTPayment
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblDDTPayment;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblDDTPayment = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtNetTaxPayable
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtNetTaxPayable;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTaxPayable = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTaxesPaid
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTaxesPaid;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaid = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalAdditionalTax
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalAdditionalTax;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                global::System.Windows.Forms.TextBox tmp = _txtTotalAdditionalTax;
                if ((tmp != null))
                {
                    tmp.TextChanged -= obj;
                }

                _txtTotalAdditionalTax = value;
                tmp = _txtTotalAdditionalTax;
                if ((tmp != null))
                {
                    tmp.TextChanged += obj;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtHealthEducationCess
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtHealthEducationCess;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                global::System.Windows.Forms.TextBox tmp = _txtHealthEducationCess;
                if ((tmp != null))
                {
                    tmp.TextChanged -= obj;
                }

                _txtHealthEducationCess = value;
                tmp = _txtHealthEducationCess;
                if ((tmp != null))
                {
                    tmp.TextChanged += obj;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSurcharge12Perc
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSurcharge12Perc;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                global::System.Windows.Forms.TextBox tmp = _txtSurcharge12Perc;
                if ((tmp != null))
                {
                    tmp.TextChanged -= obj;
                }

                _txtSurcharge12Perc = value;
                tmp = _txtSurcharge12Perc;
                if ((tmp != null))
                {
                    tmp.TextChanged += obj;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAdditionalIncTax18PercAbove
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAdditionalIncTax18PercAbove;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                global::System.Windows.Forms.TextBox tmp = _txtAdditionalIncTax18PercAbove;
                if ((tmp != null))
                {
                    tmp.TextChanged -= obj;
                }

                _txtAdditionalIncTax18PercAbove = value;
                tmp = _txtAdditionalIncTax18PercAbove;
                if ((tmp != null))
                {
                    tmp.TextChanged += obj;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label485
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label485;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label485 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label486
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label486;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label486 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label487
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label487;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label487 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label488
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label488;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label488 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label489
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label489;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label489 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label490
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label490;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label490 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAmtPrimaryAdjUs92CE_2A
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAmtPrimaryAdjUs92CE_2A;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                global::System.Windows.Forms.TextBox tmp = _txtAmtPrimaryAdjUs92CE_2A;
                if ((tmp != null))
                {
                    tmp.TextChanged -= obj;
                }

                _txtAmtPrimaryAdjUs92CE_2A = value;
                tmp = _txtAmtPrimaryAdjUs92CE_2A;
                if ((tmp != null))
                {
                    tmp.TextChanged += obj;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label491
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label491;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label491 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label494
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label494;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label494 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboSection115BADAY
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboSection115BADAY;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboSection115BADAY = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label493
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label493;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label493 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label492
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label492;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label492 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtForm10IEAckNo1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtForm10IEAckNo1;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAckNo1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskForm10IEDate1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mskForm10IEDate1;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEDate1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label495
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label495;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label495 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalRenumeration2
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalRenumeration2;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalRenumeration2 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIntermediaryCity
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIntermediaryCity;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIntermediaryCity = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtIntemediaryName
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIntemediaryName;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIntemediaryName = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox chkERI
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkERI;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkERI = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtFormPlace
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtFormPlace;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFormPlace = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label496
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label496;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label496 = value;
            }
        }

        internal virtual global::System.Windows.Forms.CheckBox chksec160
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chksec160;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler obj = chksec160_CheckedChanged;
                global::System.Windows.Forms.CheckBox tmp = _chksec160;
                if ((tmp != null))
                {
                    tmp.CheckedChanged -= obj;
                }

                _chksec160 = value;
                tmp = _chksec160;
                if ((tmp != null))
                {
                    tmp.CheckedChanged += obj;
                }
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtMSMERegNo
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtMSMERegNo;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMSMERegNo = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label504
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label504;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label504 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboWhetherMSME
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboWhetherMSME;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboWhetherMSME = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label505
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label505;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label505 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label500
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label500;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label500 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtForm10IFAAckNo
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtForm10IFAAckNo;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IFAAckNo = value;
            }
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskForm10IFADate
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mskForm10IFADate;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IFADate = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label502
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label502;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label502 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboNewtax115BAE
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboNewtax115BAE;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboNewtax115BAE = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label503
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label503;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label503 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboPartnerinFirm
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboPartnerinFirm;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboPartnerinFirm = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label509
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label509;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label509 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label506
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label506;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label506 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label507
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label507;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label507 = value;
            }
        }

        internal virtual global::System.Windows.Forms.MaskedTextBox mskLEIDate
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mskLEIDate;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtLEINumber
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLEINumber;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLEINumber = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label508
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label508;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label508 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprPartnerInFirm
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprPartnerInFirm;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler obj = sprPartnerInFirm_Advance;
                global::System.Windows.Forms.MouseEventHandler obj1 = sprPartnerInFirm_MouseDown;
                global::FarPoint.Win.Spread.FpSpread tmp = _sprPartnerInFirm;
                if ((tmp != null))
                {
                    tmp.Advance -= obj;
                    tmp.MouseDown -= obj1;
                }

                _sprPartnerInFirm = value;
                tmp = _sprPartnerInFirm;
                if ((tmp != null))
                {
                    tmp.Advance += obj;
                    tmp.MouseDown += obj1;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprPartnerInFirm_Sheet1
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprPartnerInFirm_Sheet1;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprPartnerInFirm_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox cboITRDueDate
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboITRDueDate;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboITRDueDate = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label510
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label510;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label510 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtAuditReportUDIN
        {
            [global::System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAuditReportUDIN;
            }
            [global::System.Diagnostics.DebuggerNonUserCode()]
            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditReportUDIN = value;
            }
        }
    }
}
