using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Web;
using System.Windows.Forms;
using System.Net.Mail;
using ElvaTec;
using BriteRex;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {
        internal FarPoint.Win.Spread.SheetView sprSchKPartB_Sheet1;
        private FarPoint.Win.Spread.FpSpread _sprSchKPartC;

        internal FarPoint.Win.Spread.FpSpread sprSchKPartC
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprSchKPartC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = sprSchKPartC_Advance;
                ChangeEventHandler obj2 = sprSchKPartC_Change;
                MouseEventHandler obj3 = sprSchKPartC_MouseDown;
                EventHandler obj4 = sprSchKPartC_Enter;
                EventHandler obj5 = sprSchKPartC_Leave;
                FpSpread fpSpread = _sprSchKPartC;
                if (fpSpread != null)
                {
                    FpSpread fpSpread2 = fpSpread;
                    fpSpread2.Advance -= obj;
                    fpSpread2.Change -= obj2;
                    fpSpread2.MouseDown -= obj3;
                    fpSpread2.Enter -= obj4;
                    fpSpread2.Leave -= obj5;
                }

                _sprSchKPartC = value;
                fpSpread = _sprSchKPartC;
                if (fpSpread != null)
                {
                    FpSpread fpSpread3 = fpSpread;
                    fpSpread3.Advance += obj;
                    fpSpread3.Change += obj2;
                    fpSpread3.MouseDown += obj3;
                    fpSpread3.Enter += obj4;
                    fpSpread3.Leave += obj5;
                }
            }
        }

        internal FarPoint.Win.Spread.SheetView sprSchKPartC_Sheet1;
        internal Label Label514;
        internal TextBox txtSchKPartC2;
        internal TextBox txtSchKPartC1;
        internal TextBox txtSchKPartC;
        internal TextBox txtSchKPartD2;
        internal TextBox txtSchKPartD1;
        private FarPoint.Win.Spread.FpSpread _sprSchKPartD;

        internal FarPoint.Win.Spread.FpSpread sprSchKPartD
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprSchKPartD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = sprSchKPartD_Advance;
                ChangeEventHandler obj2 = sprSchKPartD_Change;
                MouseEventHandler obj3 = sprSchKPartD_MouseDown;
                FpSpread fpSpread = _sprSchKPartD;
                if (fpSpread != null)
                {
                    FpSpread fpSpread2 = fpSpread;
                    fpSpread2.Advance -= obj;
                    fpSpread2.Change -= obj2;
                    fpSpread2.MouseDown -= obj3;
                }

                _sprSchKPartD = value;
                fpSpread = _sprSchKPartD;
                if (fpSpread != null)
                {
                    FpSpread fpSpread3 = fpSpread;
                    fpSpread3.Advance += obj;
                    fpSpread3.Change += obj2;
                    fpSpread3.MouseDown += obj3;
                }
            }
        }

        internal FarPoint.Win.Spread.SheetView sprSchKPartD_Sheet1;
        internal Label Label515;
        internal TextBox txtSchKPartE2;
        internal TextBox txtSchKPartE1;
        internal TextBox txtSchKPartE;
        private FarPoint.Win.Spread.FpSpread _sprSchKPartE;

        internal FarPoint.Win.Spread.FpSpread sprSchKPartE
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _sprSchKPartE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler obj = sprSchKPartE_Advance;
                ChangeEventHandler obj2 = sprSchKPartE_Change;
                MouseEventHandler obj3 = sprSchKPartE_MouseDown;
                FpSpread fpSpread = _sprSchKPartE;
                if (fpSpread != null)
                {
                    FpSpread fpSpread2 = fpSpread;
                    fpSpread2.Advance -= obj;
                    fpSpread2.Change -= obj2;
                    fpSpread2.MouseDown -= obj3;
                }

                _sprSchKPartE = value;
                fpSpread = _sprSchKPartE;
                if (fpSpread != null)
                {
                    FpSpread fpSpread3 = fpSpread;
                    fpSpread3.Advance += obj;
                    fpSpread3.Change += obj2;
                    fpSpread3.MouseDown += obj3;
                }
            }
        }

        internal FarPoint.Win.Spread.SheetView sprSchKPartE_Sheet1;
        internal Label Label516;
        internal FarPoint.Win.Spread.SheetView sprAmtAccumulatedDetail_Sheet1;
        internal Label Label47;
        internal MaskedTextBox mskDate;
        internal Label Label51;
        internal Label Label67;
        internal TextBox txtVerfPlace;
        internal Label txtPlace;
        internal TextBox txtVerfPAN;
        internal Label Label70;
        internal TextBox txtFatherName;
        internal Label Label71;
        internal TextBox txtFullName;
        internal Label Label72;
        private TextBox _txtCurrentYearLoss;

        internal TextBox txtCurrentYearLoss
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtCurrentYearLoss;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtIncChargbleTotal_TextChanged;
                TextBox textBox = _txtCurrentYearLoss;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtCurrentYearLoss = value;
                textBox = _txtCurrentYearLoss;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtIncChrgbleUS13A;

        internal TextBox txtIncChrgbleUS13A
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtIncChrgbleUS13A;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtt2TotIncNotPart7And11Abv_TextChanged;
                TextBox textBox = _txtIncChrgbleUS13A;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtIncChrgbleUS13A = value;
                textBox = _txtIncChrgbleUS13A;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtIncChagbleUS113;

        internal TextBox txtIncChagbleUS113
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtIncChagbleUS113;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossIncome_TextChanged;
                EventHandler value3 = txtt2TotIncNotPart7And11Abv_TextChanged;
                TextBox textBox = _txtIncChagbleUS113;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }

                _txtIncChagbleUS113 = value;
                textBox = _txtIncChagbleUS113;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }

        private TextBox _txtExmptIncomeUS1023C;

        internal TextBox txtExmptIncomeUS1023C
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtExmptIncomeUS1023C;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossIncome_TextChanged;
                TextBox textBox = _txtExmptIncomeUS1023C;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtExmptIncomeUS1023C = value;
                textBox = _txtExmptIncomeUS1023C;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtExmpIncomeUS1021;

        internal TextBox txtExmpIncomeUS1021
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtExmpIncomeUS1021;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossIncome_TextChanged;
                TextBox textBox = _txtExmpIncomeUS1021;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtExmpIncomeUS1021 = value;
                textBox = _txtExmpIncomeUS1021;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtIncCharge115BBI;

        internal TextBox txtIncCharge115BBI
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtIncCharge115BBI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossTotalIncome_TextChanged;
                TextBox textBox = _txtIncCharge115BBI;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtIncCharge115BBI = value;
                textBox = _txtIncCharge115BBI;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtAnonymousDonations;

        internal TextBox txtAnonymousDonations
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtAnonymousDonations;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossTotalIncome_TextChanged;
                TextBox textBox = _txtAnonymousDonations;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtAnonymousDonations = value;
                textBox = _txtAnonymousDonations;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtNetAgriculturalIncome;

        internal TextBox txtNetAgriculturalIncome
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtNetAgriculturalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtt2GrossTotalIncome_TextChanged;
                TextBox textBox = _txtNetAgriculturalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtNetAgriculturalIncome = value;
                textBox = _txtNetAgriculturalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtSpecialRateIncome;

        internal TextBox txtSpecialRateIncome
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtSpecialRateIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossTotalIncome_TextChanged;
                TextBox textBox = _txtSpecialRateIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtSpecialRateIncome = value;
                textBox = _txtSpecialRateIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal Label Label387;
        internal Label Label388;
        internal Label Label390;
        internal Label Label391;
        private TextBox _txtTotalCapGain;

        internal TextBox txtTotalCapGain
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtTotalCapGain;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtPartB1CGe_TextChanged;
                TextBox textBox = _txtTotalCapGain;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtTotalCapGain = value;
                textBox = _txtTotalCapGain;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtLongTerm;

        internal TextBox txtLongTerm
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtLongTerm;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtLongTerm_TextChanged;
                TextBox textBox = _txtLongTerm;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtLongTerm = value;
                textBox = _txtLongTerm;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtShortTerm;

        internal TextBox txtShortTerm
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtShortTerm;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtShortTerm_TextChanged;
                TextBox textBox = _txtShortTerm;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtShortTerm = value;
                textBox = _txtShortTerm;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        private TextBox _txtProfitGains;

        internal TextBox txtProfitGains
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtProfitGains;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtHPIncome_TextChanged;
                TextBox textBox = _txtProfitGains;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtProfitGains = value;
                textBox = _txtProfitGains;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal Label Label379;
        internal Label Label383;
        private TextBox _txtGrossTotalIncome;

        internal TextBox txtGrossTotalIncome
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtGrossTotalIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtGrossTotalIncome_TextChanged;
                TextBox textBox = _txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtGrossTotalIncome = value;
                textBox = _txtGrossTotalIncome;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal Label Label384;
        private TextBox _txtIncChargbleTotal;

        internal TextBox txtIncChargbleTotal
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            get
            {
                return _txtIncChargbleTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtIncChargbleTotal_TextChanged;
                TextBox textBox = _txtIncChargbleTotal;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                }

                _txtIncChargbleTotal = value;
                textBox = _txtIncChargbleTotal;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                }
            }
        }

        internal Label Label372;
    }
}
