using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private TextBox _txTownedPropertyValue;
        internal virtual TextBox txTownedPropertyValue
        {
            get
            {
                return _txTownedPropertyValue;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txTownedPropertyValue = value;
            }
        }

        private Label _Label65;
        internal virtual Label Label65
        {
            get
            {
                return _Label65;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label65 = value;
            }
        }

        private Button _cmdDetailsOfCoOwner;
        internal virtual Button cmdDetailsOfCoOwner
        {
            get
            {
                return _cmdDetailsOfCoOwner;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (withEventsField_cmdDetailsOfCoOwner != null) withEventsField_cmdDetailsOfCoOwner.Click -= cmdDetailsOfCoOwner_Click;
                _cmdDetailsOfCoOwner = value;
                if (_cmdDetailsOfCoOwner != null) _cmdDetailsOfCoOwner.Click += cmdDetailsOfCoOwner_Click;
            }
        }

        private Label _Label137;
        internal virtual Label Label137
        {
            get
            {
                return _Label137;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label137 = value;
            }
        }

        private Label _Label138;
        internal virtual Label Label138
        {
            get
            {
                return _Label138;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label138 = value;
            }
        }

        private Label _Label140;
        internal virtual Label Label140
        {
            get
            {
                return _Label140;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label140 = value;
            }
        }

        private TextBox _txtRentEarlierYear;
        internal virtual TextBox txtRentEarlierYear
        {
            get
            {
                return _txtRentEarlierYear;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtRentEarlierYear = _txtRentEarlierYear;
                if (withEventsField_txtRentEarlierYear != null) withEventsField_txtRentEarlierYear.TextChanged -= txtTotalHousePropIncome_TextChanged;
                _txtRentEarlierYear = value;
                if (_txtRentEarlierYear != null) _txtRentEarlierYear.TextChanged += txtTotalHousePropIncome_TextChanged;
            }
        }

        private TextBox _txtHousePropIncome;
        internal virtual TextBox txtHousePropIncome
        {
            get
            {
                return _txtHousePropIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtHousePropIncome = _txtHousePropIncome;
                if (withEventsField_txtHousePropIncome != null) withEventsField_txtHousePropIncome.TextChanged -= txtHousePropIncome_TextChanged;
                _txtHousePropIncome = value;
                if (_txtHousePropIncome != null) _txtHousePropIncome.TextChanged += txtHousePropIncome_TextChanged;
            }
        }

        private TextBox _txtTotalInterestPayable;
        internal virtual TextBox txtTotalInterestPayable
        {
            get
            {
                return _txtTotalInterestPayable;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalInterestPayable = value;
            }
        }

        private TextBox _txtTotalAnnualLetableValue;
        internal virtual TextBox txtTotalAnnualLetableValue
        {
            get
            {
                return _txtTotalAnnualLetableValue;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        private TextBox _txtTotal30Perct;
        internal virtual TextBox txtTotal30Perct
        {
            get
            {
                return _txtTotal30Perct;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotal30Perct = value;
            }
        }

        private TextBox _txtRentUnrealised;
        internal virtual TextBox txtRentUnrealised
        {
            get
            {
                return _txtRentUnrealised;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtRentUnrealised = value;
            }
        }

        private TextBox _txtTotalBalance;
        internal virtual TextBox txtTotalBalance
        {
            get
            {
                return _txtTotalBalance;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBalance = value;
            }
        }

        private TextBox _txtTaxesPaidToLA;
        internal virtual TextBox txtTaxesPaidToLA
        {
            get
            {
                return _txtTaxesPaidToLA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaidToLA = value;
            }
        }

        private TextBox _txtTotalHousePropIncome;
        internal virtual TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (withEventsField_txtTotalHousePropIncome != null) withEventsField_txtTotalHousePropIncome.TextChanged -= txtTotalHousePropIncome_TextChanged;
                _txtTotalHousePropIncome = value;
                if (_txtTotalHousePropIncome != null) _txtTotalHousePropIncome.TextChanged += txtTotalHousePropIncome_TextChanged;
            }
        }

        private TextBox _txtTotalBPlusC;
        internal virtual TextBox txtTotalBPlusC
        {
            get
            {
                return _txtTotalBPlusC;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBPlusC = value;
            }
        }

        private TextBox _txtTotalHPIncome;
        internal virtual TextBox txtTotalHPIncome
        {
            get
            {
                return _txtTotalHPIncome;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalHPIncome = value;
            }
        }

        private TabPage _TabPage8;
        internal virtual TabPage TabPage8
        {
            get
            {
                return _TabPage8;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage8 = value;
            }
        }

        private TextBox _txtNetTotalFromBP;
        internal virtual TextBox txtNetTotalFromBP
        {
            get
            {
                return _txtNetTotalFromBP;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNetTotalFromBP = value;
            }
        }

        private Label _Label270;
        internal virtual Label Label270
        {
            get
            {
                return _Label270;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label270 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprBPSetOff;
        internal virtual FarPoint.Win.Spread.FpSpread sprBPSetOff
        {
            get
            {
                return _sprBPSetOff;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprBPSetOff = _sprBPSetOff;
                if (withEventsField_sprBPSetOff != null) withEventsField_sprBPSetOff.Change -= sprBPSetOff_Change;
                _sprBPSetOff = value;
                if (_sprBPSetOff != null) _sprBPSetOff.Change += sprBPSetOff_Change;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBPSetOff_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprBPSetOff_Sheet1
        {
            get
            {
                return _sprBPSetOff_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBPSetOff_Sheet1 = value;
            }
        }

        private Label _Label179;
        internal virtual Label Label179
        {
            get
            {
                return _Label179;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label179 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchBP;
        internal virtual FarPoint.Win.Spread.FpSpread sprSchBP
        {
            get
            {
                return _sprSchBP;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprSchBP = _sprSchBP;
                if (withEventsField_sprSchBP != null)
                {
                    withEventsField_sprSchBP.ButtonClicked -= sprSchBP_ButtonClicked;
                    withEventsField_sprSchBP.Change -= sprSchBP_Change;
                }

                _sprSchBP = value;
                if (_sprSchBP != null)
                {
                    _sprSchBP.ButtonClicked += sprSchBP_ButtonClicked;
                    _sprSchBP.Change += sprSchBP_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSchBP_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSchBP_Sheet1
        {
            get
            {
                return _sprSchBP_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBP_Sheet1 = value;
            }
        }

        private TabPage _TabPage20;
        internal virtual TabPage TabPage20
        {
            get
            {
                return _TabPage20;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage20 = value;
            }
        }

        private Label _Label168;
        internal virtual Label Label168
        {
            get
            {
                return _Label168;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label168 = value;
            }
        }

        private Label _Label167;
        internal virtual Label Label167
        {
            get
            {
                return _Label167;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label167 = value;
            }
        }

        private TabPage _TabPage17;
        internal virtual TabPage TabPage17
        {
            get
            {
                return _TabPage17;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage17 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprDeduction35;
        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction35
        {
            get
            {
                return _sprDeduction35;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprDeduction35 = _sprDeduction35;
                if (withEventsField_sprDeduction35 != null) withEventsField_sprDeduction35.Change -= sprDeduction35_Change;
                _sprDeduction35 = value;
                if (_sprDeduction35 != null) _sprDeduction35.Change += sprDeduction35_Change;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprDeduction35_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprDeduction35_Sheet1
        {
            get
            {
                return _sprDeduction35_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction35_Sheet1 = value;
            }
        }

        private Label _Label271;
        internal virtual Label Label271
        {
            get
            {
                return _Label271;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label271 = value;
            }
        }

        private Label _Label170;
        internal virtual Label Label170
        {
            get
            {
                return _Label170;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label170 = value;
            }
        }

        private Label _Label169;
        internal virtual Label Label169
        {
            get
            {
                return _Label169;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label169 = value;
            }
        }

        private TabPage _TabPage6;
        internal virtual TabPage TabPage6
        {
            get
            {
                return _TabPage6;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage6 = value;
            }
        }

        private TextBox _txtTotalCGSTCG;
        internal virtual TextBox txtTotalCGSTCG
        {
            get
            {
                return _txtTotalCGSTCG;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalCGSTCG = value;
            }
        }

        private Label _Label127;
        internal virtual Label Label127
        {
            get
            {
                return _Label127;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label127 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSTCG;
        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
        {
            get
            {
                return _sprSTCG;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprSTCG = _sprSTCG;
                if (withEventsField_sprSTCG != null)
                {
                    withEventsField_sprSTCG.Change -= sprSTCG_Change;
                    withEventsField_sprSTCG.ButtonClicked -= sprSTCG_ButtonClicked;
                }

                _sprSTCG = value;
                if (_sprSTCG != null)
                {
                    _sprSTCG.Change += sprSTCG_Change;
                    _sprSTCG.ButtonClicked += sprSTCG_ButtonClicked;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
        {
            get
            {
                return _sprSTCG_Sheet1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG_Sheet1 = value;
            }
        }

        private Label _Label66;
        internal virtual Label Label66
        {
            get
            {
                return _Label66;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label66 = value;
            }
        }

        private TabPage _TabPage15;
        internal virtual TabPage TabPage15
        {
            get
            {
                return _TabPage15;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage15 = value;
            }
        }

        private TextBox _txtTotalLTCG;
        internal virtual TextBox txtTotalLTCG
        {
            get
            {
                return _txtTotalLTCG;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalLTCG = value;
            }
        }

        private Label _Label126;
        internal virtual Label Label126
        {
            get
            {
                return _Label126;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label126 = value;
            }
        }

        private Label _Label77;
        internal virtual Label Label77
        {
            get
            {
                return _Label77;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label77 = value;
            }
        }

        private TabPage _TabPage16;
        internal virtual TabPage TabPage16
        {
            get
            {
                return _TabPage16;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage16 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSetOffCY;
        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            get
            {
                return _sprSetOffCY;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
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
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSetOffCY_Sheet1 = value;
            }
        }

        private Label _Label108;
        internal virtual Label Label108
        {
            get
            {
                return _Label108;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label108 = value;
            }
        }

        private TextBox _txtTotalCG;
        internal virtual TextBox txtTotalCG
        {
            get
            {
                return _txtTotalCG;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtTotalCG = _txtTotalCG;
                if (withEventsField_txtTotalCG != null) withEventsField_txtTotalCG.TextChanged -= txtTotalCG_TextChanged;
                _txtTotalCG = value;
                if (_txtTotalCG != null) _txtTotalCG.TextChanged += txtTotalCG_TextChanged;
            }
        }

        private Label _Label96;
        internal virtual Label Label96
        {
            get
            {
                return _Label96;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label96 = value;
            }
        }

        private Label _Label79;
        internal virtual Label Label79
        {
            get
            {
                return _Label79;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label79 = value;
            }
        }

        private TabPage _TabPage7;
        internal virtual TabPage TabPage7
        {
            get
            {
                return _TabPage7;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage7 = value;
            }
        }

        private TabPage _TabPage9;
        internal virtual TabPage TabPage9
        {
            get
            {
                return _TabPage9;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage9 = value;
            }
        }

        private Label _Label68;
        internal virtual Label Label68
        {
            get
            {
                return _Label68;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label68 = value;
            }
        }

        private TabPage _TabPage23;
        internal virtual TabPage TabPage23
        {
            get
            {
                return _TabPage23;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage23 = value;
            }
        }

        private TextBox _txtUD5;
        internal virtual TextBox txtUD5
        {
            get
            {
                return _txtUD5;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD5 = value;
            }
        }

        private TextBox _txtUD6;
        internal virtual TextBox txtUD6
        {
            get
            {
                return _txtUD6;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD6 = value;
            }
        }

        private TextBox _txtUD4;
        internal virtual TextBox txtUD4
        {
            get
            {
                return _txtUD4;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD4 = value;
            }
        }

        private TextBox _txtUD3;
        internal virtual TextBox txtUD3
        {
            get
            {
                return _txtUD3;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD3 = value;
            }
        }

        private TextBox _txtUD2;
        internal virtual TextBox txtUD2
        {
            get
            {
                return _txtUD2;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD2 = value;
            }
        }

        private TextBox _txtUD1;
        internal virtual TextBox txtUD1
        {
            get
            {
                return _txtUD1;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtUD1 = value;
            }
        }

        private TextBox _txtTotalSch10AA;
        internal virtual TextBox txtTotalSch10AA
        {
            get
            {
                return _txtTotalSch10AA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtTotalSch10AA = _txtTotalSch10AA;
                if (withEventsField_txtTotalSch10AA != null) withEventsField_txtTotalSch10AA.TextChanged -= txtTotalSch10AA_TextChanged;
                _txtTotalSch10AA = value;
                if (_txtTotalSch10AA != null) _txtTotalSch10AA.TextChanged += txtTotalSch10AA_TextChanged;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSch10AA;
        internal virtual FarPoint.Win.Spread.FpSpread sprSch10AA
        {
            get
            {
                return _sprSch10AA;
            }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprSch10AA = _sprSch10AA;
                if (withEventsField_sprSch10AA != null)
                {
                    withEventsField_sprSch10AA.Advance -= sprSch10AA_Advance;
                    withEventsField_sprSch10AA.Change -= sprSch10AA_Change;
                    withEventsField_sprSch10AA.MouseDown -= sprSch10AA_MouseDown;
                }

                _sprSch10AA = value;
                if (_sprSch10AA != null)
                {
                    _sprSch10AA.Advance += sprSch10AA_Advance;
                    _sprSch10AA.Change += sprSch10AA_Change;
                    _sprSch10AA.MouseDown += sprSch10AA_MouseDown;
                }
            }
        }
    }
}
