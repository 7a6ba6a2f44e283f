using System;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label669;

        internal virtual System.Windows.Forms.Label Label669
        {
            get
            {
                return _Label669;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label669 = value;
            }
        }

        private System.Windows.Forms.Label _Label668;

        internal virtual System.Windows.Forms.Label Label668
        {
            get
            {
                return _Label668;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label668 = value;
            }
        }

        private System.Windows.Forms.Label _Label543;

        internal virtual System.Windows.Forms.Label Label543
        {
            get
            {
                return _Label543;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label543 = value;
            }
        }

        private System.Windows.Forms.Label _Label381;

        internal virtual System.Windows.Forms.Label Label381
        {
            get
            {
                return _Label381;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label381 = value;
            }
        }

        private System.Windows.Forms.Label _Label380;

        internal virtual System.Windows.Forms.Label Label380
        {
            get
            {
                return _Label380;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label380 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIntermediaryCity;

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

        private System.Windows.Forms.TextBox _txtIntemediaryName;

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

        private System.Windows.Forms.CheckBox _chkERI;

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

        private System.Windows.Forms.TextBox _txtAggregateBTI17;

        internal virtual System.Windows.Forms.TextBox txtAggregateBTI17
        {
            get
            {
                return _txtAggregateBTI17;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtAggregateBTI17_TextChanged;
                if (_txtAggregateBTI17 != null)
                {
                    _txtAggregateBTI17.TextChanged -= eventHandler;
                }

                _txtAggregateBTI17 = value;
                if (_txtAggregateBTI17 != null)
                {
                    _txtAggregateBTI17.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label748;

        internal virtual System.Windows.Forms.Label Label748
        {
            get
            {
                return _Label748;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label748 = value;
            }
        }

        private System.Windows.Forms.PictureBox _PicSave;

        internal virtual System.Windows.Forms.PictureBox PicSave
        {
            get
            {
                return _PicSave;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = PicSave_Click_1;
                if (_PicSave != null)
                {
                    _PicSave.Click -= eventHandler;
                }

                _PicSave = value;
                if (_PicSave != null)
                {
                    _PicSave.Click += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label860;

        internal virtual System.Windows.Forms.Label Label860
        {
            get
            {
                return _Label860;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label860 = value;
            }
        }

        private System.Windows.Forms.Label _Label861;

        internal virtual System.Windows.Forms.Label Label861
        {
            get
            {
                return _Label861;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label861 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtLEIno;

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

        private System.Windows.Forms.MaskedTextBox _mskLEIDate;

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

        private System.Windows.Forms.Label _Label862;

        internal virtual System.Windows.Forms.Label Label862
        {
            get
            {
                return _Label862;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label862 = value;
            }
        }

        private System.Windows.Forms.Label _Label863;

        internal virtual System.Windows.Forms.Label Label863
        {
            get
            {
                return _Label863;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label863 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIE4GrossAnnualReceipt;

        internal virtual System.Windows.Forms.TextBox txtIE4GrossAnnualReceipt
        {
            get
            {
                return _txtIE4GrossAnnualReceipt;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtIE4GrossAnnualReceipt = value;
            }
        }

        private System.Windows.Forms.Label _Label864;

        internal virtual System.Windows.Forms.Label Label864
        {
            get
            {
                return _Label864;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label864 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage12;

        internal virtual System.Windows.Forms.TabPage TabPage12
        {
            get
            {
                return _TabPage12;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage12 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtbussTrustPY56;

        internal virtual System.Windows.Forms.TextBox txtbussTrustPY56
        {
            get
            {
                return _txtbussTrustPY56;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtbussTrustPY56 = value;
            }
        }

        private System.Windows.Forms.Label _Label865;

        internal virtual System.Windows.Forms.Label Label865
        {
            get
            {
                return _Label865;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label865 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIntExp57;

        internal virtual System.Windows.Forms.TextBox txtIntExp57
        {
            get
            {
                return _txtIntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtExpensesSec57_TextChanged;
                if (_txtIntExp57 != null)
                {
                    _txtIntExp57.TextChanged -= eventHandler;
                }

                _txtIntExp57 = value;
                if (_txtIntExp57 != null)
                {
                    _txtIntExp57.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtUsrIntExp57;

        internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
        {
            get
            {
                return _txtUsrIntExp57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtUsrIntExp57_TextChanged;
                if (_txtUsrIntExp57 != null)
                {
                    _txtUsrIntExp57.TextChanged -= eventHandler;
                }

                _txtUsrIntExp57 = value;
                if (_txtUsrIntExp57 != null)
                {
                    _txtUsrIntExp57.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label650;

        internal virtual System.Windows.Forms.Label Label650
        {
            get
            {
                return _Label650;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label650 = value;
            }
        }

        private System.Windows.Forms.Label _Label660;

        internal virtual System.Windows.Forms.Label Label660
        {
            get
            {
                return _Label660;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label660 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDividend22e;

        internal virtual System.Windows.Forms.TextBox txtDividend22e
        {
            get
            {
                return _txtDividend22e;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDividendOthThan22e_TextChanged;
                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged -= eventHandler;
                }

                _txtDividend22e = value;
                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label613;

        internal virtual System.Windows.Forms.Label Label613
        {
            get
            {
                return _Label613;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label613 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDividendOthThan22e;

        internal virtual System.Windows.Forms.TextBox txtDividendOthThan22e
        {
            get
            {
                return _txtDividendOthThan22e;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDividendOthThan22e_TextChanged;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged -= eventHandler;
                }

                _txtDividendOthThan22e = value;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label649;

        internal virtual System.Windows.Forms.Label Label649
        {
            get
            {
                return _Label649;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label649 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOSPTI;

        internal virtual FarPoint.Win.Spread.FpSpread sprOSPTI
        {
            get
            {
                return _sprOSPTI;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprOSPTI_Change;
                System.Windows.Forms.MouseEventHandler value2 = sprOSPTI_MouseDown;
                if (_sprOSPTI != null)
                {
                    _sprOSPTI.Change -= eventHandler;
                    ((System.Windows.Forms.Control)_sprOSPTI).MouseDown -= value2;
                }

                _sprOSPTI = value;
                if (_sprOSPTI != null)
                {
                    _sprOSPTI.Change += eventHandler;
                    ((System.Windows.Forms.Control)_sprOSPTI).MouseDown += value2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOSPTI_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOSPTI_Sheet1
        {
            get
            {
                return _sprOSPTI_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSPTI_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSIncDisallwnExmpUs10;

        internal virtual System.Windows.Forms.TextBox txtOSIncDisallwnExmpUs10
        {
            get
            {
                return _txtOSIncDisallwnExmpUs10;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtDividendsIncome_TextChanged;
                if (_txtOSIncDisallwnExmpUs10 != null)
                {
                    _txtOSIncDisallwnExmpUs10.TextChanged -= eventHandler;
                }

                _txtOSIncDisallwnExmpUs10 = value;
                if (_txtOSIncDisallwnExmpUs10 != null)
                {
                    _txtOSIncDisallwnExmpUs10.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label603;

        internal virtual System.Windows.Forms.Label Label603
        {
            get
            {
                return _Label603;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label603 = value;
            }
        }

        private System.Windows.Forms.Label _Label702;

        internal virtual System.Windows.Forms.Label Label702
        {
            get
            {
                return _Label702;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label702 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOSAccruDtls;

        internal virtual FarPoint.Win.Spread.FpSpread sprOSAccruDtls
        {
            get
            {
                return _sprOSAccruDtls;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOSAccruDtls_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOSAccruDtls_Sheet1
        {
            get
            {
                return _sprOSAccruDtls_Sheet1;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOSAccruDtls_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label703;

        internal virtual System.Windows.Forms.Label Label703
        {
            get
            {
                return _Label703;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label703 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed59RaceHor;

        internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
        {
            get
            {
                return _txtOSDed59RaceHor;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtReceiptRaceHorse_TextChanged;
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged -= eventHandler;
                }

                _txtOSDed59RaceHor = value;
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed58RaceHor;

        internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
        {
            get
            {
                return _txtOSDed58RaceHor;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtReceiptRaceHorse_TextChanged;
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged -= eventHandler;
                }

                _txtOSDed58RaceHor = value;
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label715;

        internal virtual System.Windows.Forms.Label Label715
        {
            get
            {
                return _Label715;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label715 = value;
            }
        }

        private System.Windows.Forms.Label _Label717;

        internal virtual System.Windows.Forms.Label Label717
        {
            get
            {
                return _Label717;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label717 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed59;

        internal virtual System.Windows.Forms.TextBox txtOSDed59
        {
            get
            {
                return _txtOSDed59;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOtherGrossIncome_TextChanged;
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged -= eventHandler;
                }

                _txtOSDed59 = value;
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed58;

        internal virtual System.Windows.Forms.TextBox txtOSDed58
        {
            get
            {
                return _txtOSDed58;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOtherGrossIncome_TextChanged;
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged -= eventHandler;
                }

                _txtOSDed58 = value;
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label723;

        internal virtual System.Windows.Forms.Label Label723
        {
            get
            {
                return _Label723;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label723 = value;
            }
        }

        private System.Windows.Forms.Label _Label724;

        internal virtual System.Windows.Forms.Label Label724
        {
            get
            {
                return _Label724;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label724 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOtherSourceIncome;

        internal virtual System.Windows.Forms.TextBox txtOtherSourceIncome
        {
            get
            {
                return _txtOtherSourceIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtOtherSourceIncome = value;
            }
        }

        private System.Windows.Forms.TextBox _txtBalanceRaceHorseIncome;

        internal virtual System.Windows.Forms.TextBox txtBalanceRaceHorseIncome
        {
            get
            {
                return _txtBalanceRaceHorseIncome;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOtherIncomeOthSource_TextChanged;
                if (_txtBalanceRaceHorseIncome != null)
                {
                    _txtBalanceRaceHorseIncome.TextChanged -= eventHandler;
                }

                _txtBalanceRaceHorseIncome = value;
                if (_txtBalanceRaceHorseIncome != null)
                {
                    _txtBalanceRaceHorseIncome.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtDeductionSec57RaceHorse;

        internal virtual System.Windows.Forms.TextBox txtDeductionSec57RaceHorse
        {
            get
            {
                return _txtDeductionSec57RaceHorse;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtReceiptRaceHorse_TextChanged;
                if (_txtDeductionSec57RaceHorse != null)
                {
                    _txtDeductionSec57RaceHorse.TextChanged -= eventHandler;
                }

                _txtDeductionSec57RaceHorse = value;
                if (_txtDeductionSec57RaceHorse != null)
                {
                    _txtDeductionSec57RaceHorse.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtReceiptRaceHorse;

        internal virtual System.Windows.Forms.TextBox txtReceiptRaceHorse
        {
            get
            {
                return _txtReceiptRaceHorse;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtReceiptRaceHorse_TextChanged;
                if (_txtReceiptRaceHorse != null)
                {
                    _txtReceiptRaceHorse.TextChanged -= eventHandler;
                }

                _txtReceiptRaceHorse = value;
                if (_txtReceiptRaceHorse != null)
                {
                    _txtReceiptRaceHorse.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOtherIncomeOthSource;

        internal virtual System.Windows.Forms.TextBox txtOtherIncomeOthSource
        {
            get
            {
                return _txtOtherIncomeOthSource;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOtherIncomeOthSource_TextChanged;
                if (_txtOtherIncomeOthSource != null)
                {
                    _txtOtherIncomeOthSource.TextChanged -= eventHandler;
                }

                _txtOtherIncomeOthSource = value;
                if (_txtOtherIncomeOthSource != null)
                {
                    _txtOtherIncomeOthSource.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.Label _Label725;

        internal virtual System.Windows.Forms.Label Label725
        {
            get
            {
                return _Label725;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label725 = value;
            }
        }

        private System.Windows.Forms.Label _Label726;

        internal virtual System.Windows.Forms.Label Label726
        {
            get
            {
                return _Label726;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label726 = value;
            }
        }

        private System.Windows.Forms.Label _Label727;

        internal virtual System.Windows.Forms.Label Label727
        {
            get
            {
                return _Label727;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label727 = value;
            }
        }

        private System.Windows.Forms.Label _Label728;

        internal virtual System.Windows.Forms.Label Label728
        {
            get
            {
                return _Label728;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label728 = value;
            }
        }

        private System.Windows.Forms.Label _Label729;

        internal virtual System.Windows.Forms.Label Label729
        {
            get
            {
                return _Label729;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label729 = value;
            }
        }

        private System.Windows.Forms.Label _Label730;

        internal virtual System.Windows.Forms.Label Label730
        {
            get
            {
                return _Label730;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label730 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncomeFrmOthSrc;

        internal virtual System.Windows.Forms.TextBox txtIncomeFrmOthSrc
        {
            get
            {
                return _txtIncomeFrmOthSrc;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtIncomeFrmOthSrc_TextChanged;
                if (_txtIncomeFrmOthSrc != null)
                {
                    _txtIncomeFrmOthSrc.TextChanged -= eventHandler;
                }

                _txtIncomeFrmOthSrc = value;
                if (_txtIncomeFrmOthSrc != null)
                {
                    _txtIncomeFrmOthSrc.TextChanged += eventHandler;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtTotalSec57;

        internal virtual System.Windows.Forms.TextBox txtTotalSec57
        {
            get
            {
                return _txtTotalSec57;
            }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtOtherGrossIncome_TextChanged;
                if (_txtTotalSec57 != null)
                {
                    _txtTotalSec57.TextChanged -= eventHandler;
                }

                _txtTotalSec57 = value;
                if (_txtTotalSec57 != null)
                {
                    _txtTotalSec57.TextChanged += eventHandler;
                }
            }
        }
    }
}
