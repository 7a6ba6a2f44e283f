namespace ElveTra
{
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        private System.Windows.Forms.TextBox _txtSur25;
        private FarPoint.Win.Spread.FpSpread _sprAuditReport;
        private FarPoint.Win.Spread.FpSpread _sprBankForeign;
        private System.Windows.Forms.ComboBox _cboSubStatus;
        private FarPoint.Win.Spread.FpSpread _sprOtherExemptDetails;
        private System.Windows.Forms.PictureBox _picFin;
        private System.Windows.Forms.Button _btnBussMaster;
        private System.Windows.Forms.TextBox _txtLTCGDTAARate;
        private System.Windows.Forms.TextBox _txtSTCGDTAARate;
        private FarPoint.Win.Spread.FpSpread _sprSTCG;
        private System.Windows.Forms.TextBox _txtTotalCGSTCG;
        private FarPoint.Win.Spread.FpSpread _sprSTCG4;
        private System.Windows.Forms.Button _btnSTCG4;

        internal virtual System.Windows.Forms.TextBox txtSur25
        {
            get { return _txtSur25; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtSurcharge_TextChanged);
                if (_txtSur25 != null)
                {
                    _txtSur25.TextChanged -= textChangedHandler;
                }
                _txtSur25 = value;
                if (_txtSur25 != null)
                {
                    _txtSur25.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label360 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get { return _sprAuditReport; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprAuditReport_MouseDown);
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAuditReport_Advance);
                if (_sprAuditReport != null)
                {
                    ((System.Windows.Forms.Control)_sprAuditReport).MouseDown -= mouseDownHandler;
                    _sprAuditReport.Advance -= advanceHandler;
                }
                _sprAuditReport = value;
                if (_sprAuditReport != null)
                {
                    ((System.Windows.Forms.Control)_sprAuditReport).MouseDown += mouseDownHandler;
                    _sprAuditReport.Advance += advanceHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprAuditReport_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Label Label362 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboBankFlag { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprBankForeign
        {
            get { return _sprBankForeign; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprBankForeign_MouseDown);
                if (_sprBankForeign != null)
                {
                    ((System.Windows.Forms.Control)_sprBankForeign).MouseDown -= mouseDownHandler;
                }
                _sprBankForeign = value;
                if (_sprBankForeign != null)
                {
                    ((System.Windows.Forms.Control)_sprBankForeign).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprBankForeign_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.MaskedTextBox msk92E { get; set; }

        internal virtual System.Windows.Forms.CheckBox chk92E { get; set; }

        internal virtual System.Windows.Forms.Label Label364 { get; set; }

        internal virtual System.Windows.Forms.ComboBox cboSubStatus
        {
            get { return _cboSubStatus; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler selectedIndexChangedHandler = new System.EventHandler(cboSubStatus_SelectedIndexChanged);
                if (_cboSubStatus != null)
                {
                    _cboSubStatus.SelectedIndexChanged -= selectedIndexChangedHandler;
                }
                _cboSubStatus = value;
                if (_cboSubStatus != null)
                {
                    _cboSubStatus.SelectedIndexChanged += selectedIndexChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtZipCode { get; set; }

        internal virtual System.Windows.Forms.Label Label361 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprOtherExemptDetails
        {
            get { return _sprOtherExemptDetails; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler enterHandler = new System.EventHandler(sprExempt_Enter);
                System.EventHandler leaveHandler = new System.EventHandler(sprExempt_Leave);
                FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprExempt_Advance);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprExempt_Change);
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprOtherExemptDetails_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprOtherExemptDetails_EditChange);
                if (_sprOtherExemptDetails != null)
                {
                    ((System.Windows.Forms.Control)_sprOtherExemptDetails).Enter -= enterHandler;
                    ((System.Windows.Forms.Control)_sprOtherExemptDetails).Leave -= leaveHandler;
                    _sprOtherExemptDetails.Advance -= advanceHandler;
                    _sprOtherExemptDetails.Change -= changeHandler;
                    ((System.Windows.Forms.Control)_sprOtherExemptDetails).MouseDown -= mouseDownHandler;
                    _sprOtherExemptDetails.EditChange -= editChangeHandler;
                }
                _sprOtherExemptDetails = value;
                if (_sprOtherExemptDetails != null)
                {
                    ((System.Windows.Forms.Control)_sprOtherExemptDetails).Enter += enterHandler;
                    ((System.Windows.Forms.Control)_sprOtherExemptDetails).Leave += leaveHandler;
                    _sprOtherExemptDetails.Advance += advanceHandler;
                    _sprOtherExemptDetails.Change += changeHandler;
                    ((System.Windows.Forms.Control)_sprOtherExemptDetails).MouseDown += mouseDownHandler;
                    _sprOtherExemptDetails.EditChange += editChangeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprOtherExemptDetails_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.PictureBox picFin
        {
            get { return _picFin; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler clickHandler = new System.EventHandler(picFin_Click);
                if (_picFin != null)
                {
                    _picFin.Click -= clickHandler;
                }
                _picFin = value;
                if (_picFin != null)
                {
                    _picFin.Click += clickHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtCountryCodeMobileNo2 { get; set; }

        internal virtual System.Windows.Forms.Button btnBussMaster
        {
            get { return _btnBussMaster; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler clickHandler = new System.EventHandler(btnBussMaster_Click);
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click -= clickHandler;
                }
                _btnBussMaster = value;
                if (_btnBussMaster != null)
                {
                    _btnBussMaster.Click += clickHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label366 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLTCGDTAARate
        {
            get { return _txtLTCGDTAARate; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtLTCG125Per_TextChanged);
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged -= textChangedHandler;
                }
                _txtLTCGDTAARate = value;
                if (_txtLTCGDTAARate != null)
                {
                    _txtLTCGDTAARate.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSTCGDTAARate
        {
            get { return _txtSTCGDTAARate; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtSTCG30Per_TextChanged);
                if (_txtSTCGDTAARate != null)
                {
                    _txtSTCGDTAARate.TextChanged -= textChangedHandler;
                }
                _txtSTCGDTAARate = value;
                if (_txtSTCGDTAARate != null)
                {
                    _txtSTCGDTAARate.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage6 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
        {
            get { return _sprSTCG; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSTCG_Change);
                FarPoint.Win.Spread.EditorNotifyEventHandler buttonClickedHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSTCG_ButtonClicked);
                FarPoint.Win.Spread.CellClickEventHandler cellClickHandler = new FarPoint.Win.Spread.CellClickEventHandler(sprSTCG_CellClick);
                if (_sprSTCG != null)
                {
                    _sprSTCG.Change -= changeHandler;
                    _sprSTCG.ButtonClicked -= buttonClickedHandler;
                    _sprSTCG.CellClick -= cellClickHandler;
                }
                _sprSTCG = value;
                if (_sprSTCG != null)
                {
                    _sprSTCG.Change += changeHandler;
                    _sprSTCG.ButtonClicked += buttonClickedHandler;
                    _sprSTCG.CellClick += cellClickHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
        {
            get { return _txtTotalCGSTCG; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler textChangedHandler = new System.EventHandler(txtTotalLTCG_TextChanged);
                if (_txtTotalCGSTCG != null)
                {
                    _txtTotalCGSTCG.TextChanged -= textChangedHandler;
                }
                _txtTotalCGSTCG = value;
                if (_txtTotalCGSTCG != null)
                {
                    _txtTotalCGSTCG.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label207 { get; set; }

        internal virtual System.Windows.Forms.Panel pnlSTCG4 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalSTCGDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label368 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA { get; set; }

        internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label369 { get; set; }

        internal virtual System.Windows.Forms.Label Label370 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
        {
            get { return _sprSTCG4; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.Windows.Forms.MouseEventHandler mouseDownHandler = new System.Windows.Forms.MouseEventHandler(sprSTCG4_MouseDown);
                FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSTCG4_ComboCloseUp);
                FarPoint.Win.Spread.ChangeEventHandler changeHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSTCG4_Change);
                if (_sprSTCG4 != null)
                {
                    ((System.Windows.Forms.Control)_sprSTCG4).MouseDown -= mouseDownHandler;
                    _sprSTCG4.ComboCloseUp -= comboCloseUpHandler;
                    _sprSTCG4.Change -= changeHandler;
                }
                _sprSTCG4 = value;
                if (_sprSTCG4 != null)
                {
                    ((System.Windows.Forms.Control)_sprSTCG4).MouseDown += mouseDownHandler;
                    _sprSTCG4.ComboCloseUp += comboCloseUpHandler;
                    _sprSTCG4.Change += changeHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Button btnSTCG4
        {
            get { return _btnSTCG4; }
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler clickHandler = new System.EventHandler(btnSTCG4_Click);
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click -= clickHandler;
                }
                _btnSTCG4 = value;
                if (_btnSTCG4 != null)
                {
                    _btnSTCG4.Click += clickHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.TextBox txtLTCGSpecialRateIndiaDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label371 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtLTCGNotChargeableTaxDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label372 { get; set; }

        internal virtual System.Windows.Forms.TextBox txtTotalLTCGDTAA { get; set; }

        internal virtual System.Windows.Forms.Label Label373 { get; set; }

        internal virtual System.Windows.Forms.Panel Panel2 { get; set; }

        internal virtual System.Windows.Forms.Panel pnlLTCG52 { get; set; }

        internal virtual System.Windows.Forms.Button btnLTCG52 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct52 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct52_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Panel pnlLTCG51 { get; set; }

        internal virtual System.Windows.Forms.Button btnLTCG51 { get; set; }

        internal virtual System.Windows.Forms.Panel pnlLTCG32 { get; set; }

        internal virtual System.Windows.Forms.Button btnLTCG32 { get; set; }

        internal virtual FarPoint.Win.Spread.FpSpread sprDeduct32 { get; set; }

        internal virtual FarPoint.Win.Spread.SheetView sprDeduct32_Sheet1 { get; set; }

        internal virtual System.Windows.Forms.Panel pnlLTCG31 { get; set; }

        internal virtual System.Windows.Forms.Button btnLTCG31 { get; set; }
    }
}
