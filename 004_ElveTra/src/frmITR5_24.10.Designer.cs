using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.Label _Label280;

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

        private System.Windows.Forms.Label _Label283;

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

        private System.Windows.Forms.Label _Label284;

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

        private System.Windows.Forms.Label _lblDITLogin;

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_lblDITLogin = _lblDITLogin;
                if (withEventsField_lblDITLogin != null)
                {
                    withEventsField_lblDITLogin.Click -= lblDITLogin_Click;
                }

                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += lblDITLogin_Click;
                }
            }
        }

        private System.Windows.Forms.Label _Label354;

        internal virtual System.Windows.Forms.Label Label354
        {
            get
            {
                return _Label354;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label354 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtAuditFirmRegNo;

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

        private FarPoint.Win.Spread.FpSpread _sprSec160;

        internal virtual FarPoint.Win.Spread.FpSpread sprSec160
        {
            get
            {
                return _sprSec160;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSec160 = value;
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSec160_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSec160_Sheet1
        {
            get
            {
                return _sprSec160_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSec160_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label355;

        internal virtual System.Windows.Forms.Label Label355
        {
            get
            {
                return _Label355;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label355 = value;
            }
        }

        private System.Windows.Forms.Label _Label356;

        internal virtual System.Windows.Forms.Label Label356
        {
            get
            {
                return _Label356;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label356 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtBP115BBF;

        internal virtual System.Windows.Forms.TextBox txtBP115BBF
        {
            get
            {
                return _txtBP115BBF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtBP115BBF = _txtBP115BBF;
                if (withEventsField_txtBP115BBF != null)
                {
                    withEventsField_txtBP115BBF.TextChanged -= txtPGFromBusiness_TextChanged;
                }

                _txtBP115BBF = value;
                if (_txtBP115BBF != null)
                {
                    _txtBP115BBF.TextChanged += txtPGFromBusiness_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label357;

        internal virtual System.Windows.Forms.Label Label357
        {
            get
            {
                return _Label357;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label357 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotSurcharge;

        internal virtual System.Windows.Forms.TextBox txtTotSurcharge
        {
            get
            {
                return _txtTotSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtTotSurcharge = _txtTotSurcharge;
                if (withEventsField_txtTotSurcharge != null)
                {
                    withEventsField_txtTotSurcharge.TextChanged -= txtTaxPayableOnTotalIncome_TextChanged;
                }

                _txtTotSurcharge = value;
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged += txtTaxPayableOnTotalIncome_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSur25;

        internal virtual System.Windows.Forms.TextBox txtSur25
        {
            get
            {
                return _txtSur25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtSur25 = _txtSur25;
                if (withEventsField_txtSur25 != null)
                {
                    withEventsField_txtSur25.TextChanged -= txtSurcharge_TextChanged;
                }

                _txtSur25 = value;
                if (_txtSur25 != null)
                {
                    _txtSur25.TextChanged += txtSurcharge_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label360;

        internal virtual System.Windows.Forms.Label Label360
        {
            get
            {
                return _Label360;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label360 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprAuditReport;

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get
            {
                return _sprAuditReport;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprAuditReport = _sprAuditReport;
                if (withEventsField_sprAuditReport is object)
                {
                    ((System.Windows.Forms.Control)withEventsField_sprAuditReport).MouseDown -= sprAuditReport_MouseDown;
                    withEventsField_sprAuditReport.Advance -= sprAuditReport_Advance;
                }

                _sprAuditReport = value;
                if (_sprAuditReport is object)
                {
                    ((System.Windows.Forms.Control)_sprAuditReport).MouseDown += sprAuditReport_MouseDown;
                    _sprAuditReport.Advance += sprAuditReport_Advance;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprAuditReport_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1
        {
            get
            {
                return _sprAuditReport_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprAuditReport_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Label _Label362;

        internal virtual System.Windows.Forms.Label Label362
        {
            get
            {
                return _Label362;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label362 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboBankFlag;

        internal virtual System.Windows.Forms.ComboBox cboBankFlag
        {
            get
            {
                return _cboBankFlag;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboBankFlag = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprBankForeign;

        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            get
            {
                return _sprBankForeign;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprBankForeign = _sprBankForeign;
                if (withEventsField_sprBankForeign is object)
                {
                    ((System.Windows.Forms.Control)withEventsField_sprBankForeign).MouseDown -= sprBankForeign_MouseDown;
                }

                _sprBankForeign = value;
                if (_sprBankForeign is object)
                {
                    ((System.Windows.Forms.Control)_sprBankForeign).MouseDown += sprBankForeign_MouseDown;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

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

        private System.Windows.Forms.MaskedTextBox _msk92E;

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

        private System.Windows.Forms.CheckBox _chk92E;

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

        private System.Windows.Forms.Label _Label364;

        internal virtual System.Windows.Forms.Label Label364
        {
            get
            {
                return _Label364;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label364 = value;
            }
        }

        private System.Windows.Forms.ComboBox _cboSubStatus;

        internal virtual System.Windows.Forms.ComboBox cboSubStatus
        {
            get
            {
                return _cboSubStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _cboSubStatus = value;
            }
        }

        private System.Windows.Forms.TextBox _txtZipCode;

        internal virtual System.Windows.Forms.TextBox txtZipCode
        {
            get
            {
                return _txtZipCode;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode = value;
            }
        }

        private System.Windows.Forms.Label _Label361;

        internal virtual System.Windows.Forms.Label Label361
        {
            get
            {
                return _Label361;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label361 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
        {
            get
            {
                return _sprOtherExemptDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprOtherExemptDetails = _sprOtherExemptDetails;
                if (withEventsField_sprOtherExemptDetails is object)
                {
                    ((System.Windows.Forms.Control)withEventsField_sprOtherExemptDetails).Enter -= sprExempt_Enter;
                    ((System.Windows.Forms.Control)withEventsField_sprOtherExemptDetails).Leave -= sprExempt_Leave;
                    withEventsField_sprOtherExemptDetails.Advance -= sprExempt_Advance;
                    withEventsField_sprOtherExemptDetails.Change -= sprExempt_Change;
                    ((System.Windows.Forms.Control)withEventsField_sprOtherExemptDetails).MouseDown -= sprOtherExemptDetails_MouseDown;
                    withEventsField_sprOtherExemptDetails.EditChange -= sprOtherExemptDetails_EditChange;
                }

                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails is object)
                {
                    ((System.Windows.Forms.Control)_sprOtherExemptDetails).Enter += sprExempt_Enter;
                    ((System.Windows.Forms.Control)_sprOtherExemptDetails).Leave += sprExempt_Leave;
                    _sprOtherExemptDetails.Advance += sprExempt_Advance;
                    _sprOtherExemptDetails.Change += sprExempt_Change;
                    ((System.Windows.Forms.Control)_sprOtherExemptDetails).MouseDown += sprOtherExemptDetails_MouseDown;
                    _sprOtherExemptDetails.EditChange += sprOtherExemptDetails_EditChange;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
        {
            get
            {
                return _sprOtherExemptDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherExemptDetails_Sheet1 = value;
            }
        }

        private System.Windows.Forms.PictureBox _picFin;

        internal virtual System.Windows.Forms.PictureBox picFin
        {
            get
            {
                return _picFin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_picFin = _picFin;
                if (withEventsField_picFin != null)
                {
                    withEventsField_picFin.Click -= picFin_Click;
                }

                _picFin = value;
                if (_picFin != null)
                {
                    _picFin.Click += picFin_Click;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtCountryCodeMobileNo1;

        internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo1
        {
            get
            {
                return _txtCountryCodeMobileNo1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtCountryCodeMobileNo2;

        internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo2
        {
            get
            {
                return _txtCountryCodeMobileNo2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo2 = value;
            }
        }

        private System.Windows.Forms.Button _btnBussMaster;

        internal virtual System.Windows.Forms.Button btnBussMaster
        {
            get
            {
                return _btnBussMaster;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_btnBussMaster = _btnBussMaster;
                if (withEventsField_btnBussMaster != null)
                {
                    withEventsField_btnBussMaster.Click -= btnBussMaster_Click;
                }

                _btnBussMaster = value;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click += btnBussMaster_Click;
                }
            }
        }

        private System.Windows.Forms.Label _Label366;

        internal virtual System.Windows.Forms.Label Label366
        {
            get
            {
                return _Label366;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label366 = value;
            }
        }

        private System.Windows.Forms.Label _Label367;

        internal virtual System.Windows.Forms.Label Label367
        {
            get
            {
                return _Label367;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label367 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtLTCGDTAARate;

        internal virtual System.Windows.Forms.TextBox txtLTCGDTAARate
        {
            get
            {
                return _txtLTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtLTCGDTAARate = _txtLTCGDTAARate;
                if (withEventsField_txtLTCGDTAARate != null)
                {
                    withEventsField_txtLTCGDTAARate.TextChanged -= txtLTCG15Per_TextChanged;
                }

                _txtLTCGDTAARate = value;
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged += txtLTCG15Per_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtSTCGDTAARate;

        internal virtual System.Windows.Forms.TextBox txtSTCGDTAARate
        {
            get
            {
                return _txtSTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtSTCGDTAARate = _txtSTCGDTAARate;
                if (withEventsField_txtSTCGDTAARate != null)
                {
                    withEventsField_txtSTCGDTAARate.TextChanged -= txtSTCG15Per_TextChanged;
                }

                _txtSTCGDTAARate = value;
                if (_txtSTCGDTAARate != null)
                {
                    _txtSTCGDTAARate.TextChanged += txtSTCG15Per_TextChanged;
                }
            }
        }

        private System.Windows.Forms.TabPage _TabPage6;

        internal virtual System.Windows.Forms.TabPage TabPage6
        {
            get
            {
                return _TabPage6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _TabPage6 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSTCG;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
        {
            get
            {
                return _sprSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprSTCG = _sprSTCG;
                if (withEventsField_sprSTCG is object)
                {
                    withEventsField_sprSTCG.Change -= sprSTCG_Change;
                    withEventsField_sprSTCG.ButtonClicked -= sprSTCG_ButtonClicked;
                }

                _sprSTCG = value;
                if (_sprSTCG is object)
                {
                    _sprSTCG.Change += sprSTCG_Change;
                    _sprSTCG.ButtonClicked += sprSTCG_ButtonClicked;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
        {
            get
            {
                return _sprSTCG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG_Sheet1 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalCGSTCG;

        internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
        {
            get
            {
                return _txtTotalCGSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_txtTotalCGSTCG = _txtTotalCGSTCG;
                if (withEventsField_txtTotalCGSTCG != null)
                {
                    withEventsField_txtTotalCGSTCG.TextChanged -= txtTotalLTCG_TextChanged;
                }

                _txtTotalCGSTCG = value;
                if (_txtTotalCGSTCG != null)
                {
                    _txtTotalCGSTCG.TextChanged += txtTotalLTCG_TextChanged;
                }
            }
        }

        private System.Windows.Forms.Label _Label207;

        internal virtual System.Windows.Forms.Label Label207
        {
            get
            {
                return _Label207;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label207 = value;
            }
        }

        private System.Windows.Forms.Panel _pnlSTCG4;

        internal virtual System.Windows.Forms.Panel pnlSTCG4
        {
            get
            {
                return _pnlSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _pnlSTCG4 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtTotalSTCGDTAA;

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

        private System.Windows.Forms.Label _Label368;

        internal virtual System.Windows.Forms.Label Label368
        {
            get
            {
                return _Label368;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label368 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSTCGSpecialRateIndiaDTAA;

        internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtSTCGSpecialRateIndiaDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGSpecialRateIndiaDTAA = value;
            }
        }

        private System.Windows.Forms.TextBox _txtSTCGNotChargeableToTaxDTAA;

        internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
        {
            get
            {
                return _txtSTCGNotChargeableToTaxDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }

        private System.Windows.Forms.Label _Label369;

        internal virtual System.Windows.Forms.Label Label369
        {
            get
            {
                return _Label369;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label369 = value;
            }
        }

        private System.Windows.Forms.Label _Label370;

        internal virtual System.Windows.Forms.Label Label370
        {
            get
            {
                return _Label370;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label370 = value;
            }
        }

        private FarPoint.Win.Spread.FpSpread _sprSTCG4;

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_sprSTCG4 = _sprSTCG4;
                if (withEventsField_sprSTCG4 is object)
                {
                    ((System.Windows.Forms.Control)withEventsField_sprSTCG4).MouseDown -= sprSTCG4_MouseDown;
                    withEventsField_sprSTCG4.ComboCloseUp -= sprSTCG4_ComboCloseUp;
                    withEventsField_sprSTCG4.Change -= sprSTCG4_Change;
                }

                _sprSTCG4 = value;
                if (_sprSTCG4 is object)
                {
                    ((System.Windows.Forms.Control)_sprSTCG4).MouseDown += sprSTCG4_MouseDown;
                    _sprSTCG4.ComboCloseUp += sprSTCG4_ComboCloseUp;
                    _sprSTCG4.Change += sprSTCG4_Change;
                }
            }
        }

        private FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
        {
            get
            {
                return _sprSTCG4_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG4_Sheet1 = value;
            }
        }

        private System.Windows.Forms.Button _btnSTCG4;

        internal virtual System.Windows.Forms.Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEventsField_btnSTCG4 = _btnSTCG4;
                if (withEventsField_btnSTCG4 != null)
                {
                    withEventsField_btnSTCG4.Click -= btnSTCG4_Click;
                }

                _btnSTCG4 = value;
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click += btnSTCG4_Click;
                }
            }
        }

        private System.Windows.Forms.TextBox _txtLTCGSpecialRateIndiaDTAA;

        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA
        {
            get
            {
                return _txtLTCGSpecialRateIndiaDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGSpecialRateIndiaDTAA = value;
            }
        }

        private System.Windows.Forms.Label _Label371;

        internal virtual System.Windows.Forms.Label Label371
        {
            get
            {
                return _Label371;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label371 = value;
            }
        }

        private System.Windows.Forms.TextBox _txtLTCGNotChargeableTaxDTAA;

        internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA
        {
            get
            {
                return _txtLTCGNotChargeableTaxDTAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGNotChargeableTaxDTAA = value;
            }
        }

        private System.Windows.Forms.Label _Label372;

        internal virtual System.Windows.Forms.Label Label372
        {
            get
            {
                return _Label372;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label372 = value;
            }
        }
    }
}
