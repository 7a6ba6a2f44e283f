using System;

namespace ElveTra
{
    public partial class frmITR5_24
    {
        internal virtual FarPoint.Win.Spread.FpSpread sprVDA
        {
            get
            {
                return _sprVDA;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = sprVDA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler1 = sprVDA_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler1 = sprVDA_MouseDown;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance -= AdvanceEventHandler1;
                    _sprVDA.Change -= ChangeEventHandler1;
                    _sprVDA.MouseDown -= MouseEventHandler1;
                }

                _sprVDA = value;
                if (_sprVDA != null)
                {
                    _sprVDA.Advance += AdvanceEventHandler1;
                    _sprVDA.Change += ChangeEventHandler1;
                    _sprVDA.MouseDown += MouseEventHandler1;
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
        internal virtual System.Windows.Forms.Label Label216
        {
            get
            {
                return _Label216;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label216 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label269
        {
            get
            {
                return _Label269;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label269 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalVDACG
        {
            get
            {
                return _txtTotalVDACG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = txtCGC2_TextChanged;
                EventHandler EventHandler2 = txtVDACG_TextChanged;
                if (_txtTotalVDACG != null)
                {
                    _txtTotalVDACG.TextChanged -= EventHandler1;
                    _txtTotalVDACG.TextChanged -= EventHandler2;
                }

                _txtTotalVDACG = value;
                if (_txtTotalVDACG != null)
                {
                    _txtTotalVDACG.TextChanged += EventHandler1;
                    _txtTotalVDACG.TextChanged += EventHandler2;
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
        internal virtual System.Windows.Forms.TextBox txtTotalVDABP
        {
            get
            {
                return _txtTotalVDABP;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalVDABP = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtCGC2
        {
            get
            {
                return _txtCGC2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = txtTotalCG_TextChanged;
                EventHandler EventHandler2 = txtCGC2_TextChanged;
                if (_txtCGC2 != null)
                {
                    _txtCGC2.TextChanged -= EventHandler1;
                    _txtCGC2.TextChanged -= EventHandler2;
                }

                _txtCGC2 = value;
                if (_txtCGC2 != null)
                {
                    _txtCGC2.TextChanged += EventHandler1;
                    _txtCGC2.TextChanged += EventHandler2;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label482
        {
            get
            {
                return _Label482;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label482 = value;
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
        internal virtual System.Windows.Forms.TextBox txtTotalCGTI
        {
            get
            {
                return _txtTotalCGTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = txtHPIncome_TextChanged;
                if (_txtTotalCGTI != null)
                {
                    _txtTotalCGTI.TextChanged -= EventHandler1;
                }

                _txtTotalCGTI = value;
                if (_txtTotalCGTI != null)
                {
                    _txtTotalCGTI.TextChanged += EventHandler1;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label484
        {
            get
            {
                return _Label484;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label484 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtVDACG
        {
            get
            {
                return _txtVDACG;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = txtHPIncome_TextChanged;
                EventHandler EventHandler2 = txtVDACG_TextChanged;
                if (_txtVDACG != null)
                {
                    _txtVDACG.TextChanged -= EventHandler1;
                    _txtVDACG.TextChanged -= EventHandler2;
                }

                _txtVDACG = value;
                if (_txtVDACG != null)
                {
                    _txtVDACG.TextChanged += EventHandler1;
                    _txtVDACG.TextChanged += EventHandler2;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label483
        {
            get
            {
                return _Label483;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label483 = value;
            }
        }
        internal virtual System.Windows.Forms.Label lblITR5
        {
            get
            {
                return _lblITR5;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblITR5 = value;
            }
        }
        internal virtual System.Windows.Forms.CheckBox CBBFLAEditFlag
        {
            get
            {
                return _CBBFLAEditFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _CBBFLAEditFlag = value;
            }
        }
        internal virtual System.Windows.Forms.CheckBox CBCYLAEditFlag
        {
            get
            {
                return _CBCYLAEditFlag;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _CBCYLAEditFlag = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label155
        {
            get
            {
                return _Label155;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label155 = value;
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprTPSAPaymentDetails
        {
            get
            {
                return _sprTPSAPaymentDetails;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = sprTPSAPaymentDetails_EditChange;
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler1 = sprTPSAPaymentDetails_Advance;
                if (_sprTPSAPaymentDetails != null)
                {
                    _sprTPSAPaymentDetails.EditChange -= EditorNotifyEventHandler1;
                    _sprTPSAPaymentDetails.Advance -= AdvanceEventHandler1;
                }

                _sprTPSAPaymentDetails = value;
                if (_sprTPSAPaymentDetails != null)
                {
                    _sprTPSAPaymentDetails.EditChange += EditorNotifyEventHandler1;
                    _sprTPSAPaymentDetails.Advance += AdvanceEventHandler1;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprTPSAPaymentDetails_Sheet1
        {
            get
            {
                return _sprTPSAPaymentDetails_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTPSAPaymentDetails_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label lblDDTPayment
        {
            get
            {
                return _lblDDTPayment;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _lblDDTPayment = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtNetTaxPayable
        {
            get
            {
                return _txtNetTaxPayable;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTaxPayable = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTaxesPaid
        {
            get
            {
                return _txtTaxesPaid;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaid = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalAdditionalTax
        {
            get
            {
                return _txtTotalAdditionalTax;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtTotalAdditionalTax != null)
                {
                    _txtTotalAdditionalTax.TextChanged -= EventHandler1;
                }

                _txtTotalAdditionalTax = value;
                if (_txtTotalAdditionalTax != null)
                {
                    _txtTotalAdditionalTax.TextChanged += EventHandler1;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtHealthEducationCess
        {
            get
            {
                return _txtHealthEducationCess;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtHealthEducationCess != null)
                {
                    _txtHealthEducationCess.TextChanged -= EventHandler1;
                }

                _txtHealthEducationCess = value;
                if (_txtHealthEducationCess != null)
                {
                    _txtHealthEducationCess.TextChanged += EventHandler1;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtSurcharge12Perc
        {
            get
            {
                return _txtSurcharge12Perc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged -= EventHandler1;
                }

                _txtSurcharge12Perc = value;
                if (_txtSurcharge12Perc != null)
                {
                    _txtSurcharge12Perc.TextChanged += EventHandler1;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtAdditionalIncTax18PercAbove
        {
            get
            {
                return _txtAdditionalIncTax18PercAbove;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged -= EventHandler1;
                }

                _txtAdditionalIncTax18PercAbove = value;
                if (_txtAdditionalIncTax18PercAbove != null)
                {
                    _txtAdditionalIncTax18PercAbove.TextChanged += EventHandler1;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label485
        {
            get
            {
                return _Label485;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label485 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label486
        {
            get
            {
                return _Label486;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label486 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label487
        {
            get
            {
                return _Label487;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label487 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label488
        {
            get
            {
                return _Label488;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label488 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label489
        {
            get
            {
                return _Label489;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label489 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label490
        {
            get
            {
                return _Label490;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label490 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtAmtPrimaryAdjUs92CE_2A
        {
            get
            {
                return _txtAmtPrimaryAdjUs92CE_2A;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = txtAmtPrimaryAdjUs92CE_2A_TextChanged;
                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged -= EventHandler1;
                }

                _txtAmtPrimaryAdjUs92CE_2A = value;
                if (_txtAmtPrimaryAdjUs92CE_2A != null)
                {
                    _txtAmtPrimaryAdjUs92CE_2A.TextChanged += EventHandler1;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label491
        {
            get
            {
                return _Label491;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label491 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label494
        {
            get
            {
                return _Label494;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label494 = value;
            }
        }
        internal virtual System.Windows.Forms.ComboBox cboSection115BADAY
        {
            get
            {
                return _cboSection115BADAY;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboSection115BADAY = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label493
        {
            get
            {
                return _Label493;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label493 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label492
        {
            get
            {
                return _Label492;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label492 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtForm10IEAckNo1
        {
            get
            {
                return _txtForm10IEAckNo1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAckNo1 = value;
            }
        }
        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEDate1
        {
            get
            {
                return _mskForm10IEDate1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEDate1 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label495
        {
            get
            {
                return _Label495;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label495 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalRenumeration2
        {
            get
            {
                return _txtTotalRenumeration2;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalRenumeration2 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
        {
            get
            {
                return _txtIntermediaryCity;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIntermediaryCity = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtIntemediaryName
        {
            get
            {
                return _txtIntemediaryName;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIntemediaryName = value;
            }
        }
        internal virtual System.Windows.Forms.CheckBox chkERI
        {
            get
            {
                return _chkERI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chkERI = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtFormPlace
        {
            get
            {
                return _txtFormPlace;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtFormPlace = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label496
        {
            get
            {
                return _Label496;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label496 = value;
            }
        }
        internal virtual System.Windows.Forms.CheckBox chksec160
        {
            get
            {
                return _chksec160;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler EventHandler1 = chksec160_CheckedChanged;
                if (_chksec160 != null)
                {
                    _chksec160.CheckedChanged -= EventHandler1;
                }

                _chksec160 = value;
                if (_chksec160 != null)
                {
                    _chksec160.CheckedChanged += EventHandler1;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtMSMERegNo
        {
            get
            {
                return _txtMSMERegNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtMSMERegNo = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label504
        {
            get
            {
                return _Label504;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label504 = value;
            }
        }
        internal virtual System.Windows.Forms.ComboBox cboWhetherMSME
        {
            get
            {
                return _cboWhetherMSME;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboWhetherMSME = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label505
        {
            get
            {
                return _Label505;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label505 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label500
        {
            get
            {
                return _Label500;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label500 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtForm10IFAAckNo
        {
            get
            {
                return _txtForm10IFAAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IFAAckNo = value;
            }
        }
        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IFADate
        {
            get
            {
                return _mskForm10IFADate;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IFADate = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label502
        {
            get
            {
                return _Label502;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label502 = value;
            }
        }
        internal virtual System.Windows.Forms.ComboBox cboNewtax115BAE
        {
            get
            {
                return _cboNewtax115BAE;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboNewtax115BAE = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label503
        {
            get
            {
                return _Label503;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label503 = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label497
        {
            get
            {
                return _Label497;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label497 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtForm10IEAAckNo
        {
            get
            {
                return _txtForm10IEAAckNo;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAAckNo = value;
            }
        }
    }
}
