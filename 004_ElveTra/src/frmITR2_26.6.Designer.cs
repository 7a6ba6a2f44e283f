using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {
        internal virtual Label Label291
        {
            get
            {
                return _Label291;
            }

            set
            {
                _Label291 = value;
            }
        }

        internal virtual Label Label292
        {
            get
            {
                return _Label292;
            }

            set
            {
                _Label292 = value;
            }
        }

        internal virtual TextBox txtScheduleAL
        {
            get
            {
                return _txtScheduleAL;
            }

            set
            {
                _txtScheduleAL = value;
            }
        }

        internal virtual Label Label296
        {
            get
            {
                return _Label296;
            }

            set
            {
                _Label296 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprImmovableAsset
        {
            get
            {
                return _sprImmovableAsset;
            }

            set
            {
                if (_sprImmovableAsset is object)
                {
                    ((Control)_sprImmovableAsset).Enter -= sprImmovableAsset_Enter;
                    ((Control)_sprImmovableAsset).Leave -= sprImmovableAsset_Leave;
                    _sprImmovableAsset.Advance -= sprImmovableAsset_Advance;
                    ((Control)_sprImmovableAsset).MouseDown -= sprImmovableAsset_MouseDown;
                }

                _sprImmovableAsset = value;
                if (_sprImmovableAsset is object)
                {
                    ((Control)_sprImmovableAsset).Enter += sprImmovableAsset_Enter;
                    ((Control)_sprImmovableAsset).Leave += sprImmovableAsset_Leave;
                    _sprImmovableAsset.Advance += sprImmovableAsset_Advance;
                    ((Control)_sprImmovableAsset).MouseDown += sprImmovableAsset_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprImmovableAsset_Sheet1
        {
            get
            {
                return _sprImmovableAsset_Sheet1;
            }

            set
            {
                _sprImmovableAsset_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchAL17
        {
            get
            {
                return _sprSchAL17;
            }

            set
            {
                _sprSchAL17 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchAL17_Sheet1
        {
            get
            {
                return _sprSchAL17_Sheet1;
            }

            set
            {
                _sprSchAL17_Sheet1 = value;
            }
        }

        internal virtual Label Label300
        {
            get
            {
                return _Label300;
            }

            set
            {
                _Label300 = value;
            }
        }

        internal virtual Label Label301
        {
            get
            {
                return _Label301;
            }

            set
            {
                _Label301 = value;
            }
        }

        internal virtual TextBox txtInt234F
        {
            get
            {
                return _txtInt234F;
            }

            set
            {
                if (_txtInt234F is object)
                {
                    _txtInt234F.TextChanged -= txtInt234A_TextChanged;
                }

                _txtInt234F = value;
                if (_txtInt234F is object)
                {
                    _txtInt234F.TextChanged += txtInt234A_TextChanged;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            get
            {
                return _sprSetOffCY;
            }

            set
            {
                _sprSetOffCY = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
        {
            get
            {
                return _sprSetOffCY_Sheet1;
            }

            set
            {
                _sprSetOffCY_Sheet1 = value;
            }
        }

        internal virtual Label Label299
        {
            get
            {
                return _Label299;
            }

            set
            {
                _Label299 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            get
            {
                return _sprBankForeign;
            }

            set
            {
                if (_sprBankForeign is object)
                {
                    ((Control)_sprBankForeign).MouseDown -= sprBankForeign_MouseDown;
                    _sprBankForeign.Advance -= sprBankForeign_Advance;
                }

                _sprBankForeign = value;
                if (_sprBankForeign is object)
                {
                    ((Control)_sprBankForeign).MouseDown += sprBankForeign_MouseDown;
                    _sprBankForeign.Advance += sprBankForeign_Advance;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
        {
            get
            {
                return _sprBankForeign_Sheet1;
            }

            set
            {
                _sprBankForeign_Sheet1 = value;
            }
        }

        internal virtual TextBox txtZipCode
        {
            get
            {
                return _txtZipCode;
            }

            set
            {
                _txtZipCode = value;
            }
        }

        internal virtual Label Label302
        {
            get
            {
                return _Label302;
            }

            set
            {
                _Label302 = value;
            }
        }

        internal virtual ComboBox cboBenefitUs115HFlg
        {
            get
            {
                return _cboBenefitUs115HFlg;
            }

            set
            {
                _cboBenefitUs115HFlg = value;
            }
        }

        internal virtual Label Label304
        {
            get
            {
                return _Label304;
            }

            set
            {
                _Label304 = value;
            }
        }

        internal virtual Label Label142
        {
            get
            {
                return _Label142;
            }

            set
            {
                _Label142 = value;
            }
        }

        internal virtual Label Label164
        {
            get
            {
                return _Label164;
            }

            set
            {
                _Label164 = value;
            }
        }

        internal virtual TextBox txtOSDed59
        {
            get
            {
                return _txtOSDed59;
            }

            set
            {
                if (_txtOSDed59 is object)
                {
                    _txtOSDed59.TextChanged -= txtOtherGrossIncome_TextChanged;
                }

                _txtOSDed59 = value;
                if (_txtOSDed59 is object)
                {
                    _txtOSDed59.TextChanged += txtOtherGrossIncome_TextChanged;
                }
            }
        }

        internal virtual TextBox txtOSDed58
        {
            get
            {
                return _txtOSDed58;
            }

            set
            {
                if (_txtOSDed58 is object)
                {
                    _txtOSDed58.TextChanged -= txtOtherGrossIncome_TextChanged;
                }

                _txtOSDed58 = value;
                if (_txtOSDed58 is object)
                {
                    _txtOSDed58.TextChanged += txtOtherGrossIncome_TextChanged;
                }
            }
        }

        internal virtual Label Label165
        {
            get
            {
                return _Label165;
            }

            set
            {
                _Label165 = value;
            }
        }

        internal virtual TextBox txtOSDed59RaceHor
        {
            get
            {
                return _txtOSDed59RaceHor;
            }

            set
            {
                if (_txtOSDed59RaceHor is object)
                {
                    _txtOSDed59RaceHor.TextChanged -= txtReceiptRaceHorse_TextChanged;
                }

                _txtOSDed59RaceHor = value;
                if (_txtOSDed59RaceHor is object)
                {
                    _txtOSDed59RaceHor.TextChanged += txtReceiptRaceHorse_TextChanged;
                }
            }
        }

        internal virtual TextBox txtOSDed58RaceHor
        {
            get
            {
                return _txtOSDed58RaceHor;
            }

            set
            {
                if (_txtOSDed58RaceHor is object)
                {
                    _txtOSDed58RaceHor.TextChanged -= txtReceiptRaceHorse_TextChanged;
                }

                _txtOSDed58RaceHor = value;
                if (_txtOSDed58RaceHor is object)
                {
                    _txtOSDed58RaceHor.TextChanged += txtReceiptRaceHorse_TextChanged;
                }
            }
        }

        internal virtual Label Label167
        {
            get
            {
                return _Label167;
            }

            set
            {
                _Label167 = value;
            }
        }

        internal virtual Label Label168
        {
            get
            {
                return _Label168;
            }

            set
            {
                _Label168 = value;
            }
        }

        internal virtual TextBox txtMobileNoCountryCode1
        {
            get
            {
                return _txtMobileNoCountryCode1;
            }

            set
            {
                _txtMobileNoCountryCode1 = value;
            }
        }

        internal virtual TextBox txtMobileNoCountryCode2
        {
            get
            {
                return _txtMobileNoCountryCode2;
            }

            set
            {
                _txtMobileNoCountryCode2 = value;
            }
        }

        internal virtual TextBox txtSTCGSpecialRateDTAA
        {
            get
            {
                return _txtSTCGSpecialRateDTAA;
            }

            set
            {
                if (_txtSTCGSpecialRateDTAA is object)
                {
                    _txtSTCGSpecialRateDTAA.TextChanged -= txtSTCG15Per_TextChanged;
                }

                _txtSTCGSpecialRateDTAA = value;
                if (_txtSTCGSpecialRateDTAA is object)
                {
                    _txtSTCGSpecialRateDTAA.TextChanged += txtSTCG15Per_TextChanged;
                }
            }
        }

        internal virtual Label Label169
        {
            get
            {
                return _Label169;
            }

            set
            {
                _Label169 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherAllowanceDetails
        {
            get
            {
                return _sprOtherAllowanceDetails;
            }

            set
            {
                if (_sprOtherAllowanceDetails is object)
                {
                    _sprOtherAllowanceDetails.Advance -= sprOtherAllowanceDetails_Advance;
                    _sprOtherAllowanceDetails.Change -= sprOtherAllowanceDetails_Change;
                    ((Control)_sprOtherAllowanceDetails).MouseDown -= sprOtherAllowanceDetails_MouseDown;
                }

                _sprOtherAllowanceDetails = value;
                if (_sprOtherAllowanceDetails is object)
                {
                    _sprOtherAllowanceDetails.Advance += sprOtherAllowanceDetails_Advance;
                    _sprOtherAllowanceDetails.Change += sprOtherAllowanceDetails_Change;
                    ((Control)_sprOtherAllowanceDetails).MouseDown += sprOtherAllowanceDetails_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOtherAllowanceDetails_Sheet1
        {
            get
            {
                return _sprOtherAllowanceDetails_Sheet1;
            }

            set
            {
                _sprOtherAllowanceDetails_Sheet1 = value;
            }
        }

        internal virtual TextBox txtTotalOtherAllowance
        {
            get
            {
                return _txtTotalOtherAllowance;
            }

            set
            {
                if (_txtTotalOtherAllowance is object)
                {
                    _txtTotalOtherAllowance.TextChanged -= txtTotalGrossSalary_TextChanged;
                }

                _txtTotalOtherAllowance = value;
                if (_txtTotalOtherAllowance is object)
                {
                    _txtTotalOtherAllowance.TextChanged += txtTotalGrossSalary_TextChanged;
                }
            }
        }

        internal virtual Label Label201
        {
            get
            {
                return _Label201;
            }

            set
            {
                _Label201 = value;
            }
        }

        internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtSTCGSpecialRateIndiaDTAA;
            }

            set
            {
                if (_txtSTCGSpecialRateIndiaDTAA is object)
                {
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged -= txtSTCGSpecialRateIndiaDTAA_TextChanged;
                }

                _txtSTCGSpecialRateIndiaDTAA = value;
                if (_txtSTCGSpecialRateIndiaDTAA is object)
                {
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged += txtSTCGSpecialRateIndiaDTAA_TextChanged;
                }
            }
        }

        internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get
            {
                return _txtSTCGNotChargeableToTaxDTAA;
            }

            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }

        internal virtual Label Label205
        {
            get
            {
                return _Label205;
            }

            set
            {
                _Label205 = value;
            }
        }

        internal virtual TextBox txtTotalSTCGDTAA
        {
            get
            {
                return _txtTotalSTCGDTAA;
            }

            set
            {
                _txtTotalSTCGDTAA = value;
            }
        }

        internal virtual Label Label305
        {
            get
            {
                return _Label305;
            }

            set
            {
                _Label305 = value;
            }
        }

        internal virtual TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtLTCGSpecialRateIndiaDTAA;
            }

            set
            {
                _txtLTCGSpecialRateIndiaDTAA = value;
            }
        }

        internal virtual Label Label308
        {
            get
            {
                return _Label308;
            }

            set
            {
                _Label308 = value;
            }
        }

        internal virtual TextBox txtLTCGNotChargeableTaxDTAA
        {
            get
            {
                return _txtLTCGNotChargeableTaxDTAA;
            }

            set
            {
                _txtLTCGNotChargeableTaxDTAA = value;
            }
        }

        internal virtual Label Label307
        {
            get
            {
                return _Label307;
            }

            set
            {
                _Label307 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54
        {
            get
            {
                return _sprCGDeduction54;
            }

            set
            {
                if (_sprCGDeduction54 is object)
                {
                    _sprCGDeduction54.Advance -= sprCGDeduction54_Advance;
                    _sprCGDeduction54.Change -= sprCGDeduction54_Change;
                    ((Control)_sprCGDeduction54).MouseDown -= sprCGDeduction54_MouseDown;
                    ((Control)_sprCGDeduction54).Enter -= sprCGDeduction54_Enter;
                    ((Control)_sprCGDeduction54).Leave -= sprCGDeduction54_Leave;
                }

                _sprCGDeduction54 = value;
                if (_sprCGDeduction54 is object)
                {
                    _sprCGDeduction54.Advance += sprCGDeduction54_Advance;
                    _sprCGDeduction54.Change += sprCGDeduction54_Change;
                    ((Control)_sprCGDeduction54).MouseDown += sprCGDeduction54_MouseDown;
                    ((Control)_sprCGDeduction54).Enter += sprCGDeduction54_Enter;
                    ((Control)_sprCGDeduction54).Leave += sprCGDeduction54_Leave;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54_Sheet1
        {
            get
            {
                return _sprCGDeduction54_Sheet1;
            }

            set
            {
                _sprCGDeduction54_Sheet1 = value;
            }
        }

        internal virtual Label Label309
        {
            get
            {
                return _Label309;
            }

            set
            {
                _Label309 = value;
            }
        }

        internal virtual Label Label143
        {
            get
            {
                return _Label143;
            }

            set
            {
                _Label143 = value;
            }
        }

        internal virtual TextBox txtTotalDeduction54
        {
            get
            {
                return _txtTotalDeduction54;
            }

            set
            {
                if (_txtTotalDeduction54 is object)
                {
                    _txtTotalDeduction54.TextChanged -= txtTotalDeduction54_TextChanged;
                }

                _txtTotalDeduction54 = value;
                if (_txtTotalDeduction54 is object)
                {
                    _txtTotalDeduction54.TextChanged += txtTotalDeduction54_TextChanged;
                }
            }
        }

        internal virtual Label Label311
        {
            get
            {
                return _Label311;
            }

            set
            {
                _Label311 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54B
        {
            get
            {
                return _sprCGDeduction54B;
            }

            set
            {
                if (_sprCGDeduction54B is object)
                {
                    _sprCGDeduction54B.Advance -= sprCGDeduction54B_Advance;
                    _sprCGDeduction54B.Change -= sprCGDeduction54B_Change;
                    ((Control)_sprCGDeduction54B).MouseDown -= sprCGDeduction54B_MouseDown;
                    ((Control)_sprCGDeduction54B).Enter -= sprCGDeduction54B_Enter;
                    ((Control)_sprCGDeduction54B).Leave -= sprCGDeduction54B_Leave;
                }

                _sprCGDeduction54B = value;
                if (_sprCGDeduction54B is object)
                {
                    _sprCGDeduction54B.Advance += sprCGDeduction54B_Advance;
                    _sprCGDeduction54B.Change += sprCGDeduction54B_Change;
                    ((Control)_sprCGDeduction54B).MouseDown += sprCGDeduction54B_MouseDown;
                    ((Control)_sprCGDeduction54B).Enter += sprCGDeduction54B_Enter;
                    ((Control)_sprCGDeduction54B).Leave += sprCGDeduction54B_Leave;
                }
            }
        }
    }
}
