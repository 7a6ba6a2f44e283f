using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        [CompilerGenerated, AccessedThroughProperty("txtTot562x")]
        private TextBox _txtTot562x;

        [CompilerGenerated, AccessedThroughProperty("Label549")]
        private Label _Label549;

        [CompilerGenerated, AccessedThroughProperty("txtOSPassInc")]
        private TextBox _txtOSPassInc;

        [CompilerGenerated, AccessedThroughProperty("Label550")]
        private Label _Label550;

        [CompilerGenerated, AccessedThroughProperty("txtOSotherinterest")]
        private TextBox _txtOSotherinterest;

        [CompilerGenerated, AccessedThroughProperty("txtOSTaxRefund")]
        private TextBox _txtOSTaxRefund;

        [CompilerGenerated, AccessedThroughProperty("txtOSTermDeposit")]
        private TextBox _txtOSTermDeposit;

        [CompilerGenerated, AccessedThroughProperty("txtOSbnksaving")]
        private TextBox _txtOSbnksaving;

        [CompilerGenerated, AccessedThroughProperty("Label551")]
        private Label _Label551;

        [CompilerGenerated, AccessedThroughProperty("Label552")]
        private Label _Label552;

        [CompilerGenerated, AccessedThroughProperty("txtDividendsIncome")]
        private TextBox _txtDividendsIncome;

        [CompilerGenerated, AccessedThroughProperty("Label553")]
        private Label _Label553;

        [CompilerGenerated, AccessedThroughProperty("txtInterestIncome")]
        private TextBox _txtInterestIncome;

        [CompilerGenerated, AccessedThroughProperty("txtRentalIncome")]
        private TextBox _txtRentalIncome;

        [CompilerGenerated, AccessedThroughProperty("Label554")]
        private Label _Label554;

        [CompilerGenerated, AccessedThroughProperty("Label555")]
        private Label _Label555;

        [CompilerGenerated, AccessedThroughProperty("Label562")]
        private Label _Label562;

        [CompilerGenerated, AccessedThroughProperty("txtDonationOther")]
        private TextBox _txtDonationOther;

        [CompilerGenerated, AccessedThroughProperty("txtWinningOnline115BBJ")]
        private TextBox _txtWinningOnline115BBJ;

        [CompilerGenerated, AccessedThroughProperty("Label866")]
        private Label _Label866;

        [CompilerGenerated, AccessedThroughProperty("mskfrm10Date")]
        private MaskedTextBox _mskfrm10Date;

        [CompilerGenerated, AccessedThroughProperty("Label868")]
        private Label _Label868;

        [CompilerGenerated, AccessedThroughProperty("txtExmpnotallowIT")]
        private TextBox _txtExmpnotallowIT;

        [CompilerGenerated, AccessedThroughProperty("Label870")]
        private Label _Label870;

        [CompilerGenerated, AccessedThroughProperty("Label869")]
        private Label _Label869;

        [CompilerGenerated, AccessedThroughProperty("txtIncTaxAct")]
        private TextBox _txtIncTaxAct;

        [CompilerGenerated, AccessedThroughProperty("Label871")]
        private Label _Label871;

        [CompilerGenerated, AccessedThroughProperty("cbofrm10")]
        private ComboBox _cbofrm10;

        [CompilerGenerated, AccessedThroughProperty("chkprintdate")]
        private CheckBox _chkprintdate;

        [CompilerGenerated, AccessedThroughProperty("ChkuploadITR")]
        private CheckBox _ChkuploadITR;

        [CompilerGenerated, AccessedThroughProperty("sprSetOffCY")]
        private FarPoint.Win.Spread.FpSpread _sprSetOffCY;

        [CompilerGenerated, AccessedThroughProperty("sprSetOffCY_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSetOffCY_Sheet1;

        [CompilerGenerated, AccessedThroughProperty("Label511")]
        private Label _Label511;

        [CompilerGenerated, AccessedThroughProperty("txtschA_A1AaDifference")]
        private TextBox _txtschA_A1AaDifference;

        [CompilerGenerated, AccessedThroughProperty("chkPDF")]
        private CheckBox _chkPDF;

        [CompilerGenerated, AccessedThroughProperty("TabPage23")]
        private TabPage _TabPage23;

        [CompilerGenerated, AccessedThroughProperty("Sprform10b")]
        private FarPoint.Win.Spread.FpSpread _Sprform10b;

        [CompilerGenerated, AccessedThroughProperty("Sprform10b_Sheet1")]
        private FarPoint.Win.Spread.SheetView _Sprform10b_Sheet1;

        [CompilerGenerated, AccessedThroughProperty("TabPage30")]
        private TabPage _TabPage30;

        [CompilerGenerated, AccessedThroughProperty("Sprform10bb")]
        private FarPoint.Win.Spread.FpSpread _Sprform10bb;

        [CompilerGenerated, AccessedThroughProperty("Sprform10bb_Sheet1")]
        private FarPoint.Win.Spread.SheetView _Sprform10bb_Sheet1;

        [CompilerGenerated, AccessedThroughProperty("btnimport10bb")]
        private Button _btnimport10bb;

        [CompilerGenerated, AccessedThroughProperty("btnimport10b")]
        private Button _btnimport10b;

        [CompilerGenerated, AccessedThroughProperty("ComboBox4")]
        private ComboBox _ComboBox4;

        [CompilerGenerated, AccessedThroughProperty("Label873")]
        private Label _Label873;

        [CompilerGenerated, AccessedThroughProperty("ComboBox3")]
        private ComboBox _ComboBox3;

        [CompilerGenerated, AccessedThroughProperty("Label872")]
        private Label _Label872;

        [CompilerGenerated, AccessedThroughProperty("ComboBox2")]
        private ComboBox _ComboBox2;

        [CompilerGenerated, AccessedThroughProperty("Label867")]
        private Label _Label867;

        [CompilerGenerated, AccessedThroughProperty("ComboBox1")]
        private ComboBox _ComboBox1;

        [CompilerGenerated, AccessedThroughProperty("Label738")]
        private Label _Label738;

        [CompilerGenerated, AccessedThroughProperty("txtTISTCG20Per")]
        private TextBox _txtTISTCG20Per;

        [CompilerGenerated, AccessedThroughProperty("Label874")]
        private Label _Label874;

        [CompilerGenerated, AccessedThroughProperty("txtTILTCG125Per")]
        private TextBox _txtTILTCG125Per;

        [CompilerGenerated, AccessedThroughProperty("Label875")]
        private Label _Label875;

        [CompilerGenerated, AccessedThroughProperty("txtT2LTCG125Per")]
        private TextBox _txtT2LTCG125Per;

        [CompilerGenerated, AccessedThroughProperty("Label877")]
        private Label _Label877;

        [CompilerGenerated, AccessedThroughProperty("txtT2STCG20Per")]
        private TextBox _txtT2STCG20Per;

        [CompilerGenerated, AccessedThroughProperty("Label876")]
        private Label _Label876;

        [CompilerGenerated, AccessedThroughProperty("Label879")]
        private Label _Label879;

        internal virtual TextBox txtTot562x
        {
            [CompilerGenerated]
            get
            {
                return _txtTot562x;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox txtTot562x = _txtTot562x;
                if (txtTot562x != null)
                {
                    txtTot562x.TextChanged -= value2;
                }

                _txtTot562x = value;
                txtTot562x = _txtTot562x;
                if (txtTot562x != null)
                {
                    txtTot562x.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label549
        {
            [CompilerGenerated]
            get
            {
                return _Label549;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label549 = value;
            }
        }

        internal virtual TextBox txtOSPassInc
        {
            [CompilerGenerated]
            get
            {
                return _txtOSPassInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox txtOSPassInc = _txtOSPassInc;
                if (txtOSPassInc != null)
                {
                    txtOSPassInc.TextChanged -= value2;
                }

                _txtOSPassInc = value;
                txtOSPassInc = _txtOSPassInc;
                if (txtOSPassInc != null)
                {
                    txtOSPassInc.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label550
        {
            [CompilerGenerated]
            get
            {
                return _Label550;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label550 = value;
            }
        }

        internal virtual TextBox txtOSotherinterest
        {
            [CompilerGenerated]
            get
            {
                return _txtOSotherinterest;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox txtOSotherinterest = _txtOSotherinterest;
                if (txtOSotherinterest != null)
                {
                    txtOSotherinterest.TextChanged -= value2;
                }

                _txtOSotherinterest = value;
                txtOSotherinterest = _txtOSotherinterest;
                if (txtOSotherinterest != null)
                {
                    txtOSotherinterest.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSTaxRefund
        {
            [CompilerGenerated]
            get
            {
                return _txtOSTaxRefund;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox txtOSTaxRefund = _txtOSTaxRefund;
                if (txtOSTaxRefund != null)
                {
                    txtOSTaxRefund.TextChanged -= value2;
                }

                _txtOSTaxRefund = value;
                txtOSTaxRefund = _txtOSTaxRefund;
                if (txtOSTaxRefund != null)
                {
                    txtOSTaxRefund.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSTermDeposit
        {
            [CompilerGenerated]
            get
            {
                return _txtOSTermDeposit;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox txtOSTermDeposit = _txtOSTermDeposit;
                if (txtOSTermDeposit != null)
                {
                    txtOSTermDeposit.TextChanged -= value2;
                }

                _txtOSTermDeposit = value;
                txtOSTermDeposit = _txtOSTermDeposit;
                if (txtOSTermDeposit != null)
                {
                    txtOSTermDeposit.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtOSbnksaving
        {
            [CompilerGenerated]
            get
            {
                return _txtOSbnksaving;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtOSbnksaving_TextChanged;
                TextBox txtOSbnksaving = _txtOSbnksaving;
                if (txtOSbnksaving != null)
                {
                    txtOSbnksaving.TextChanged -= value2;
                }

                _txtOSbnksaving = value;
                txtOSbnksaving = _txtOSbnksaving;
                if (txtOSbnksaving != null)
                {
                    txtOSbnksaving.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label551
        {
            [CompilerGenerated]
            get
            {
                return _Label551;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label551 = value;
            }
        }

        internal virtual Label Label552
        {
            [CompilerGenerated]
            get
            {
                return _Label552;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label552 = value;
            }
        }

        internal virtual TextBox txtDividendsIncome
        {
            [CompilerGenerated]
            get
            {
                return _txtDividendsIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox txtDividendsIncome = _txtDividendsIncome;
                if (txtDividendsIncome != null)
                {
                    txtDividendsIncome.TextChanged -= value2;
                }

                _txtDividendsIncome = value;
                txtDividendsIncome = _txtDividendsIncome;
                if (txtDividendsIncome != null)
                {
                    txtDividendsIncome.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label553
        {
            [CompilerGenerated]
            get
            {
                return _Label553;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label553 = value;
            }
        }

        internal virtual TextBox txtInterestIncome
        {
            [CompilerGenerated]
            get
            {
                return _txtInterestIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox txtInterestIncome = _txtInterestIncome;
                if (txtInterestIncome != null)
                {
                    txtInterestIncome.TextChanged -= value2;
                }

                _txtInterestIncome = value;
                txtInterestIncome = _txtInterestIncome;
                if (txtInterestIncome != null)
                {
                    txtInterestIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtRentalIncome
        {
            [CompilerGenerated]
            get
            {
                return _txtRentalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtDividendsIncome_TextChanged;
                TextBox txtRentalIncome = _txtRentalIncome;
                if (txtRentalIncome != null)
                {
                    txtRentalIncome.TextChanged -= value2;
                }

                _txtRentalIncome = value;
                txtRentalIncome = _txtRentalIncome;
                if (txtRentalIncome != null)
                {
                    txtRentalIncome.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label554
        {
            [CompilerGenerated]
            get
            {
                return _Label554;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label554 = value;
            }
        }

        internal virtual Label Label555
        {
            [CompilerGenerated]
            get
            {
                return _Label555;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label555 = value;
            }
        }

        internal virtual Label Label562
        {
            [CompilerGenerated]
            get
            {
                return _Label562;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label562 = value;
            }
        }

        internal virtual TextBox txtDonationOther
        {
            [CompilerGenerated]
            get
            {
                return _txtDonationOther;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtTotalContriFund_TextChanged;
                TextBox txtDonationOther = _txtDonationOther;
                if (txtDonationOther != null)
                {
                    txtDonationOther.TextChanged -= value2;
                }

                _txtDonationOther = value;
                txtDonationOther = _txtDonationOther;
                if (txtDonationOther != null)
                {
                    txtDonationOther.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtWinningOnline115BBJ
        {
            [CompilerGenerated]
            get
            {
                return _txtWinningOnline115BBJ;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _txtWinningOnline115BBJ = value;
            }
        }

        internal virtual Label Label866
        {
            [CompilerGenerated]
            get
            {
                return _Label866;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label866 = value;
            }
        }

        internal virtual MaskedTextBox mskfrm10Date
        {
            [CompilerGenerated]
            get
            {
                return _mskfrm10Date;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _mskfrm10Date = value;
            }
        }

        internal virtual Label Label868
        {
            [CompilerGenerated]
            get
            {
                return _Label868;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label868 = value;
            }
        }

        internal virtual TextBox txtExmpnotallowIT
        {
            [CompilerGenerated]
            get
            {
                return _txtExmpnotallowIT;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtIncomeChargeable11B_TextChanged;
                TextBox txtExmpnotallowIT = _txtExmpnotallowIT;
                if (txtExmpnotallowIT != null)
                {
                    txtExmpnotallowIT.TextChanged -= value2;
                }

                _txtExmpnotallowIT = value;
                txtExmpnotallowIT = _txtExmpnotallowIT;
                if (txtExmpnotallowIT != null)
                {
                    txtExmpnotallowIT.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label870
        {
            [CompilerGenerated]
            get
            {
                return _Label870;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label870 = value;
            }
        }

        internal virtual Label Label869
        {
            [CompilerGenerated]
            get
            {
                return _Label869;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label869 = value;
            }
        }

        internal virtual TextBox txtIncTaxAct
        {
            [CompilerGenerated]
            get
            {
                return _txtIncTaxAct;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtPartB34v_TextChanged;
                TextBox txtIncTaxAct = _txtIncTaxAct;
                if (txtIncTaxAct != null)
                {
                    txtIncTaxAct.TextChanged -= value2;
                }

                _txtIncTaxAct = value;
                txtIncTaxAct = _txtIncTaxAct;
                if (txtIncTaxAct != null)
                {
                    txtIncTaxAct.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label871
        {
            [CompilerGenerated]
            get
            {
                return _Label871;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label871 = value;
            }
        }

        internal virtual ComboBox cbofrm10
        {
            [CompilerGenerated]
            get
            {
                return _cbofrm10;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _cbofrm10 = value;
            }
        }

        internal virtual CheckBox chkprintdate
        {
            [CompilerGenerated]
            get
            {
                return _chkprintdate;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _chkprintdate = value;
            }
        }

        internal virtual CheckBox ChkuploadITR
        {
            [CompilerGenerated]
            get
            {
                return _ChkuploadITR;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _ChkuploadITR = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            [CompilerGenerated]
            get
            {
                return _sprSetOffCY;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _sprSetOffCY = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
        {
            [CompilerGenerated]
            get
            {
                return _sprSetOffCY_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _sprSetOffCY_Sheet1 = value;
            }
        }

        internal virtual Label Label511
        {
            [CompilerGenerated]
            get
            {
                return _Label511;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label511 = value;
            }
        }

        internal virtual TextBox txtschA_A1AaDifference
        {
            [CompilerGenerated]
            get
            {
                return _txtschA_A1AaDifference;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtVolContribution_TextChanged;
                TextBox txtschA_A1AaDifference = _txtschA_A1AaDifference;
                if (txtschA_A1AaDifference != null)
                {
                    txtschA_A1AaDifference.TextChanged -= value2;
                }

                _txtschA_A1AaDifference = value;
                txtschA_A1AaDifference = _txtschA_A1AaDifference;
                if (txtschA_A1AaDifference != null)
                {
                    txtschA_A1AaDifference.TextChanged += value2;
                }
            }
        }

        internal virtual CheckBox chkPDF
        {
            [CompilerGenerated]
            get
            {
                return _chkPDF;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _chkPDF = value;
            }
        }

        internal virtual TabPage TabPage23
        {
            [CompilerGenerated]
            get
            {
                return _TabPage23;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _TabPage23 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread Sprform10b
        {
            [CompilerGenerated]
            get
            {
                return _Sprform10b;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Sprform10b = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView Sprform10b_Sheet1
        {
            [CompilerGenerated]
            get
            {
                return _Sprform10b_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Sprform10b_Sheet1 = value;
            }
        }

        internal virtual TabPage TabPage30
        {
            [CompilerGenerated]
            get
            {
                return _TabPage30;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _TabPage30 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread Sprform10bb
        {
            [CompilerGenerated]
            get
            {
                return _Sprform10bb;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = Sprform10bb_Change;
                FarPoint.Win.Spread.FpSpread sprform10bb = _Sprform10bb;
                if (sprform10bb != null)
                {
                    sprform10bb.Change -= value2;
                }

                _Sprform10bb = value;
                sprform10bb = _Sprform10bb;
                if (sprform10bb != null)
                {
                    sprform10bb.Change += value2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView Sprform10bb_Sheet1
        {
            [CompilerGenerated]
            get
            {
                return _Sprform10bb_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Sprform10bb_Sheet1 = value;
            }
        }

        internal virtual Button btnimport10bb
        {
            [CompilerGenerated]
            get
            {
                return _btnimport10bb;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = btnimport10bb_Click;
                Button btnimport10bb = _btnimport10bb;
                if (btnimport10bb != null)
                {
                    btnimport10bb.Click -= value2;
                }

                _btnimport10bb = value;
                btnimport10bb = _btnimport10bb;
                if (btnimport10bb != null)
                {
                    btnimport10bb.Click += value2;
                }
            }
        }

        internal virtual Button btnimport10b
        {
            [CompilerGenerated]
            get
            {
                return _btnimport10b;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = btnimport10b_Click;
                Button btnimport10b = _btnimport10b;
                if (btnimport10b != null)
                {
                    btnimport10b.Click -= value2;
                }

                _btnimport10b = value;
                btnimport10b = _btnimport10b;
                if (btnimport10b != null)
                {
                    btnimport10b.Click += value2;
                }
            }
        }

        internal virtual ComboBox ComboBox4
        {
            [CompilerGenerated]
            get
            {
                return _ComboBox4;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _ComboBox4 = value;
            }
        }

        internal virtual Label Label873
        {
            [CompilerGenerated]
            get
            {
                return _Label873;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label873 = value;
            }
        }

        internal virtual ComboBox ComboBox3
        {
            [CompilerGenerated]
            get
            {
                return _ComboBox3;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _ComboBox3 = value;
            }
        }

        internal virtual Label Label872
        {
            [CompilerGenerated]
            get
            {
                return _Label872;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label872 = value;
            }
        }

        internal virtual ComboBox ComboBox2
        {
            [CompilerGenerated]
            get
            {
                return _ComboBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _ComboBox2 = value;
            }
        }

        internal virtual Label Label867
        {
            [CompilerGenerated]
            get
            {
                return _Label867;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label867 = value;
            }
        }

        internal virtual ComboBox ComboBox1
        {
            [CompilerGenerated]
            get
            {
                return _ComboBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _ComboBox1 = value;
            }
        }

        internal virtual Label Label738
        {
            [CompilerGenerated]
            get
            {
                return _Label738;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label738 = value;
            }
        }

        internal virtual TextBox txtTISTCG20Per
        {
            [CompilerGenerated]
            get
            {
                return _txtTISTCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtTISTCG30Per_TextChanged;
                TextBox txtTISTCG20Per = _txtTISTCG20Per;
                if (txtTISTCG20Per != null)
                {
                    txtTISTCG20Per.TextChanged -= value2;
                }

                _txtTISTCG20Per = value;
                txtTISTCG20Per = _txtTISTCG20Per;
                if (txtTISTCG20Per != null)
                {
                    txtTISTCG20Per.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label874
        {
            [CompilerGenerated]
            get
            {
                return _Label874;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label874 = value;
            }
        }

        internal virtual TextBox txtTILTCG125Per
        {
            [CompilerGenerated]
            get
            {
                return _txtTILTCG125Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtTILTCG10Per_TextChanged;
                TextBox txtTILTCG125Per = _txtTILTCG125Per;
                if (txtTILTCG125Per != null)
                {
                    txtTILTCG125Per.TextChanged -= value2;
                }

                _txtTILTCG125Per = value;
                txtTILTCG125Per = _txtTILTCG125Per;
                if (txtTILTCG125Per != null)
                {
                    txtTILTCG125Per.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label875
        {
            [CompilerGenerated]
            get
            {
                return _Label875;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label875 = value;
            }
        }

        internal virtual TextBox txtT2LTCG125Per
        {
            [CompilerGenerated]
            get
            {
                return _txtT2LTCG125Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtT2LTCGDTAA_TextChanged;
                TextBox txtT2LTCG125Per = _txtT2LTCG125Per;
                if (txtT2LTCG125Per != null)
                {
                    txtT2LTCG125Per.TextChanged -= value2;
                }

                _txtT2LTCG125Per = value;
                txtT2LTCG125Per = _txtT2LTCG125Per;
                if (txtT2LTCG125Per != null)
                {
                    txtT2LTCG125Per.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label877
        {
            [CompilerGenerated]
            get
            {
                return _Label877;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label877 = value;
            }
        }

        internal virtual TextBox txtT2STCG20Per
        {
            [CompilerGenerated]
            get
            {
                return _txtT2STCG20Per;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                EventHandler value2 = txtT2STCG30Per_TextChanged;
                TextBox txtT2STCG20Per = _txtT2STCG20Per;
                if (txtT2STCG20Per != null)
                {
                    txtT2STCG20Per.TextChanged -= value2;
                }

                _txtT2STCG20Per = value;
                txtT2STCG20Per = _txtT2STCG20Per;
                if (txtT2STCG20Per != null)
                {
                    txtT2STCG20Per.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label876
        {
            [CompilerGenerated]
            get
            {
                return _Label876;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label876 = value;
            }
        }

        internal virtual Label Label879
        {
            [CompilerGenerated]
            get
            {
                return _Label879;
            }

            [MethodImpl(MethodImplOptions.Synchronized), CompilerGenerated]
            set
            {
                _Label879 = value;
            }
        }
    }
}
