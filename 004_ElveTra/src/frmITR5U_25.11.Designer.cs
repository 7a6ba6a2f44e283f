using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label281")]
        private Label _Label281;

        internal virtual Label Label281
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label280")]
        private Label _Label280;

        internal virtual Label Label280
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label283")]
        private Label _Label283;

        internal virtual Label Label283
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label284")]
        private Label _Label284;

        internal virtual Label Label284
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("lblDITLogin")]
        private Label _lblDITLogin;

        internal virtual Label lblDITLogin
        {
            get
            {
                return _lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = lblDITLogin_Click;
                if (_lblDITLogin is object)
                {
                    _lblDITLogin.Click -= obj;
                }

                _lblDITLogin = value;
                if (_lblDITLogin is object)
                {
                    _lblDITLogin.Click += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label354")]
        private Label _Label354;

        internal virtual Label Label354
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtAuditFirmRegNo")]
        private TextBox _txtAuditFirmRegNo;

        internal virtual TextBox txtAuditFirmRegNo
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSec160")]
        private FpSpread _sprSec160;

        internal virtual FpSpread sprSec160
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSec160_Sheet1")]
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label355")]
        private Label _Label355;

        internal virtual Label Label355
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label356")]
        private Label _Label356;

        internal virtual Label Label356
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtBP115BBF")]
        private TextBox _txtBP115BBF;

        internal virtual TextBox txtBP115BBF
        {
            get
            {
                return _txtBP115BBF;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtPGFromBusiness_TextChanged;
                if (_txtBP115BBF is object)
                {
                    _txtBP115BBF.TextChanged -= obj;
                }

                _txtBP115BBF = value;
                if (_txtBP115BBF is object)
                {
                    _txtBP115BBF.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label357")]
        private Label _Label357;

        internal virtual Label Label357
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotSurcharge")]
        private TextBox _txtTotSurcharge;

        internal virtual TextBox txtTotSurcharge
        {
            get
            {
                return _txtTotSurcharge;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTaxPayableOnTotalIncome_TextChanged;
                if (_txtTotSurcharge is object)
                {
                    _txtTotSurcharge.TextChanged -= obj;
                }

                _txtTotSurcharge = value;
                if (_txtTotSurcharge is object)
                {
                    _txtTotSurcharge.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSur25")]
        private TextBox _txtSur25;

        internal virtual TextBox txtSur25
        {
            get
            {
                return _txtSur25;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSurcharge_TextChanged;
                if (_txtSur25 is object)
                {
                    _txtSur25.TextChanged -= obj;
                }

                _txtSur25 = value;
                if (_txtSur25 is object)
                {
                    _txtSur25.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label360")]
        private Label _Label360;

        internal virtual Label Label360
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprAuditReport")]
        private FpSpread _sprAuditReport;

        internal virtual FpSpread sprAuditReport
        {
            get
            {
                return _sprAuditReport;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler obj = sprAuditReport_MouseDown;
                AdvanceEventHandler obj1 = sprAuditReport_Advance;
                if (_sprAuditReport is object)
                {
                    _sprAuditReport.MouseDown -= obj;
                    _sprAuditReport.Advance -= obj1;
                }

                _sprAuditReport = value;
                if (_sprAuditReport is object)
                {
                    _sprAuditReport.MouseDown += obj;
                    _sprAuditReport.Advance += obj1;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprAuditReport_Sheet1")]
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label362")]
        private Label _Label362;

        internal virtual Label Label362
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("cboBankFlag")]
        private ComboBox _cboBankFlag;

        internal virtual ComboBox cboBankFlag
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBankForeign")]
        private FpSpread _sprBankForeign;

        internal virtual FpSpread sprBankForeign
        {
            get
            {
                return _sprBankForeign;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler obj = sprBankForeign_MouseDown;
                if (_sprBankForeign is object)
                {
                    _sprBankForeign.MouseDown -= obj;
                }

                _sprBankForeign = value;
                if (_sprBankForeign is object)
                {
                    _sprBankForeign.MouseDown += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprBankForeign_Sheet1")]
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("msk92E")]
        private MaskedTextBox _msk92E;

        internal virtual MaskedTextBox msk92E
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("chk92E")]
        private CheckBox _chk92E;

        internal virtual CheckBox chk92E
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label364")]
        private Label _Label364;

        internal virtual Label Label364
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("cboSubStatus")]
        private ComboBox _cboSubStatus;

        internal virtual ComboBox cboSubStatus
        {
            get
            {
                return _cboSubStatus;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = cboSubStatus_SelectedIndexChanged;
                if (_cboSubStatus is object)
                {
                    _cboSubStatus.SelectedIndexChanged -= obj;
                }

                _cboSubStatus = value;
                if (_cboSubStatus is object)
                {
                    _cboSubStatus.SelectedIndexChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtZipCode")]
        private TextBox _txtZipCode;

        internal virtual TextBox txtZipCode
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label361")]
        private Label _Label361;

        internal virtual Label Label361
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprOtherExemptDetails")]
        private FpSpread _sprOtherExemptDetails;

        internal virtual FpSpread sprOtherExemptDetails
        {
            get
            {
                return _sprOtherExemptDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = sprExempt_Enter;
                EventHandler obj1 = sprExempt_Leave;
                AdvanceEventHandler obj2 = sprExempt_Advance;
                ChangeEventHandler obj3 = sprExempt_Change;
                MouseEventHandler obj4 = sprOtherExemptDetails_MouseDown;
                EditorNotifyEventHandler obj5 = sprOtherExemptDetails_EditChange;
                if (_sprOtherExemptDetails is object)
                {
                    _sprOtherExemptDetails.Enter -= obj;
                    _sprOtherExemptDetails.Leave -= obj1;
                    _sprOtherExemptDetails.Advance -= obj2;
                    _sprOtherExemptDetails.Change -= obj3;
                    _sprOtherExemptDetails.MouseDown -= obj4;
                    _sprOtherExemptDetails.EditChange -= obj5;
                }

                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails is object)
                {
                    _sprOtherExemptDetails.Enter += obj;
                    _sprOtherExemptDetails.Leave += obj1;
                    _sprOtherExemptDetails.Advance += obj2;
                    _sprOtherExemptDetails.Change += obj3;
                    _sprOtherExemptDetails.MouseDown += obj4;
                    _sprOtherExemptDetails.EditChange += obj5;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprOtherExemptDetails_Sheet1")]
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("picFin")]
        private PictureBox _picFin;

        internal virtual PictureBox picFin
        {
            get
            {
                return _picFin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = picFin_Click;
                if (_picFin is object)
                {
                    _picFin.Click -= obj;
                }

                _picFin = value;
                if (_picFin is object)
                {
                    _picFin.Click += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtCountryCodeMobileNo1")]
        private TextBox _txtCountryCodeMobileNo1;

        internal virtual TextBox txtCountryCodeMobileNo1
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtCountryCodeMobileNo2")]
        private TextBox _txtCountryCodeMobileNo2;

        internal virtual TextBox txtCountryCodeMobileNo2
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnBussMaster")]
        private Button _btnBussMaster;

        internal virtual Button btnBussMaster
        {
            get
            {
                return _btnBussMaster;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = btnBussMaster_Click;
                if (_btnBussMaster is object)
                {
                    _btnBussMaster.Click -= obj;
                }

                _btnBussMaster = value;
                if (_btnBussMaster is object)
                {
                    _btnBussMaster.Click += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label366")]
        private Label _Label366;

        internal virtual Label Label366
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label367")]
        private Label _Label367;

        internal virtual Label Label367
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtLTCGDTAARate")]
        private TextBox _txtLTCGDTAARate;

        internal virtual TextBox txtLTCGDTAARate
        {
            get
            {
                return _txtLTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtLTCG10Per_TextChanged;
                if (_txtLTCGDTAARate is object)
                {
                    _txtLTCGDTAARate.TextChanged -= obj;
                }

                _txtLTCGDTAARate = value;
                if (_txtLTCGDTAARate is object)
                {
                    _txtLTCGDTAARate.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSTCGDTAARate")]
        private TextBox _txtSTCGDTAARate;

        internal virtual TextBox txtSTCGDTAARate
        {
            get
            {
                return _txtSTCGDTAARate;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtSTCG15Per_TextChanged;
                if (_txtSTCGDTAARate is object)
                {
                    _txtSTCGDTAARate.TextChanged -= obj;
                }

                _txtSTCGDTAARate = value;
                if (_txtSTCGDTAARate is object)
                {
                    _txtSTCGDTAARate.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("TabPage6")]
        private TabPage _TabPage6;

        internal virtual TabPage TabPage6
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG")]
        private FpSpread _sprSTCG;

        internal virtual FpSpread sprSTCG
        {
            get
            {
                return _sprSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                ChangeEventHandler obj = sprSTCG_Change;
                EditorNotifyEventHandler obj1 = sprSTCG_ButtonClicked;
                if (_sprSTCG is object)
                {
                    _sprSTCG.Change -= obj;
                    _sprSTCG.ButtonClicked -= obj1;
                }

                _sprSTCG = value;
                if (_sprSTCG is object)
                {
                    _sprSTCG.Change += obj;
                    _sprSTCG.ButtonClicked += obj1;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG_Sheet1")]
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalCGSTCG")]
        private TextBox _txtTotalCGSTCG;

        internal virtual TextBox txtTotalCGSTCG
        {
            get
            {
                return _txtTotalCGSTCG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = txtTotalLTCG_TextChanged;
                if (_txtTotalCGSTCG is object)
                {
                    _txtTotalCGSTCG.TextChanged -= obj;
                }

                _txtTotalCGSTCG = value;
                if (_txtTotalCGSTCG is object)
                {
                    _txtTotalCGSTCG.TextChanged += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label207")]
        private Label _Label207;

        internal virtual Label Label207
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("pnlSTCG4")]
        private Panel _pnlSTCG4;

        internal virtual Panel pnlSTCG4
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalSTCGDTAA")]
        private TextBox _txtTotalSTCGDTAA;

        internal virtual TextBox txtTotalSTCGDTAA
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label368")]
        private Label _Label368;

        internal virtual Label Label368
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSTCGSpecialRateIndiaDTAA")]
        private TextBox _txtSTCGSpecialRateIndiaDTAA;

        internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtSTCGNotChargeableToTaxDTAA")]
        private TextBox _txtSTCGNotChargeableToTaxDTAA;

        internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label369")]
        private Label _Label369;

        internal virtual Label Label369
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label370")]
        private Label _Label370;

        internal virtual Label Label370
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG4")]
        private FpSpread _sprSTCG4;

        internal virtual FpSpread sprSTCG4
        {
            get
            {
                return _sprSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                MouseEventHandler obj = sprSTCG4_MouseDown;
                EditorNotifyEventHandler obj1 = sprSTCG4_ComboCloseUp;
                ChangeEventHandler obj2 = sprSTCG4_Change;
                if (_sprSTCG4 is object)
                {
                    _sprSTCG4.MouseDown -= obj;
                    _sprSTCG4.ComboCloseUp -= obj1;
                    _sprSTCG4.Change -= obj2;
                }

                _sprSTCG4 = value;
                if (_sprSTCG4 is object)
                {
                    _sprSTCG4.MouseDown += obj;
                    _sprSTCG4.ComboCloseUp += obj1;
                    _sprSTCG4.Change += obj2;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCG4_Sheet1")]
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("btnSTCG4")]
        private Button _btnSTCG4;

        internal virtual Button btnSTCG4
        {
            get
            {
                return _btnSTCG4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj = btnSTCG4_Click;
                if (_btnSTCG4 is object)
                {
                    _btnSTCG4.Click -= obj;
                }

                _btnSTCG4 = value;
                if (_btnSTCG4 is object)
                {
                    _btnSTCG4.Click += obj;
                }
            }
        }

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtLTCGSpecialRateIndiaDTAA")]
        private TextBox _txtLTCGSpecialRateIndiaDTAA;

        internal virtual TextBox txtLTCGSpecialRateIndiaDTAA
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("Label371")]
        private Label _Label371;

        internal virtual Label Label371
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

        [System.Runtime.CompilerServices.AccessedThroughProperty("txtLTCGNotChargeableTaxDTAA")]
        private TextBox _txtLTCGNotChargeableTaxDTAA;

        internal virtual TextBox txtLTCGNotChargeableTaxDTAA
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
    }
}
