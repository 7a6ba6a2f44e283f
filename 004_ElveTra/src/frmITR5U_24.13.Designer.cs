using System;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
        internal virtual TextBox txtFRIUTS_VEGTBLE
        {
            get { return _txtFRIUTS_VEGTBLE; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtINDSRTL_JK_TextChanged);
                if (_txtFRIUTS_VEGTBLE != null)
                {
                    _txtFRIUTS_VEGTBLE.TextChanged -= eventHandler;
                }

                _txtFRIUTS_VEGTBLE = value;
                if (_txtFRIUTS_VEGTBLE != null)
                {
                    _txtFRIUTS_VEGTBLE.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label461
        {
            get { return _Label461; }
            set
            {
                _Label461 = value;
            }
        }

        internal virtual TextBox txtSTOR_TRANS
        {
            get { return _txtSTOR_TRANS; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtINDSRTL_JK_TextChanged);
                if (_txtSTOR_TRANS != null)
                {
                    _txtSTOR_TRANS.TextChanged -= eventHandler;
                }

                _txtSTOR_TRANS = value;
                if (_txtSTOR_TRANS != null)
                {
                    _txtSTOR_TRANS.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label457
        {
            get { return _Label457; }
            set
            {
                _Label457 = value;
            }
        }

        internal virtual TextBox txtINDSRTL_JK
        {
            get { return _txtINDSRTL_JK; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtINDSRTL_JK_TextChanged);
                if (_txtINDSRTL_JK != null)
                {
                    _txtINDSRTL_JK.TextChanged -= eventHandler;
                }

                _txtINDSRTL_JK = value;
                if (_txtINDSRTL_JK != null)
                {
                    _txtINDSRTL_JK.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtCOMM_PROD
        {
            get { return _txtCOMM_PROD; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtINDSRTL_JK_TextChanged);
                if (_txtCOMM_PROD != null)
                {
                    _txtCOMM_PROD.TextChanged -= eventHandler;
                }

                _txtCOMM_PROD = value;
                if (_txtCOMM_PROD != null)
                {
                    _txtCOMM_PROD.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label453
        {
            get { return _Label453; }
            set
            {
                _Label453 = value;
            }
        }

        internal virtual TextBox txtHOUSING_PROJECT
        {
            get { return _txtHOUSING_PROJECT; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtINDSRTL_JK_TextChanged);
                if (_txtHOUSING_PROJECT != null)
                {
                    _txtHOUSING_PROJECT.TextChanged -= eventHandler;
                }

                _txtHOUSING_PROJECT = value;
                if (_txtHOUSING_PROJECT != null)
                {
                    _txtHOUSING_PROJECT.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label454
        {
            get { return _Label454; }
            set
            {
                _Label454 = value;
            }
        }

        internal virtual TextBox txtTotSchedule80_IB
        {
            get { return _txtTotSchedule80_IB; }
            set
            {
                _txtTotSchedule80_IB = value;
            }
        }

        internal virtual Label Label455
        {
            get { return _Label455; }
            set
            {
                _Label455 = value;
            }
        }

        internal virtual Label Label456
        {
            get { return _Label456; }
            set
            {
                _Label456 = value;
            }
        }

        internal virtual TextBox txtINFRAFAC
        {
            get { return _txtINFRAFAC; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtINFRAFAC_POWER_PLNT_TextChanged);
                if (_txtINFRAFAC != null)
                {
                    _txtINFRAFAC.TextChanged -= eventHandler;
                }

                _txtINFRAFAC = value;
                if (_txtINFRAFAC != null)
                {
                    _txtINFRAFAC.TextChanged += eventHandler;
                }
            }
        }

        internal virtual TextBox txtPOWER
        {
            get { return _txtPOWER; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtINFRAFAC_POWER_PLNT_TextChanged);
                if (_txtPOWER != null)
                {
                    _txtPOWER.TextChanged -= eventHandler;
                }

                _txtPOWER = value;
                if (_txtPOWER != null)
                {
                    _txtPOWER.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label448
        {
            get { return _Label448; }
            set
            {
                _Label448 = value;
            }
        }

        internal virtual TextBox txtTotSchedule80_IA
        {
            get { return _txtTotSchedule80_IA; }
            set
            {
                _txtTotSchedule80_IA = value;
            }
        }

        internal virtual Label Label433
        {
            get { return _Label433; }
            set
            {
                _Label433 = value;
            }
        }

        internal virtual Label Label268
        {
            get { return _Label268; }
            set
            {
                _Label268 = value;
            }
        }

        internal virtual TextBox txt80PEligiAmt
        {
            get { return _txt80PEligiAmt; }
            set
            {
                _txt80PEligiAmt = value;
            }
        }

        internal virtual TextBox txt80PTotal
        {
            get { return _txt80PTotal; }
            set
            {
                _txt80PTotal = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread spr80P
        {
            get { return _spr80P; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(spr80P_Advance);
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(spr80P_Change);
                MouseEventHandler eventHandler2 = new MouseEventHandler(spr80P_MouseDown);
                if (_spr80P != null)
                {
                    _spr80P.Advance -= eventHandler;
                    _spr80P.Change -= eventHandler1;
                    ((Control)_spr80P).MouseDown -= eventHandler2;
                }

                _spr80P = value;
                if (_spr80P != null)
                {
                    _spr80P.Advance += eventHandler;
                    _spr80P.Change += eventHandler1;
                    ((Control)_spr80P).MouseDown += eventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView spr80P_Sheet1
        {
            get { return _spr80P_Sheet1; }
            set
            {
                _spr80P_Sheet1 = value;
            }
        }

        internal virtual Label Label266
        {
            get { return _Label266; }
            set
            {
                _Label266 = value;
            }
        }

        internal virtual TextBox txtTotalDeductionAllowable
        {
            get { return _txtTotalDeductionAllowable; }
            set
            {
                _txtTotalDeductionAllowable = value;
            }
        }

        internal virtual TextBox txtTotalDeduction
        {
            get { return _txtTotalDeduction; }
            set
            {
                _txtTotalDeduction = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
        {
            get { return _sprDeduction; }
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler eventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprDeduction_Advance);
                FarPoint.Win.Spread.ChangeEventHandler eventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(sprDeduction_Change);
                MouseEventHandler eventHandler2 = new MouseEventHandler(sprDeduction_MouseDown);
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance -= eventHandler;
                    _sprDeduction.Change -= eventHandler1;
                    ((Control)_sprDeduction).MouseDown -= eventHandler2;
                }

                _sprDeduction = value;
                if (_sprDeduction != null)
                {
                    _sprDeduction.Advance += eventHandler;
                    _sprDeduction.Change += eventHandler1;
                    ((Control)_sprDeduction).MouseDown += eventHandler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
        {
            get { return _sprDeduction_Sheet1; }
            set
            {
                _sprDeduction_Sheet1 = value;
            }
        }

        internal virtual Label Label211
        {
            get { return _Label211; }
            set
            {
                _Label211 = value;
            }
        }

        internal virtual Label Label264
        {
            get { return _Label264; }
            set
            {
                _Label264 = value;
            }
        }

        internal virtual Label Label263
        {
            get { return _Label263; }
            set
            {
                _Label263 = value;
            }
        }

        internal virtual Label Label202
        {
            get { return _Label202; }
            set
            {
                _Label202 = value;
            }
        }

        internal virtual Label Label176
        {
            get { return _Label176; }
            set
            {
                _Label176 = value;
            }
        }

        internal virtual TextBox txtDividend22e
        {
            get { return _txtDividend22e; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtDividendOthThan22e_TextChanged);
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

        internal virtual Label Label160
        {
            get { return _Label160; }
            set
            {
                _Label160 = value;
            }
        }

        internal virtual TextBox txtDividendOthThan22e
        {
            get { return _txtDividendOthThan22e; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtDividendOthThan22e_TextChanged);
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

        internal virtual Label Label161
        {
            get { return _Label161; }
            set
            {
                _Label161 = value;
            }
        }

        internal virtual TextBox txtForm10IEAckNo
        {
            get { return _txtForm10IEAckNo; }
            set
            {
                _txtForm10IEAckNo = value;
            }
        }

        internal virtual MaskedTextBox mskForm10IEDate
        {
            get { return _mskForm10IEDate; }
            set
            {
                _mskForm10IEDate = value;
            }
        }

        internal virtual TextBox TextBox1
        {
            get { return _TextBox1; }
            set
            {
                _TextBox1 = value;
            }
        }

        internal virtual Label Label358
        {
            get { return _Label358; }
            set
            {
                _Label358 = value;
            }
        }

        internal virtual Label Label378
        {
            get { return _Label378; }
            set
            {
                _Label378 = value;
            }
        }

        internal virtual GroupBox GroupBox1
        {
            get { return _GroupBox1; }
            set
            {
                _GroupBox1 = value;
            }
        }

        internal virtual RadioButton rdoNotOpt
        {
            get { return _rdoNotOpt; }
            set
            {
                _rdoNotOpt = value;
            }
        }

        internal virtual RadioButton rdoOptNow
        {
            get { return _rdoOptNow; }
            set
            {
                _rdoOptNow = value;
            }
        }

        internal virtual Label Label30
        {
            get { return _Label30; }
            set
            {
                _Label30 = value;
            }
        }

        internal virtual ComboBox cboNewTaxRegimeAY2122
        {
            get { return _cboNewTaxRegimeAY2122; }
            set
            {
                EventHandler eventHandler = new EventHandler(cboNewTaxRegimeAY2122_SelectedIndexChanged);
                if (_cboNewTaxRegimeAY2122 != null)
                {
                    _cboNewTaxRegimeAY2122.SelectedIndexChanged -= eventHandler;
                }

                _cboNewTaxRegimeAY2122 = value;
                if (_cboNewTaxRegimeAY2122 != null)
                {
                    _cboNewTaxRegimeAY2122.SelectedIndexChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label238
        {
            get { return _Label238; }
            set
            {
                _Label238 = value;
            }
        }

        internal virtual Label Label240
        {
            get { return _Label240; }
            set
            {
                _Label240 = value;
            }
        }

        internal virtual ComboBox cboSEP
        {
            get { return _cboSEP; }
            set
            {
                _cboSEP = value;
            }
        }

        internal virtual ComboBox txtAggrPaymentTrans
        {
            get { return _txtAggrPaymentTrans; }
            set
            {
                _txtAggrPaymentTrans = value;
            }
        }

        internal virtual Label Label447
        {
            get { return _Label447; }
            set
            {
                _Label447 = value;
            }
        }

        internal virtual TextBox txtNumberOfUsers
        {
            get { return _txtNumberOfUsers; }
            set
            {
                _txtNumberOfUsers = value;
            }
        }

        internal virtual Label Label449
        {
            get { return _Label449; }
            set
            {
                _Label449 = value;
            }
        }

        internal virtual TextBox txtIntExp57
        {
            get { return _txtIntExp57; }
            set
            {
                _txtIntExp57 = value;
            }
        }

        internal virtual TextBox txtUsrIntExp57
        {
            get { return _txtUsrIntExp57; }
            set
            {
                _txtUsrIntExp57 = value;
            }
        }

        internal virtual Label Label450
        {
            get { return _Label450; }
            set
            {
                _Label450 = value;
            }
        }

        internal virtual Label Label451
        {
            get { return _Label451; }
            set
            {
                _Label451 = value;
            }
        }

        internal virtual TextBox txtAdjustedUnderSec115JCb
        {
            get { return _txtAdjustedUnderSec115JCb; }
            set
            {
                _txtAdjustedUnderSec115JCb = value;
            }
        }

        internal virtual TextBox txtAdjustedUnderSec115JCa
        {
            get { return _txtAdjustedUnderSec115JCa; }
            set
            {
                EventHandler eventHandler = new EventHandler(txtAdjustedUnderSec115JC_TextChanged);
                if (_txtAdjustedUnderSec115JCa != null)
                {
                    _txtAdjustedUnderSec115JCa.TextChanged -= eventHandler;
                }

                _txtAdjustedUnderSec115JCa = value;
                if (_txtAdjustedUnderSec115JCa != null)
                {
                    _txtAdjustedUnderSec115JCa.TextChanged += eventHandler;
                }
            }
        }

        internal virtual Label Label458
        {
            get { return _Label458; }
            set
            {
                _Label458 = value;
            }
        }

        internal virtual Label Label452
        {
            get { return _Label452; }
            set
            {
                _Label452 = value;
            }
        }

        internal virtual TabPage TabPage31
        {
            get { return _TabPage31; }
            set
            {
                _TabPage31 = value;
            }
        }
    }
}
