namespace ElveTra {
    public partial class frmITR5_26 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _PicNonEReturnAckno; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = PicNonEReturnAckno_Click;
                System.EventHandler EventHandler1 = PicNonEReturnAckno_MouseEnter;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click -= EventHandler;
                    _PicNonEReturnAckno.MouseEnter -= EventHandler1;
                }
                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click += EventHandler;
                    _PicNonEReturnAckno.MouseEnter += EventHandler1;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboFPI
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboFPI; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboFPI = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label212
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label212; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label212 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSEBIRegNo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtSEBIRegNo; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSEBIRegNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label213
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label213; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label213 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label214
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label214; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label214 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label215
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label215; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label215 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprSchBA; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprSchBA_Advance;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprSchBA_MouseDown;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance -= AdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprSchBA).MouseDown -= MouseEventHandler;
                }
                _sprSchBA = value;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance += AdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprSchBA).MouseDown += MouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprSchBA_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label258
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label258; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label258 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label259
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label259; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label259 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label260
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label260; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label260 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _cboYNOutsideIndia; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboYNOutsideIndia = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label261
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label261; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label261 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprHouseProperty; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprHouseProperty_Advance;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprHouseProperty_MouseDown;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprHouseProperty_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprHouseProperty_ButtonClicked;
                if (_sprHouseProperty != null)
                {
                    _sprHouseProperty.Advance -= AdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprHouseProperty).MouseDown -= MouseEventHandler;
                    _sprHouseProperty.Change -= ChangeEventHandler;
                    _sprHouseProperty.ButtonClicked -= EditorNotifyEventHandler;
                }
                _sprHouseProperty = value;
                if (_sprHouseProperty != null)
                {
                    _sprHouseProperty.Advance += AdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprHouseProperty).MouseDown += MouseEventHandler;
                    _sprHouseProperty.Change += ChangeEventHandler;
                    _sprHouseProperty.ButtonClicked += EditorNotifyEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprHouseProperty_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHouseProperty_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnTenantDetails
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _btnTenantDetails; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = btnTenantDetails_Click;
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click -= EventHandler;
                }

                _btnTenantDetails = value;
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click += EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbTenant
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _grbTenant; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbTenant = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprTenantDetails; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprTenantDetails_Advance;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprTenantDetails_MouseDown;
                if (_sprTenantDetails != null)
                {
                    _sprTenantDetails.Advance -= AdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprTenantDetails).MouseDown -= MouseEventHandler;
                }
                _sprTenantDetails = value;
                if (_sprTenantDetails != null)
                {
                    _sprTenantDetails.Advance += AdvanceEventHandler;
                    ((System.Windows.Forms.Control)_sprTenantDetails).MouseDown += MouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprTenantDetails_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTenantDetails_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label124
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label124; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label278
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label278; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label278 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprTDS26QB; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = sprTDS26QB_Enter;
                System.EventHandler EventHandler1 = sprTDS26QB_Leave;
                FarPoint.Win.Spread.AdvanceEventHandler AdvanceEventHandler = sprTDS26QB_Advance;
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprTDS26QB_Change;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler = sprTDS26QB_EditChange;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprTDS26QB_MouseDown;
                FarPoint.Win.Spread.EditorNotifyEventHandler EditorNotifyEventHandler1 = sprTDS26QB_ComboCloseUp;
                if (_sprTDS26QB != null)
                {
                    ((System.Windows.Forms.Control)_sprTDS26QB).Enter -= EventHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).Leave -= EventHandler1;
                    _sprTDS26QB.Advance -= AdvanceEventHandler;
                    _sprTDS26QB.Change -= ChangeEventHandler;
                    _sprTDS26QB.EditChange -= EditorNotifyEventHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).MouseDown -= MouseEventHandler;
                    _sprTDS26QB.ComboCloseUp -= EditorNotifyEventHandler1;
                }
                _sprTDS26QB = value;
                if (_sprTDS26QB != null)
                {
                    ((System.Windows.Forms.Control)_sprTDS26QB).Enter += EventHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).Leave += EventHandler1;
                    _sprTDS26QB.Advance += AdvanceEventHandler;
                    _sprTDS26QB.Change += ChangeEventHandler;
                    _sprTDS26QB.EditChange += EditorNotifyEventHandler;
                    ((System.Windows.Forms.Control)_sprTDS26QB).MouseDown += MouseEventHandler;
                    _sprTDS26QB.ComboCloseUp += EditorNotifyEventHandler1;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprTDS26QB_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNoticeNo
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _txtNoticeNo; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNo = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnNext
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _btnNext; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = btnNext_Click;
                if (_btnNext != null)
                {
                    _btnNext.Click -= EventHandler;
                }

                _btnNext = value;
                if (_btnNext != null)
                {
                    _btnNext.Click += EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Button btnPrev
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _btnPrev; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = btnPrev_Click;
                if (_btnPrev != null)
                {
                    _btnPrev.Click -= EventHandler;
                }

                _btnPrev = value;
                if (_btnPrev != null)
                {
                    _btnPrev.Click += EventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprValidation; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.CellClickEventHandler CellClickEventHandler = sprErrorReport_CellClick;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprValidation_MouseDown;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= CellClickEventHandler;
                    ((System.Windows.Forms.Control)_sprValidation).MouseDown -= MouseEventHandler;
                }
                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += CellClickEventHandler;
                    ((System.Windows.Forms.Control)_sprValidation).MouseDown += MouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprValidation_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _mnuOption; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _mnuInsertRow; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = mnuInsertRow_Click;
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click -= EventHandler;
                }

                _mnuInsertRow = value;
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click += EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _mnuDeleteRow; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mnuDeleteRow = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _mnuPreview; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = mnuPreview_Click;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click -= EventHandler;
                }

                _mnuPreview = value;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click += EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _mnuPrint; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = mnuPrint_Click;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click -= EventHandler;
                }

                _mnuPrint = value;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click += EventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprCGSetOffLOsses; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                FarPoint.Win.Spread.ChangeEventHandler ChangeEventHandler = sprCGSetOffLOsses_Change;
                System.Windows.Forms.MouseEventHandler MouseEventHandler = sprCGSetOffLOsses_MouseDown;
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change -= ChangeEventHandler;
                    ((System.Windows.Forms.Control)_sprCGSetOffLOsses).MouseDown -= MouseEventHandler;
                }
                _sprCGSetOffLOsses = value;
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change += ChangeEventHandler;
                    ((System.Windows.Forms.Control)_sprCGSetOffLOsses).MouseDown += MouseEventHandler;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _sprCGSetOffLOsses_Sheet1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage19
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _TabPage19; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                System.EventHandler EventHandler = TabPage19_Click;
                if (_TabPage19 != null)
                {
                    _TabPage19.Click -= EventHandler;
                }

                _TabPage19 = value;
                if (_TabPage19 != null)
                {
                    _TabPage19.Click += EventHandler;
                }
            }
        }

        internal virtual System.Windows.Forms.Label Label76
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label76; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label76 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox ComboBox1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _ComboBox1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox3
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _TextBox3; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox3 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label88
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label88; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label88 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label98
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label98; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label98 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox1
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _MaskedTextBox1; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _MaskedTextBox1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label112
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label112; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label112 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label126
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label126; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label126 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label127
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label127; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label127 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label130
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label130; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label130 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label164
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label164; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label164 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label165
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label165; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label165 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label180
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label180; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label180 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label186
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label186; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label186 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label187
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label187; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label187 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label189
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label189; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label189 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread FpSpread10
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _FpSpread10; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _FpSpread10 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label193
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label193; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label193 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label194
        {
            [System.Diagnostics.DebuggerNonUserCode()]
            get { return _Label194; }
            [System.Diagnostics.DebuggerNonUserCode()]
            [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label194 = value;
            }
        }
    }
}
