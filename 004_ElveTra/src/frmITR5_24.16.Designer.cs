using System;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.SqlClient;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Diagnostics.CodeAnalysis;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        [AccessedThroughProperty("txtFRIUTS_VEGTBLE")]
        private System.Windows.Forms.TextBox _txtFRIUTS_VEGTBLE;

        internal virtual System.Windows.Forms.TextBox txtFRIUTS_VEGTBLE
        {
            get
            {
                return _txtFRIUTS_VEGTBLE;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtINDSRTL_JK_TextChanged;
                if (_txtFRIUTS_VEGTBLE != null)
                {
                    _txtFRIUTS_VEGTBLE.TextChanged -= val;
                }

                _txtFRIUTS_VEGTBLE = value;
                if (_txtFRIUTS_VEGTBLE != null)
                {
                    _txtFRIUTS_VEGTBLE.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("Label461")]
        private System.Windows.Forms.Label _Label461;

        internal virtual System.Windows.Forms.Label Label461
        {
            get
            {
                return _Label461;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label461 = value;
            }
        }

        [AccessedThroughProperty("txtSTOR_TRANS")]
        private System.Windows.Forms.TextBox _txtSTOR_TRANS;

        internal virtual System.Windows.Forms.TextBox txtSTOR_TRANS
        {
            get
            {
                return _txtSTOR_TRANS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtINDSRTL_JK_TextChanged;
                if (_txtSTOR_TRANS != null)
                {
                    _txtSTOR_TRANS.TextChanged -= val;
                }

                _txtSTOR_TRANS = value;
                if (_txtSTOR_TRANS != null)
                {
                    _txtSTOR_TRANS.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("Label457")]
        private System.Windows.Forms.Label _Label457;

        internal virtual System.Windows.Forms.Label Label457
        {
            get
            {
                return _Label457;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label457 = value;
            }
        }

        [AccessedThroughProperty("txtINDSRTL_JK")]
        private System.Windows.Forms.TextBox _txtINDSRTL_JK;

        internal virtual System.Windows.Forms.TextBox txtINDSRTL_JK
        {
            get
            {
                return _txtINDSRTL_JK;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtINDSRTL_JK_TextChanged;
                if (_txtINDSRTL_JK != null)
                {
                    _txtINDSRTL_JK.TextChanged -= val;
                }

                _txtINDSRTL_JK = value;
                if (_txtINDSRTL_JK != null)
                {
                    _txtINDSRTL_JK.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("txtCOMM_PROD")]
        private System.Windows.Forms.TextBox _txtCOMM_PROD;

        internal virtual System.Windows.Forms.TextBox txtCOMM_PROD
        {
            get
            {
                return _txtCOMM_PROD;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtINDSRTL_JK_TextChanged;
                if (_txtCOMM_PROD != null)
                {
                    _txtCOMM_PROD.TextChanged -= val;
                }

                _txtCOMM_PROD = value;
                if (_txtCOMM_PROD != null)
                {
                    _txtCOMM_PROD.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("Label453")]
        private System.Windows.Forms.Label _Label453;

        internal virtual System.Windows.Forms.Label Label453
        {
            get
            {
                return _Label453;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label453 = value;
            }
        }

        [AccessedThroughProperty("txtHOUSING_PROJECT")]
        private System.Windows.Forms.TextBox _txtHOUSING_PROJECT;

        internal virtual System.Windows.Forms.TextBox txtHOUSING_PROJECT
        {
            get
            {
                return _txtHOUSING_PROJECT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtINDSRTL_JK_TextChanged;
                if (_txtHOUSING_PROJECT != null)
                {
                    _txtHOUSING_PROJECT.TextChanged -= val;
                }

                _txtHOUSING_PROJECT = value;
                if (_txtHOUSING_PROJECT != null)
                {
                    _txtHOUSING_PROJECT.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("Label454")]
        private System.Windows.Forms.Label _Label454;

        internal virtual System.Windows.Forms.Label Label454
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

        [AccessedThroughProperty("txtTotSchedule80_IB")]
        private System.Windows.Forms.TextBox _txtTotSchedule80_IB;

        internal virtual System.Windows.Forms.TextBox txtTotSchedule80_IB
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

        [AccessedThroughProperty("Label455")]
        private System.Windows.Forms.Label _Label455;

        internal virtual System.Windows.Forms.Label Label455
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

        [AccessedThroughProperty("Label456")]
        private System.Windows.Forms.Label _Label456;

        internal virtual System.Windows.Forms.Label Label456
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

        [AccessedThroughProperty("txtINFRAFAC")]
        private System.Windows.Forms.TextBox _txtINFRAFAC;

        internal virtual System.Windows.Forms.TextBox txtINFRAFAC
        {
            get
            {
                return _txtINFRAFAC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtINFRAFAC_POWER_PLNT_TextChanged;
                if (_txtINFRAFAC != null)
                {
                    _txtINFRAFAC.TextChanged -= val;
                }

                _txtINFRAFAC = value;
                if (_txtINFRAFAC != null)
                {
                    _txtINFRAFAC.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("txtPOWER")]
        private System.Windows.Forms.TextBox _txtPOWER;

        internal virtual System.Windows.Forms.TextBox txtPOWER
        {
            get
            {
                return _txtPOWER;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtINFRAFAC_POWER_PLNT_TextChanged;
                if (_txtPOWER != null)
                {
                    _txtPOWER.TextChanged -= val;
                }

                _txtPOWER = value;
                if (_txtPOWER != null)
                {
                    _txtPOWER.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("Label448")]
        private System.Windows.Forms.Label _Label448;

        internal virtual System.Windows.Forms.Label Label448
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

        [AccessedThroughProperty("txtTotSchedule80_IA")]
        private System.Windows.Forms.TextBox _txtTotSchedule80_IA;

        internal virtual System.Windows.Forms.TextBox txtTotSchedule80_IA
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

        [AccessedThroughProperty("Label433")]
        private System.Windows.Forms.Label _Label433;

        internal virtual System.Windows.Forms.Label Label433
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

        [AccessedThroughProperty("Label268")]
        private System.Windows.Forms.Label _Label268;

        internal virtual System.Windows.Forms.Label Label268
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

        [AccessedThroughProperty("txt80PEligiAmt")]
        private System.Windows.Forms.TextBox _txt80PEligiAmt;

        internal virtual System.Windows.Forms.TextBox txt80PEligiAmt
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

        [AccessedThroughProperty("txt80PTotal")]
        private System.Windows.Forms.TextBox _txt80PTotal;

        internal virtual System.Windows.Forms.TextBox txt80PTotal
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

        [AccessedThroughProperty("spr80P")]
        private FarPoint.Win.Spread.FpSpread _spr80P;

        [AccessedThroughProperty("spr80P_Sheet1")]
        private FarPoint.Win.Spread.SheetView _spr80P_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread spr80P
        {
            get
            {
                return _spr80P;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler val = spr80P_Advance;
                ChangeEventHandler val2 = spr80P_Change;
                System.Windows.Forms.MouseEventHandler val3 = spr80P_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _spr80P;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= val;
                    fpSpread.Change -= val2;
                    fpSpread.MouseDown -= val3;
                }

                _spr80P = value;
                fpSpread = _spr80P;
                if (fpSpread != null)
                {
                    fpSpread.Advance += val;
                    fpSpread.Change += val2;
                    fpSpread.MouseDown += val3;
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

        [AccessedThroughProperty("Label266")]
        private System.Windows.Forms.Label _Label266;

        internal virtual System.Windows.Forms.Label Label266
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

        [AccessedThroughProperty("txtTotalDeductionAllowable")]
        private System.Windows.Forms.TextBox _txtTotalDeductionAllowable;

        internal virtual System.Windows.Forms.TextBox txtTotalDeductionAllowable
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

        [AccessedThroughProperty("txtTotalDeduction")]
        private System.Windows.Forms.TextBox _txtTotalDeduction;

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction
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

        [AccessedThroughProperty("sprDeduction")]
        private FarPoint.Win.Spread.FpSpread _sprDeduction;

        [AccessedThroughProperty("sprDeduction_Sheet1")]
        private FarPoint.Win.Spread.SheetView _sprDeduction_Sheet1;

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
        {
            get
            {
                return _sprDeduction;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                AdvanceEventHandler val = sprDeduction_Advance;
                ChangeEventHandler val2 = sprDeduction_Change;
                System.Windows.Forms.MouseEventHandler val3 = sprDeduction_MouseDown;
                FarPoint.Win.Spread.FpSpread fpSpread = _sprDeduction;
                if (fpSpread != null)
                {
                    fpSpread.Advance -= val;
                    fpSpread.Change -= val2;
                    fpSpread.MouseDown -= val3;
                }

                _sprDeduction = value;
                fpSpread = _sprDeduction;
                if (fpSpread != null)
                {
                    fpSpread.Advance += val;
                    fpSpread.Change += val2;
                    fpSpread.MouseDown += val3;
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

        [AccessedThroughProperty("Label211")]
        private System.Windows.Forms.Label _Label211;

        internal virtual System.Windows.Forms.Label Label211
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

        [AccessedThroughProperty("Label264")]
        private System.Windows.Forms.Label _Label264;

        internal virtual System.Windows.Forms.Label Label264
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

        [AccessedThroughProperty("Label263")]
        private System.Windows.Forms.Label _Label263;

        internal virtual System.Windows.Forms.Label Label263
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

        [AccessedThroughProperty("Label202")]
        private System.Windows.Forms.Label _Label202;

        internal virtual System.Windows.Forms.Label Label202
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

        [AccessedThroughProperty("Label176")]
        private System.Windows.Forms.Label _Label176;

        internal virtual System.Windows.Forms.Label Label176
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

        [AccessedThroughProperty("txtDividend22e")]
        private System.Windows.Forms.TextBox _txtDividend22e;

        internal virtual System.Windows.Forms.TextBox txtDividend22e
        {
            get
            {
                return _txtDividend22e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtDividendOthThan22e_TextChanged;
                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged -= val;
                }

                _txtDividend22e = value;
                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("Label160")]
        private System.Windows.Forms.Label _Label160;

        internal virtual System.Windows.Forms.Label Label160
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

        [AccessedThroughProperty("txtDividendOthThan22e")]
        private System.Windows.Forms.TextBox _txtDividendOthThan22e;

        internal virtual System.Windows.Forms.TextBox txtDividendOthThan22e
        {
            get
            {
                return _txtDividendOthThan22e;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtDividendOthThan22e_TextChanged;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged -= val;
                }

                _txtDividendOthThan22e = value;
                if (_txtDividendOthThan22e != null)
                {
                    _txtDividendOthThan22e.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("Label161")]
        private System.Windows.Forms.Label _Label161;

        internal virtual System.Windows.Forms.Label Label161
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

        [AccessedThroughProperty("txtForm10IEAckNo")]
        private System.Windows.Forms.TextBox _txtForm10IEAckNo;

        internal virtual System.Windows.Forms.TextBox txtForm10IEAckNo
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

        [AccessedThroughProperty("mskForm10IEDate")]
        private System.Windows.Forms.MaskedTextBox _mskForm10IEDate;

        internal virtual System.Windows.Forms.MaskedTextBox mskForm10IEDate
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

        [AccessedThroughProperty("TextBox1")]
        private System.Windows.Forms.TextBox _TextBox1;

        internal virtual System.Windows.Forms.TextBox TextBox1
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

        [AccessedThroughProperty("Label358")]
        private System.Windows.Forms.Label _Label358;

        internal virtual System.Windows.Forms.Label Label358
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

        [AccessedThroughProperty("Label378")]
        private System.Windows.Forms.Label _Label378;

        internal virtual System.Windows.Forms.Label Label378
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

        [AccessedThroughProperty("GroupBox1")]
        private System.Windows.Forms.GroupBox _GroupBox1;

        [AccessedThroughProperty("rdoNotOpt")]
        private System.Windows.Forms.RadioButton _rdoNotOpt;

        [AccessedThroughProperty("rdoOptNow")]
        private System.Windows.Forms.RadioButton _rdoOptNow;

        [AccessedThroughProperty("Label30")]
        private System.Windows.Forms.Label _Label30;

        internal virtual System.Windows.Forms.GroupBox GroupBox1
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

        internal virtual System.Windows.Forms.RadioButton rdoNotOpt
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

        internal virtual System.Windows.Forms.RadioButton rdoOptNow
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

        internal virtual System.Windows.Forms.Label Label30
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

        [AccessedThroughProperty("cboNewTaxRegimeAY2122")]
        private System.Windows.Forms.ComboBox _cboNewTaxRegimeAY2122;

        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegimeAY2122
        {
            get
            {
                return _cboNewTaxRegimeAY2122;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = cboNewTaxRegimeAY2122_SelectedIndexChanged;
                if (_cboNewTaxRegimeAY2122 != null)
                {
                    _cboNewTaxRegimeAY2122.SelectedIndexChanged -= val;
                }

                _cboNewTaxRegimeAY2122 = value;
                if (_cboNewTaxRegimeAY2122 != null)
                {
                    _cboNewTaxRegimeAY2122.SelectedIndexChanged += val;
                }
            }
        }

        [AccessedThroughProperty("Label238")]
        private System.Windows.Forms.Label _Label238;

        internal virtual System.Windows.Forms.Label Label238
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

        [AccessedThroughProperty("Label240")]
        private System.Windows.Forms.Label _Label240;

        internal virtual System.Windows.Forms.Label Label240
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

        [AccessedThroughProperty("cboSEP")]
        private System.Windows.Forms.ComboBox _cboSEP;

        internal virtual System.Windows.Forms.ComboBox cboSEP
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

        [AccessedThroughProperty("txtAggrPaymentTrans")]
        private System.Windows.Forms.ComboBox _txtAggrPaymentTrans;

        internal virtual System.Windows.Forms.ComboBox txtAggrPaymentTrans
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

        [AccessedThroughProperty("Label447")]
        private System.Windows.Forms.Label _Label447;

        internal virtual System.Windows.Forms.Label Label447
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

        [AccessedThroughProperty("txtNumberOfUsers")]
        private System.Windows.Forms.TextBox _txtNumberOfUsers;

        internal virtual System.Windows.Forms.TextBox txtNumberOfUsers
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

        [AccessedThroughProperty("Label449")]
        private System.Windows.Forms.Label _Label449;

        internal virtual System.Windows.Forms.Label Label449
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

        [AccessedThroughProperty("txtIntExp57")]
        private System.Windows.Forms.TextBox _txtIntExp57;

        internal virtual System.Windows.Forms.TextBox txtIntExp57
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

        [AccessedThroughProperty("txtUsrIntExp57")]
        private System.Windows.Forms.TextBox _txtUsrIntExp57;

        internal virtual System.Windows.Forms.TextBox txtUsrIntExp57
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

        [AccessedThroughProperty("Label450")]
        private System.Windows.Forms.Label _Label450;

        internal virtual System.Windows.Forms.Label Label450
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

        [AccessedThroughProperty("Label451")]
        private System.Windows.Forms.Label _Label451;

        internal virtual System.Windows.Forms.Label Label451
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

        [AccessedThroughProperty("txtAdjustedUnderSec115JCb")]
        private System.Windows.Forms.TextBox _txtAdjustedUnderSec115JCb;

        internal virtual System.Windows.Forms.TextBox txtAdjustedUnderSec115JCb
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

        [AccessedThroughProperty("txtAdjustedUnderSec115JCa")]
        private System.Windows.Forms.TextBox _txtAdjustedUnderSec115JCa;

        internal virtual System.Windows.Forms.TextBox txtAdjustedUnderSec115JCa
        {
            get
            {
                return _txtAdjustedUnderSec115JCa;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler val = txtAdjustedUnderSec115JC_TextChanged;
                if (_txtAdjustedUnderSec115JCa != null)
                {
                    _txtAdjustedUnderSec115JCa.TextChanged -= val;
                }

                _txtAdjustedUnderSec115JCa = value;
                if (_txtAdjustedUnderSec115JCa != null)
                {
                    _txtAdjustedUnderSec115JCa.TextChanged += val;
                }
            }
        }

        [AccessedThroughProperty("Label458")]
        private System.Windows.Forms.Label _Label458;

        internal virtual System.Windows.Forms.Label Label458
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

        [AccessedThroughProperty("Label452")]
        private System.Windows.Forms.Label _Label452;

        internal virtual System.Windows.Forms.Label Label452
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

        [AccessedThroughProperty("TabPage31")]
        private System.Windows.Forms.TabPage _TabPage31;

        internal virtual System.Windows.Forms.TabPage TabPage31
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
    }
}
