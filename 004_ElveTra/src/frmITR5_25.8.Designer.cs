namespace ElveTra
{
    public partial class frmITR5_25 : System.Windows.Forms.Form
    {
        internal virtual System.Windows.Forms.Label Label210
        {
            get
            {
                return _Label210;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label210 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSITAXTotal
        {
            get
            {
                return _txtSITAXTotal;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _txtSITAXTotal;
                if (withEvent_2 != null)
                    withEvent_2.TextChanged -= txtSITAXTotal_TextChanged;
                _txtSITAXTotal = value;
                withEvent_2 = _txtSITAXTotal;
                if (withEvent_2 != null)
                    withEvent_2.TextChanged += txtSITAXTotal_TextChanged;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSchdSITotal
        {
            get
            {
                return _txtSchdSITotal;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _txtSchdSITotal;
                if (withEvent_2 != null)
                    withEvent_2.TextChanged -= txtSchdSITotal_TextChanged;
                _txtSchdSITotal = value;
                withEvent_2 = _txtSchdSITotal;
                if (withEvent_2 != null)
                    withEvent_2.TextChanged += txtSchdSITotal_TextChanged;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
        {
            get
            {
                return _sprIncChargebleIT3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _sprIncChargebleIT3;
                if (withEvent_2 != null)
                {
                    withEvent_2.Advance -= sprIncChargebleIT3_Advance;
                    withEvent_2.Change -= sprIncChargebleIT3_Change;
                    withEvent_2.ComboCloseUp -= sprIncChargebleIT3_ComboCloseUp;
                    withEvent_2.MouseDown -= sprIncChargebleIT3_MouseDown;
                }

                _sprIncChargebleIT3 = value;
                withEvent_2 = _sprIncChargebleIT3;
                if (withEvent_2 != null)
                {
                    withEvent_2.Advance += sprIncChargebleIT3_Advance;
                    withEvent_2.Change += sprIncChargebleIT3_Change;
                    withEvent_2.ComboCloseUp += sprIncChargebleIT3_ComboCloseUp;
                    withEvent_2.MouseDown += sprIncChargebleIT3_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
        {
            get
            {
                return _sprIncChargebleIT3_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprIncChargebleIT3_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
        {
            get
            {
                return _PicNonEReturnAckno;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _PicNonEReturnAckno;
                if (withEvent_2 != null)
                {
                    withEvent_2.Click -= PicNonEReturnAckno_Click;
                    withEvent_2.MouseEnter -= PicNonEReturnAckno_MouseEnter;
                }

                _PicNonEReturnAckno = value;
                withEvent_2 = _PicNonEReturnAckno;
                if (withEvent_2 != null)
                {
                    withEvent_2.Click += PicNonEReturnAckno_Click;
                    withEvent_2.MouseEnter += PicNonEReturnAckno_MouseEnter;
                }
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboFPI
        {
            get
            {
                return _cboFPI;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboFPI = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label212
        {
            get
            {
                return _Label212;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label212 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtSEBIRegNo
        {
            get
            {
                return _txtSEBIRegNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtSEBIRegNo = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label213
        {
            get
            {
                return _Label213;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label213 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label214
        {
            get
            {
                return _Label214;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label214 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label215
        {
            get
            {
                return _Label215;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label215 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
        {
            get
            {
                return _sprSchBA;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _sprSchBA;
                if (withEvent_2 != null)
                {
                    withEvent_2.Advance -= sprSchBA_Advance;
                    withEvent_2.MouseDown -= sprSchBA_MouseDown;
                }

                _sprSchBA = value;
                withEvent_2 = _sprSchBA;
                if (withEvent_2 != null)
                {
                    withEvent_2.Advance += sprSchBA_Advance;
                    withEvent_2.MouseDown += sprSchBA_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
        {
            get
            {
                return _sprSchBA_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label258
        {
            get
            {
                return _Label258;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label258 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label259
        {
            get
            {
                return _Label259;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label259 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label260
        {
            get
            {
                return _Label260;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label260 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
        {
            get
            {
                return _cboYNOutsideIndia;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _cboYNOutsideIndia = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label261
        {
            get
            {
                return _Label261;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label261 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
        {
            get
            {
                return _sprHouseProperty;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _sprHouseProperty;
                if (withEvent_2 != null)
                {
                    withEvent_2.Advance -= sprHouseProperty_Advance;
                    withEvent_2.MouseDown -= sprHouseProperty_MouseDown;
                    withEvent_2.Change -= sprHouseProperty_Change;
                    withEvent_2.ButtonClicked -= sprHouseProperty_ButtonClicked;
                }

                _sprHouseProperty = value;
                withEvent_2 = _sprHouseProperty;
                if (withEvent_2 != null)
                {
                    withEvent_2.Advance += sprHouseProperty_Advance;
                    withEvent_2.MouseDown += sprHouseProperty_MouseDown;
                    withEvent_2.Change += sprHouseProperty_Change;
                    withEvent_2.ButtonClicked += sprHouseProperty_ButtonClicked;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
        {
            get
            {
                return _sprHouseProperty_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprHouseProperty_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnTenantDetails
        {
            get
            {
                return _btnTenantDetails;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _btnTenantDetails;
                if (withEvent_2 != null)
                    withEvent_2.Click -= btnTenantDetails_Click;
                _btnTenantDetails = value;
                withEvent_2 = _btnTenantDetails;
                if (withEvent_2 != null)
                    withEvent_2.Click += btnTenantDetails_Click;
            }
        }

        internal virtual System.Windows.Forms.GroupBox grbTenant
        {
            get
            {
                return _grbTenant;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _grbTenant = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
        {
            get
            {
                return _sprTenantDetails;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _sprTenantDetails;
                if (withEvent_2 != null)
                {
                    withEvent_2.Advance -= sprTenantDetails_Advance;
                    withEvent_2.MouseDown -= sprTenantDetails_MouseDown;
                }

                _sprTenantDetails = value;
                withEvent_2 = _sprTenantDetails;
                if (withEvent_2 != null)
                {
                    withEvent_2.Advance += sprTenantDetails_Advance;
                    withEvent_2.MouseDown += sprTenantDetails_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
        {
            get
            {
                return _sprTenantDetails_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTenantDetails_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label124
        {
            get
            {
                return _Label124;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label124 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label278
        {
            get
            {
                return _Label278;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label278 = value;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB
        {
            get
            {
                return _sprTDS26QB;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _sprTDS26QB;
                if (withEvent_2 != null)
                {
                    withEvent_2.Enter -= sprTDS26QB_Enter;
                    withEvent_2.Leave -= sprTDS26QB_Leave;
                    withEvent_2.Advance -= sprTDS26QB_Advance;
                    withEvent_2.Change -= sprTDS26QB_Change;
                    withEvent_2.EditChange -= sprTDS26QB_EditChange;
                    withEvent_2.MouseDown -= sprTDS26QB_MouseDown;
                    withEvent_2.ComboCloseUp -= sprTDS26QB_ComboCloseUp;
                }

                _sprTDS26QB = value;
                withEvent_2 = _sprTDS26QB;
                if (withEvent_2 != null)
                {
                    withEvent_2.Enter += sprTDS26QB_Enter;
                    withEvent_2.Leave += sprTDS26QB_Leave;
                    withEvent_2.Advance += sprTDS26QB_Advance;
                    withEvent_2.Change += sprTDS26QB_Change;
                    withEvent_2.EditChange += sprTDS26QB_EditChange;
                    withEvent_2.MouseDown += sprTDS26QB_MouseDown;
                    withEvent_2.ComboCloseUp += sprTDS26QB_ComboCloseUp;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1
        {
            get
            {
                return _sprTDS26QB_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprTDS26QB_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox txtNoticeNo
        {
            get
            {
                return _txtNoticeNo;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _txtNoticeNo = value;
            }
        }

        internal virtual System.Windows.Forms.Button btnNext
        {
            get
            {
                return _btnNext;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _btnNext;
                if (withEvent_2 != null)
                    withEvent_2.Click -= btnNext_Click;
                _btnNext = value;
                withEvent_2 = _btnNext;
                if (withEvent_2 != null)
                    withEvent_2.Click += btnNext_Click;
            }
        }

        internal virtual System.Windows.Forms.Button btnPrev
        {
            get
            {
                return _btnPrev;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _btnPrev;
                if (withEvent_2 != null)
                    withEvent_2.Click -= btnPrev_Click;
                _btnPrev = value;
                withEvent_2 = _btnPrev;
                if (withEvent_2 != null)
                    withEvent_2.Click += btnPrev_Click;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
        {
            get
            {
                return _sprValidation;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _sprValidation;
                if (withEvent_2 != null)
                {
                    withEvent_2.CellClick -= sprErrorReport_CellClick;
                    withEvent_2.MouseDown -= sprValidation_MouseDown;
                }

                _sprValidation = value;
                withEvent_2 = _sprValidation;
                if (withEvent_2 != null)
                {
                    withEvent_2.CellClick += sprErrorReport_CellClick;
                    withEvent_2.MouseDown += sprValidation_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
        {
            get
            {
                return _sprValidation_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprValidation_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
        {
            get
            {
                return _mnuOption;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return _mnuInsertRow;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _mnuInsertRow;
                if (withEvent_2 != null)
                    withEvent_2.Click -= mnuInsertRow_Click;
                _mnuInsertRow = value;
                withEvent_2 = _mnuInsertRow;
                if (withEvent_2 != null)
                    withEvent_2.Click += mnuInsertRow_Click;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return _mnuDeleteRow;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _mnuDeleteRow = value;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
        {
            get
            {
                return _mnuPreview;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _mnuPreview;
                if (withEvent_2 != null)
                    withEvent_2.Click -= mnuPreview_Click;
                _mnuPreview = value;
                withEvent_2 = _mnuPreview;
                if (withEvent_2 != null)
                    withEvent_2.Click += mnuPreview_Click;
            }
        }

        internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
        {
            get
            {
                return _mnuPrint;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _mnuPrint;
                if (withEvent_2 != null)
                    withEvent_2.Click -= mnuPrint_Click;
                _mnuPrint = value;
                withEvent_2 = _mnuPrint;
                if (withEvent_2 != null)
                    withEvent_2.Click += mnuPrint_Click;
            }
        }

        internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses
        {
            get
            {
                return _sprCGSetOffLOsses;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                var withEvent_2 = _sprCGSetOffLOsses;
                if (withEvent_2 != null)
                {
                    withEvent_2.Change -= sprCGSetOffLOsses_Change;
                    withEvent_2.MouseDown -= sprCGSetOffLOsses_MouseDown;
                }

                _sprCGSetOffLOsses = value;
                withEvent_2 = _sprCGSetOffLOsses;
                if (withEvent_2 != null)
                {
                    withEvent_2.Change += sprCGSetOffLOsses_Change;
                    withEvent_2.MouseDown += sprCGSetOffLOsses_MouseDown;
                }
            }
        }

        internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1
        {
            get
            {
                return _sprCGSetOffLOsses_Sheet1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _sprCGSetOffLOsses_Sheet1 = value;
            }
        }

        internal virtual System.Windows.Forms.TabPage TabPage19
        {
            get
            {
                return _TabPage19;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TabPage19 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label76
        {
            get
            {
                return _Label76;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label76 = value;
            }
        }

        internal virtual System.Windows.Forms.ComboBox ComboBox1
        {
            get
            {
                return _ComboBox1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _ComboBox1 = value;
            }
        }

        internal virtual System.Windows.Forms.TextBox TextBox3
        {
            get
            {
                return _TextBox3;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _TextBox3 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label88
        {
            get
            {
                return _Label88;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label88 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label98
        {
            get
            {
                return _Label98;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label98 = value;
            }
        }

        internal virtual System.Windows.Forms.MaskedTextBox MaskedTextBox1
        {
            get
            {
                return _MaskedTextBox1;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _MaskedTextBox1 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label112
        {
            get
            {
                return _Label112;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label112 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label126
        {
            get
            {
                return _Label126;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label126 = value;
            }
        }

        internal virtual System.Windows.Forms.Label Label127
        {
            get
            {
                return _Label127;
            }

            [global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
            set
            {
                _Label127 = value;
            }
        }
    }
}
