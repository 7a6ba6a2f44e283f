namespace ElveTra
{
    public partial class frmITR2U_25
    {
        private System.Windows.Forms.TextBox _txtPrevHlthChckUpParents;

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpParents
        {
            get { return _txtPrevHlthChckUpParents; }
            set
            {
                if (_txtPrevHlthChckUpParents != null)
                {
                    _txtPrevHlthChckUpParents.TextChanged -= txtHlthInsPremParents_TextChanged;
                }

                _txtPrevHlthChckUpParents = value;

                if (_txtPrevHlthChckUpParents != null)
                {
                    _txtPrevHlthChckUpParents.TextChanged += txtHlthInsPremParents_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtHlthInsPremParents;

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremParents
        {
            get { return _txtHlthInsPremParents; }
            set
            {
                if (_txtHlthInsPremParents != null)
                {
                    _txtHlthInsPremParents.TextChanged -= txtHlthInsPremParents_TextChanged;
                }

                _txtHlthInsPremParents = value;

                if (_txtHlthInsPremParents != null)
                {
                    _txtHlthInsPremParents.TextChanged += txtHlthInsPremParents_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtMedicalExpSlfFamSrCtzn;

        internal virtual System.Windows.Forms.TextBox txtMedicalExpSlfFamSrCtzn
        {
            get { return _txtMedicalExpSlfFamSrCtzn; }
            set
            {
                if (_txtMedicalExpSlfFamSrCtzn != null)
                {
                    _txtMedicalExpSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
                }

                _txtMedicalExpSlfFamSrCtzn = value;

                if (_txtMedicalExpSlfFamSrCtzn != null)
                {
                    _txtMedicalExpSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFamSrCtzn;

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFamSrCtzn
        {
            get { return _txtPrevHlthChckUpSlfFamSrCtzn; }
            set
            {
                if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
                }

                _txtPrevHlthChckUpSlfFamSrCtzn = value;

                if (_txtPrevHlthChckUpSlfFamSrCtzn != null)
                {
                    _txtPrevHlthChckUpSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtHlthInsPremSlfFamSrCtzn;

        internal virtual System.Windows.Forms.TextBox txtHlthInsPremSlfFamSrCtzn
        {
            get { return _txtHlthInsPremSlfFamSrCtzn; }
            set
            {
                if (_txtHlthInsPremSlfFamSrCtzn != null)
                {
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged -= txtHlthInsPremSlfFamSrCtzn_TextChanged;
                }

                _txtHlthInsPremSlfFamSrCtzn = value;

                if (_txtHlthInsPremSlfFamSrCtzn != null)
                {
                    _txtHlthInsPremSlfFamSrCtzn.TextChanged += txtHlthInsPremSlfFamSrCtzn_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtPrevHlthChckUpSlfFam;

        internal virtual System.Windows.Forms.TextBox txtPrevHlthChckUpSlfFam
        {
            get { return _txtPrevHlthChckUpSlfFam; }
            set
            {
                if (_txtPrevHlthChckUpSlfFam != null)
                {
                    _txtPrevHlthChckUpSlfFam.TextChanged -= txtHealthInsPremSlfFam_TextChanged;
                }

                _txtPrevHlthChckUpSlfFam = value;

                if (_txtPrevHlthChckUpSlfFam != null)
                {
                    _txtPrevHlthChckUpSlfFam.TextChanged += txtHealthInsPremSlfFam_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtHealthInsPremSlfFam;

        internal virtual System.Windows.Forms.TextBox txtHealthInsPremSlfFam
        {
            get { return _txtHealthInsPremSlfFam; }
            set
            {
                if (_txtHealthInsPremSlfFam != null)
                {
                    _txtHealthInsPremSlfFam.TextChanged -= txtHealthInsPremSlfFam_TextChanged;
                }

                _txtHealthInsPremSlfFam = value;

                if (_txtHealthInsPremSlfFam != null)
                {
                    _txtHealthInsPremSlfFam.TextChanged += txtHealthInsPremSlfFam_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label406;

        internal virtual System.Windows.Forms.Label Label406
        {
            get { return _Label406; }
            set
            {
                _Label406 = value;
            }
        }
        private System.Windows.Forms.Label _Label430;

        internal virtual System.Windows.Forms.Label Label430
        {
            get { return _Label430; }
            set
            {
                _Label430 = value;
            }
        }
        private System.Windows.Forms.Label _Label431;

        internal virtual System.Windows.Forms.Label Label431
        {
            get { return _Label431; }
            set
            {
                _Label431 = value;
            }
        }
        private System.Windows.Forms.Label _Label432;

        internal virtual System.Windows.Forms.Label Label432
        {
            get { return _Label432; }
            set
            {
                _Label432 = value;
            }
        }
        private System.Windows.Forms.Label _Label433;

        internal virtual System.Windows.Forms.Label Label433
        {
            get { return _Label433; }
            set
            {
                _Label433 = value;
            }
        }
        private System.Windows.Forms.Label _Label434;

        internal virtual System.Windows.Forms.Label Label434
        {
            get { return _Label434; }
            set
            {
                _Label434 = value;
            }
        }
        private System.Windows.Forms.Label _Label435;

        internal virtual System.Windows.Forms.Label Label435
        {
            get { return _Label435; }
            set
            {
                _Label435 = value;
            }
        }
        private System.Windows.Forms.Label _Label436;

        internal virtual System.Windows.Forms.Label Label436
        {
            get { return _Label436; }
            set
            {
                _Label436 = value;
            }
        }
        private System.Windows.Forms.Label _Label437;

        internal virtual System.Windows.Forms.Label Label437
        {
            get { return _Label437; }
            set
            {
                _Label437 = value;
            }
        }
        private System.Windows.Forms.Label _Label438;

        internal virtual System.Windows.Forms.Label Label438
        {
            get { return _Label438; }
            set
            {
                _Label438 = value;
            }
        }
        private System.Windows.Forms.Label _Label439;

        internal virtual System.Windows.Forms.Label Label439
        {
            get { return _Label439; }
            set
            {
                _Label439 = value;
            }
        }
        private System.Windows.Forms.Label _Label440;

        internal virtual System.Windows.Forms.Label Label440
        {
            get { return _Label440; }
            set
            {
                _Label440 = value;
            }
        }
        private System.Windows.Forms.Label _Label441;

        internal virtual System.Windows.Forms.Label Label441
        {
            get { return _Label441; }
            set
            {
                _Label441 = value;
            }
        }
        private System.Windows.Forms.Label _Label442;

        internal virtual System.Windows.Forms.Label Label442
        {
            get { return _Label442; }
            set
            {
                _Label442 = value;
            }
        }
        private System.Windows.Forms.Label _Label443;

        internal virtual System.Windows.Forms.Label Label443
        {
            get { return _Label443; }
            set
            {
                _Label443 = value;
            }
        }
        private System.Windows.Forms.Label _Label444;

        internal virtual System.Windows.Forms.Label Label444
        {
            get { return _Label444; }
            set
            {
                _Label444 = value;
            }
        }
        private System.Windows.Forms.Label _Label445;

        internal virtual System.Windows.Forms.Label Label445
        {
            get { return _Label445; }
            set
            {
                _Label445 = value;
            }
        }
        private System.Windows.Forms.Label _Label447;

        internal virtual System.Windows.Forms.Label Label447
        {
            get { return _Label447; }
            set
            {
                _Label447 = value;
            }
        }
        private System.Windows.Forms.ComboBox _cboBankFlag;

        internal virtual System.Windows.Forms.ComboBox cboBankFlag
        {
            get { return _cboBankFlag; }
            set
            {
                _cboBankFlag = value;
            }
        }
        private System.Windows.Forms.Label _Label131;

        internal virtual System.Windows.Forms.Label Label131
        {
            get { return _Label131; }
            set
            {
                _Label131 = value;
            }
        }
        private System.Windows.Forms.Label _Label448;

        internal virtual System.Windows.Forms.Label Label448
        {
            get { return _Label448; }
            set
            {
                _Label448 = value;
            }
        }
        private System.Windows.Forms.ComboBox _cboNewTaxRegime;

        internal virtual System.Windows.Forms.ComboBox cboNewTaxRegime
        {
            get { return _cboNewTaxRegime; }
            set
            {
                if (_cboNewTaxRegime != null)
                {
                    _cboNewTaxRegime.SelectedIndexChanged -= cboNewTaxRegime_SelectedIndexChanged;
                }

                _cboNewTaxRegime = value;

                if (_cboNewTaxRegime != null)
                {
                    _cboNewTaxRegime.SelectedIndexChanged += cboNewTaxRegime_SelectedIndexChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtDividendsIncome;

        internal virtual System.Windows.Forms.TextBox txtDividendsIncome
        {
            get { return _txtDividendsIncome; }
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
        private System.Windows.Forms.TextBox _txtDividend22e;

        internal virtual System.Windows.Forms.TextBox txtDividend22e
        {
            get { return _txtDividend22e; }
            set
            {
                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged -= txtDividend22e_TextChanged;
                }

                _txtDividend22e = value;

                if (_txtDividend22e != null)
                {
                    _txtDividend22e.TextChanged += txtDividend22e_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label449;

        internal virtual System.Windows.Forms.Label Label449
        {
            get { return _Label449; }
            set
            {
                _Label449 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtTaxDeferred17;

        internal virtual System.Windows.Forms.TextBox txtTaxDeferred17
        {
            get { return _txtTaxDeferred17; }
            set
            {
                if (_txtTaxDeferred17 != null)
                {
                    _txtTaxDeferred17.TextChanged -= txtTaxInc17_TextChanged;
                }

                _txtTaxDeferred17 = value;

                if (_txtTaxDeferred17 != null)
                {
                    _txtTaxDeferred17.TextChanged += txtTaxInc17_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtTaxInc17;

        internal virtual System.Windows.Forms.TextBox txtTaxInc17
        {
            get { return _txtTaxInc17; }
            set
            {
                if (_txtTaxInc17 != null)
                {
                    _txtTaxInc17.TextChanged -= txtTaxInc17_TextChanged;
                }

                _txtTaxInc17 = value;

                if (_txtTaxInc17 != null)
                {
                    _txtTaxInc17.TextChanged += txtTaxInc17_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label416;

        internal virtual System.Windows.Forms.Label Label416
        {
            get { return _Label416; }
            set
            {
                _Label416 = value;
            }
        }
        private System.Windows.Forms.Label _Label187;

        internal virtual System.Windows.Forms.Label Label187
        {
            get { return _Label187; }
            set
            {
                _Label187 = value;
            }
        }
        private System.Windows.Forms.Label _Label417;

        internal virtual System.Windows.Forms.Label Label417
        {
            get { return _Label417; }
            set
            {
                _Label417 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtSurcharge25ofSIBeforeMarginal;

        internal virtual System.Windows.Forms.TextBox txtSurcharge25ofSIBeforeMarginal
        {
            get { return _txtSurcharge25ofSIBeforeMarginal; }
            set
            {
                _txtSurcharge25ofSIBeforeMarginal = value;
            }
        }
        private System.Windows.Forms.Label _Label418;

        internal virtual System.Windows.Forms.Label Label418
        {
            get { return _Label418; }
            set
            {
                _Label418 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtSurchargeOnAboveCroreBeforeMarginal;

        internal virtual System.Windows.Forms.TextBox txtSurchargeOnAboveCroreBeforeMarginal
        {
            get { return _txtSurchargeOnAboveCroreBeforeMarginal; }
            set
            {
                _txtSurchargeOnAboveCroreBeforeMarginal = value;
            }
        }
        private System.Windows.Forms.Label _Label419;

        internal virtual System.Windows.Forms.Label Label419
        {
            get { return _Label419; }
            set
            {
                _Label419 = value;
            }
        }
        private FarPoint.Win.Spread.FpSpread _sprclauseiv7provisio139iType;

        internal virtual FarPoint.Win.Spread.FpSpread sprclauseiv7provisio139iType
        {
            get { return _sprclauseiv7provisio139iType; }
            set
            {
                _sprclauseiv7provisio139iType = value;
            }
        }
        private FarPoint.Win.Spread.SheetView _sprclauseiv7provisio139iType_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprclauseiv7provisio139iType_Sheet1
        {
            get { return _sprclauseiv7provisio139iType_Sheet1; }
            set
            {
                _sprclauseiv7provisio139iType_Sheet1 = value;
            }
        }
        private System.Windows.Forms.ComboBox _cboclauseiv7provisio139i;

        internal virtual System.Windows.Forms.ComboBox cboclauseiv7provisio139i
        {
            get { return _cboclauseiv7provisio139i; }
            set
            {
                _cboclauseiv7provisio139i = value;
            }
        }
        private System.Windows.Forms.Label _Label420;

        internal virtual System.Windows.Forms.Label Label420
        {
            get { return _Label420; }
            set
            {
                _Label420 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtIncreliefus89A;

        internal virtual System.Windows.Forms.TextBox txtIncreliefus89A
        {
            get { return _txtIncreliefus89A; }
            set
            {
                if (_txtIncreliefus89A != null)
                {
                    _txtIncreliefus89A.TextChanged -= txtTotalGrossSalary_TextChanged;
                }

                _txtIncreliefus89A = value;

                if (_txtIncreliefus89A != null)
                {
                    _txtIncreliefus89A.TextChanged += txtTotalGrossSalary_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label421;

        internal virtual System.Windows.Forms.Label Label421
        {
            get { return _Label421; }
            set
            {
                _Label421 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtIntrstSec10XIISecondProviso;

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIISecondProviso
        {
            get { return _txtIntrstSec10XIISecondProviso; }
            set
            {
                if (_txtIntrstSec10XIISecondProviso != null)
                {
                    _txtIntrstSec10XIISecondProviso.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtIntrstSec10XIISecondProviso = value;

                if (_txtIntrstSec10XIISecondProviso != null)
                {
                    _txtIntrstSec10XIISecondProviso.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtIntrstSec10XIIFirstProviso;

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIIFirstProviso
        {
            get { return _txtIntrstSec10XIIFirstProviso; }
            set
            {
                if (_txtIntrstSec10XIIFirstProviso != null)
                {
                    _txtIntrstSec10XIIFirstProviso.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtIntrstSec10XIIFirstProviso = value;

                if (_txtIntrstSec10XIIFirstProviso != null)
                {
                    _txtIntrstSec10XIIFirstProviso.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtIntrstSec10XISecondProviso;

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XISecondProviso
        {
            get { return _txtIntrstSec10XISecondProviso; }
            set
            {
                if (_txtIntrstSec10XISecondProviso != null)
                {
                    _txtIntrstSec10XISecondProviso.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtIntrstSec10XISecondProviso = value;

                if (_txtIntrstSec10XISecondProviso != null)
                {
                    _txtIntrstSec10XISecondProviso.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }
        private System.Windows.Forms.TextBox _txtIntrstSec10XIFirstProviso;

        internal virtual System.Windows.Forms.TextBox txtIntrstSec10XIFirstProviso
        {
            get { return _txtIntrstSec10XIFirstProviso; }
            set
            {
                if (_txtIntrstSec10XIFirstProviso != null)
                {
                    _txtIntrstSec10XIFirstProviso.TextChanged -= txtOSbnksaving_TextChanged;
                }

                _txtIntrstSec10XIFirstProviso = value;

                if (_txtIntrstSec10XIFirstProviso != null)
                {
                    _txtIntrstSec10XIFirstProviso.TextChanged += txtOSbnksaving_TextChanged;
                }
            }
        }
        private FarPoint.Win.Spread.FpSpread _sprOS89A;

        internal virtual FarPoint.Win.Spread.FpSpread sprOS89A
        {
            get { return _sprOS89A; }
            set
            {
                if (_sprOS89A != null)
                {
                    _sprOS89A.Change -= sprOS89A_Change;
                }

                _sprOS89A = value;

                if (_sprOS89A != null)
                {
                    _sprOS89A.Change += sprOS89A_Change;
                }
            }
        }
        private FarPoint.Win.Spread.SheetView _sprOS89A_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOS89A_Sheet1
        {
            get { return _sprOS89A_Sheet1; }
            set
            {
                _sprOS89A_Sheet1 = value;
            }
        }
        private System.Windows.Forms.Label _Label426;

        internal virtual System.Windows.Forms.Label Label426
        {
            get { return _Label426; }
            set
            {
                _Label426 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtOSOthNotified89A;

        internal virtual System.Windows.Forms.TextBox txtOSOthNotified89A
        {
            get { return _txtOSOthNotified89A; }
            set
            {
                if (_txtOSOthNotified89A != null)
                {
                    _txtOSOthNotified89A.TextChanged -= txtFamilyPension_TextChanged;
                }

                _txtOSOthNotified89A = value;

                if (_txtOSOthNotified89A != null)
                {
                    _txtOSOthNotified89A.TextChanged += txtFamilyPension_TextChanged;
                }
            }
        }
        private System.Windows.Forms.Label _Label427;

        internal virtual System.Windows.Forms.Label Label427
        {
            get { return _Label427; }
            set
            {
                _Label427 = value;
            }
        }
        private System.Windows.Forms.TextBox _txtOSNotified89A;

        internal virtual System.Windows.Forms.TextBox txtOSNotified89A
        {
            get { return _txtOSNotified89A; }
            set
            {
                if (_txtOSNotified89A != null)
                {
                    _txtOSNotified89A.TextChanged -= txtFamilyPension_TextChanged;
                }

                _txtOSNotified89A = value;

                if (_txtOSNotified89A != null)
                {
                    _txtOSNotified89A.TextChanged += txtFamilyPension_TextChanged;
                }
            }
        }
    }
}
