using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR5_25 : Form
    {
        internal virtual Label Label454
        {
            get
            {
                return _Label454;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label454 = value;
            }
        }

        internal virtual TextBox txtTotSchedule80_IB
        {
            get
            {
                return _txtTotSchedule80_IB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotSchedule80_IB = value;
            }
        }

        internal virtual Label Label455
        {
            get
            {
                return _Label455;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label455 = value;
            }
        }

        internal virtual Label Label456
        {
            get
            {
                return _Label456;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label456 = value;
            }
        }

        internal virtual TextBox txtINFRAFAC
        {
            get
            {
                return _txtINFRAFAC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtINFRAFAC_POWER_PLNT_TextChanged;
                TextBox textBox = _txtINFRAFAC;
                if (textBox != null)
                    textBox.TextChanged -= value2;
                _txtINFRAFAC = value;
                textBox = _txtINFRAFAC;
                if (textBox != null)
                    textBox.TextChanged += value2;
            }
        }

        internal virtual TextBox txtPOWER
        {
            get
            {
                return _txtPOWER;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtINFRAFAC_POWER_PLNT_TextChanged;
                TextBox textBox = _txtPOWER;
                if (textBox != null)
                    textBox.TextChanged -= value2;
                _txtPOWER = value;
                textBox = _txtPOWER;
                if (textBox != null)
                    textBox.TextChanged += value2;
            }
        }

        internal virtual Label Label448
        {
            get
            {
                return _Label448;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label448 = value;
            }
        }

        internal virtual TextBox txtTotSchedule80_IA
        {
            get
            {
                return _txtTotSchedule80_IA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotSchedule80_IA = value;
            }
        }

        internal virtual Label Label433
        {
            get
            {
                return _Label433;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label433 = value;
            }
        }

        internal virtual Label Label268
        {
            get
            {
                return _Label268;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label268 = value;
            }
        }

        internal virtual TextBox txt80PEligiAmt
        {
            get
            {
                return _txt80PEligiAmt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80PEligiAmt = value;
            }
        }

        internal virtual TextBox txt80PTotal
        {
            get
            {
                return _txt80PTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txt80PTotal = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80P
        {
            get
            {
                return _spr80P;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80P_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = spr80P_Change;
                MouseEventHandler value4 = spr80P_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _spr80P;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    ((Control)fpSpread).MouseDown -= value4;
                }

                _spr80P = value;
                fpSpread = _spr80P;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    ((Control)fpSpread).MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80P_Sheet1
        {
            get
            {
                return _spr80P_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _spr80P_Sheet1 = value;
            }
        }

        internal virtual Label Label266
        {
            get
            {
                return _Label266;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label266 = value;
            }
        }

        internal virtual TextBox txtTotalDeductionAllowable
        {
            get
            {
                return _txtTotalDeductionAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeductionAllowable = value;
            }
        }

        internal virtual TextBox txtTotalDeduction
        {
            get
            {
                return _txtTotalDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalDeduction = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
        {
            get
            {
                return _sprDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprDeduction_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprDeduction_Change;
                MouseEventHandler value4 = sprDeduction_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprDeduction;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    ((Control)fpSpread).MouseDown -= value4;
                }

                _sprDeduction = value;
                fpSpread = _sprDeduction;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    ((Control)fpSpread).MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
        {
            get
            {
                return _sprDeduction_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprDeduction_Sheet1 = value;
            }
        }

        internal virtual Label Label211
        {
            get
            {
                return _Label211;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label211 = value;
            }
        }

        internal virtual Label Label264
        {
            get
            {
                return _Label264;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label264 = value;
            }
        }

        internal virtual Label Label263
        {
            get
            {
                return _Label263;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label263 = value;
            }
        }

        internal virtual Label Label202
        {
            get
            {
                return _Label202;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label202 = value;
            }
        }

        internal virtual Label Label176
        {
            get
            {
                return _Label176;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label176 = value;
            }
        }

        internal virtual TextBox txtDividend22e
        {
            get
            {
                return _txtDividend22e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDividendOthThan22e_TextChanged;
                TextBox textBox = _txtDividend22e;
                if (textBox != null)
                    textBox.TextChanged -= value2;
                _txtDividend22e = value;
                textBox = _txtDividend22e;
                if (textBox != null)
                    textBox.TextChanged += value2;
            }
        }

        internal virtual Label Label160
        {
            get
            {
                return _Label160;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label160 = value;
            }
        }

        internal virtual TextBox txtDividendOthThan22e
        {
            get
            {
                return _txtDividendOthThan22e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtDividendOthThan22e_TextChanged;
                TextBox textBox = _txtDividendOthThan22e;
                if (textBox != null)
                    textBox.TextChanged -= value2;
                _txtDividendOthThan22e = value;
                textBox = _txtDividendOthThan22e;
                if (textBox != null)
                    textBox.TextChanged += value2;
            }
        }

        internal virtual Label Label161
        {
            get
            {
                return _Label161;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label161 = value;
            }
        }

        internal virtual TextBox txtForm10IEAckNo
        {
            get
            {
                return _txtForm10IEAckNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtForm10IEAckNo = value;
            }
        }

        internal virtual MaskedTextBox mskForm10IEDate
        {
            get
            {
                return _mskForm10IEDate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mskForm10IEDate = value;
            }
        }

        internal virtual TextBox TextBox1
        {
            get
            {
                return _TextBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TextBox1 = value;
            }
        }

        internal virtual Label Label358
        {
            get
            {
                return _Label358;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label358 = value;
            }
        }

        internal virtual Label Label378
        {
            get
            {
                return _Label378;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label378 = value;
            }
        }

        internal virtual GroupBox GroupBox1
        {
            get
            {
                return _GroupBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        internal virtual RadioButton rdoNotOpt
        {
            get
            {
                return _rdoNotOpt;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _rdoNotOpt = value;
            }
        }

        internal virtual RadioButton rdoOptNow
        {
            get
            {
                return _rdoOptNow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _rdoOptNow = value;
            }
        }

        internal virtual Label Label30
        {
            get
            {
                return _Label30;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label30 = value;
            }
        }

        internal virtual ComboBox cboNewTaxRegimeAY2122
        {
            get
            {
                return _cboNewTaxRegimeAY2122;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = cboNewTaxRegimeAY2122_SelectedIndexChanged;
                ComboBox comboBox = _cboNewTaxRegimeAY2122;
                if (comboBox != null)
                    comboBox.SelectedIndexChanged -= value2;
                _cboNewTaxRegimeAY2122 = value;
                comboBox = _cboNewTaxRegimeAY2122;
                if (comboBox != null)
                    comboBox.SelectedIndexChanged += value2;
            }
        }

        internal virtual Label Label238
        {
            get
            {
                return _Label238;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label238 = value;
            }
        }

        internal virtual Label Label240
        {
            get
            {
                return _Label240;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label240 = value;
            }
        }

        internal virtual ComboBox cboSEP
        {
            get
            {
                return _cboSEP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSEP = value;
            }
        }

        internal virtual ComboBox txtAggrPaymentTrans
        {
            get
            {
                return _txtAggrPaymentTrans;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAggrPaymentTrans = value;
            }
        }

        internal virtual Label Label447
        {
            get
            {
                return _Label447;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label447 = value;
            }
        }

        internal virtual TextBox txtNumberOfUsers
        {
            get
            {
                return _txtNumberOfUsers;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtNumberOfUsers = value;
            }
        }

        internal virtual Label Label449
        {
            get
            {
                return _Label449;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label449 = value;
            }
        }

        internal virtual TextBox txtIntExp57
        {
            get
            {
                return _txtIntExp57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtIntExp57 = value;
            }
        }

        internal virtual TextBox txtUsrIntExp57
        {
            get
            {
                return _txtUsrIntExp57;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtUsrIntExp57 = value;
            }
        }

        internal virtual Label Label450
        {
            get
            {
                return _Label450;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label450 = value;
            }
        }

        internal virtual Label Label451
        {
            get
            {
                return _Label451;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label451 = value;
            }
        }

        internal virtual TextBox txtAdjustedUnderSec115JCb
        {
            get
            {
                return _txtAdjustedUnderSec115JCb;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAdjustedUnderSec115JCb = value;
            }
        }

        internal virtual TextBox txtAdjustedUnderSec115JCa
        {
            get
            {
                return _txtAdjustedUnderSec115JCa;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtAdjustedUnderSec115JC_TextChanged;
                TextBox textBox = _txtAdjustedUnderSec115JCa;
                if (textBox != null)
                    textBox.TextChanged -= value2;
                _txtAdjustedUnderSec115JCa = value;
                textBox = _txtAdjustedUnderSec115JCa;
                if (textBox != null)
                    textBox.TextChanged += value2;
            }
        }

        internal virtual Label Label458
        {
            get
            {
                return _Label458;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label458 = value;
            }
        }

        internal virtual Label Label452
        {
            get
            {
                return _Label452;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label452 = value;
            }
        }

        internal virtual TabPage TabPage31
        {
            get
            {
                return _TabPage31;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage31 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprVDA
        {
            get
            {
                return _sprVDA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler value2 = sprVDA_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value3 = sprVDA_Change;
                MouseEventHandler value4 = sprVDA_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprVDA;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= value2;
                    fpSpread.Change -= value3;
                    ((Control)fpSpread).MouseDown -= value4;
                }

                _sprVDA = value;
                fpSpread = _sprVDA;
                if (fpSpread != null)
                {
                    fpSpread.Advance += value2;
                    fpSpread.Change += value3;
                    ((Control)fpSpread).MouseDown += value4;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
        {
            get
            {
                return _sprVDA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprVDA_Sheet1 = value;
            }
        }

        internal virtual Label Label216
        {
            get
            {
                return _Label216;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label216 = value;
            }
        }

        internal virtual Label Label269
        {
            get
            {
                return _Label269;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label269 = value;
            }
        }

        internal virtual TextBox txtTotalVDACG
        {
            get
            {
                return _txtTotalVDACG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtCGC2_TextChanged;
                EventHandler value3 = txtVDACG_TextChanged;
                TextBox textBox = _txtTotalVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }

                _txtTotalVDACG = value;
                textBox = _txtTotalVDACG;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }

        internal virtual Label Label446
        {
            get
            {
                return _Label446;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label446 = value;
            }
        }

        internal virtual TextBox txtTotalVDABP
        {
            get
            {
                return _txtTotalVDABP;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalVDABP = value;
            }
        }

        internal virtual TextBox txtCGC2
        {
            get
            {
                return _txtCGC2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = txtTotalCG_TextChanged;
                EventHandler value3 = txtCGC2_TextChanged;
                TextBox textBox = _txtCGC2;
                if (textBox != null)
                {
                    textBox.TextChanged -= value2;
                    textBox.TextChanged -= value3;
                }

                _txtCGC2 = value;
                textBox = _txtCGC2;
                if (textBox != null)
                {
                    textBox.TextChanged += value2;
                    textBox.TextChanged += value3;
                }
            }
        }
    }
}
