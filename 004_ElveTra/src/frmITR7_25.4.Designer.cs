using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR7_25 : System.Windows.Forms.Form
    {
        private FarPoint.Win.Spread.SheetView _sprSchKPartB_Sheet1;
        private FarPoint.Win.Spread.FpSpread _sprSchKPartC;
        private FarPoint.Win.Spread.SheetView _sprSchKPartC_Sheet1;
        private Label _Label514;
        private TextBox _txtSchKPartC2;
        private TextBox _txtSchKPartC1;
        private TextBox _txtSchKPartC;
        private TextBox _txtSchKPartD2;
        private TextBox _txtSchKPartD1;
        private FarPoint.Win.Spread.FpSpread _sprSchKPartD;
        private FarPoint.Win.Spread.SheetView _sprSchKPartD_Sheet1;
        private Label _Label515;
        private TextBox _txtSchKPartE2;
        private TextBox _txtSchKPartE1;
        private TextBox _txtSchKPartE;
        private FarPoint.Win.Spread.FpSpread _sprSchKPartE;
        private FarPoint.Win.Spread.SheetView _sprSchKPartE_Sheet1;
        private Label _Label516;
        private FarPoint.Win.Spread.SheetView _sprAmtAccumulatedDetail_Sheet1;
        private Label _Label47;
        private MaskedTextBox _mskDate;
        private Label _Label51;
        private Label _Label67;
        private TextBox _txtVerfPlace;
        private Label _txtPlace;
        private TextBox _txtVerfPAN;
        private Label _Label70;
        private TextBox _txtFatherName;
        private Label _Label71;
        private TextBox _txtFullName;
        private Label _Label72;
        private TextBox _txtCurrentYearLoss;
        private TextBox _txtIncChrgbleUS13A;
        private TextBox _txtIncChagbleUS113;
        private TextBox _txtExmptIncomeUS1023C;
        private TextBox _txtExmpIncomeUS1021;
        private TextBox _txtIncCharge115BBI;
        private TextBox _txtAnonymousDonations;
        private TextBox _txtNetAgriculturalIncome;
        private TextBox _txtSpecialRateIncome;
        private Label _Label387;
        private Label _Label388;
        private Label _Label390;
        private Label _Label391;
        private TextBox _txtTotalCapGain;
        private TextBox _txtLongTerm;
        private TextBox _txtShortTerm;
        private TextBox _txtProfitGains;
        private Label _Label379;
        private Label _Label383;
        private TextBox _txtGrossTotalIncome;
        private Label _Label384;
        private TextBox _txtIncChargbleTotal;
        private Label _Label372;

        internal virtual FarPoint.Win.Spread.SheetView sprSchKPartB_Sheet1
        {
            get { return _sprSchKPartB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchKPartB_Sheet1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartC
        {
            get { return _sprSchKPartC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprSchKPartC_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprSchKPartC_Change;
                MouseEventHandler mouseDownHandler = sprSchKPartC_MouseDown;
                System.EventHandler enterHandler = sprSchKPartC_Enter;
                System.EventHandler leaveHandler = sprSchKPartC_Leave;
                if (_sprSchKPartC != null)
                {
                    _sprSchKPartC.Advance -= advanceHandler;
                    _sprSchKPartC.Change -= changeHandler;
                    ((Control)_sprSchKPartC).MouseDown -= mouseDownHandler;
                    ((Control)_sprSchKPartC).Enter -= enterHandler;
                    ((Control)_sprSchKPartC).Leave -= leaveHandler;
                }
                _sprSchKPartC = value;
                if (_sprSchKPartC != null)
                {
                    _sprSchKPartC.Advance += advanceHandler;
                    _sprSchKPartC.Change += changeHandler;
                    ((Control)_sprSchKPartC).MouseDown += mouseDownHandler;
                    ((Control)_sprSchKPartC).Enter += enterHandler;
                    ((Control)_sprSchKPartC).Leave += leaveHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchKPartC_Sheet1
        {
            get { return _sprSchKPartC_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchKPartC_Sheet1 = value; }
        }

        internal virtual Label Label514
        {
            get { return _Label514; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label514 = value; }
        }

        internal virtual TextBox txtSchKPartC2
        {
            get { return _txtSchKPartC2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchKPartC2 = value; }
        }

        internal virtual TextBox txtSchKPartC1
        {
            get { return _txtSchKPartC1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchKPartC1 = value; }
        }

        internal virtual TextBox txtSchKPartC
        {
            get { return _txtSchKPartC; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchKPartC = value; }
        }

        internal virtual TextBox txtSchKPartD2
        {
            get { return _txtSchKPartD2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchKPartD2 = value; }
        }

        internal virtual TextBox txtSchKPartD1
        {
            get { return _txtSchKPartD1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchKPartD1 = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartD
        {
            get { return _sprSchKPartD; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprSchKPartD_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprSchKPartD_Change;
                MouseEventHandler mouseDownHandler = sprSchKPartD_MouseDown;
                if (_sprSchKPartD != null)
                {
                    _sprSchKPartD.Advance -= advanceHandler;
                    _sprSchKPartD.Change -= changeHandler;
                    ((Control)_sprSchKPartD).MouseDown -= mouseDownHandler;
                }
                _sprSchKPartD = value;
                if (_sprSchKPartD != null)
                {
                    _sprSchKPartD.Advance += advanceHandler;
                    _sprSchKPartD.Change += changeHandler;
                    ((Control)_sprSchKPartD).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchKPartD_Sheet1
        {
            get { return _sprSchKPartD_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchKPartD_Sheet1 = value; }
        }

        internal virtual Label Label515
        {
            get { return _Label515; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label515 = value; }
        }

        internal virtual TextBox txtSchKPartE2
        {
            get { return _txtSchKPartE2; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchKPartE2 = value; }
        }

        internal virtual TextBox txtSchKPartE1
        {
            get { return _txtSchKPartE1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchKPartE1 = value; }
        }

        internal virtual TextBox txtSchKPartE
        {
            get { return _txtSchKPartE; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSchKPartE = value; }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartE
        {
            get { return _sprSchKPartE; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprSchKPartE_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprSchKPartE_Change;
                MouseEventHandler mouseDownHandler = sprSchKPartE_MouseDown;
                if (_sprSchKPartE != null)
                {
                    _sprSchKPartE.Advance -= advanceHandler;
                    _sprSchKPartE.Change -= changeHandler;
                    ((Control)_sprSchKPartE).MouseDown -= mouseDownHandler;
                }
                _sprSchKPartE = value;
                if (_sprSchKPartE != null)
                {
                    _sprSchKPartE.Advance += advanceHandler;
                    _sprSchKPartE.Change += changeHandler;
                    ((Control)_sprSchKPartE).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchKPartE_Sheet1
        {
            get { return _sprSchKPartE_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchKPartE_Sheet1 = value; }
        }

        internal virtual Label Label516
        {
            get { return _Label516; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label516 = value; }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAmtAccumulatedDetail_Sheet1
        {
            get { return _sprAmtAccumulatedDetail_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprAmtAccumulatedDetail_Sheet1 = value; }
        }

        internal virtual Label Label47
        {
            get { return _Label47; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label47 = value; }
        }

        internal virtual MaskedTextBox mskDate
        {
            get { return _mskDate; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mskDate = value; }
        }

        internal virtual Label Label51
        {
            get { return _Label51; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label51 = value; }
        }

        internal virtual Label Label67
        {
            get { return _Label67; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label67 = value; }
        }

        internal virtual TextBox txtVerfPlace
        {
            get { return _txtVerfPlace; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtVerfPlace = value; }
        }

        internal virtual Label txtPlace
        {
            get { return _txtPlace; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtPlace = value; }
        }

        internal virtual TextBox txtVerfPAN
        {
            get { return _txtVerfPAN; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtVerfPAN = value; }
        }

        internal virtual Label Label70
        {
            get { return _Label70; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label70 = value; }
        }

        internal virtual TextBox txtFatherName
        {
            get { return _txtFatherName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtFatherName = value; }
        }

        internal virtual Label Label71
        {
            get { return _Label71; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label71 = value; }
        }

        internal virtual TextBox txtFullName
        {
            get { return _txtFullName; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtFullName = value; }
        }

        internal virtual Label Label72
        {
            get { return _Label72; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label72 = value; }
        }

        internal virtual TextBox txtCurrentYearLoss
        {
            get { return _txtCurrentYearLoss; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtIncChargbleTotal_TextChanged;
                if (_txtCurrentYearLoss != null)
                {
                    _txtCurrentYearLoss.TextChanged -= textChangedHandler;
                }
                _txtCurrentYearLoss = value;
                if (_txtCurrentYearLoss != null)
                {
                    _txtCurrentYearLoss.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtIncChrgbleUS13A
        {
            get { return _txtIncChrgbleUS13A; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtt2TotIncNotPart7And11Abv_TextChanged;
                if (_txtIncChrgbleUS13A != null)
                {
                    _txtIncChrgbleUS13A.TextChanged -= textChangedHandler;
                }
                _txtIncChrgbleUS13A = value;
                if (_txtIncChrgbleUS13A != null)
                {
                    _txtIncChrgbleUS13A.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtIncChagbleUS113
        {
            get { return _txtIncChagbleUS113; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler grossIncomeHandler = txtGrossIncome_TextChanged;
                System.EventHandler totalIncomeHandler = txtt2TotIncNotPart7And11Abv_TextChanged;
                if (_txtIncChagbleUS113 != null)
                {
                    _txtIncChagbleUS113.TextChanged -= grossIncomeHandler;
                    _txtIncChagbleUS113.TextChanged -= totalIncomeHandler;
                }
                _txtIncChagbleUS113 = value;
                if (_txtIncChagbleUS113 != null)
                {
                    _txtIncChagbleUS113.TextChanged += grossIncomeHandler;
                    _txtIncChagbleUS113.TextChanged += totalIncomeHandler;
                }
            }
        }

        internal virtual TextBox txtExmptIncomeUS1023C
        {
            get { return _txtExmptIncomeUS1023C; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtGrossIncome_TextChanged;
                if (_txtExmptIncomeUS1023C != null)
                {
                    _txtExmptIncomeUS1023C.TextChanged -= textChangedHandler;
                }
                _txtExmptIncomeUS1023C = value;
                if (_txtExmptIncomeUS1023C != null)
                {
                    _txtExmptIncomeUS1023C.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtExmpIncomeUS1021
        {
            get { return _txtExmpIncomeUS1021; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtGrossIncome_TextChanged;
                if (_txtExmpIncomeUS1021 != null)
                {
                    _txtExmpIncomeUS1021.TextChanged -= textChangedHandler;
                }
                _txtExmpIncomeUS1021 = value;
                if (_txtExmpIncomeUS1021 != null)
                {
                    _txtExmpIncomeUS1021.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtIncCharge115BBI
        {
            get { return _txtIncCharge115BBI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtGrossTotalIncome_TextChanged;
                if (_txtIncCharge115BBI != null)
                {
                    _txtIncCharge115BBI.TextChanged -= textChangedHandler;
                }
                _txtIncCharge115BBI = value;
                if (_txtIncCharge115BBI != null)
                {
                    _txtIncCharge115BBI.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtAnonymousDonations
        {
            get { return _txtAnonymousDonations; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtGrossTotalIncome_TextChanged;
                if (_txtAnonymousDonations != null)
                {
                    _txtAnonymousDonations.TextChanged -= textChangedHandler;
                }
                _txtAnonymousDonations = value;
                if (_txtAnonymousDonations != null)
                {
                    _txtAnonymousDonations.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtNetAgriculturalIncome
        {
            get { return _txtNetAgriculturalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtt2GrossTotalIncome_TextChanged;
                if (_txtNetAgriculturalIncome != null)
                {
                    _txtNetAgriculturalIncome.TextChanged -= textChangedHandler;
                }
                _txtNetAgriculturalIncome = value;
                if (_txtNetAgriculturalIncome != null)
                {
                    _txtNetAgriculturalIncome.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtSpecialRateIncome
        {
            get { return _txtSpecialRateIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtGrossTotalIncome_TextChanged;
                if (_txtSpecialRateIncome != null)
                {
                    _txtSpecialRateIncome.TextChanged -= textChangedHandler;
                }
                _txtSpecialRateIncome = value;
                if (_txtSpecialRateIncome != null)
                {
                    _txtSpecialRateIncome.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual Label Label387
        {
            get { return _Label387; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label387 = value; }
        }

        internal virtual Label Label388
        {
            get { return _Label388; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label388 = value; }
        }

        internal virtual Label Label390
        {
            get { return _Label390; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label390 = value; }
        }

        internal virtual Label Label391
        {
            get { return _Label391; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label391 = value; }
        }

        internal virtual TextBox txtTotalCapGain
        {
            get { return _txtTotalCapGain; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtPartB1CGe_TextChanged;
                if (_txtTotalCapGain != null)
                {
                    _txtTotalCapGain.TextChanged -= textChangedHandler;
                }
                _txtTotalCapGain = value;
                if (_txtTotalCapGain != null)
                {
                    _txtTotalCapGain.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtLongTerm
        {
            get { return _txtLongTerm; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtLongTerm_TextChanged;
                if (_txtLongTerm != null)
                {
                    _txtLongTerm.TextChanged -= textChangedHandler;
                }
                _txtLongTerm = value;
                if (_txtLongTerm != null)
                {
                    _txtLongTerm.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtShortTerm
        {
            get { return _txtShortTerm; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtShortTerm_TextChanged;
                if (_txtShortTerm != null)
                {
                    _txtShortTerm.TextChanged -= textChangedHandler;
                }
                _txtShortTerm = value;
                if (_txtShortTerm != null)
                {
                    _txtShortTerm.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtProfitGains
        {
            get { return _txtProfitGains; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtHPIncome_TextChanged;
                if (_txtProfitGains != null)
                {
                    _txtProfitGains.TextChanged -= textChangedHandler;
                }
                _txtProfitGains = value;
                if (_txtProfitGains != null)
                {
                    _txtProfitGains.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual Label Label379
        {
            get { return _Label379; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label379 = value; }
        }

        internal virtual Label Label383
        {
            get { return _Label383; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label383 = value; }
        }

        internal virtual TextBox txtGrossTotalIncome
        {
            get { return _txtGrossTotalIncome; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtGrossTotalIncome_TextChanged;
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged -= textChangedHandler;
                }
                _txtGrossTotalIncome = value;
                if (_txtGrossTotalIncome != null)
                {
                    _txtGrossTotalIncome.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual Label Label384
        {
            get { return _Label384; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label384 = value; }
        }

        internal virtual TextBox txtIncChargbleTotal
        {
            get { return _txtIncChargbleTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = txtIncChargbleTotal_TextChanged;
                if (_txtIncChargbleTotal != null)
                {
                    _txtIncChargbleTotal.TextChanged -= textChangedHandler;
                }
                _txtIncChargbleTotal = value;
                if (_txtIncChargbleTotal != null)
                {
                    _txtIncChargbleTotal.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual Label Label372
        {
            get { return _Label372; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label372 = value; }
        }
    }
}
