using System.Windows.Forms;

using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR2_24: System.Windows.Forms.Form
	{
        internal virtual System.Windows.Forms.Label Label275
        {
            get { return _Label275; }
            set { _Label275 = value; }
        }
        internal virtual System.Windows.Forms.Label Label276
        {
            get { return _Label276; }
            set { _Label276 = value; }
        }
        internal virtual System.Windows.Forms.Label Label277
        {
            get { return _Label277; }
            set { _Label277 = value; }
        }
        internal virtual System.Windows.Forms.Label Label278
        {
            get { return _Label278; }
            set { _Label278 = value; }
        }
        internal virtual System.Windows.Forms.Label Label283
        {
            get { return _Label283; }
            set { _Label283 = value; }
        }
        internal virtual System.Windows.Forms.Label Label288
        {
            get { return _Label288; }
            set { _Label288 = value; }
        }
        internal virtual System.Windows.Forms.Label Label290
        {
            get { return _Label290; }
            set { _Label290 = value; }
        }
        internal virtual System.Windows.Forms.Label Label291
        {
            get { return _Label291; }
            set { _Label291 = value; }
        }
        internal virtual System.Windows.Forms.Label Label292
        {
            get { return _Label292; }
            set { _Label292 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtScheduleAL
        {
            get { return _txtScheduleAL; }

            set
            {
                _txtScheduleAL = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label296
        {
            get { return _Label296; }
            set { _Label296 = value; }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprImmovableAsset
        {
            get { return _sprImmovableAsset; }

            set
            {
                if (_sprImmovableAsset != null)
                {
                    _sprImmovableAsset.Enter -= sprImmovableAsset_Enter;
                    _sprImmovableAsset.Leave -= sprImmovableAsset_Leave;
                    _sprImmovableAsset.Advance -= sprImmovableAsset_Advance;
                    _sprImmovableAsset.MouseDown -= sprImmovableAsset_MouseDown;
                }

                _sprImmovableAsset = value;
                if (_sprImmovableAsset != null)
                {
                    _sprImmovableAsset.Enter += sprImmovableAsset_Enter;
                    _sprImmovableAsset.Leave += sprImmovableAsset_Leave;
                    _sprImmovableAsset.Advance += sprImmovableAsset_Advance;
                    _sprImmovableAsset.MouseDown += sprImmovableAsset_MouseDown;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprImmovableAsset_Sheet1
        {
            get { return _sprImmovableAsset_Sheet1; }
            set { _sprImmovableAsset_Sheet1 = value; }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprSchAL17
        {
            get { return _sprSchAL17; }
            set { _sprSchAL17 = value; }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprSchAL17_Sheet1
        {
            get { return _sprSchAL17_Sheet1; }
            set { _sprSchAL17_Sheet1 = value; }
        }
        internal virtual System.Windows.Forms.Label Label300
        {
            get { return _Label300; }
            set { _Label300 = value; }
        }
        internal virtual System.Windows.Forms.Label Label301
        {
            get { return _Label301; }
            set { _Label301 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtInt234F
        {
            get { return _txtInt234F; }

            set
            {
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged -= txtInt234A_TextChanged;
                }

                _txtInt234F = value;
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged += txtInt234A_TextChanged;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprSetOffCY
        {
            get { return _sprSetOffCY; }
            set { _sprSetOffCY = value; }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprSetOffCY_Sheet1
        {
            get { return _sprSetOffCY_Sheet1; }
            set { _sprSetOffCY_Sheet1 = value; }
        }
        internal virtual System.Windows.Forms.Label Label299
        {
            get { return _Label299; }
            set { _Label299 = value; }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            get { return _sprBankForeign; }

            set
            {
                if (_sprBankForeign != null)
                {
                    _sprBankForeign.MouseDown -= sprBankForeign_MouseDown;
                    _sprBankForeign.Advance -= sprBankForeign_Advance;
                }

                _sprBankForeign = value;
                if (_sprBankForeign != null)
                {
                    _sprBankForeign.MouseDown += sprBankForeign_MouseDown;
                    _sprBankForeign.Advance += sprBankForeign_Advance;
                }
            }
        }
        internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
        {
            get { return _sprBankForeign_Sheet1; }
            set { _sprBankForeign_Sheet1 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtZipCode
        {
            get { return _txtZipCode; }
            set
            {
                _txtZipCode = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label302
        {
            get { return _Label302; }
            set { _Label302 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtAadharId
        {
            get { return _txtAadharId; }
            set
            {
                _txtAadharId = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label303
        {
            get { return _Label303; }
            set { _Label303 = value; }
        }
        internal virtual System.Windows.Forms.ComboBox cboBenefitUs115HFlg
        {
            get { return _cboBenefitUs115HFlg; }

            set
            {
                _cboBenefitUs115HFlg = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label304
        {
            get { return _Label304; }
            set { _Label304 = value; }
        }
        internal virtual System.Windows.Forms.Label Label142
        {
            get { return _Label142; }
            set { _Label142 = value; }
        }
        internal virtual System.Windows.Forms.Label Label164
        {
            get { return _Label164; }
            set { _Label164 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtOSDed59
        {
            get { return _txtOSDed59; }

            set
            {
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged -= txtOtherGrossIncome_TextChanged;
                }

                _txtOSDed59 = value;
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged += txtOtherGrossIncome_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtOSDed58
        {
            get { return _txtOSDed58; }

            set
            {
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged -= txtOtherGrossIncome_TextChanged;
                }

                _txtOSDed58 = value;
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged += txtOtherGrossIncome_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label165
        {
            get { return _Label165; }
            set { _Label165 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
        {
            get { return _txtOSDed59RaceHor; }

            set
            {
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged -= txtReceiptRaceHorse_TextChanged;
                }

                _txtOSDed59RaceHor = value;
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged += txtReceiptRaceHorse_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
        {
            get { return _txtOSDed58RaceHor; }

            set
            {
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged -= txtReceiptRaceHorse_TextChanged;
                }

                _txtOSDed58RaceHor = value;
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged += txtReceiptRaceHorse_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label167
        {
            get { return _Label167; }
            set { _Label167 = value; }
        }
        internal virtual System.Windows.Forms.Label Label168
        {
            get { return _Label168; }
            set { _Label168 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtMobileNoCountryCode1
        {
            get { return _txtMobileNoCountryCode1; }
            set
            {
                _txtMobileNoCountryCode1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtMobileNoCountryCode2
        {
            get { return _txtMobileNoCountryCode2; }
            set
            {
                _txtMobileNoCountryCode2 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateDTAA
        {
            get { return _txtSTCGSpecialRateDTAA; }

            set
            {
                if (_txtSTCGSpecialRateDTAA != null)
                {
                    _txtSTCGSpecialRateDTAA.TextChanged -= txtSTCG15Per_TextChanged;
                }

                _txtSTCGSpecialRateDTAA = value;
                if (_txtSTCGSpecialRateDTAA != null)
                {
                    _txtSTCGSpecialRateDTAA.TextChanged += txtSTCG15Per_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label169
        {
            get { return _Label169; }
            set { _Label169 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateDTAA
        {
            get { return _txtLTCGSpecialRateDTAA; }

            set
            {
                if (_txtLTCGSpecialRateDTAA != null)
                {
                    _txtLTCGSpecialRateDTAA.TextChanged -= txtLTCGwithIndex_TextChanged;
                }

                _txtLTCGSpecialRateDTAA = value;
                if (_txtLTCGSpecialRateDTAA != null)
                {
                    _txtLTCGSpecialRateDTAA.TextChanged += txtLTCGwithIndex_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label170
        {
            get { return _Label170; }
            set { _Label170 = value; }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprOtherAllowanceDetails
        {
            get { return _sprOtherAllowanceDetails; }

            set
            {
                if (_sprOtherAllowanceDetails != null)
                {
                    _sprOtherAllowanceDetails.Advance -= sprOtherAllowanceDetails_Advance;
                    _sprOtherAllowanceDetails.Change -= sprOtherAllowanceDetails_Change;
                    _sprOtherAllowanceDetails.MouseDown -= sprOtherAllowanceDetails_MouseDown;
                }

                _sprOtherAllowanceDetails = value;
                if (_sprOtherAllowanceDetails != null)
                {
                    _sprOtherAllowanceDetails.Advance += sprOtherAllowanceDetails_Advance;
                    _sprOtherAllowanceDetails.Change += sprOtherAllowanceDetails_Change;
                    _sprOtherAllowanceDetails.MouseDown += sprOtherAllowanceDetails_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOtherAllowanceDetails_Sheet1
        {
            get { return _sprOtherAllowanceDetails_Sheet1; }

            set
            {
                _sprOtherAllowanceDetails_Sheet1 = value;
            }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalOtherAllowance
        {
            get { return _txtTotalOtherAllowance; }

            set
            {
                if (_txtTotalOtherAllowance != null)
                {
                    _txtTotalOtherAllowance.TextChanged -= txtTotalGrossSalary_TextChanged;
                }

                _txtTotalOtherAllowance = value;
                if (_txtTotalOtherAllowance != null)
                {
                    _txtTotalOtherAllowance.TextChanged += txtTotalGrossSalary_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.Label Label201
        {
            get { return _Label201; }
            set { _Label201 = value; }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get { return _txtSTCGSpecialRateIndiaDTAA; }

            set
            {
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                {
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged -= txtSTCGSpecialRateIndiaDTAA_TextChanged;
                }

                _txtSTCGSpecialRateIndiaDTAA = value;
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                {
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged += txtSTCGSpecialRateIndiaDTAA_TextChanged;
                }
            }
        }
        internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get { return _txtSTCGNotChargeableToTaxDTAA; }
            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label205
        {
            get { return _Label205; }
            set { _Label205 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtTotalSTCGDTAA
        {
            get { return _txtTotalSTCGDTAA; }
            set
            {
                _txtTotalSTCGDTAA = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label305
        {
            get { return _Label305; }
            set { _Label305 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get { return _txtLTCGSpecialRateIndiaDTAA; }
            set
            {
                _txtLTCGSpecialRateIndiaDTAA = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label308
        {
            get { return _Label308; }
            set { _Label308 = value; }
        }
        internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA
        {
            get { return _txtLTCGNotChargeableTaxDTAA; }
            set
            {
                _txtLTCGNotChargeableTaxDTAA = value;
            }
        }
        internal virtual System.Windows.Forms.Label Label307
        {
            get { return _Label307; }
            set { _Label307 = value; }
        }
        internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54
        {
            get { return _sprCGDeduction54; }

            set
            {
                if (_sprCGDeduction54 != null)
                {
                    _sprCGDeduction54.Advance -= sprCGDeduction54_Advance;
                    _sprCGDeduction54.Change -= sprCGDeduction54_Change;
                    _sprCGDeduction54.MouseDown -= sprCGDeduction54_MouseDown;
                }

                _sprCGDeduction54 = value;
                if (_sprCGDeduction54 != null)
                {
                    _sprCGDeduction54.Advance += sprCGDeduction54_Advance;
                    _sprCGDeduction54.Change += sprCGDeduction54_Change;
                    _sprCGDeduction54.MouseDown += sprCGDeduction54_MouseDown;
                }
            }
        }
    }
}
