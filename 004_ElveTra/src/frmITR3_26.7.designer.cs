namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtTotSurcharge;

        internal virtual System.Windows.Forms.TextBox txtTotSurcharge
        {
            get { return _txtTotSurcharge; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtTaxPybleOnRebate_TextChanged);
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged -= wrappedAction;
                }
                _txtTotSurcharge = value;
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSurcharge25per;

        internal virtual System.Windows.Forms.TextBox txtSurcharge25per
        {
            get { return _txtSurcharge25per; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtSurcharge25per_TextChanged);
                if (_txtSurcharge25per != null)
                {
                    _txtSurcharge25per.TextChanged -= wrappedAction;
                }
                _txtSurcharge25per = value;
                if (_txtSurcharge25per != null)
                {
                    _txtSurcharge25per.TextChanged += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtScheduleAL;

        internal virtual System.Windows.Forms.TextBox txtScheduleAL
        {
            get { return _txtScheduleAL; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtScheduleAL = value; }
        }

        private System.Windows.Forms.Label _Label298;

        internal virtual System.Windows.Forms.Label Label298
        {
            get { return _Label298; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label298 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprImmovableAsset;

        internal virtual FarPoint.Win.Spread.FpSpread sprImmovableAsset
        {
            get { return _sprImmovableAsset; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.Windows.Forms.MouseEventHandler(sprImmovableAsset_MouseDown);
                var wrappedAction1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprImmovableAsset_Advance);
                if (_sprImmovableAsset != null)
                {
                    _sprImmovableAsset.MouseDown -= wrappedAction;
                    _sprImmovableAsset.Advance -= wrappedAction1;
                }
                _sprImmovableAsset = value;
                if (_sprImmovableAsset != null)
                {
                    _sprImmovableAsset.MouseDown += wrappedAction;
                    _sprImmovableAsset.Advance += wrappedAction1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprImmovableAsset_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprImmovableAsset_Sheet1
        {
            get { return _sprImmovableAsset_Sheet1; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprImmovableAsset_Sheet1 = value; }
        }

        private System.Windows.Forms.Label _Label299;

        internal virtual System.Windows.Forms.Label Label299
        {
            get { return _Label299; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label299 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprAOPDetails;

        internal virtual FarPoint.Win.Spread.FpSpread sprAOPDetails
        {
            get { return _sprAOPDetails; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new FarPoint.Win.Spread.AdvanceEventHandler(sprAOPDetails_Advance);
                var wrappedAction1 = new System.Windows.Forms.MouseEventHandler(sprAOPDetails_MouseDown);
                var wrappedAction2 = new System.EventHandler(sprAOPDetails_Enter);
                var wrappedAction3 = new System.EventHandler(sprAOPDetails_Leave);
                if (_sprAOPDetails != null)
                {
                    _sprAOPDetails.Advance -= wrappedAction;
                    _sprAOPDetails.MouseDown -= wrappedAction1;
                    _sprAOPDetails.Enter -= wrappedAction2;
                    _sprAOPDetails.Leave -= wrappedAction3;
                }
                _sprAOPDetails = value;
                if (_sprAOPDetails != null)
                {
                    _sprAOPDetails.Advance += wrappedAction;
                    _sprAOPDetails.MouseDown += wrappedAction1;
                    _sprAOPDetails.Enter += wrappedAction2;
                    _sprAOPDetails.Leave += wrappedAction3;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprAOPDetails_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprAOPDetails_Sheet1
        {
            get { return _sprAOPDetails_Sheet1; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprAOPDetails_Sheet1 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprSchAlMobable;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchAlMobable
        {
            get { return _sprSchAlMobable; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprSchAlMobable = value; }
        }

        private FarPoint.Win.Spread.SheetView _sprSchAlMobable_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSchAlMobable_Sheet1
        {
            get { return _sprSchAlMobable_Sheet1; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprSchAlMobable_Sheet1 = value; }
        }

        private FarPoint.Win.Spread.FpSpread _sprBankForeign;

        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            get { return _sprBankForeign; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.Windows.Forms.MouseEventHandler(sprBankForeign_MouseDown);
                var wrappedAction1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprBankForeign_Advance);
                if (_sprBankForeign != null)
                {
                    _sprBankForeign.MouseDown -= wrappedAction;
                    _sprBankForeign.Advance -= wrappedAction1;
                }
                _sprBankForeign = value;
                if (_sprBankForeign != null)
                {
                    _sprBankForeign.MouseDown += wrappedAction;
                    _sprBankForeign.Advance += wrappedAction1;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
        {
            get { return _sprBankForeign_Sheet1; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprBankForeign_Sheet1 = value; }
        }

        private System.Windows.Forms.Label _Label256;

        internal virtual System.Windows.Forms.Label Label256
        {
            get { return _Label256; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label256 = value; }
        }

        private System.Windows.Forms.MaskedTextBox _msk92E;

        internal virtual System.Windows.Forms.MaskedTextBox msk92E
        {
            get { return _msk92E; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _msk92E = value; }
        }

        private System.Windows.Forms.CheckBox _chk92E;

        internal virtual System.Windows.Forms.CheckBox chk92E
        {
            get { return _chk92E; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _chk92E = value; }
        }

        private System.Windows.Forms.PictureBox _picFin;

        internal virtual System.Windows.Forms.PictureBox picFin
        {
            get { return _picFin; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(picFin_Click);
                if (_picFin != null)
                {
                    _picFin.Click -= wrappedAction;
                }
                _picFin = value;
                if (_picFin != null)
                {
                    _picFin.Click += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtInt234F;

        internal virtual System.Windows.Forms.TextBox txtInt234F
        {
            get { return _txtInt234F; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtInt234A_TextChanged);
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged -= wrappedAction;
                }
                _txtInt234F = value;
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.Label _Label305;

        internal virtual System.Windows.Forms.Label Label305
        {
            get { return _Label305; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label305 = value; }
        }

        private System.Windows.Forms.Label _Label110;

        internal virtual System.Windows.Forms.Label Label110
        {
            get { return _Label110; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label110 = value; }
        }

        private System.Windows.Forms.TextBox _txtOSDed59;

        internal virtual System.Windows.Forms.TextBox txtOSDed59
        {
            get { return _txtOSDed59; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged -= wrappedAction;
                }
                _txtOSDed59 = value;
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed58;

        internal virtual System.Windows.Forms.TextBox txtOSDed58
        {
            get { return _txtOSDed58; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtOtherGrossIncome_TextChanged);
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged -= wrappedAction;
                }
                _txtOSDed58 = value;
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.Label _Label307;

        internal virtual System.Windows.Forms.Label Label307
        {
            get { return _Label307; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label307 = value; }
        }

        private System.Windows.Forms.Label _Label308;

        internal virtual System.Windows.Forms.Label Label308
        {
            get { return _Label308; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label308 = value; }
        }

        private System.Windows.Forms.TextBox _txtOSDed59RaceHor;

        internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
        {
            get { return _txtOSDed59RaceHor; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged -= wrappedAction;
                }
                _txtOSDed59RaceHor = value;
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtOSDed58RaceHor;

        internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
        {
            get { return _txtOSDed58RaceHor; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtReceiptRaceHorse_TextChanged);
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged -= wrappedAction;
                }
                _txtOSDed58RaceHor = value;
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.Label _Label309;

        internal virtual System.Windows.Forms.Label Label309
        {
            get { return _Label309; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label309 = value; }
        }

        private System.Windows.Forms.Label _Label310;

        internal virtual System.Windows.Forms.Label Label310
        {
            get { return _Label310; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label310 = value; }
        }

        private System.Windows.Forms.Label _Label311;

        internal virtual System.Windows.Forms.Label Label311
        {
            get { return _Label311; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label311 = value; }
        }

        private System.Windows.Forms.TextBox _txtSchICDSTotalNegative;

        internal virtual System.Windows.Forms.TextBox txtSchICDSTotalNegative
        {
            get { return _txtSchICDSTotalNegative; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtSchICDSTotalNegative = value; }
        }

        private System.Windows.Forms.Button _btnBussMaster;

        internal virtual System.Windows.Forms.Button btnBussMaster
        {
            get { return _btnBussMaster; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(btnBussMaster_Click);
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click -= wrappedAction;
                }
                _btnBussMaster = value;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSTCGDTAARate;

        internal virtual System.Windows.Forms.TextBox txtSTCGDTAARate
        {
            get { return _txtSTCGDTAARate; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtSTCGDTAARate = value; }
        }

        private System.Windows.Forms.Label _Label312;

        internal virtual System.Windows.Forms.Label Label312
        {
            get { return _Label312; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label312 = value; }
        }

        private System.Windows.Forms.Label _Label313;

        internal virtual System.Windows.Forms.Label Label313
        {
            get { return _Label313; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label313 = value; }
        }

        private System.Windows.Forms.TextBox _txtLTCGDTAARate;

        internal virtual System.Windows.Forms.TextBox txtLTCGDTAARate
        {
            get { return _txtLTCGDTAARate; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtLTCG125Per_TextChanged);
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged -= wrappedAction;
                }
                _txtLTCGDTAARate = value;
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged += wrappedAction;
                }
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOtherAllowanceDetails;

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherAllowanceDetails
        {
            get { return _sprOtherAllowanceDetails; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new FarPoint.Win.Spread.ChangeEventHandler(sprOtherAllowanceDetails_Change);
                var wrappedAction1 = new System.Windows.Forms.MouseEventHandler(sprOtherAllowanceDetails_MouseDown);
                var wrappedAction2 = new FarPoint.Win.Spread.AdvanceEventHandler(sprOtherAllowanceDetails_Advance);
                if (_sprOtherAllowanceDetails != null)
                {
                    _sprOtherAllowanceDetails.Change -= wrappedAction;
                    _sprOtherAllowanceDetails.MouseDown -= wrappedAction1;
                    _sprOtherAllowanceDetails.Advance -= wrappedAction2;
                }
                _sprOtherAllowanceDetails = value;
                if (_sprOtherAllowanceDetails != null)
                {
                    _sprOtherAllowanceDetails.Change += wrappedAction;
                    _sprOtherAllowanceDetails.MouseDown += wrappedAction1;
                    _sprOtherAllowanceDetails.Advance += wrappedAction2;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOtherAllowanceDetails_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOtherAllowanceDetails_Sheet1
        {
            get { return _sprOtherAllowanceDetails_Sheet1; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _sprOtherAllowanceDetails_Sheet1 = value; }
        }

        private System.Windows.Forms.TextBox _txtTotalSTCGDTAA;

        internal virtual System.Windows.Forms.TextBox txtTotalSTCGDTAA
        {
            get { return _txtTotalSTCGDTAA; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalSTCGDTAA = value; }
        }

        private System.Windows.Forms.Label _Label314;

        internal virtual System.Windows.Forms.Label Label314
        {
            get { return _Label314; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label314 = value; }
        }

        private System.Windows.Forms.TextBox _txtSTCGSpecialRateIndiaDTAA;

        internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get { return _txtSTCGSpecialRateIndiaDTAA; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtSTCGSpecialRateIndiaDTAA_TextChanged);
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                {
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged -= wrappedAction;
                }
                _txtSTCGSpecialRateIndiaDTAA = value;
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                {
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSTCGNotChargeableToTaxDTAA;

        internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get { return _txtSTCGNotChargeableToTaxDTAA; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtSTCGNotChargeableToTaxDTAA = value; }
        }

        private System.Windows.Forms.Label _Label315;

        internal virtual System.Windows.Forms.Label Label315
        {
            get { return _Label315; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label315 = value; }
        }

        private System.Windows.Forms.Label _Label316;

        internal virtual System.Windows.Forms.Label Label316
        {
            get { return _Label316; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label316 = value; }
        }

        private System.Windows.Forms.TextBox _txtLTCGSpecialRateIndiaDTAA;

        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get { return _txtLTCGSpecialRateIndiaDTAA; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtLTCGSpecialRateIndiaDTAA_TextChanged);
                if (_txtLTCGSpecialRateIndiaDTAA != null)
                {
                    _txtLTCGSpecialRateIndiaDTAA.TextChanged -= wrappedAction;
                }
                _txtLTCGSpecialRateIndiaDTAA = value;
                if (_txtLTCGSpecialRateIndiaDTAA != null)
                {
                    _txtLTCGSpecialRateIndiaDTAA.TextChanged += wrappedAction;
                }
            }
        }

        private System.Windows.Forms.Label _Label317;

        internal virtual System.Windows.Forms.Label Label317
        {
            get { return _Label317; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label317 = value; }
        }

        private System.Windows.Forms.TextBox _txtLTCGNotChargeableTaxDTAA;

        internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA
        {
            get { return _txtLTCGNotChargeableTaxDTAA; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtLTCGNotChargeableTaxDTAA = value; }
        }

        private System.Windows.Forms.Label _Label318;

        internal virtual System.Windows.Forms.Label Label318
        {
            get { return _Label318; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label318 = value; }
        }

        private System.Windows.Forms.TextBox _txtTotalLTCGDTAA;

        internal virtual System.Windows.Forms.TextBox txtTotalLTCGDTAA
        {
            get { return _txtTotalLTCGDTAA; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _txtTotalLTCGDTAA = value; }
        }

        private System.Windows.Forms.Label _Label319;

        internal virtual System.Windows.Forms.Label Label319
        {
            get { return _Label319; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label319 = value; }
        }

        private System.Windows.Forms.Label _Label320;

        internal virtual System.Windows.Forms.Label Label320
        {
            get { return _Label320; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label320 = value; }
        }

        private System.Windows.Forms.Label _Label143;

        internal virtual System.Windows.Forms.Label Label143
        {
            get { return _Label143; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set { _Label143 = value; }
        }

        private System.Windows.Forms.TextBox _txtTotalDeduction54;

        internal virtual System.Windows.Forms.TextBox txtTotalDeduction54
        {
            get { return _txtTotalDeduction54; }

            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var wrappedAction = new System.EventHandler(txtTotalDeduction54_TextChanged);
                if (_txtTotalDeduction54 != null)
                {
                    _txtTotalDeduction54.TextChanged -= wrappedAction;
                }
                _txtTotalDeduction54 = value;
                if (_txtTotalDeduction54 != null)
                {
                    _txtTotalDeduction54.TextChanged += wrappedAction;
                }
            }
        }
    }
}
