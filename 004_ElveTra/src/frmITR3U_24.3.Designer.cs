using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
#pragma warning disable 0108, 0114

namespace ElveTra
{
    public partial class frmITR3U_24 : Form
    {
        [AccessedThroughProperty("txtRaceHorseIncome")]
        private TextBox _txtRaceHorseIncome;

        [AccessedThroughProperty("txtCGIncome")]
        private TextBox _txtCGIncome;

        [AccessedThroughProperty("txtIncSplRate")]
        private TextBox _txtIncSplRate;

        [AccessedThroughProperty("Label37")]
        private Label _Label37;

        [AccessedThroughProperty("txtOtherIncome")]
        private TextBox _txtOtherIncome;

        [AccessedThroughProperty("Label38")]
        private Label _Label38;

        [AccessedThroughProperty("Label39")]
        private Label _Label39;

        [AccessedThroughProperty("Label40")]
        private Label _Label40;

        [AccessedThroughProperty("Label41")]
        private Label _Label41;

        [AccessedThroughProperty("Label42")]
        private Label _Label42;

        [AccessedThroughProperty("Label43")]
        private Label _Label43;

        [AccessedThroughProperty("Label51")]
        private Label _Label51;

        [AccessedThroughProperty("Label56")]
        private Label _Label56;

        [AccessedThroughProperty("Label52")]
        private Label _Label52;

        [AccessedThroughProperty("Label55")]
        private Label _Label55;

        [AccessedThroughProperty("Label53")]
        private Label _Label53;

        [AccessedThroughProperty("Label54")]
        private Label _Label54;

        [AccessedThroughProperty("TabPage3")]
        private TabPage _TabPage3;

        [AccessedThroughProperty("Label21")]
        private Label _Label21;

        [AccessedThroughProperty("TabPage4")]
        private TabPage _TabPage4;

        [AccessedThroughProperty("txtSalaryIncome")]
        private TextBox _txtSalaryIncome;

        [AccessedThroughProperty("Label136")]
        private Label _Label136;

        [AccessedThroughProperty("Label64")]
        private Label _Label64;

        [AccessedThroughProperty("txtTRPAmount")]
        private TextBox _txtTRPAmount;

        [AccessedThroughProperty("sprSalary")]
        private FarPoint.Win.Spread.FpSpread _sprSalary;

        [AccessedThroughProperty("sprSalary_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSalary_Sheet1;

        [AccessedThroughProperty("Label63")]
        private Label _Label63;

        [AccessedThroughProperty("Label135")]
        private Label _Label135;

        [AccessedThroughProperty("mskFormDate")]
        private MaskedTextBox _mskFormDate;

        [AccessedThroughProperty("txtTRPName")]
        private TextBox _txtTRPName;

        [AccessedThroughProperty("Label62")]
        private Label _Label62;

        [AccessedThroughProperty("txtTRPIDNo")]
        private TextBox _txtTRPIDNo;

        [AccessedThroughProperty("Label134")]
        private Label _Label134;

        [AccessedThroughProperty("Label133")]
        private Label _Label133;

        [AccessedThroughProperty("txtVerificationPAN")]
        private TextBox _txtVerificationPAN;

        [AccessedThroughProperty("txtFatherName")]
        private TextBox _txtFatherName;

        [AccessedThroughProperty("txtFullName")]
        private TextBox _txtFullName;

        [AccessedThroughProperty("Label131")]
        private Label _Label131;

        [AccessedThroughProperty("Label122")]
        private Label _Label122;

        [AccessedThroughProperty("Label123")]
        private Label _Label123;

        [AccessedThroughProperty("Label129")]
        private Label _Label129;

        [AccessedThroughProperty("TabPage5")]
        private TabPage _TabPage5;

        [AccessedThroughProperty("txTownedPropertyValue")]
        private TextBox _txTownedPropertyValue;

        [AccessedThroughProperty("Label65")]
        private Label _Label65;

        [AccessedThroughProperty("cmdDetailsOfCoOwner")]
        private Button _cmdDetailsOfCoOwner;

        [AccessedThroughProperty("txtHPPassInc")]
        private TextBox _txtHPPassInc;

        [AccessedThroughProperty("txtHousePropIncome")]
        private TextBox _txtHousePropIncome;

        [AccessedThroughProperty("txtTotalInterestPayable")]
        private TextBox _txtTotalInterestPayable;

        [AccessedThroughProperty("txtTotalAnnualLetableValue")]
        private TextBox _txtTotalAnnualLetableValue;

        [AccessedThroughProperty("txtTotal30Perct")]
        private TextBox _txtTotal30Perct;

        [AccessedThroughProperty("txtRentUnrealised")]
        private TextBox _txtRentUnrealised;

        [AccessedThroughProperty("txtTotalBalance")]
        private TextBox _txtTotalBalance;

        [AccessedThroughProperty("txtTaxesPaidToLA")]
        private TextBox _txtTaxesPaidToLA;

        [AccessedThroughProperty("txtTotalHousePropIncome")]
        private TextBox _txtTotalHousePropIncome;

        [AccessedThroughProperty("txtTotalBPlusC")]
        private TextBox _txtTotalBPlusC;

        [AccessedThroughProperty("txtTotalHPIncome")]
        private TextBox _txtTotalHPIncome;

        [AccessedThroughProperty("TabPage20")]
        private TabPage _TabPage20;

        [AccessedThroughProperty("txtCapitalBalance")]
        private TextBox _txtCapitalBalance;

        [AccessedThroughProperty("txtTotalAmtOfShare")]
        private TextBox _txtTotalAmtOfShare;

        [AccessedThroughProperty("Label164")]
        private Label _Label164;

        [AccessedThroughProperty("sprSchIFPartenerDetail")]
        private FarPoint.Win.Spread.FpSpread _sprSchIFPartenerDetail;

        [AccessedThroughProperty("sprSchIFPartenerDetail_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprSchIFPartenerDetail_Sheet1;

        [AccessedThroughProperty("txtNumberOfFirms")]
        private TextBox _txtNumberOfFirms;

        [AccessedThroughProperty("Label165")]
        private Label _Label165;

        internal virtual TextBox txtRaceHorseIncome
        {
            get
            {
                return _txtRaceHorseIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox txtRaceHorseIncome = _txtRaceHorseIncome;
                if (txtRaceHorseIncome != null)
                {
                    txtRaceHorseIncome.TextChanged -= value2;
                }
                _txtRaceHorseIncome = value;
                txtRaceHorseIncome = _txtRaceHorseIncome;
                if (txtRaceHorseIncome != null)
                {
                    txtRaceHorseIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtCGIncome
        {
            get
            {
                return _txtCGIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtBTI4d_TextChanged;
                TextBox txtCGIncome = _txtCGIncome;
                if (txtCGIncome != null)
                {
                    txtCGIncome.TextChanged -= value2;
                }
                _txtCGIncome = value;
                txtCGIncome = _txtCGIncome;
                if (txtCGIncome != null)
                {
                    txtCGIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtIncSplRate
        {
            get
            {
                return _txtIncSplRate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox txtIncSplRate = _txtIncSplRate;
                if (txtIncSplRate != null)
                {
                    txtIncSplRate.TextChanged -= value2;
                }
                _txtIncSplRate = value;
                txtIncSplRate = _txtIncSplRate;
                if (txtIncSplRate != null)
                {
                    txtIncSplRate.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label37
        {
            get
            {
                return _Label37;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label37 = value;
            }
        }

        internal virtual TextBox txtOtherIncome
        {
            get
            {
                return _txtOtherIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtOtherIncome_TextChanged;
                TextBox txtOtherIncome = _txtOtherIncome;
                if (txtOtherIncome != null)
                {
                    txtOtherIncome.TextChanged -= value2;
                }
                _txtOtherIncome = value;
                txtOtherIncome = _txtOtherIncome;
                if (txtOtherIncome != null)
                {
                    txtOtherIncome.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label38
        {
            get
            {
                return _Label38;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label38 = value;
            }
        }

        internal virtual Label Label39
        {
            get
            {
                return _Label39;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label39 = value;
            }
        }

        internal virtual Label Label40
        {
            get
            {
                return _Label40;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label40 = value;
            }
        }

        internal virtual Label Label41
        {
            get
            {
                return _Label41;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label41 = value;
            }
        }

        internal virtual Label Label42
        {
            get
            {
                return _Label42;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label42 = value;
            }
        }

        internal virtual Label Label43
        {
            get
            {
                return _Label43;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label43 = value;
            }
        }

        internal virtual Label Label51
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

        internal virtual Label Label56
        {
            get
            {
                return _Label56;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label56 = value;
            }
        }

        internal virtual Label Label52
        {
            get
            {
                return _Label52;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label52 = value;
            }
        }

        internal virtual Label Label55
        {
            get
            {
                return _Label55;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label55 = value;
            }
        }

        internal virtual Label Label53
        {
            get
            {
                return _Label53;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label53 = value;
            }
        }

        internal virtual Label Label54
        {
            get
            {
                return _Label54;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label54 = value;
            }
        }

        internal virtual TabPage TabPage3
        {
            get
            {
                return _TabPage3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage3 = value;
            }
        }

        internal virtual Label Label21
        {
            get
            {
                return _Label21;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label21 = value;
            }
        }

        internal virtual TabPage TabPage4
        {
            get
            {
                return _TabPage4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage4 = value;
            }
        }

        internal virtual TextBox txtSalaryIncome
        {
            get
            {
                return _txtSalaryIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtSalaryIncome_TextChanged;
                TextBox txtSalaryIncome = _txtSalaryIncome;
                if (txtSalaryIncome != null)
                {
                    txtSalaryIncome.TextChanged -= value2;
                }
                _txtSalaryIncome = value;
                txtSalaryIncome = _txtSalaryIncome;
                if (txtSalaryIncome != null)
                {
                    txtSalaryIncome.TextChanged += value2;
                }
            }
        }

        internal virtual Label Label136
        {
            get
            {
                return _Label136;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label136 = value;
            }
        }

        internal virtual Label Label64
        {
            get
            {
                return _Label64;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label64 = value;
            }
        }

        internal virtual TextBox txtTRPAmount
        {
            get
            {
                return _txtTRPAmount;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPAmount = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSalary
        {
            get
            {
                return _sprSalary;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSalary_Advance;
                FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSalary_ButtonClicked;
                FarPoint.Win.Spread.ChangeEventHandler value4 = sprSalary_Change;
                MouseEventHandler value5 = sprSalary_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSalary;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.ButtonClicked -= value3;
                    fpSpread.Change -= value4;
                    fpSpread.MouseDown -= value5;
                }
                _sprSalary = value;
                fpSpread = _sprSalary;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.ButtonClicked += value3;
                    fpSpread.Change += value4;
                    fpSpread.MouseDown += value5;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSalary_Sheet1
        {
            get
            {
                return _sprSalary_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSalary_Sheet1 = value;
            }
        }

        internal virtual Label Label63
        {
            get
            {
                return _Label63;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label63 = value;
            }
        }

        internal virtual Label Label135
        {
            get
            {
                return _Label135;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label135 = value;
            }
        }

        internal virtual MaskedTextBox mskFormDate
        {
            get
            {
                return _mskFormDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskFormDate = value;
            }
        }

        internal virtual TextBox txtTRPName
        {
            get
            {
                return _txtTRPName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPName = value;
            }
        }

        internal virtual Label Label62
        {
            get
            {
                return _Label62;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label62 = value;
            }
        }

        internal virtual TextBox txtTRPIDNo
        {
            get
            {
                return _txtTRPIDNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTRPIDNo = value;
            }
        }

        internal virtual Label Label134
        {
            get
            {
                return _Label134;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label134 = value;
            }
        }

        internal virtual Label Label133
        {
            get
            {
                return _Label133;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label133 = value;
            }
        }

        internal virtual TextBox txtVerificationPAN
        {
            get
            {
                return _txtVerificationPAN;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtVerificationPAN = value;
            }
        }

        internal virtual TextBox txtFatherName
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

        internal virtual TextBox txtFullName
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

        internal virtual Label Label131
        {
            get
            {
                return _Label131;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label131 = value;
            }
        }

        internal virtual Label Label122
        {
            get
            {
                return _Label122;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label122 = value;
            }
        }

        internal virtual Label Label123
        {
            get
            {
                return _Label123;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label123 = value;
            }
        }

        internal virtual Label Label129
        {
            get
            {
                return _Label129;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label129 = value;
            }
        }

        internal virtual TabPage TabPage5
        {
            get
            {
                return _TabPage5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage5 = value;
            }
        }

        internal virtual TextBox txTownedPropertyValue
        {
            get
            {
                return _txTownedPropertyValue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txTownedPropertyValue = value;
            }
        }

        internal virtual Label Label65
        {
            get
            {
                return _Label65;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label65 = value;
            }
        }

        internal virtual Button cmdDetailsOfCoOwner
        {
            get
            {
                return _cmdDetailsOfCoOwner;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = cmdDetailsOfCoOwner_Click;
                Button cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (cmdDetailsOfCoOwner != null)
                {
                    cmdDetailsOfCoOwner.Click -= value2;
                }
                _cmdDetailsOfCoOwner = value;
                cmdDetailsOfCoOwner = _cmdDetailsOfCoOwner;
                if (cmdDetailsOfCoOwner != null)
                {
                    cmdDetailsOfCoOwner.Click += value2;
                }
            }
        }

        internal virtual TextBox txtHPPassInc
        {
            get
            {
                return _txtHPPassInc;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtHPPassInc = value;
            }
        }

        internal virtual TextBox txtHousePropIncome
        {
            get
            {
                return _txtHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHousePropIncome_TextChanged;
                TextBox txtHousePropIncome = _txtHousePropIncome;
                if (txtHousePropIncome != null)
                {
                    txtHousePropIncome.TextChanged -= value2;
                }
                _txtHousePropIncome = value;
                txtHousePropIncome = _txtHousePropIncome;
                if (txtHousePropIncome != null)
                {
                    txtHousePropIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtTotalInterestPayable
        {
            get
            {
                return _txtTotalInterestPayable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalInterestPayable = value;
            }
        }

        internal virtual TextBox txtTotalAnnualLetableValue
        {
            get
            {
                return _txtTotalAnnualLetableValue;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAnnualLetableValue = value;
            }
        }

        internal virtual TextBox txtTotal30Perct
        {
            get
            {
                return _txtTotal30Perct;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotal30Perct = value;
            }
        }

        internal virtual TextBox txtRentUnrealised
        {
            get
            {
                return _txtRentUnrealised;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtRentUnrealised = value;
            }
        }

        internal virtual TextBox txtTotalBalance
        {
            get
            {
                return _txtTotalBalance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBalance = value;
            }
        }

        internal virtual TextBox txtTaxesPaidToLA
        {
            get
            {
                return _txtTaxesPaidToLA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTaxesPaidToLA = value;
            }
        }

        internal virtual TextBox txtTotalHousePropIncome
        {
            get
            {
                return _txtTotalHousePropIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalHousePropIncome_TextChanged;
                TextBox txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (txtTotalHousePropIncome != null)
                {
                    txtTotalHousePropIncome.TextChanged -= value2;
                }
                _txtTotalHousePropIncome = value;
                txtTotalHousePropIncome = _txtTotalHousePropIncome;
                if (txtTotalHousePropIncome != null)
                {
                    txtTotalHousePropIncome.TextChanged += value2;
                }
            }
        }

        internal virtual TextBox txtTotalBPlusC
        {
            get
            {
                return _txtTotalBPlusC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalBPlusC = value;
            }
        }

        internal virtual TextBox txtTotalHPIncome
        {
            get
            {
                return _txtTotalHPIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalHPIncome = value;
            }
        }

        internal virtual TabPage TabPage20
        {
            get
            {
                return _TabPage20;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage20 = value;
            }
        }

        internal virtual TextBox txtCapitalBalance
        {
            get
            {
                return _txtCapitalBalance;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCapitalBalance = value;
            }
        }

        internal virtual TextBox txtTotalAmtOfShare
        {
            get
            {
                return _txtTotalAmtOfShare;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalAmtOfShare = value;
            }
        }

        internal virtual Label Label164
        {
            get
            {
                return _Label164;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label164 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchIFPartenerDetail
        {
            get
            {
                return _sprSchIFPartenerDetail;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value2 = sprSchIFPartenerDetail_Change;
                FarPoint.Win.Spread.AdvanceEventHandler value3 = sprSchIFPartenerDetail_Advance;
                MouseEventHandler value4 = sprSchIFPartenerDetail_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprSchIFPartenerDetail;
                if (fpSpread != null)
                {
                    fpSpread.Change -= value2;
                    fpSpread.Advance -= value3;
                    fpSpread.MouseDown -= value4;
                }
                _sprSchIFPartenerDetail = value;
                fpSpread = _sprSchIFPartenerDetail;
                if (fpSpread != null)
                {
                    fpSpread.Change += value2;
                    fpSpread.Advance += value3;
                    fpSpread.MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchIFPartenerDetail_Sheet1
        {
            get
            {
                return _sprSchIFPartenerDetail_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchIFPartenerDetail_Sheet1 = value;
            }
        }

        internal virtual TextBox txtNumberOfFirms
        {
            get
            {
                return _txtNumberOfFirms;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNumberOfFirms = value;
            }
        }

        internal virtual Label Label165
        {
            get
            {
                return _Label165;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label165 = value;
            }
        }
    }
}
