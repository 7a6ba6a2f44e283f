using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR2_26 : System.Windows.Forms.Form
    {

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
