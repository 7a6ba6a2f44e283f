using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {
        private FarPoint.Win.Spread.SheetView _sprSchKPartB_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchKPartB_Sheet1
        {
            get
            {
                return _sprSchKPartB_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchKPartB_Sheet1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchKPartC;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartC
        {
            get
            {
                return _sprSchKPartC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSchKPartC__sprSchKPartC = _sprSchKPartC;
                if (withEventsField__sprSchKPartC__sprSchKPartC is object)
                {
                    withEventsField__sprSchKPartC__sprSchKPartC.Advance -= sprSchKPartC_Advance;
                    withEventsField__sprSchKPartC__sprSchKPartC.Change -= sprSchKPartC_Change;
                    withEventsField__sprSchKPartC__sprSchKPartC.MouseDown -= sprSchKPartC_MouseDown;
                    withEventsField__sprSchKPartC__sprSchKPartC.Enter -= sprSchKPartC_Enter;
                    withEventsField__sprSchKPartC__sprSchKPartC.Leave -= sprSchKPartC_Leave;
                }
                _sprSchKPartC = value;
                if (_sprSchKPartC is object)
                {
                    _sprSchKPartC.Advance += sprSchKPartC_Advance;
                    _sprSchKPartC.Change += sprSchKPartC_Change;
                    _sprSchKPartC.MouseDown += sprSchKPartC_MouseDown;
                    _sprSchKPartC.Enter += sprSchKPartC_Enter;
                    _sprSchKPartC.Leave += sprSchKPartC_Leave;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchKPartC_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchKPartC_Sheet1
        {
            get
            {
                return _sprSchKPartC_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchKPartC_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label514;

        internal virtual System.Windows.Forms.Label Label514
        {
            get
            {
                return _Label514;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label514 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSchKPartC2;

        internal virtual System.Windows.Forms.TextBox txtSchKPartC2
        {
            get
            {
                return _txtSchKPartC2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartC2 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSchKPartC1;

        internal virtual System.Windows.Forms.TextBox txtSchKPartC1
        {
            get
            {
                return _txtSchKPartC1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartC1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSchKPartC;

        internal virtual System.Windows.Forms.TextBox txtSchKPartC
        {
            get
            {
                return _txtSchKPartC;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartC = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSchKPartD2;

        internal virtual System.Windows.Forms.TextBox txtSchKPartD2
        {
            get
            {
                return _txtSchKPartD2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartD2 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSchKPartD1;

        internal virtual System.Windows.Forms.TextBox txtSchKPartD1
        {
            get
            {
                return _txtSchKPartD1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartD1 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchKPartD;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartD
        {
            get
            {
                return _sprSchKPartD;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSchKPartD__sprSchKPartD = _sprSchKPartD;
                if (withEventsField__sprSchKPartD__sprSchKPartD is object)
                {
                    withEventsField__sprSchKPartD__sprSchKPartD.Advance -= sprSchKPartD_Advance;
                    withEventsField__sprSchKPartD__sprSchKPartD.Change -= sprSchKPartD_Change;
                    withEventsField__sprSchKPartD__sprSchKPartD.MouseDown -= sprSchKPartD_MouseDown;
                }
                _sprSchKPartD = value;
                if (_sprSchKPartD is object)
                {
                    _sprSchKPartD.Advance += sprSchKPartD_Advance;
                    _sprSchKPartD.Change += sprSchKPartD_Change;
                    _sprSchKPartD.MouseDown += sprSchKPartD_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchKPartD_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchKPartD_Sheet1
        {
            get
            {
                return _sprSchKPartD_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchKPartD_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label515;

        internal virtual System.Windows.Forms.Label Label515
        {
            get
            {
                return _Label515;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label515 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSchKPartE2;

        internal virtual System.Windows.Forms.TextBox txtSchKPartE2
        {
            get
            {
                return _txtSchKPartE2;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartE2 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSchKPartE1;

        internal virtual System.Windows.Forms.TextBox txtSchKPartE1
        {
            get
            {
                return _txtSchKPartE1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartE1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSchKPartE;

        internal virtual System.Windows.Forms.TextBox txtSchKPartE
        {
            get
            {
                return _txtSchKPartE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchKPartE = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchKPartE;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchKPartE
        {
            get
            {
                return _sprSchKPartE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__sprSchKPartE__sprSchKPartE = _sprSchKPartE;
                if (withEventsField__sprSchKPartE__sprSchKPartE is object)
                {
                    withEventsField__sprSchKPartE__sprSchKPartE.Advance -= sprSchKPartE_Advance;
                    withEventsField__sprSchKPartE__sprSchKPartE.Change -= sprSchKPartE_Change;
                    withEventsField__sprSchKPartE__sprSchKPartE.MouseDown -= sprSchKPartE_MouseDown;
                }
                _sprSchKPartE = value;
                if (_sprSchKPartE is object)
                {
                    _sprSchKPartE.Advance += sprSchKPartE_Advance;
                    _sprSchKPartE.Change += sprSchKPartE_Change;
                    _sprSchKPartE.MouseDown += sprSchKPartE_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchKPartE_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchKPartE_Sheet1
        {
            get
            {
                return _sprSchKPartE_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchKPartE_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label516;

        internal virtual System.Windows.Forms.Label Label516
        {
            get
            {
                return _Label516;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label516 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprAmtAccumulatedDetail_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprAmtAccumulatedDetail_Sheet1
        {
            get
            {
                return _sprAmtAccumulatedDetail_Sheet1;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAmtAccumulatedDetail_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label47;

        internal virtual System.Windows.Forms.Label Label47
        {
            get
            {
                return _Label47;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label47 = value;
            }
        }

        private System.Windows.Forms.MaskedTextBox _mskDate;

        internal virtual System.Windows.Forms.MaskedTextBox mskDate
        {
            get
            {
                return _mskDate;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskDate = value;
            }
        }

        private System.Windows.Forms.Label _Label51;

        internal virtual System.Windows.Forms.Label Label51
        {
            get
            {
                return _Label51;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label51 = value;
            }
        }

        private System.Windows.Forms.Label _Label67;

        internal virtual System.Windows.Forms.Label Label67
        {
            get
            {
                return _Label67;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label67 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtVerfPlace;

        internal virtual System.Windows.Forms.TextBox txtVerfPlace
        {
            get
            {
                return _txtVerfPlace;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtVerfPlace = value;
            }
        }

        private System.Windows.Forms.Label _txtPlace;

        internal virtual System.Windows.Forms.Label txtPlace
        {
            get
            {
                return _txtPlace;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtPlace = value;
            }
        }

        private System.Windows.Forms.TextBox _txtVerfPAN;

        internal virtual System.Windows.Forms.TextBox txtVerfPAN
        {
            get
            {
                return _txtVerfPAN;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtVerfPAN = value;
            }
        }

        private System.Windows.Forms.Label _Label70;

        internal virtual System.Windows.Forms.Label Label70
        {
            get
            {
                return _Label70;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label70 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtFatherName;

        internal virtual System.Windows.Forms.TextBox txtFatherName
        {
            get
            {
                return _txtFatherName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFatherName = value;
            }
        }

        private System.Windows.Forms.Label _Label71;

        internal virtual System.Windows.Forms.Label Label71
        {
            get
            {
                return _Label71;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label71 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtFullName;

        internal virtual System.Windows.Forms.TextBox txtFullName
        {
            get
            {
                return _txtFullName;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtFullName = value;
            }
        }

        private System.Windows.Forms.Label _Label72;

        internal virtual System.Windows.Forms.Label Label72
        {
            get
            {
                return _Label72;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label72 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCurrentYearLoss;

        internal virtual System.Windows.Forms.TextBox txtCurrentYearLoss
        {
            get
            {
                return _txtCurrentYearLoss;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtCurrentYearLoss__txtCurrentYearLoss = _txtCurrentYearLoss;
                if (withEventsField__txtCurrentYearLoss__txtCurrentYearLoss is object)
                {
                    withEventsField__txtCurrentYearLoss__txtCurrentYearLoss.TextChanged -= txtIncChargbleTotal_TextChanged;
                }
                _txtCurrentYearLoss = value;
                if (_txtCurrentYearLoss is object)
                {
                    _txtCurrentYearLoss.TextChanged += txtIncChargbleTotal_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtIncChrgbleUS13A;

        internal virtual System.Windows.Forms.TextBox txtIncChrgbleUS13A
        {
            get
            {
                return _txtIncChrgbleUS13A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtIncChrgbleUS13A__txtIncChrgbleUS13A = _txtIncChrgbleUS13A;
                if (withEventsField__txtIncChrgbleUS13A__txtIncChrgbleUS13A is object)
                {
                    withEventsField__txtIncChrgbleUS13A__txtIncChrgbleUS13A.TextChanged -= txtt2TotIncNotPart7And11Abv_TextChanged;
                }
                _txtIncChrgbleUS13A = value;
                if (_txtIncChrgbleUS13A is object)
                {
                    _txtIncChrgbleUS13A.TextChanged += txtt2TotIncNotPart7And11Abv_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtIncChagbleUS113;

        internal virtual System.Windows.Forms.TextBox txtIncChagbleUS113
        {
            get
            {
                return _txtIncChagbleUS113;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtIncChagbleUS113__txtIncChagbleUS113 = _txtIncChagbleUS113;
                if (withEventsField__txtIncChagbleUS113__txtIncChagbleUS113 is object)
                {
                    withEventsField__txtIncChagbleUS113__txtIncChagbleUS113.TextChanged -= txtGrossIncome_TextChanged;
                    withEventsField__txtIncChagbleUS113__txtIncChagbleUS113.TextChanged -= txtt2TotIncNotPart7And11Abv_TextChanged;
                }
                _txtIncChagbleUS113 = value;
                if (_txtIncChagbleUS113 is object)
                {
                    _txtIncChagbleUS113.TextChanged += txtGrossIncome_TextChanged;
                    _txtIncChagbleUS113.TextChanged += txtt2TotIncNotPart7And11Abv_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtExmptIncomeUS1023C;

        internal virtual System.Windows.Forms.TextBox txtExmptIncomeUS1023C
        {
            get
            {
                return _txtExmptIncomeUS1023C;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtExmptIncomeUS1023C__txtExmptIncomeUS1023C = _txtExmptIncomeUS1023C;
                if (withEventsField__txtExmptIncomeUS1023C__txtExmptIncomeUS1023C is object)
                {
                    withEventsField__txtExmptIncomeUS1023C__txtExmptIncomeUS1023C.TextChanged -= txtGrossIncome_TextChanged;
                }
                _txtExmptIncomeUS1023C = value;
                if (_txtExmptIncomeUS1023C is object)
                {
                    _txtExmptIncomeUS1023C.TextChanged += txtGrossIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtExmpIncomeUS1021;

        internal virtual System.Windows.Forms.TextBox txtExmpIncomeUS1021
        {
            get
            {
                return _txtExmpIncomeUS1021;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtExmpIncomeUS1021__txtExmpIncomeUS1021 = _txtExmpIncomeUS1021;
                if (withEventsField__txtExmpIncomeUS1021__txtExmpIncomeUS1021 is object)
                {
                    withEventsField__txtExmpIncomeUS1021__txtExmpIncomeUS1021.TextChanged -= txtGrossIncome_TextChanged;
                }
                _txtExmpIncomeUS1021 = value;
                if (_txtExmpIncomeUS1021 is object)
                {
                    _txtExmpIncomeUS1021.TextChanged += txtGrossIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtIncCharge115BBI;

        internal virtual System.Windows.Forms.TextBox txtIncCharge115BBI
        {
            get
            {
                return _txtIncCharge115BBI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtIncCharge115BBI__txtIncCharge115BBI = _txtIncCharge115BBI;
                if (withEventsField__txtIncCharge115BBI__txtIncCharge115BBI is object)
                {
                    withEventsField__txtIncCharge115BBI__txtIncCharge115BBI.TextChanged -= txtGrossTotalIncome_TextChanged;
                }
                _txtIncCharge115BBI = value;
                if (_txtIncCharge115BBI is object)
                {
                    _txtIncCharge115BBI.TextChanged += txtGrossTotalIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtAnonymousDonations;

        internal virtual System.Windows.Forms.TextBox txtAnonymousDonations
        {
            get
            {
                return _txtAnonymousDonations;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtAnonymousDonations__txtAnonymousDonations = _txtAnonymousDonations;
                if (withEventsField__txtAnonymousDonations__txtAnonymousDonations is object)
                {
                    withEventsField__txtAnonymousDonations__txtAnonymousDonations.TextChanged -= txtGrossTotalIncome_TextChanged;
                }
                _txtAnonymousDonations = value;
                if (_txtAnonymousDonations is object)
                {
                    _txtAnonymousDonations.TextChanged += txtGrossTotalIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtNetAgriculturalIncome;

        internal virtual System.Windows.Forms.TextBox txtNetAgriculturalIncome
        {
            get
            {
                return _txtNetAgriculturalIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtNetAgriculturalIncome__txtNetAgriculturalIncome = _txtNetAgriculturalIncome;
                if (withEventsField__txtNetAgriculturalIncome__txtNetAgriculturalIncome is object)
                {
                    withEventsField__txtNetAgriculturalIncome__txtNetAgriculturalIncome.TextChanged -= txtt2GrossTotalIncome_TextChanged;
                }
                _txtNetAgriculturalIncome = value;
                if (_txtNetAgriculturalIncome is object)
                {
                    _txtNetAgriculturalIncome.TextChanged += txtt2GrossTotalIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSpecialRateIncome;

        internal virtual System.Windows.Forms.TextBox txtSpecialRateIncome
        {
            get
            {
                return _txtSpecialRateIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtSpecialRateIncome__txtSpecialRateIncome = _txtSpecialRateIncome;
                if (withEventsField__txtSpecialRateIncome__txtSpecialRateIncome is object)
                {
                    withEventsField__txtSpecialRateIncome__txtSpecialRateIncome.TextChanged -= txtGrossTotalIncome_TextChanged;
                }
                _txtSpecialRateIncome = value;
                if (_txtSpecialRateIncome is object)
                {
                    _txtSpecialRateIncome.TextChanged += txtGrossTotalIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label387;

        internal virtual System.Windows.Forms.Label Label387
        {
            get
            {
                return _Label387;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label387 = value;
            }
        }

        private System.Windows.Forms.Label _Label388;

        internal virtual System.Windows.Forms.Label Label388
        {
            get
            {
                return _Label388;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label388 = value;
            }
        }

        private System.Windows.Forms.Label _Label390;

        internal virtual System.Windows.Forms.Label Label390
        {
            get
            {
                return _Label390;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label390 = value;
            }
        }

        private System.Windows.Forms.Label _Label391;

        internal virtual System.Windows.Forms.Label Label391
        {
            get
            {
                return _Label391;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label391 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalCapGain;

        internal virtual System.Windows.Forms.TextBox txtTotalCapGain
        {
            get
            {
                return _txtTotalCapGain;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtTotalCapGain__txtTotalCapGain = _txtTotalCapGain;
                if (withEventsField__txtTotalCapGain__txtTotalCapGain is object)
                {
                    withEventsField__txtTotalCapGain__txtTotalCapGain.TextChanged -= txtPartB1CGe_TextChanged;
                }
                _txtTotalCapGain = value;
                if (_txtTotalCapGain is object)
                {
                    _txtTotalCapGain.TextChanged += txtPartB1CGe_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtLongTerm;

        internal virtual System.Windows.Forms.TextBox txtLongTerm
        {
            get
            {
                return _txtLongTerm;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtLongTerm__txtLongTerm = _txtLongTerm;
                if (withEventsField__txtLongTerm__txtLongTerm is object)
                {
                    withEventsField__txtLongTerm__txtLongTerm.TextChanged -= txtLongTerm_TextChanged;
                }
                _txtLongTerm = value;
                if (_txtLongTerm is object)
                {
                    _txtLongTerm.TextChanged += txtLongTerm_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtShortTerm;

        internal virtual System.Windows.Forms.TextBox txtShortTerm
        {
            get
            {
                return _txtShortTerm;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtShortTerm__txtShortTerm = _txtShortTerm;
                if (withEventsField__txtShortTerm__txtShortTerm is object)
                {
                    withEventsField__txtShortTerm__txtShortTerm.TextChanged -= txtShortTerm_TextChanged;
                }
                _txtShortTerm = value;
                if (_txtShortTerm is object)
                {
                    _txtShortTerm.TextChanged += txtShortTerm_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtProfitGains;

        internal virtual System.Windows.Forms.TextBox txtProfitGains
        {
            get
            {
                return _txtProfitGains;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtProfitGains__txtProfitGains = _txtProfitGains;
                if (withEventsField__txtProfitGains__txtProfitGains is object)
                {
                    withEventsField__txtProfitGains__txtProfitGains.TextChanged -= txtHPIncome_TextChanged;
                }
                _txtProfitGains = value;
                if (_txtProfitGains is object)
                {
                    _txtProfitGains.TextChanged += txtHPIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label379;

        internal virtual System.Windows.Forms.Label Label379
        {
            get
            {
                return _Label379;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label379 = value;
            }
        }

        private System.Windows.Forms.Label _Label383;

        internal virtual System.Windows.Forms.Label Label383
        {
            get
            {
                return _Label383;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label383 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtGrossTotalIncome;

        internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
        {
            get
            {
                return _txtGrossTotalIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtGrossTotalIncome__txtGrossTotalIncome = _txtGrossTotalIncome;
                if (withEventsField__txtGrossTotalIncome__txtGrossTotalIncome is object)
                {
                    withEventsField__txtGrossTotalIncome__txtGrossTotalIncome.TextChanged -= txtGrossTotalIncome_TextChanged;
                }
                _txtGrossTotalIncome = value;
                if (_txtGrossTotalIncome is object)
                {
                    _txtGrossTotalIncome.TextChanged += txtGrossTotalIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label384;

        internal virtual System.Windows.Forms.Label Label384
        {
            get
            {
                return _Label384;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label384 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtIncChargbleTotal;

        internal virtual System.Windows.Forms.TextBox txtIncChargbleTotal
        {
            get
            {
                return _txtIncChargbleTotal;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField__txtIncChargbleTotal__txtIncChargbleTotal = _txtIncChargbleTotal;
                if (withEventsField__txtIncChargbleTotal__txtIncChargbleTotal is object)
                {
                    withEventsField__txtIncChargbleTotal__txtIncChargbleTotal.TextChanged -= txtIncChargbleTotal_TextChanged;
                }
                _txtIncChargbleTotal = value;
                if (_txtIncChargbleTotal is object)
                {
                    _txtIncChargbleTotal.TextChanged += txtIncChargbleTotal_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label372;

        internal virtual System.Windows.Forms.Label Label372
        {
            get
            {
                return _Label372;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label372 = value;
            }
        }
    }
}
