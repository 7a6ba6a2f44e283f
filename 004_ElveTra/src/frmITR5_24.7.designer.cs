using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR5_24 : System.Windows.Forms.Form
    {
        internal virtual Label Label210
        {
            get { return _Label210; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label210 = value; }
        }

        internal virtual TextBox txtSITAXTotal
        {
            get { return _txtSITAXTotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChangedHandler = new EventHandler(txtSITAXTotal_TextChanged);
                if (_txtSITAXTotal != null)
                {
                    _txtSITAXTotal.TextChanged -= textChangedHandler;
                }
                _txtSITAXTotal = value;
                if (_txtSITAXTotal != null)
                {
                    _txtSITAXTotal.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual TextBox txtSchdSITotal
        {
            get { return _txtSchdSITotal; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var textChangedHandler = new EventHandler(txtSchdSITotal_TextChanged);
                if (_txtSchdSITotal != null)
                {
                    _txtSchdSITotal.TextChanged -= textChangedHandler;
                }
                _txtSchdSITotal = value;
                if (_txtSchdSITotal != null)
                {
                    _txtSchdSITotal.TextChanged += textChangedHandler;
                }
            }
        }

        internal virtual FpSpread sprIncChargebleIT3
        {
            get { return _sprIncChargebleIT3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advanceHandler = new AdvanceEventHandler(sprIncChargebleIT3_Advance);
                var changeHandler = new ChangeEventHandler(sprIncChargebleIT3_Change);
                var comboCloseUpHandler = new EditorNotifyEventHandler(sprIncChargebleIT3_ComboCloseUp);
                var mouseDownHandler = new MouseEventHandler(sprIncChargebleIT3_MouseDown);
                if (_sprIncChargebleIT3 != null)
                {
                    _sprIncChargebleIT3.Advance -= advanceHandler;
                    _sprIncChargebleIT3.Change -= changeHandler;
                    _sprIncChargebleIT3.ComboCloseUp -= comboCloseUpHandler;
                    ((Control)_sprIncChargebleIT3).MouseDown -= mouseDownHandler;
                }
                _sprIncChargebleIT3 = value;
                if (_sprIncChargebleIT3 != null)
                {
                    _sprIncChargebleIT3.Advance += advanceHandler;
                    _sprIncChargebleIT3.Change += changeHandler;
                    _sprIncChargebleIT3.ComboCloseUp += comboCloseUpHandler;
                    ((Control)_sprIncChargebleIT3).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual SheetView sprIncChargebleIT3_Sheet1
        {
            get { return _sprIncChargebleIT3_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprIncChargebleIT3_Sheet1 = value; }
        }

        internal virtual PictureBox PicNonEReturnAckno
        {
            get { return _PicNonEReturnAckno; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new EventHandler(PicNonEReturnAckno_Click);
                var mouseEnterHandler = new EventHandler(PicNonEReturnAckno_MouseEnter);
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click -= clickHandler;
                    _PicNonEReturnAckno.MouseEnter -= mouseEnterHandler;
                }
                _PicNonEReturnAckno = value;
                if (_PicNonEReturnAckno != null)
                {
                    _PicNonEReturnAckno.Click += clickHandler;
                    _PicNonEReturnAckno.MouseEnter += mouseEnterHandler;
                }
            }
        }

        internal virtual ComboBox cboFPI
        {
            get { return _cboFPI; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboFPI = value; }
        }

        internal virtual Label Label212
        {
            get { return _Label212; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label212 = value; }
        }

        internal virtual TextBox txtSEBIRegNo
        {
            get { return _txtSEBIRegNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtSEBIRegNo = value; }
        }

        internal virtual Label Label213
        {
            get { return _Label213; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label213 = value; }
        }

        internal virtual Label Label214
        {
            get { return _Label214; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label214 = value; }
        }

        internal virtual Label Label215
        {
            get { return _Label215; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label215 = value; }
        }

        internal virtual FpSpread sprSchBA
        {
            get { return _sprSchBA; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advanceHandler = new AdvanceEventHandler(sprSchBA_Advance);
                var mouseDownHandler = new MouseEventHandler(sprSchBA_MouseDown);
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance -= advanceHandler;
                    ((Control)_sprSchBA).MouseDown -= mouseDownHandler;
                }
                _sprSchBA = value;
                if (_sprSchBA != null)
                {
                    _sprSchBA.Advance += advanceHandler;
                    ((Control)_sprSchBA).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual SheetView sprSchBA_Sheet1
        {
            get { return _sprSchBA_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprSchBA_Sheet1 = value; }
        }

        internal virtual Label Label258
        {
            get { return _Label258; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label258 = value; }
        }

        internal virtual Label Label259
        {
            get { return _Label259; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label259 = value; }
        }

        internal virtual Label Label260
        {
            get { return _Label260; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label260 = value; }
        }

        internal virtual ComboBox cboYNOutsideIndia
        {
            get { return _cboYNOutsideIndia; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _cboYNOutsideIndia = value; }
        }

        internal virtual Label Label261
        {
            get { return _Label261; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label261 = value; }
        }

        internal virtual FpSpread sprHouseProperty
        {
            get { return _sprHouseProperty; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advanceHandler = new AdvanceEventHandler(sprHouseProperty_Advance);
                var mouseDownHandler = new MouseEventHandler(sprHouseProperty_MouseDown);
                var changeHandler = new ChangeEventHandler(sprHouseProperty_Change);
                var buttonClickedHandler = new EditorNotifyEventHandler(sprHouseProperty_ButtonClicked);
                if (_sprHouseProperty != null)
                {
                    _sprHouseProperty.Advance -= advanceHandler;
                    ((Control)_sprHouseProperty).MouseDown -= mouseDownHandler;
                    _sprHouseProperty.Change -= changeHandler;
                    _sprHouseProperty.ButtonClicked -= buttonClickedHandler;
                }
                _sprHouseProperty = value;
                if (_sprHouseProperty != null)
                {
                    _sprHouseProperty.Advance += advanceHandler;
                    ((Control)_sprHouseProperty).MouseDown += mouseDownHandler;
                    _sprHouseProperty.Change += changeHandler;
                    _sprHouseProperty.ButtonClicked += buttonClickedHandler;
                }
            }
        }

        internal virtual SheetView sprHouseProperty_Sheet1
        {
            get { return _sprHouseProperty_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprHouseProperty_Sheet1 = value; }
        }

        internal virtual Button btnTenantDetails
        {
            get { return _btnTenantDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new EventHandler(btnTenantDetails_Click);
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click -= clickHandler;
                }
                _btnTenantDetails = value;
                if (_btnTenantDetails != null)
                {
                    _btnTenantDetails.Click += clickHandler;
                }
            }
        }

        internal virtual GroupBox grbTenant
        {
            get { return _grbTenant; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _grbTenant = value; }
        }

        internal virtual FpSpread sprTenantDetails
        {
            get { return _sprTenantDetails; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var advanceHandler = new AdvanceEventHandler(sprTenantDetails_Advance);
                var mouseDownHandler = new MouseEventHandler(sprTenantDetails_MouseDown);
                if (_sprTenantDetails != null)
                {
                    _sprTenantDetails.Advance -= advanceHandler;
                    ((Control)_sprTenantDetails).MouseDown -= mouseDownHandler;
                }
                _sprTenantDetails = value;
                if (_sprTenantDetails != null)
                {
                    _sprTenantDetails.Advance += advanceHandler;
                    ((Control)_sprTenantDetails).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual SheetView sprTenantDetails_Sheet1
        {
            get { return _sprTenantDetails_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTenantDetails_Sheet1 = value; }
        }

        internal virtual Label Label124
        {
            get { return _Label124; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label124 = value; }
        }

        internal virtual Label Label278
        {
            get { return _Label278; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label278 = value; }
        }

        internal virtual FpSpread sprTDS26QB
        {
            get { return _sprTDS26QB; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var enterHandler = new EventHandler(sprTDS26QB_Enter);
                var leaveHandler = new EventHandler(sprTDS26QB_Leave);
                var advanceHandler = new AdvanceEventHandler(sprTDS26QB_Advance);
                var changeHandler = new ChangeEventHandler(sprTDS26QB_Change);
                var editChangeHandler = new EditorNotifyEventHandler(sprTDS26QB_EditChange);
                var mouseDownHandler = new MouseEventHandler(sprTDS26QB_MouseDown);
                var comboCloseUpHandler = new EditorNotifyEventHandler(sprTDS26QB_ComboCloseUp);
                if (_sprTDS26QB != null)
                {
                    ((Control)_sprTDS26QB).Enter -= enterHandler;
                    ((Control)_sprTDS26QB).Leave -= leaveHandler;
                    _sprTDS26QB.Advance -= advanceHandler;
                    _sprTDS26QB.Change -= changeHandler;
                    _sprTDS26QB.EditChange -= editChangeHandler;
                    ((Control)_sprTDS26QB).MouseDown -= mouseDownHandler;
                    _sprTDS26QB.ComboCloseUp -= comboCloseUpHandler;
                }
                _sprTDS26QB = value;
                if (_sprTDS26QB != null)
                {
                    ((Control)_sprTDS26QB).Enter += enterHandler;
                    ((Control)_sprTDS26QB).Leave += leaveHandler;
                    _sprTDS26QB.Advance += advanceHandler;
                    _sprTDS26QB.Change += changeHandler;
                    _sprTDS26QB.EditChange += editChangeHandler;
                    ((Control)_sprTDS26QB).MouseDown += mouseDownHandler;
                    _sprTDS26QB.ComboCloseUp += comboCloseUpHandler;
                }
            }
        }

        internal virtual SheetView sprTDS26QB_Sheet1
        {
            get { return _sprTDS26QB_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprTDS26QB_Sheet1 = value; }
        }

        internal virtual TextBox txtNoticeNo
        {
            get { return _txtNoticeNo; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _txtNoticeNo = value; }
        }

        internal virtual Button btnNext
        {
            get { return _btnNext; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new EventHandler(btnNext_Click);
                if (_btnNext != null)
                {
                    _btnNext.Click -= clickHandler;
                }
                _btnNext = value;
                if (_btnNext != null)
                {
                    _btnNext.Click += clickHandler;
                }
            }
        }

        internal virtual Button btnPrev
        {
            get { return _btnPrev; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new EventHandler(btnPrev_Click);
                if (_btnPrev != null)
                {
                    _btnPrev.Click -= clickHandler;
                }
                _btnPrev = value;
                if (_btnPrev != null)
                {
                    _btnPrev.Click += clickHandler;
                }
            }
        }

        internal virtual FpSpread sprValidation
        {
            get { return _sprValidation; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var cellClickHandler = new CellClickEventHandler(sprErrorReport_CellClick);
                var mouseDownHandler = new MouseEventHandler(sprValidation_MouseDown);
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick -= cellClickHandler;
                    ((Control)_sprValidation).MouseDown -= mouseDownHandler;
                }
                _sprValidation = value;
                if (_sprValidation != null)
                {
                    _sprValidation.CellClick += cellClickHandler;
                    ((Control)_sprValidation).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual SheetView sprValidation_Sheet1
        {
            get { return _sprValidation_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprValidation_Sheet1 = value; }
        }

        internal virtual ContextMenuStrip mnuOption
        {
            get { return _mnuOption; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mnuOption = value; }
        }

        internal virtual ToolStripMenuItem mnuInsertRow
        {
            get { return _mnuInsertRow; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new EventHandler(mnuInsertRow_Click);
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click -= clickHandler;
                }
                _mnuInsertRow = value;
                if (_mnuInsertRow != null)
                {
                    _mnuInsertRow.Click += clickHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuDeleteRow
        {
            get { return _mnuDeleteRow; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _mnuDeleteRow = value; }
        }

        internal virtual ToolStripMenuItem mnuPreview
        {
            get { return _mnuPreview; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new EventHandler(mnuPreview_Click);
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click -= clickHandler;
                }
                _mnuPreview = value;
                if (_mnuPreview != null)
                {
                    _mnuPreview.Click += clickHandler;
                }
            }
        }

        internal virtual ToolStripMenuItem mnuPrint
        {
            get { return _mnuPrint; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var clickHandler = new EventHandler(mnuPrint_Click);
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click -= clickHandler;
                }
                _mnuPrint = value;
                if (_mnuPrint != null)
                {
                    _mnuPrint.Click += clickHandler;
                }
            }
        }

        internal virtual FpSpread sprCGSetOffLOsses
        {
            get { return _sprCGSetOffLOsses; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var changeHandler = new ChangeEventHandler(sprCGSetOffLOsses_Change);
                var mouseDownHandler = new MouseEventHandler(sprCGSetOffLOsses_MouseDown);
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change -= changeHandler;
                    ((Control)_sprCGSetOffLOsses).MouseDown -= mouseDownHandler;
                }
                _sprCGSetOffLOsses = value;
                if (_sprCGSetOffLOsses != null)
                {
                    _sprCGSetOffLOsses.Change += changeHandler;
                    ((Control)_sprCGSetOffLOsses).MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual SheetView sprCGSetOffLOsses_Sheet1
        {
            get { return _sprCGSetOffLOsses_Sheet1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _sprCGSetOffLOsses_Sheet1 = value; }
        }

        internal virtual TabPage TabPage19
        {
            get { return _TabPage19; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TabPage19 = value; }
        }

        internal virtual Label Label76
        {
            get { return _Label76; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label76 = value; }
        }

        internal virtual ComboBox ComboBox1
        {
            get { return _ComboBox1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _ComboBox1 = value; }
        }

        internal virtual TextBox TextBox3
        {
            get { return _TextBox3; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _TextBox3 = value; }
        }

        internal virtual Label Label88
        {
            get { return _Label88; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label88 = value; }
        }

        internal virtual Label Label98
        {
            get { return _Label98; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label98 = value; }
        }

        internal virtual MaskedTextBox MaskedTextBox1
        {
            get { return _MaskedTextBox1; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _MaskedTextBox1 = value; }
        }

        internal virtual Label Label112
        {
            get { return _Label112; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label112 = value; }
        }

        internal virtual Label Label126
        {
            get { return _Label126; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label126 = value; }
        }

        internal virtual Label Label127
        {
            get { return _Label127; }
            [MethodImpl(MethodImplOptions.Synchronized)]
            set { _Label127 = value; }
        }
    }
}
