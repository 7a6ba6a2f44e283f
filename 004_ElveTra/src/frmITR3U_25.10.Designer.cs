using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : System.Windows.Forms.Form
    {

        internal virtual System.Windows.Forms.Label Label286
        {
            get
            {
                return _Label286;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label286 = value;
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

        internal virtual System.Windows.Forms.Label Label289
        {
            get
            {
                return _Label289;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label289 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label282
        {
            get
            {
                return _Label282;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label282 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label281
        {
            get
            {
                return _Label281;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label281 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label280
        {
            get
            {
                return _Label280;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label280 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label279
        {
            get
            {
                return _Label279;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label279 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label284
        {
            get
            {
                return _Label284;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label284 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label283
        {
            get
            {
                return _Label283;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label283 = value;
            }
        }

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = lblDITLogin_Click;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= handler;
                }

                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtBP115BBF
        {
            get
            {
                return _txtBP115BBF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtPGFromBusiness_TextChanged;
                if (_txtBP115BBF != null)
                {
                    _txtBP115BBF.TextChanged -= handler;
                }

                _txtBP115BBF = value;
                if (_txtBP115BBF != null)
                {
                    _txtBP115BBF.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label177
        {
            get
            {
                return _Label177;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label177 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label295
        {
            get
            {
                return _Label295;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label295 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label293
        {
            get
            {
                return _Label293;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label293 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotSurcharge
        {
            get
            {
                return _txtTotSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtTaxPybleOnRebate_TextChanged;
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged -= handler;
                }

                _txtTotSurcharge = value;
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSurcharge25per
        {
            get
            {
                return _txtSurcharge25per;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtSurcharge25per_TextChanged;
                if (_txtSurcharge25per != null)
                {
                    _txtSurcharge25per.TextChanged -= handler;
                }

                _txtSurcharge25per = value;
                if (_txtSurcharge25per != null)
                {
                    _txtSurcharge25per.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtScheduleAL
        {
            get
            {
                return _txtScheduleAL;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtScheduleAL = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label298
        {
            get
            {
                return _Label298;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label298 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprImmovableAsset
        {
            get
            {
                return _sprImmovableAsset;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler handler = sprImmovableAsset_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler handler1 = sprImmovableAsset_Advance;
                if (_sprImmovableAsset != null)
                {
                    _sprImmovableAsset.MouseDown -= handler;
                    _sprImmovableAsset.Advance -= handler1;
                }

                _sprImmovableAsset = value;
                if (_sprImmovableAsset != null)
                {
                    _sprImmovableAsset.MouseDown += handler;
                    _sprImmovableAsset.Advance += handler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprImmovableAsset_Sheet1
        {
            get
            {
                return _sprImmovableAsset_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprImmovableAsset_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label299
        {
            get
            {
                return _Label299;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label299 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprAOPDetails
        {
            get
            {
                return _sprAOPDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler handler = sprAOPDetails_Advance;
                MouseEventHandler handler1 = sprAOPDetails_MouseDown;
                EventHandler handler2 = sprAOPDetails_Enter;
                EventHandler handler3 = sprAOPDetails_Leave;
                if (_sprAOPDetails != null)
                {
                    _sprAOPDetails.Advance -= handler;
                    _sprAOPDetails.MouseDown -= handler1;
                    _sprAOPDetails.Enter -= handler2;
                    _sprAOPDetails.Leave -= handler3;
                }

                _sprAOPDetails = value;
                if (_sprAOPDetails != null)
                {
                    _sprAOPDetails.Advance += handler;
                    _sprAOPDetails.MouseDown += handler1;
                    _sprAOPDetails.Enter += handler2;
                    _sprAOPDetails.Leave += handler3;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAOPDetails_Sheet1
        {
            get
            {
                return _sprAOPDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAOPDetails_Sheet1 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchAlMobable
        {
            get
            {
                return _sprSchAlMobable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAlMobable = value;
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchAlMobable_Sheet1
        {
            get
            {
                return _sprSchAlMobable_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAlMobable_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtAuditFirmRegNo
        {
            get
            {
                return _txtAuditFirmRegNo;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditFirmRegNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label301
        {
            get
            {
                return _Label301;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label301 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            get
            {
                return _sprBankForeign;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler handler = sprBankForeign_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler handler1 = sprBankForeign_Advance;
                if (_sprBankForeign != null)
                {
                    _sprBankForeign.MouseDown -= handler;
                    _sprBankForeign.Advance -= handler1;
                }

                _sprBankForeign = value;
                if (_sprBankForeign != null)
                {
                    _sprBankForeign.MouseDown += handler;
                    _sprBankForeign.Advance += handler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
        {
            get
            {
                return _sprBankForeign_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprBankForeign_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label256
        {
            get
            {
                return _Label256;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label256 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox msk92E
        {
            get
            {
                return _msk92E;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _msk92E = value;
            }
        }

        internal virtual System.Windows.Forms.CheckBox chk92E
        {
            get
            {
                return _chk92E;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _chk92E = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox picFin
        {
            get
            {
                return _picFin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = picFin_Click;
                if (_picFin != null)
                {
                    _picFin.Click -= handler;
                }

                _picFin = value;
                if (_picFin != null)
                {
                    _picFin.Click += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtInt234F
        {
            get
            {
                return _txtInt234F;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtInt234A_TextChanged;
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged -= handler;
                }

                _txtInt234F = value;
                if (_txtInt234F != null)
                {
                    _txtInt234F.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label305
        {
            get
            {
                return _Label305;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label305 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label110
        {
            get
            {
                return _Label110;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label110 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed59
        {
            get
            {
                return _txtOSDed59;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtOtherGrossIncome_TextChanged;
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged -= handler;
                }

                _txtOSDed59 = value;
                if (_txtOSDed59 != null)
                {
                    _txtOSDed59.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed58
        {
            get
            {
                return _txtOSDed58;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtOtherGrossIncome_TextChanged;
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged -= handler;
                }

                _txtOSDed58 = value;
                if (_txtOSDed58 != null)
                {
                    _txtOSDed58.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label307
        {
            get
            {
                return _Label307;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label307 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label308
        {
            get
            {
                return _Label308;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label308 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed59RaceHor
        {
            get
            {
                return _txtOSDed59RaceHor;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtReceiptRaceHorse_TextChanged;
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged -= handler;
                }

                _txtOSDed59RaceHor = value;
                if (_txtOSDed59RaceHor != null)
                {
                    _txtOSDed59RaceHor.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtOSDed58RaceHor
        {
            get
            {
                return _txtOSDed58RaceHor;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtReceiptRaceHorse_TextChanged;
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged -= handler;
                }

                _txtOSDed58RaceHor = value;
                if (_txtOSDed58RaceHor != null)
                {
                    _txtOSDed58RaceHor.TextChanged += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label309
        {
            get
            {
                return _Label309;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label309 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label310
        {
            get
            {
                return _Label310;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label310 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label311
        {
            get
            {
                return _Label311;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label311 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchICDSTotalNegative
        {
            get
            {
                return _txtSchICDSTotalNegative;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotalNegative = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnBussMaster
        {
            get
            {
                return _btnBussMaster;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = btnBussMaster_Click;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click -= handler;
                }

                _btnBussMaster = value;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click += handler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCGDTAARate
        {
            get
            {
                return _txtSTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGDTAARate = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label312
        {
            get
            {
                return _Label312;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label312 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label313
        {
            get
            {
                return _Label313;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label313 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGDTAARate
        {
            get
            {
                return _txtLTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtLTCG15Per_TextChanged;
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged -= handler;
                }

                _txtLTCGDTAARate = value;
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged += handler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherAllowanceDetails
        {
            get
            {
                return _sprOtherAllowanceDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler handler = sprOtherAllowanceDetails_Change;
                MouseEventHandler handler1 = sprOtherAllowanceDetails_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler handler2 = sprOtherAllowanceDetails_Advance;
                if (_sprOtherAllowanceDetails != null)
                {
                    _sprOtherAllowanceDetails.Change -= handler;
                    _sprOtherAllowanceDetails.MouseDown -= handler1;
                    _sprOtherAllowanceDetails.Advance -= handler2;
                }

                _sprOtherAllowanceDetails = value;
                if (_sprOtherAllowanceDetails != null)
                {
                    _sprOtherAllowanceDetails.Change += handler;
                    _sprOtherAllowanceDetails.MouseDown += handler1;
                    _sprOtherAllowanceDetails.Advance += handler2;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOtherAllowanceDetails_Sheet1
        {
            get
            {
                return _sprOtherAllowanceDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherAllowanceDetails_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtTotalSTCGDTAA
        {
            get
            {
                return _txtTotalSTCGDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalSTCGDTAA = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label314
        {
            get
            {
                return _Label314;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label314 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtSTCGSpecialRateIndiaDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = txtSTCGSpecialRateIndiaDTAA_TextChanged;
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                {
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged -= handler;
                }

                _txtSTCGSpecialRateIndiaDTAA = value;
                if (_txtSTCGSpecialRateIndiaDTAA != null)
                {
                    _txtSTCGSpecialRateIndiaDTAA.TextChanged += handler;
                }
            }
        }
    }
}
