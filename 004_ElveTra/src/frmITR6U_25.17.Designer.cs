using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label479
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label479;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label479 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label486
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label486;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label486 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtActRegsRequired
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtActRegsRequired;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtActRegsRequired = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label485
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label485;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label485 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label481
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label481;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label481 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label480
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label480;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label480 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRegNo
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtRegNo;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRegNo = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskDateOfReg
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _mskDateOfReg;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDateOfReg = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _chkprintdate;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkprintdate = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _ChkuploadITR;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ChkuploadITR = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr115TDPaymentDetails
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _spr115TDPaymentDetails;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr115TDPaymentDetails = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr115TDPaymentDetails_Sheet1
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _spr115TDPaymentDetails_Sheet1;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr115TDPaymentDetails_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label487
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label487;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label487 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label490
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label490;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label490 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label489
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label489;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label489 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label488
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label488;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label488 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label63
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label63;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkEditGCSetoff
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _chkEditGCSetoff;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkEditGCSetoff = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _chkPDF;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkPDF = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label491
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label491;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label491 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txttotHPInt
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txttotHPInt;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txttotHPInt = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label492
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label492;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label492 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _sprHPInterest;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField__sprHPInterest_Advance = sprHPInterest_Advance;
                FarPoint.Win.Spread.ChangeEventHandler withEventsField__sprHPInterest_Change = sprHPInterest_Change;
                System.Windows.Forms.MouseEventHandler withEventsField__sprHPInterest_MouseDown = sprHPInterest_MouseDown;
                if (_sprHPInterest != null)
                {
                    _sprHPInterest.Change -= withEventsField__sprHPInterest_Change;
                    _sprHPInterest.Advance -= withEventsField__sprHPInterest_Advance;
                    _sprHPInterest.MouseDown -= withEventsField__sprHPInterest_MouseDown;
                }

                _sprHPInterest = value;
                if (_sprHPInterest != null)
                {
                    _sprHPInterest.Change += withEventsField__sprHPInterest_Change;
                    _sprHPInterest.Advance += withEventsField__sprHPInterest_Advance;
                    _sprHPInterest.MouseDown += withEventsField__sprHPInterest_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _sprHPInterest_Sheet1;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprHPInterest_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalLTCGImmblPrprty
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtTotalLTCGImmblPrprty;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCGImmblPrprty = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotLTCGAF23July
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtTotLTCGAF23July;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotLTCGAF23July = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotLTCGBF23July
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtTotLTCGBF23July;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotLTCGBF23July = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label573
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label573;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label573 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label572
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label572;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label572 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label568
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label568;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label568 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label493
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label493;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label493 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label582
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label582;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label582 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtDividend22f
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtDividend22f;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtDividend22f = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtRawdiambusiness
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtRawdiambusiness;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField__txtRawdiambusiness_TextChanged = txtPGFromBusiness_TextChanged;
                if (_txtRawdiambusiness != null)
                {
                    _txtRawdiambusiness.TextChanged -= withEventsField__txtRawdiambusiness_TextChanged;
                }

                _txtRawdiambusiness = value;
                if (_txtRawdiambusiness != null)
                {
                    _txtRawdiambusiness.TextChanged += withEventsField__txtRawdiambusiness_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label494
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label494;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label494 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label495
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label495;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label495 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCG20Per
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtSTCG20Per;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField__txtSTCG20Per_TextChanged = txtSTGCAppRate_TextChanged;
                if (_txtSTCG20Per != null)
                {
                    _txtSTCG20Per.TextChanged -= withEventsField__txtSTCG20Per_TextChanged;
                }

                _txtSTCG20Per = value;
                if (_txtSTCG20Per != null)
                {
                    _txtSTCG20Per.TextChanged += withEventsField__txtSTCG20Per_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label497
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label497;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label497 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCG125Per
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtLTCG125Per;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField__txtLTCG125Per_TextChanged = txtLTCG15Per_TextChanged;
                if (_txtLTCG125Per != null)
                {
                    _txtLTCG125Per.TextChanged -= withEventsField__txtLTCG125Per_TextChanged;
                }

                _txtLTCG125Per = value;
                if (_txtLTCG125Per != null)
                {
                    _txtLTCG125Per.TextChanged += withEventsField__txtLTCG125Per_TextChanged;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTot112A
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtTot112A;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot112A = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTot112AAft23July
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtTot112AAft23July;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot112AAft23July = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTot112ABef23July
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtTot112ABef23July;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot112ABef23July = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label498
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label498;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label498 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label509
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label509;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label509 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label499
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label499;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label499 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTot115AD
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtTot115AD;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot115AD = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTot115ADAft23July
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtTot115ADAft23July;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot115ADAft23July = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTot115ADBef23July
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _txtTot115ADBef23July;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTot115ADBef23July = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label500
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label500;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label500 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label502
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label502;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label502 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label503
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label503;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label503 = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox Chkmanual
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Chkmanual;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Chkmanual = value;
            }
        }

        internal virtual System.Windows.Forms.LinkLabel LinkLabel1
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _LinkLabel1;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.LinkLabelLinkClickedEventHandler withEventsField__LinkLabel1_LinkClicked = LinkLabel1_LinkClicked;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked -= withEventsField__LinkLabel1_LinkClicked;
                }

                _LinkLabel1 = value;
                if (_LinkLabel1 != null)
                {
                    _LinkLabel1.LinkClicked += withEventsField__LinkLabel1_LinkClicked;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage36
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _TabPage36;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage36 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage37
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _TabPage37;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage37 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label554
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label554;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label554 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox mskITRUpan
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _mskITRUpan;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskITRUpan = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label555
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label555;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label555 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUITRType
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _cboITRUITRType;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUITRType = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReturn
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _sprITRUReturn;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField__sprITRUReturn_Advance = sprReturn_Advance;
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance -= withEventsField__sprITRUReturn_Advance;
                }

                _sprITRUReturn = value;
                if (_sprITRUReturn != null)
                {
                    _sprITRUReturn.Advance += withEventsField__sprITRUReturn_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUReturn_Sheet1
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _sprITRUReturn_Sheet1;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReturn_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUTaxReturn
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _cboITRUTaxReturn;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler withEventsField__cboITRUTaxReturn_SelectedIndexChanged = cboITRUTaxReturn_SelectedIndexChanged;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged -= withEventsField__cboITRUTaxReturn_SelectedIndexChanged;
                }

                _cboITRUTaxReturn = value;
                if (_cboITRUTaxReturn != null)
                {
                    _cboITRUTaxReturn.SelectedIndexChanged += withEventsField__cboITRUTaxReturn_SelectedIndexChanged;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprITRUReasons
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _sprITRUReasons;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler withEventsField__sprITRUReasons_Advance = sprReasons_Advance;
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance -= withEventsField__sprITRUReasons_Advance;
                }

                _sprITRUReasons = value;
                if (_sprITRUReasons != null)
                {
                    _sprITRUReasons.Advance += withEventsField__sprITRUReasons_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprITRUReasons_Sheet1
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _sprITRUReasons_Sheet1;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITRUReasons_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboITRUTaxcredit
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _cboITRUTaxcredit;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboITRUTaxcredit = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label556
        {
            [System.Diagnostics.DebuggerStepThrough()]
            get
            {
                return _Label556;
            }

            [System.Diagnostics.DebuggerStepThrough()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label556 = value;
            }
        }
    }

}
