using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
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

        internal virtual System.Windows.Forms.Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = lblDITLogin_Click;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click -= eventHandler;
                }

                _lblDITLogin = value;
                if (_lblDITLogin != null)
                {
                    _lblDITLogin.Click += eventHandler;
                }
            }
        }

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

        internal virtual System.Windows.Forms.TextBox txtBP115BBF
        {
            get
            {
                return _txtBP115BBF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtPGFromBusiness_TextChanged;
                if (_txtBP115BBF != null)
                {
                    _txtBP115BBF.TextChanged -= eventHandler;
                }

                _txtBP115BBF = value;
                if (_txtBP115BBF != null)
                {
                    _txtBP115BBF.TextChanged += eventHandler;
                }
            }
        }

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

        internal virtual System.Windows.Forms.TextBox txtTotSurcharge
        {
            get
            {
                return _txtTotSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTaxPayableOnTotalIncome_TextChanged;
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged -= eventHandler;
                }

                _txtTotSurcharge = value;
                if (_txtTotSurcharge != null)
                {
                    _txtTotSurcharge.TextChanged += eventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSur25
        {
            get
            {
                return _txtSur25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtSurcharge_TextChanged;
                if (_txtSur25 != null)
                {
                    _txtSur25.TextChanged -= eventHandler;
                }

                _txtSur25 = value;
                if (_txtSur25 != null)
                {
                    _txtSur25.TextChanged += eventHandler;
                }
            }
        }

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

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get
            {
                return _sprAuditReport;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler eventHandler = sprAuditReport_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprAuditReport_Advance;
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.MouseDown -= eventHandler;
                    _sprAuditReport.Advance -= advanceEventHandler;
                }

                _sprAuditReport = value;
                if (_sprAuditReport != null)
                {
                    _sprAuditReport.MouseDown += eventHandler;
                    _sprAuditReport.Advance += advanceEventHandler;
                }
            }
        }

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

        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            get
            {
                return _sprBankForeign;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler eventHandler = sprBankForeign_MouseDown;
                if (_sprBankForeign != null)
                {
                    _sprBankForeign.MouseDown -= eventHandler;
                }

                _sprBankForeign = value;
                if (_sprBankForeign != null)
                {
                    _sprBankForeign.MouseDown += eventHandler;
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

        internal virtual System.Windows.Forms.ComboBox cboSubStatus
        {
            get
            {
                return _cboSubStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = cboSubStatus_SelectedIndexChanged;
                if (_cboSubStatus != null)
                {
                    _cboSubStatus.SelectedIndexChanged -= eventHandler;
                }

                _cboSubStatus = value;
                if (_cboSubStatus != null)
                {
                    _cboSubStatus.SelectedIndexChanged += eventHandler;
                }
            }
        }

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

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
        {
            get
            {
                return _sprOtherExemptDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = sprExempt_Enter;
                EventHandler eventHandler2 = sprExempt_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprExempt_Advance;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprExempt_Change;
                MouseEventHandler eventHandler3 = sprOtherExemptDetails_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprOtherExemptDetails_EditChange;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Enter -= eventHandler;
                    _sprOtherExemptDetails.Leave -= eventHandler2;
                    _sprOtherExemptDetails.Advance -= advanceEventHandler;
                    _sprOtherExemptDetails.Change -= changeEventHandler;
                    _sprOtherExemptDetails.MouseDown -= eventHandler3;
                    _sprOtherExemptDetails.EditChange -= editorNotifyEventHandler;
                }

                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails != null)
                {
                    _sprOtherExemptDetails.Enter += eventHandler;
                    _sprOtherExemptDetails.Leave += eventHandler2;
                    _sprOtherExemptDetails.Advance += advanceEventHandler;
                    _sprOtherExemptDetails.Change += changeEventHandler;
                    _sprOtherExemptDetails.MouseDown += eventHandler3;
                    _sprOtherExemptDetails.EditChange += editorNotifyEventHandler;
                }
            }
        }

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

        internal virtual System.Windows.Forms.PictureBox picFin
        {
            get
            {
                return _picFin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = picFin_Click;
                if (_picFin != null)
                {
                    _picFin.Click -= eventHandler;
                }

                _picFin = value;
                if (_picFin != null)
                {
                    _picFin.Click += eventHandler;
                }
            }
        }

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

        internal virtual System.Windows.Forms.Button btnBussMaster
        {
            get
            {
                return _btnBussMaster;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnBussMaster_Click;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click -= eventHandler;
                }

                _btnBussMaster = value;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click += eventHandler;
                }
            }
        }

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

        internal virtual System.Windows.Forms.TextBox txtLTCGDTAARate
        {
            get
            {
                return _txtLTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtLTCG10Per_TextChanged;
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged -= eventHandler;
                }

                _txtLTCGDTAARate = value;
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged += eventHandler;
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
                EventHandler eventHandler = txtSTCG15Per_TextChanged;
                if (_txtSTCGDTAARate != null)
                {
                    _txtSTCGDTAARate.TextChanged -= eventHandler;
                }

                _txtSTCGDTAARate = value;
                if (_txtSTCGDTAARate != null)
                {
                    _txtSTCGDTAARate.TextChanged += eventHandler;
                }
            }
        }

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

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
        {
            get
            {
                return _sprSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSTCG_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSTCG_ButtonClicked;
                if (_sprSTCG != null)
                {
                    _sprSTCG.Change -= changeEventHandler;
                    _sprSTCG.ButtonClicked -= editorNotifyEventHandler;
                }

                _sprSTCG = value;
                if (_sprSTCG != null)
                {
                    _sprSTCG.Change += changeEventHandler;
                    _sprSTCG.ButtonClicked += editorNotifyEventHandler;
                }
            }
        }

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

        internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
        {
            get
            {
                return _txtTotalCGSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = txtTotalLTCG_TextChanged;
                if (_txtTotalCGSTCG != null)
                {
                    _txtTotalCGSTCG.TextChanged -= eventHandler;
                }

                _txtTotalCGSTCG = value;
                if (_txtTotalCGSTCG != null)
                {
                    _txtTotalCGSTCG.TextChanged += eventHandler;
                }
            }
        }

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

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler eventHandler = sprSTCG4_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprSTCG4_ComboCloseUp;
                FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSTCG4_Change;
                if (_sprSTCG4 != null)
                {
                    _sprSTCG4.MouseDown -= eventHandler;
                    _sprSTCG4.ComboCloseUp -= editorNotifyEventHandler;
                    _sprSTCG4.Change -= changeEventHandler;
                }

                _sprSTCG4 = value;
                if (_sprSTCG4 != null)
                {
                    _sprSTCG4.MouseDown += eventHandler;
                    _sprSTCG4.ComboCloseUp += editorNotifyEventHandler;
                    _sprSTCG4.Change += changeEventHandler;
                }
            }
        }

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

        internal virtual System.Windows.Forms.Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler eventHandler = btnSTCG4_Click;
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click -= eventHandler;
                }

                _btnSTCG4 = value;
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click += eventHandler;
                }
            }
        }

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
