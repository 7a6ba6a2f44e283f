using System;
using System.Runtime.CompilerServices;
namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label813;

        internal virtual System.Windows.Forms.Label Label813
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label813;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label813 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTaxIncChargUs115BBI;

        internal virtual System.Windows.Forms.TextBox txtTaxIncChargUs115BBI
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTaxIncChargUs115BBI;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxIncChargUs115BBI = value;
            }
        }

        private System.Windows.Forms.Label _Label856;


        internal virtual System.Windows.Forms.Label Label856
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label856;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label856 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCGC3;

        internal virtual System.Windows.Forms.TextBox txtCGC3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCGC3;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCGC3 = value;
            }
        }

        private System.Windows.Forms.Label _Label763;


        internal virtual System.Windows.Forms.Label Label763
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label763;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label763 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCGC2;

        internal virtual System.Windows.Forms.TextBox txtCGC2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCGC2;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalCG_TextChanged;
                EventHandler eventHandler1 = txtCGC2_TextChanged;
                if (_txtCGC2 is not null)
                {
                    _txtCGC2.TextChanged -= eventHandler;
                    _txtCGC2.TextChanged -= eventHandler1;
                }

                _txtCGC2 = value;
                if (_txtCGC2 is not null)
                {
                    _txtCGC2.TextChanged += eventHandler;
                    _txtCGC2.TextChanged += eventHandler1;
                }
            }
        }

        private System.Windows.Forms.Label _Label760;


        internal virtual System.Windows.Forms.Label Label760
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label760;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label760 = value;
            }
        }

        private System.Windows.Forms.Label _Label857;
        internal virtual System.Windows.Forms.Label Label857
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label857;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label857 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage29;

        internal virtual System.Windows.Forms.TabPage TabPage29
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage29;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage29 = value;
            }
        }

        private System.Windows.Forms.Label _Label25;

        internal virtual System.Windows.Forms.Label Label25
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label25;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label25 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotAmtDepositedBack2;

        internal virtual System.Windows.Forms.TextBox txtTotAmtDepositedBack2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotAmtDepositedBack2;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotAmtDepositedBack2 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAmtTaxed;

        internal virtual System.Windows.Forms.TextBox txtAmtTaxed
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAmtTaxed;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAmtTaxed = value;
            }
        }

        private System.Windows.Forms.TextBox _txtA2TotInvestment_11_5;

        internal virtual System.Windows.Forms.TextBox txtA2TotInvestment_11_5
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtA2TotInvestment_11_5;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtA2TotInvestment_11_5 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprScheduleD;

        internal virtual FarPoint.Win.Spread.FpSpread sprScheduleD
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprScheduleD;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprScheduleD_Change;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprScheduleD_Advance;
                if (_sprScheduleD is not null)
                {
                    _sprScheduleD.Change -= changeEventHandler;
                    _sprScheduleD.Advance -= advanceEventHandler;
                }

                _sprScheduleD = value;
                if (_sprScheduleD is not null)
                {
                    _sprScheduleD.Change += changeEventHandler;
                    _sprScheduleD.Advance += advanceEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprScheduleD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprScheduleD_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprScheduleD_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprScheduleD_Sheet1 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboIE2IncomeFromOS;

        internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromOS
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboIE2IncomeFromOS;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIE2IncomeFromOS = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboIE2IncomeFromCG;

        internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromCG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboIE2IncomeFromCG;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIE2IncomeFromCG = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboIE2IncomeFromBP;

        internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromBP
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboIE2IncomeFromBP;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIE2IncomeFromBP = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboIE2IncomeFromHP;

        internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromHP
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboIE2IncomeFromHP;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboIE2IncomeFromHP = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotDA;

        internal virtual System.Windows.Forms.TextBox txtTotDA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotDA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotDA = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotIA;

        internal virtual System.Windows.Forms.TextBox txtTotIA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotIA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotIA = value;
            }
        }

        private System.Windows.Forms.Label _Label747;

        internal virtual System.Windows.Forms.Label Label747
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label747;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label747 = value;
            }
        }

        private System.Windows.Forms.Label _Label746;

        internal virtual System.Windows.Forms.Label Label746
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label746;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label746 = value;
            }
        }

        private System.Windows.Forms.Label _Label745;

        internal virtual System.Windows.Forms.Label Label745
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label745;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label745 = value;
            }
        }

        private System.Windows.Forms.Label _Label711;

        internal virtual System.Windows.Forms.Label Label711
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label711;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label711 = value;
            }
        }

        private System.Windows.Forms.Label _Label675;

        internal virtual System.Windows.Forms.Label Label675
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label675;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label675 = value;
            }
        }

        private System.Windows.Forms.Label _Label674;

        internal virtual System.Windows.Forms.Label Label674
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label674;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label674 = value;
            }
        }

        private System.Windows.Forms.Label _Label673;

        internal virtual System.Windows.Forms.Label Label673
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label673;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label673 = value;
            }
        }

        private System.Windows.Forms.Label _Label670;

        internal virtual System.Windows.Forms.Label Label670
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label670;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label670 = value;
            }
        }

        private System.Windows.Forms.Label _Label669;

        internal virtual System.Windows.Forms.Label Label669
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label669;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label669 = value;
            }
        }

        private System.Windows.Forms.Label _Label668;

        internal virtual System.Windows.Forms.Label Label668
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label668;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label668 = value;
            }
        }

        private System.Windows.Forms.Label _Label543;

        internal virtual System.Windows.Forms.Label Label543
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label543;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label543 = value;
            }
        }

        private System.Windows.Forms.Label _Label381;

        internal virtual System.Windows.Forms.Label Label381
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label381;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        private System.Windows.Forms.Label _Label380;

        internal virtual System.Windows.Forms.Label Label380
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label380;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label380 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIntermediaryCity;

        internal virtual System.Windows.Forms.TextBox txtIntermediaryCity
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIntermediaryCity;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntermediaryCity = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIntemediaryName;

        internal virtual System.Windows.Forms.TextBox txtIntemediaryName
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIntemediaryName;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntemediaryName = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkERI;

        internal virtual System.Windows.Forms.CheckBox chkERI
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chkERI;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkERI = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAggregateBTI17;

        internal virtual System.Windows.Forms.TextBox txtAggregateBTI17
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAggregateBTI17;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAggregateBTI17_TextChanged;
                if (_txtAggregateBTI17 is not null)
                {
                    _txtAggregateBTI17.TextChanged -= eventHandler;
                }

                _txtAggregateBTI17 = value;
                if (_txtAggregateBTI17 is not null)
                {
                    _txtAggregateBTI17.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label748;

        internal virtual System.Windows.Forms.Label Label748
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label748;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label748 = value;
            }
        }

        private System.Windows.Forms.PictureBox _PicSave;

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _PicSave;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicSave_Click_1;
                if (_PicSave is not null)
                {
                    _PicSave.Click -= eventHandler;
                }

                _PicSave = value;
                if (_PicSave is not null)
                {
                    _PicSave.Click += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label860;

        internal virtual System.Windows.Forms.Label Label860
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label860;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label860 = value;
            }
        }

        private System.Windows.Forms.Label _Label861;
        internal virtual System.Windows.Forms.Label Label861
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label861;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label861 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtLEIno;

        internal virtual System.Windows.Forms.TextBox txtLEIno
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLEIno;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLEIno = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskLEIDate;
        internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _mskLEIDate;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskLEIDate = value;
            }
        }

        private System.Windows.Forms.Label _Label862;

        internal virtual System.Windows.Forms.Label Label862
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label862;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label862 = value;
            }
        }

        private System.Windows.Forms.Label _Label863;
        internal virtual System.Windows.Forms.Label Label863
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label863;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label863 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIE4GrossAnnualReceipt;

        internal virtual System.Windows.Forms.TextBox txtIE4GrossAnnualReceipt
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIE4GrossAnnualReceipt;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIE4GrossAnnualReceipt = value;
            }
        }

        private System.Windows.Forms.Label _Label864;
        internal virtual System.Windows.Forms.Label Label864
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label864;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label864 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage12;

        internal virtual System.Windows.Forms.TabPage TabPage12
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage12;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtbussTrustPY56;

        internal virtual System.Windows.Forms.TextBox txtbussTrustPY56
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtbussTrustPY56;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtbussTrustPY56 = value;
            }
        }

        private System.Windows.Forms.Label _Label865;

        internal virtual System.Windows.Forms.Label Label865
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label865;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label865 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIntExp57;

        internal virtual System.Windows.Forms.TextBox txtIntExp57
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtIntExp57;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtExpensesSec57_TextChanged;
                if (_txtIntExp57 is not null)
                {
                    _txtIntExp57.TextChanged -= eventHandler;
                }

                _txtIntExp57 = value;
                if (_txtIntExp57 is not null)
                {
                    _txtIntExp57.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtUsrIntExp57;

        internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtUsrIntExp57;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtUsrIntExp57_TextChanged;
                if (_txtUsrIntExp57 is not null)
                {
                    _txtUsrIntExp57.TextChanged -= eventHandler;
                }

                _txtUsrIntExp57 = value;
                if (_txtUsrIntExp57 is not null)
                {
                    _txtUsrIntExp57.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label650;

        internal virtual System.Windows.Forms.Label Label650
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label650;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label650 = value;
            }
        }

        private System.Windows.Forms.Label _Label660;

        internal virtual System.Windows.Forms.Label Label660
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label660;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label660 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDividend22e;

        internal virtual System.Windows.Forms.TextBox txtDividend22e
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDividend22e;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDividendOthThan22e_TextChanged;
                if (_txtDividend22e is not null)
                {
                    _txtDividend22e.TextChanged -= eventHandler;
                }

                _txtDividend22e = value;
                if (_txtDividend22e is not null)
                {
                    _txtDividend22e.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label613;

        internal virtual System.Windows.Forms.Label Label613
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label613;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label613 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDividendOthThan22e;

        internal virtual System.Windows.Forms.TextBox txtDividendOthThan22e
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtDividendOthThan22e;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDividendOthThan22e_TextChanged;
                if (_txtDividendOthThan22e is not null)
                {
                    _txtDividendOthThan22e.TextChanged -= eventHandler;
                }

                _txtDividendOthThan22e = value;
                if (_txtDividendOthThan22e is not null)
                {
                    _txtDividendOthThan22e.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label649;

        internal virtual System.Windows.Forms.Label Label649
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label649;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label649 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOSPTI;

        internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOSPTI;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprOSPTI_Change;
                System.Windows.Forms.MouseEventHandler mouseEventHandler = sprOSPTI_MouseDown;
                if (_sprOSPTI is not null)
                {
                    _sprOSPTI.Change -= changeEventHandler;
                    _sprOSPTI.MouseDown -= mouseEventHandler;
                }

                _sprOSPTI = value;
                if (_sprOSPTI is not null)
                {
                    _sprOSPTI.Change += changeEventHandler;
                    _sprOSPTI.MouseDown += mouseEventHandler;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOSPTI_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSPTI_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSIncDisallwnExmpUs10;

        internal virtual System.Windows.Forms.TextBox txtOSIncDisallwnExmpUs10
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtOSIncDisallwnExmpUs10;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDividendsIncome_TextChanged;
                if (_txtOSIncDisallwnExmpUs10 is not null)
                {
                    _txtOSIncDisallwnExmpUs10.TextChanged -= eventHandler;
                }

                _txtOSIncDisallwnExmpUs10 = value;
                if (_txtOSIncDisallwnExmpUs10 is not null)
                {
                    _txtOSIncDisallwnExmpUs10.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label603;

        internal virtual System.Windows.Forms.Label Label603
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label603;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label603 = value;
            }
        }

        private System.Windows.Forms.Label _Label702;

        internal virtual System.Windows.Forms.Label Label702
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label702;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label702 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOSAccruDtls;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls = value;
            }
        }
    }
}
