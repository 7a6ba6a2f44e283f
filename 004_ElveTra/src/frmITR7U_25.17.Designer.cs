using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtTot562x;
        internal virtual System.Windows.Forms.TextBox txtTot562x
        {
            get
            {
                return _txtTot562x;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTot562x != null)
                {
                    _txtTot562x.TextChanged -= txtDividendsIncome_TextChanged;
                }

                _txtTot562x = value;
                if (_txtTot562x != null)
                {
                    _txtTot562x.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label549;
        internal virtual System.Windows.Forms.Label Label549
        {
            get
            {
                return _Label549;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label549 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSPassInc;
        internal virtual System.Windows.Forms.TextBox txtOSPassInc
        {
            get
            {
                return _txtOSPassInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSPassInc != null)
                {
                    _txtOSPassInc.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSPassInc = value;
                if (_txtOSPassInc != null)
                {
                    _txtOSPassInc.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label550;
        internal virtual System.Windows.Forms.Label Label550
        {
            get
            {
                return _Label550;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label550 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtOSotherinterest;
        internal virtual System.Windows.Forms.TextBox txtOSotherinterest
        {
            get
            {
                return _txtOSotherinterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSotherinterest = value;
                if (_txtOSotherinterest != null)
                {
                    _txtOSotherinterest.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSTaxRefund;
        internal virtual System.Windows.Forms.TextBox txtOSTaxRefund
        {
            get
            {
                return _txtOSTaxRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSTaxRefund = value;
                if (_txtOSTaxRefund != null)
                {
                    _txtOSTaxRefund.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSTermDeposit;
        internal virtual System.Windows.Forms.TextBox txtOSTermDeposit
        {
            get
            {
                return _txtOSTermDeposit;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSTermDeposit = value;
                if (_txtOSTermDeposit != null)
                {
                    _txtOSTermDeposit.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSbnksaving;
        internal virtual System.Windows.Forms.TextBox txtOSbnksaving
        {
            get
            {
                return _txtOSbnksaving;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtOSbnksaving = value;
                if (_txtOSbnksaving != null)
                {
                    _txtOSbnksaving.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label551;
        internal virtual System.Windows.Forms.Label Label551
        {
            get
            {
                return _Label551;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label551 = value;
            }
        }

        private System.Windows.Forms.Label _Label552;
        internal virtual System.Windows.Forms.Label Label552
        {
            get
            {
                return _Label552;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label552 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDividendsIncome;
        internal virtual System.Windows.Forms.TextBox txtDividendsIncome
        {
            get
            {
                return _txtDividendsIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }

                _txtDividendsIncome = value;
                if (_txtDividendsIncome != null)
                {
                    _txtDividendsIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label553;
        internal virtual System.Windows.Forms.Label Label553
        {
            get
            {
                return _Label553;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label553 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtInterestIncome;
        internal virtual System.Windows.Forms.TextBox txtInterestIncome
        {
            get
            {
                return _txtInterestIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }

                _txtInterestIncome = value;
                if (_txtInterestIncome != null)
                {
                    _txtInterestIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtRentalIncome;
        internal virtual System.Windows.Forms.TextBox txtRentalIncome
        {
            get
            {
                return _txtRentalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtRentalIncome != null)
                {
                    _txtRentalIncome.TextChanged -= txtDividendsIncome_TextChanged;
                }

                _txtRentalIncome = value;
                if (_txtRentalIncome != null)
                {
                    _txtRentalIncome.TextChanged += txtDividendsIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label554;
        internal virtual System.Windows.Forms.Label Label554
        {
            get
            {
                return _Label554;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label554 = value;
            }
        }

        private System.Windows.Forms.Label _Label555;
        internal virtual System.Windows.Forms.Label Label555
        {
            get
            {
                return _Label555;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label555 = value;
            }
        }

        private System.Windows.Forms.Label _Label562;
        internal virtual System.Windows.Forms.Label Label562
        {
            get
            {
                return _Label562;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label562 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtDonationOther;
        internal virtual System.Windows.Forms.TextBox txtDonationOther
        {
            get
            {
                return _txtDonationOther;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtDonationOther != null)
                {
                    _txtDonationOther.TextChanged -= txtTotalContriFund_TextChanged;
                }

                _txtDonationOther = value;
                if (_txtDonationOther != null)
                {
                    _txtDonationOther.TextChanged += txtTotalContriFund_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtWinningOnline115BBJ;
        internal virtual System.Windows.Forms.TextBox txtWinningOnline115BBJ
        {
            get
            {
                return _txtWinningOnline115BBJ;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtWinningOnline115BBJ = value;
            }
        }

        private System.Windows.Forms.Label _Label866;
        internal virtual System.Windows.Forms.Label Label866
        {
            get
            {
                return _Label866;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label866 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskfrm10Date;
        internal virtual System.Windows.Forms.MaskedTextBox mskfrm10Date
        {
            get
            {
                return _mskfrm10Date;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskfrm10Date = value;
            }
        }

        private System.Windows.Forms.Label _Label868;
        internal virtual System.Windows.Forms.Label Label868
        {
            get
            {
                return _Label868;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label868 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtExmpnotallowIT;
        internal virtual System.Windows.Forms.TextBox txtExmpnotallowIT
        {
            get
            {
                return _txtExmpnotallowIT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtExmpnotallowIT != null)
                {
                    _txtExmpnotallowIT.TextChanged -= txtIncomeChargeable11B_TextChanged;
                }

                _txtExmpnotallowIT = value;
                if (_txtExmpnotallowIT != null)
                {
                    _txtExmpnotallowIT.TextChanged += txtIncomeChargeable11B_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label870;
        internal virtual System.Windows.Forms.Label Label870
        {
            get
            {
                return _Label870;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label870 = value;
            }
        }

        private System.Windows.Forms.Label _Label869;
        internal virtual System.Windows.Forms.Label Label869
        {
            get
            {
                return _Label869;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label869 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncTaxAct;
        internal virtual System.Windows.Forms.TextBox txtIncTaxAct
        {
            get
            {
                return _txtIncTaxAct;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtIncTaxAct != null)
                {
                    _txtIncTaxAct.TextChanged -= txtPartB34v_TextChanged;
                }

                _txtIncTaxAct = value;
                if (_txtIncTaxAct != null)
                {
                    _txtIncTaxAct.TextChanged += txtPartB34v_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label871;
        internal virtual System.Windows.Forms.Label Label871
        {
            get
            {
                return _Label871;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label871 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cbofrm10;
        internal virtual System.Windows.Forms.ComboBox cbofrm10
        {
            get
            {
                return _cbofrm10;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cbofrm10 = value;
            }
        }

        private System.Windows.Forms.CheckBox _chkprintdate;
        internal virtual System.Windows.Forms.CheckBox chkprintdate
        {
            get
            {
                return _chkprintdate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkprintdate = value;
            }
        }

        private System.Windows.Forms.CheckBox _ChkuploadITR;
        internal virtual System.Windows.Forms.CheckBox ChkuploadITR
        {
            get
            {
                return _ChkuploadITR;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ChkuploadITR = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSetOffCY;
        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            get
            {
                return _sprSetOffCY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
        {
            get
            {
                return _sprSetOffCY_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label511;
        internal virtual System.Windows.Forms.Label Label511
        {
            get
            {
                return _Label511;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label511 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtschA_A1AaDifference;
        internal virtual System.Windows.Forms.TextBox txtschA_A1AaDifference
        {
            get
            {
                return _txtschA_A1AaDifference;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtschA_A1AaDifference != null)
                {
                    _txtschA_A1AaDifference.TextChanged -= txtVolContribution_TextChanged;
                }

                _txtschA_A1AaDifference = value;
                if (_txtschA_A1AaDifference != null)
                {
                    _txtschA_A1AaDifference.TextChanged += txtVolContribution_TextChanged;
                }
            }
        }

        private System.Windows.Forms.CheckBox _chkPDF;
        internal virtual System.Windows.Forms.CheckBox chkPDF
        {
            get
            {
                return _chkPDF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chkPDF = value;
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

        private FarPoint.Win.Spread.FpSpread _Sprform10b;
        internal virtual FarPoint.Win.Spread.FpSpread Sprform10b
        {
            get
            {
                return _Sprform10b;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Sprform10b = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _Sprform10b_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView Sprform10b_Sheet1
        {
            get
            {
                return _Sprform10b_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Sprform10b_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TabPage _TabPage30;
        internal virtual System.Windows.Forms.TabPage TabPage30
        {
            get
            {
                return _TabPage30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage30 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _Sprform10bb;
        internal virtual FarPoint.Win.Spread.FpSpread Sprform10bb
        {
            get
            {
                return _Sprform10bb;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_Sprform10bb != null)
                {
                    _Sprform10bb.Change -= Sprform10bb_Change;
                }

                _Sprform10bb = value;
                if (_Sprform10bb != null)
                {
                    _Sprform10bb.Change += Sprform10bb_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _Sprform10bb_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView Sprform10bb_Sheet1
        {
            get
            {
                return _Sprform10bb_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Sprform10bb_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Button _btnimport10bb;
        internal virtual System.Windows.Forms.Button btnimport10bb
        {
            get
            {
                return _btnimport10bb;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnimport10bb != null)
                {
                    _btnimport10bb.Click -= btnimport10bb_Click;
                }

                _btnimport10bb = value;
                if (_btnimport10bb != null)
                {
                    _btnimport10bb.Click += btnimport10bb_Click;
                }
            }
        }

        private System.Windows.Forms.Button _btnimport10b;
        internal virtual System.Windows.Forms.Button btnimport10b
        {
            get
            {
                return _btnimport10b;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_btnimport10b != null)
                {
                    _btnimport10b.Click -= btnimport10b_Click;
                }

                _btnimport10b = value;
                if (_btnimport10b != null)
                {
                    _btnimport10b.Click += btnimport10b_Click;
                }
            }
        }

        private System.Windows.Forms.ComboBox _ComboBox4;
        internal virtual System.Windows.Forms.ComboBox ComboBox4
        {
            get
            {
                return _ComboBox4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox4 = value;
            }
        }

        private System.Windows.Forms.Label _Label873;
        internal virtual System.Windows.Forms.Label Label873
        {
            get
            {
                return _Label873;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label873 = value;
            }
        }

        private System.Windows.Forms.ComboBox _ComboBox3;
        internal virtual System.Windows.Forms.ComboBox ComboBox3
        {
            get
            {
                return _ComboBox3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox3 = value;
            }
        }

        private System.Windows.Forms.Label _Label872;
        internal virtual System.Windows.Forms.Label Label872
        {
            get
            {
                return _Label872;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label872 = value;
            }
        }

        private System.Windows.Forms.ComboBox _ComboBox2;
        internal virtual System.Windows.Forms.ComboBox ComboBox2
        {
            get
            {
                return _ComboBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox2 = value;
            }
        }

        private System.Windows.Forms.Label _Label867;
        internal virtual System.Windows.Forms.Label Label867
        {
            get
            {
                return _Label867;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label867 = value;
            }
        }

        private System.Windows.Forms.ComboBox _ComboBox1;
        internal virtual System.Windows.Forms.ComboBox ComboBox1
        {
            get
            {
                return _ComboBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox1 = value;
            }
        }

        private System.Windows.Forms.Label _Label738;
        internal virtual System.Windows.Forms.Label Label738
        {
            get
            {
                return _Label738;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label738 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTISTCG20Per;
        internal virtual System.Windows.Forms.TextBox txtTISTCG20Per
        {
            get
            {
                return _txtTISTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTISTCG20Per != null)
                {
                    _txtTISTCG20Per.TextChanged -= txtTISTCG30Per_TextChanged;
                }

                _txtTISTCG20Per = value;
                if (_txtTISTCG20Per != null)
                {
                    _txtTISTCG20Per.TextChanged += txtTISTCG30Per_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label874;
        internal virtual System.Windows.Forms.Label Label874
        {
            get
            {
                return _Label874;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label874 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTILTCG125Per;
        internal virtual System.Windows.Forms.TextBox txtTILTCG125Per
        {
            get
            {
                return _txtTILTCG125Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtTILTCG125Per != null)
                {
                    _txtTILTCG125Per.TextChanged -= txtTILTCG10Per_TextChanged;
                }

                _txtTILTCG125Per = value;
                if (_txtTILTCG125Per != null)
                {
                    _txtTILTCG125Per.TextChanged += txtTILTCG10Per_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label875;
        internal virtual System.Windows.Forms.Label Label875
        {
            get
            {
                return _Label875;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label875 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtT2LTCG125Per;
        internal virtual System.Windows.Forms.TextBox txtT2LTCG125Per
        {
            get
            {
                return _txtT2LTCG125Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT2LTCG125Per != null)
                {
                    _txtT2LTCG125Per.TextChanged -= txtT2LTCGDTAA_TextChanged;
                }

                _txtT2LTCG125Per = value;
                if (_txtT2LTCG125Per != null)
                {
                    _txtT2LTCG125Per.TextChanged += txtT2LTCGDTAA_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label877;
        internal virtual System.Windows.Forms.Label Label877
        {
            get
            {
                return _Label877;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label877 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtT2STCG20Per;
        internal virtual System.Windows.Forms.TextBox txtT2STCG20Per
        {
            get
            {
                return _txtT2STCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                if (_txtT2STCG20Per != null)
                {
                    _txtT2STCG20Per.TextChanged -= txtT2STCG30Per_TextChanged;
                }

                _txtT2STCG20Per = value;
                if (_txtT2STCG20Per != null)
                {
                    _txtT2STCG20Per.TextChanged += txtT2STCG30Per_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label876;
        internal virtual System.Windows.Forms.Label Label876
        {
            get
            {
                return _Label876;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label876 = value;
            }
        }

        private System.Windows.Forms.Label _Label879;
        internal virtual System.Windows.Forms.Label Label879
        {
            get
            {
                return _Label879;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label879 = value;
            }
        }
    }
}
