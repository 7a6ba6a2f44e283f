using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Diagnostics;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        private global::System.Windows.Forms.Label _Label280;

        internal virtual global::System.Windows.Forms.Label Label280
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label280;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label280 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label283;

        internal virtual global::System.Windows.Forms.Label Label283
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label283;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label283 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label284;

        internal virtual global::System.Windows.Forms.Label Label284
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label284;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label284 = value;
            }
        }

        private global::System.Windows.Forms.Label _lblDITLogin;

        internal virtual global::System.Windows.Forms.Label lblDITLogin
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _lblDITLogin;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = lblDITLogin_Click;
                var withEventsField__lblDITLogin = _lblDITLogin;
                if (withEventsField__lblDITLogin != null)
                {
                    withEventsField__lblDITLogin.Click -= value_Click;
                }

                _lblDITLogin = value;
                withEventsField__lblDITLogin = _lblDITLogin;
                if (withEventsField__lblDITLogin != null)
                {
                    withEventsField__lblDITLogin.Click += value_Click;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label354;

        internal virtual global::System.Windows.Forms.Label Label354
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label354;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label354 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtAuditFirmRegNo;

        internal virtual global::System.Windows.Forms.TextBox txtAuditFirmRegNo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtAuditFirmRegNo;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtAuditFirmRegNo = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprSec160;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSec160
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSec160;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSec160 = value;
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprSec160_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprSec160_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSec160_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSec160_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label355;

        internal virtual global::System.Windows.Forms.Label Label355
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label355;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label355 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label356;

        internal virtual global::System.Windows.Forms.Label Label356
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label356;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label356 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtBP115BBF;

        internal virtual global::System.Windows.Forms.TextBox txtBP115BBF
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtBP115BBF;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtPGFromBusiness_TextChanged;
                var withEventsField__txtBP115BBF = _txtBP115BBF;
                if (withEventsField__txtBP115BBF != null)
                {
                    withEventsField__txtBP115BBF.TextChanged -= value_TextChanged;
                }

                _txtBP115BBF = value;
                withEventsField__txtBP115BBF = _txtBP115BBF;
                if (withEventsField__txtBP115BBF != null)
                {
                    withEventsField__txtBP115BBF.TextChanged += value_TextChanged;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label357;

        internal virtual global::System.Windows.Forms.Label Label357
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label357;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label357 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtTotSurcharge;

        internal virtual global::System.Windows.Forms.TextBox txtTotSurcharge
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotSurcharge;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtTaxPayableOnTotalIncome_TextChanged;
                var withEventsField__txtTotSurcharge = _txtTotSurcharge;
                if (withEventsField__txtTotSurcharge != null)
                {
                    withEventsField__txtTotSurcharge.TextChanged -= value_TextChanged;
                }

                _txtTotSurcharge = value;
                withEventsField__txtTotSurcharge = _txtTotSurcharge;
                if (withEventsField__txtTotSurcharge != null)
                {
                    withEventsField__txtTotSurcharge.TextChanged += value_TextChanged;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtSur25;

        internal virtual global::System.Windows.Forms.TextBox txtSur25
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSur25;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtSurcharge_TextChanged;
                var withEventsField__txtSur25 = _txtSur25;
                if (withEventsField__txtSur25 != null)
                {
                    withEventsField__txtSur25.TextChanged -= value_TextChanged;
                }

                _txtSur25 = value;
                withEventsField__txtSur25 = _txtSur25;
                if (withEventsField__txtSur25 != null)
                {
                    withEventsField__txtSur25.TextChanged += value_TextChanged;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label360;

        internal virtual global::System.Windows.Forms.Label Label360
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label360;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label360 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprAuditReport;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprAuditReport;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprAuditReport_MouseDown;
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprAuditReport_Advance;
                var withEventsField__sprAuditReport = _sprAuditReport;
                if (withEventsField__sprAuditReport is object)
                {
                    withEventsField__sprAuditReport.MouseDown -= value_MouseDown;
                    withEventsField__sprAuditReport.Advance -= value_Advance;
                }

                _sprAuditReport = value;
                withEventsField__sprAuditReport = _sprAuditReport;
                if (withEventsField__sprAuditReport is object)
                {
                    withEventsField__sprAuditReport.MouseDown += value_MouseDown;
                    withEventsField__sprAuditReport.Advance += value_Advance;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprAuditReport_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprAuditReport_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprAuditReport_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label362;

        internal virtual global::System.Windows.Forms.Label Label362
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label362;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label362 = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboBankFlag;

        internal virtual global::System.Windows.Forms.ComboBox cboBankFlag
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboBankFlag;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboBankFlag = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprBankForeign;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprBankForeign;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprBankForeign_MouseDown;
                var withEventsField__sprBankForeign = _sprBankForeign;
                if (withEventsField__sprBankForeign is object)
                {
                    withEventsField__sprBankForeign.MouseDown -= value_MouseDown;
                }

                _sprBankForeign = value;
                withEventsField__sprBankForeign = _sprBankForeign;
                if (withEventsField__sprBankForeign is object)
                {
                    withEventsField__sprBankForeign.MouseDown += value_MouseDown;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprBankForeign_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprBankForeign_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprBankForeign_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.MaskedTextBox _msk92E;

        internal virtual global::System.Windows.Forms.MaskedTextBox msk92E
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _msk92E;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _msk92E = value;
            }
        }

        private global::System.Windows.Forms.CheckBox _chk92E;

        internal virtual global::System.Windows.Forms.CheckBox chk92E
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _chk92E;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _chk92E = value;
            }
        }

        private global::System.Windows.Forms.Label _Label364;

        internal virtual global::System.Windows.Forms.Label Label364
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label364;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label364 = value;
            }
        }

        private global::System.Windows.Forms.ComboBox _cboSubStatus;

        internal virtual global::System.Windows.Forms.ComboBox cboSubStatus
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _cboSubStatus;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboSubStatus = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtZipCode;

        internal virtual global::System.Windows.Forms.TextBox txtZipCode
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtZipCode;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtZipCode = value;
            }
        }

        private global::System.Windows.Forms.Label _Label361;

        internal virtual global::System.Windows.Forms.Label Label361
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label361;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label361 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOtherExemptDetails;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Enter = sprExempt_Enter;
                System.EventHandler value_Leave = sprExempt_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler value_Advance = sprExempt_Advance;
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprExempt_Change;
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprOtherExemptDetails_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_EditChange = sprOtherExemptDetails_EditChange;
                var withEventsField__sprOtherExemptDetails = _sprOtherExemptDetails;
                if (withEventsField__sprOtherExemptDetails is object)
                {
                    withEventsField__sprOtherExemptDetails.Enter -= value_Enter;
                    withEventsField__sprOtherExemptDetails.Leave -= value_Leave;
                    withEventsField__sprOtherExemptDetails.Advance -= value_Advance;
                    withEventsField__sprOtherExemptDetails.Change -= value_Change;
                    withEventsField__sprOtherExemptDetails.MouseDown -= value_MouseDown;
                    withEventsField__sprOtherExemptDetails.EditChange -= value_EditChange;
                }

                _sprOtherExemptDetails = value;
                withEventsField__sprOtherExemptDetails = _sprOtherExemptDetails;
                if (withEventsField__sprOtherExemptDetails is object)
                {
                    withEventsField__sprOtherExemptDetails.Enter += value_Enter;
                    withEventsField__sprOtherExemptDetails.Leave += value_Leave;
                    withEventsField__sprOtherExemptDetails.Advance += value_Advance;
                    withEventsField__sprOtherExemptDetails.Change += value_Change;
                    withEventsField__sprOtherExemptDetails.MouseDown += value_MouseDown;
                    withEventsField__sprOtherExemptDetails.EditChange += value_EditChange;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprOtherExemptDetails_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprOtherExemptDetails_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprOtherExemptDetails_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.PictureBox _picFin;

        internal virtual global::System.Windows.Forms.PictureBox picFin
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _picFin;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = picFin_Click;
                var withEventsField__picFin = _picFin;
                if (withEventsField__picFin != null)
                {
                    withEventsField__picFin.Click -= value_Click;
                }

                _picFin = value;
                withEventsField__picFin = _picFin;
                if (withEventsField__picFin != null)
                {
                    withEventsField__picFin.Click += value_Click;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtCountryCodeMobileNo1;

        internal virtual global::System.Windows.Forms.TextBox txtCountryCodeMobileNo1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCountryCodeMobileNo1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo1 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtCountryCodeMobileNo2;

        internal virtual global::System.Windows.Forms.TextBox txtCountryCodeMobileNo2
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtCountryCodeMobileNo2;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtCountryCodeMobileNo2 = value;
            }
        }

        private global::System.Windows.Forms.Button _btnBussMaster;

        internal virtual global::System.Windows.Forms.Button btnBussMaster
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnBussMaster;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = btnBussMaster_Click;
                var withEventsField__btnBussMaster = _btnBussMaster;
                if (withEventsField__btnBussMaster != null)
                {
                    withEventsField__btnBussMaster.Click -= value_Click;
                }

                _btnBussMaster = value;
                withEventsField__btnBussMaster = _btnBussMaster;
                if (withEventsField__btnBussMaster != null)
                {
                    withEventsField__btnBussMaster.Click += value_Click;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label366;

        internal virtual global::System.Windows.Forms.Label Label366
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label366;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label366 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label367;

        internal virtual global::System.Windows.Forms.Label Label367
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label367;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label367 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtLTCGDTAARate;

        internal virtual global::System.Windows.Forms.TextBox txtLTCGDTAARate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCGDTAARate;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtLTCG15Per_TextChanged;
                var withEventsField__txtLTCGDTAARate = _txtLTCGDTAARate;
                if (withEventsField__txtLTCGDTAARate != null)
                {
                    withEventsField__txtLTCGDTAARate.TextChanged -= value_TextChanged;
                }

                _txtLTCGDTAARate = value;
                withEventsField__txtLTCGDTAARate = _txtLTCGDTAARate;
                if (withEventsField__txtLTCGDTAARate != null)
                {
                    withEventsField__txtLTCGDTAARate.TextChanged += value_TextChanged;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtSTCGDTAARate;

        internal virtual global::System.Windows.Forms.TextBox txtSTCGDTAARate
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSTCGDTAARate;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtSTCG15Per_TextChanged;
                var withEventsField__txtSTCGDTAARate = _txtSTCGDTAARate;
                if (withEventsField__txtSTCGDTAARate != null)
                {
                    withEventsField__txtSTCGDTAARate.TextChanged -= value_TextChanged;
                }

                _txtSTCGDTAARate = value;
                withEventsField__txtSTCGDTAARate = _txtSTCGDTAARate;
                if (withEventsField__txtSTCGDTAARate != null)
                {
                    withEventsField__txtSTCGDTAARate.TextChanged += value_TextChanged;
                }
            }
        }

        private global::System.Windows.Forms.TabPage _TabPage6;

        internal virtual global::System.Windows.Forms.TabPage TabPage6
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _TabPage6;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage6 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprSTCG;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSTCG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSTCG;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprSTCG_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ButtonClicked = sprSTCG_ButtonClicked;
                var withEventsField__sprSTCG = _sprSTCG;
                if (withEventsField__sprSTCG is object)
                {
                    withEventsField__sprSTCG.Change -= value_Change;
                    withEventsField__sprSTCG.ButtonClicked -= value_ButtonClicked;
                }

                _sprSTCG = value;
                withEventsField__sprSTCG = _sprSTCG;
                if (withEventsField__sprSTCG is object)
                {
                    withEventsField__sprSTCG.Change += value_Change;
                    withEventsField__sprSTCG.ButtonClicked += value_ButtonClicked;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSTCG_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtTotalCGSTCG;

        internal virtual global::System.Windows.Forms.TextBox txtTotalCGSTCG
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalCGSTCG;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_TextChanged = txtTotalLTCG_TextChanged;
                var withEventsField__txtTotalCGSTCG = _txtTotalCGSTCG;
                if (withEventsField__txtTotalCGSTCG != null)
                {
                    withEventsField__txtTotalCGSTCG.TextChanged -= value_TextChanged;
                }

                _txtTotalCGSTCG = value;
                withEventsField__txtTotalCGSTCG = _txtTotalCGSTCG;
                if (withEventsField__txtTotalCGSTCG != null)
                {
                    withEventsField__txtTotalCGSTCG.TextChanged += value_TextChanged;
                }
            }
        }

        private global::System.Windows.Forms.Label _Label207;

        internal virtual global::System.Windows.Forms.Label Label207
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label207;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label207 = value;
            }
        }

        private global::System.Windows.Forms.Panel _pnlSTCG4;

        internal virtual global::System.Windows.Forms.Panel pnlSTCG4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _pnlSTCG4;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _pnlSTCG4 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtTotalSTCGDTAA;

        internal virtual global::System.Windows.Forms.TextBox txtTotalSTCGDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtTotalSTCGDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtTotalSTCGDTAA = value;
            }
        }

        private global::System.Windows.Forms.Label _Label368;

        internal virtual global::System.Windows.Forms.Label Label368
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label368;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label368 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtSTCGSpecialRateIndiaDTAA;

        internal virtual global::System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSTCGSpecialRateIndiaDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGSpecialRateIndiaDTAA = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtSTCGNotChargeableToTaxDTAA;

        internal virtual global::System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtSTCGNotChargeableToTaxDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSTCGNotChargeableToTaxDTAA = value;
            }
        }

        private global::System.Windows.Forms.Label _Label369;

        internal virtual global::System.Windows.Forms.Label Label369
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label369;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label369 = value;
            }
        }

        private global::System.Windows.Forms.Label _Label370;

        internal virtual global::System.Windows.Forms.Label Label370
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label370;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label370 = value;
            }
        }

        private global::FarPoint.Win.Spread.FpSpread _sprSTCG4;

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSTCG4;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler value_MouseDown = sprSTCG4_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler value_ComboCloseUp = sprSTCG4_ComboCloseUp;
                FarPoint.Win.Spread.ChangeEventHandler value_Change = sprSTCG4_Change;
                var withEventsField__sprSTCG4 = _sprSTCG4;
                if (withEventsField__sprSTCG4 is object)
                {
                    withEventsField__sprSTCG4.MouseDown -= value_MouseDown;
                    withEventsField__sprSTCG4.ComboCloseUp -= value_ComboCloseUp;
                    withEventsField__sprSTCG4.Change -= value_Change;
                }

                _sprSTCG4 = value;
                withEventsField__sprSTCG4 = _sprSTCG4;
                if (withEventsField__sprSTCG4 is object)
                {
                    withEventsField__sprSTCG4.MouseDown += value_MouseDown;
                    withEventsField__sprSTCG4.ComboCloseUp += value_ComboCloseUp;
                    withEventsField__sprSTCG4.Change += value_Change;
                }
            }
        }

        private global::FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;

        internal virtual global::FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _sprSTCG4_Sheet1;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSTCG4_Sheet1 = value;
            }
        }

        private global::System.Windows.Forms.Button _btnSTCG4;

        internal virtual global::System.Windows.Forms.Button btnSTCG4
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _btnSTCG4;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler value_Click = btnSTCG4_Click;
                var withEventsField__btnSTCG4 = _btnSTCG4;
                if (withEventsField__btnSTCG4 != null)
                {
                    withEventsField__btnSTCG4.Click -= value_Click;
                }

                _btnSTCG4 = value;
                withEventsField__btnSTCG4 = _btnSTCG4;
                if (withEventsField__btnSTCG4 != null)
                {
                    withEventsField__btnSTCG4.Click += value_Click;
                }
            }
        }

        private global::System.Windows.Forms.TextBox _txtLTCGSpecialRateIndiaDTAA;

        internal virtual global::System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCGSpecialRateIndiaDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGSpecialRateIndiaDTAA = value;
            }
        }

        private global::System.Windows.Forms.Label _Label371;

        internal virtual global::System.Windows.Forms.Label Label371
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label371;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label371 = value;
            }
        }

        private global::System.Windows.Forms.TextBox _txtLTCGNotChargeableTaxDTAA;

        internal virtual global::System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _txtLTCGNotChargeableTaxDTAA;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtLTCGNotChargeableTaxDTAA = value;
            }
        }

        private global::System.Windows.Forms.Label _Label372;

        internal virtual global::System.Windows.Forms.Label Label372
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get
            {
                return _Label372;
            }

            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label372 = value;
            }
        }
    }
}
