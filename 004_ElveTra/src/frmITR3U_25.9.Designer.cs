using System.Runtime.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3U_25 : global::System.Windows.Forms.Form
    {
        internal virtual global::System.Windows.Forms.TextBox txtGrossAgri {
            get
            {
                return _txtGrossAgri;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = txtOtherExemptIncome_TextChanged;
                var control = _txtGrossAgri;
                if (control != null)
                {
                    control.TextChanged -= handler;
                    control.TextChanged -= txtGrossAgri_TextChanged;
                }

                _txtGrossAgri = value;
                control       = _txtGrossAgri;
                if (control != null)
                {
                    control.TextChanged += handler;
                    control.TextChanged += txtGrossAgri_TextChanged;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label290 {
            get
            {
                return _Label290;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label290 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread s {
            get
            {
                return _s;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _s = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1 {
            get
            {
                return _sprITR2SchFAG_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchFAG_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label291 {
            get
            {
                return _Label291;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label291 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtTotalDeductionAllowable {
            get
            {
                return _txtTotalDeductionAllowable;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = txtTotalDeductionAllowable_TextChanged;
                var control = _txtTotalDeductionAllowable;
                if (control != null)
                {
                    control.TextChanged -= handler;
                }

                _txtTotalDeductionAllowable = value;
                control                     = _txtTotalDeductionAllowable;
                if (control != null)
                {
                    control.TextChanged += handler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.ComboBox txtAuditorName {
            get
            {
                return _txtAuditorName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = txtAuditorName_SelectedIndexChanged;
                var control = _txtAuditorName;
                if (control != null)
                {
                    control.SelectedIndexChanged -= handler;
                }

                _txtAuditorName = value;
                control         = _txtAuditorName;
                if (control != null)
                {
                    control.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Button btnTenantDetails {
            get
            {
                return _btnTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = btnTenantDetails_Click;
                var control = _btnTenantDetails;
                if (control != null)
                {
                    control.Click -= handler;
                }

                _btnTenantDetails = value;
                control           = _btnTenantDetails;
                if (control != null)
                {
                    control.Click += handler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.GroupBox grbTenant {
            get
            {
                return _grbTenant;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbTenant = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprTenantDetails {
            get
            {
                return _sprTenantDetails;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.Windows.Forms.MouseEventHandler            mouseDownHandler = sprTenantDetails_MouseDown;
                global::FarPoint.Win.Spread.AdvanceEventHandler           advanceHandler   = sprTenantDetails_Advance;
                global::FarPoint.Win.Spread.FpSpread spread       = _sprTenantDetails;
                if (spread is object)
                {
                    spread.MouseDown -= mouseDownHandler;
                    spread.Advance -= advanceHandler;
                }

                _sprTenantDetails = value;
                spread            = _sprTenantDetails;
                if (spread is object)
                {
                    spread.MouseDown += mouseDownHandler;
                    spread.Advance += advanceHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1 {
            get
            {
                return _sprTenantDetails_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprTenantDetails_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.GroupBox grpITR2CoOwnProperty {
            get
            {
                return _grpITR2CoOwnProperty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grpITR2CoOwnProperty = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp {
            get
            {
                return _sprITR2CoOwnerProp;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler           advanceHandler   = sprITR2CoOwnerProp_Advance;
                global::System.Windows.Forms.MouseEventHandler            mouseDownHandler = sprITR2CoOwnerProp_MouseDown;
                global::FarPoint.Win.Spread.FpSpread spread       = _sprITR2CoOwnerProp;
                if (spread is object)
                {
                    spread.Advance -= advanceHandler;
                    spread.MouseDown -= mouseDownHandler;
                }

                _sprITR2CoOwnerProp = value;
                spread              = _sprITR2CoOwnerProp;
                if (spread is object)
                {
                    spread.Advance += advanceHandler;
                    spread.MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1 {
            get
            {
                return _sprITR2CoOwnerProp_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2CoOwnerProp_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchFAG {
            get
            {
                return _sprITR2SchFAG;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler           advanceHandler      = sprITR2SchFAG_Advance;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler      comboCloseUpHandler = sprITR2SchFAG_ComboCloseUp;
                global::System.Windows.Forms.KeyEventHandler              keyDownHandler      = sprITR2SchFAG_KeyDown;
                global::System.Windows.Forms.KeyEventHandler              keyUpHandler        = sprITR2SchFAG_KeyUp;
                global::System.Windows.Forms.MouseEventHandler            mouseDownHandler    = sprITR2SchFAG_MouseDown;
                global::System.EventHandler            enterHandler = sprITR2SchFAG_Enter;
                global::System.EventHandler            leaveHandler = sprITR2SchFAG_Leave;
                global::FarPoint.Win.Spread.FpSpread spread        = _sprITR2SchFAG;
                if (spread is object)
                {
                    spread.Advance -= advanceHandler;
                    spread.ComboCloseUp -= comboCloseUpHandler;
                    spread.KeyDown -= keyDownHandler;
                    spread.KeyUp -= keyUpHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }

                _sprITR2SchFAG = value;
                spread         = _sprITR2SchFAG;
                if (spread is object)
                {
                    spread.Advance += advanceHandler;
                    spread.ComboCloseUp += comboCloseUpHandler;
                    spread.KeyDown += keyDownHandler;
                    spread.KeyUp += keyUpHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprITR2SchdFSI {
            get
            {
                return _sprITR2SchdFSI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.Windows.Forms.MouseEventHandler            mouseMoveHandler    = sprITR2SchdFSI_MouseMove;
                global::FarPoint.Win.Spread.AdvanceEventHandler           advanceHandler      = sprITR2SchdFSI_Advance;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler      comboCloseUpHandler = sprITR2SchdFSI_ComboCloseUp;
                global::System.Windows.Forms.KeyEventHandler              keyDownHandler      = sprITR2SchdFSI_KeyDown;
                global::System.Windows.Forms.KeyEventHandler              keyUpHandler        = sprITR2SchdFSI_KeyUp;
                global::System.Windows.Forms.MouseEventHandler            mouseDownHandler    = sprITR2SchdFSI_MouseDown;
                global::FarPoint.Win.Spread.EditorNotifyEventHandler      editChangeHandler   = sprITR2SchdFSI_EditChange;
                global::FarPoint.Win.Spread.FpSpread spread       = _sprITR2SchdFSI;
                if (spread is object)
                {
                    spread.MouseMove -= mouseMoveHandler;
                    spread.Advance -= advanceHandler;
                    spread.ComboCloseUp -= comboCloseUpHandler;
                    spread.KeyDown -= keyDownHandler;
                    spread.KeyUp -= keyUpHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.EditChange -= editChangeHandler;
                }

                _sprITR2SchdFSI = value;
                spread          = _sprITR2SchdFSI;
                if (spread is object)
                {
                    spread.MouseMove += mouseMoveHandler;
                    spread.Advance += advanceHandler;
                    spread.ComboCloseUp += comboCloseUpHandler;
                    spread.KeyDown += keyDownHandler;
                    spread.KeyUp += keyUpHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.EditChange += editChangeHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1 {
            get
            {
                return _sprITR2SchdFSI_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprITR2SchdFSI_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.ContextMenuStrip mnuOption {
            get
            {
                return _mnuOption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _mnuOption = value;
            }
        }

        internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuInsertRow {
            get
            {
                return _mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = mnuInsertRow_Click;
                var menuItem = _mnuInsertRow;
                if (menuItem != null)
                {
                    menuItem.Click -= handler;
                }

                _mnuInsertRow = value;
                menuItem      = _mnuInsertRow;
                if (menuItem != null)
                {
                    menuItem.Click += handler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuDeleteRow {
            get
            {
                return _mnuDeleteRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = mnuDeleteRow_Click;
                var menuItem = _mnuDeleteRow;
                if (menuItem != null)
                {
                    menuItem.Click -= handler;
                }

                _mnuDeleteRow = value;
                menuItem      = _mnuDeleteRow;
                if (menuItem != null)
                {
                    menuItem.Click += handler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuPreview {
            get
            {
                return _mnuPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = mnuPreview_Click;
                var menuItem = _mnuPreview;
                if (menuItem != null)
                {
                    menuItem.Click -= handler;
                }

                _mnuPreview = value;
                menuItem    = _mnuPreview;
                if (menuItem != null)
                {
                    menuItem.Click += handler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.ToolStripMenuItem mnuPrint {
            get
            {
                return _mnuPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = mnuPrint_Click;
                var menuItem = _mnuPrint;
                if (menuItem != null)
                {
                    menuItem.Click -= handler;
                }

                _mnuPrint = value;
                menuItem  = _mnuPrint;
                if (menuItem != null)
                {
                    menuItem.Click += handler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchBA {
            get
            {
                return _sprSchBA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.Windows.Forms.MouseEventHandler            mouseDownHandler = sprSchBA_MouseDown;
                global::FarPoint.Win.Spread.AdvanceEventHandler           advanceHandler   = sprSchBA_Advance;
                global::System.EventHandler            enterHandler = sprSchBA_Enter;
                global::System.EventHandler            leaveHandler = sprSchBA_Leave;
                global::FarPoint.Win.Spread.FpSpread spread       = _sprSchBA;
                if (spread is object)
                {
                    spread.MouseDown -= mouseDownHandler;
                    spread.Advance -= advanceHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }

                _sprSchBA = value;
                spread    = _sprSchBA;
                if (spread is object)
                {
                    spread.MouseDown += mouseDownHandler;
                    spread.Advance += advanceHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchBA_Sheet1 {
            get
            {
                return _sprSchBA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchBA_Sheet1 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprHouseProperty {
            get
            {
                return _sprHouseProperty;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler            changeHandler    = sprHouseProperty_Change;
                global::FarPoint.Win.Spread.AdvanceEventHandler           advanceHandler   = sprHouseProperty_Advance;
                global::System.Windows.Forms.MouseEventHandler            mouseDownHandler = sprHouseProperty_MouseDown;
                global::FarPoint.Win.Spread.FpSpread spread       = _sprHouseProperty;
                if (spread is object)
                {
                    spread.Change -= changeHandler;
                    spread.Advance -= advanceHandler;
                    spread.MouseDown -= mouseDownHandler;
                }

                _sprHouseProperty = value;
                spread            = _sprHouseProperty;
                if (spread is object)
                {
                    spread.Change += changeHandler;
                    spread.Advance += advanceHandler;
                    spread.MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1 {
            get
            {
                return _sprHouseProperty_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprHouseProperty_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.PictureBox PicDSC {
            get
            {
                return _PicDSC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = PicDSC_Click;
                var control = _PicDSC;
                if (control != null)
                {
                    control.Click -= handler;
                }

                _PicDSC = value;
                control = _PicDSC;
                if (control != null)
                {
                    control.Click += handler;
                }
            }
        }

        internal virtual global::System.Windows.Forms.Label Label112 {
            get
            {
                return _Label112;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::System.EventHandler handler = Label112_Click;
                var control = _Label112;
                if (control != null)
                {
                    control.Click -= handler;
                }

                _Label112 = value;
                control   = _Label112;
                if (control != null)
                {
                    control.Click += handler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchAMTC16 {
            get
            {
                return _sprSchAMTC16;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.ChangeEventHandler            changeHandler = sprSchAMTC16_Change;
                global::FarPoint.Win.Spread.FpSpread spread       = _sprSchAMTC16;
                if (spread is object)
                {
                    spread.Change -= changeHandler;
                }

                _sprSchAMTC16 = value;
                spread        = _sprSchAMTC16;
                if (spread is object)
                {
                    spread.Change += changeHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchAMTC16_Sheet1 {
            get
            {
                return _sprSchAMTC16_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchAMTC16_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label32 {
            get
            {
                return _Label32;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label32 = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprSchICDS {
            get
            {
                return _sprSchICDS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler           advanceHandler   = sprSchICDS_Advance;
                global::FarPoint.Win.Spread.ChangeEventHandler            changeHandler    = sprSchICDS_Change;
                global::System.Windows.Forms.MouseEventHandler            mouseDownHandler = sprSchICDS_MouseDown;
                global::FarPoint.Win.Spread.FpSpread spread       = _sprSchICDS;
                if (spread is object)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.MouseDown -= mouseDownHandler;
                }

                _sprSchICDS = value;
                spread      = _sprSchICDS;
                if (spread is object)
                {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.MouseDown += mouseDownHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprSchICDS_Sheet1 {
            get
            {
                return _sprSchICDS_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprSchICDS_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label238 {
            get
            {
                return _Label238;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label238 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSchICDSTotal {
            get
            {
                return _txtSchICDSTotal;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchICDSTotal = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label253 {
            get
            {
                return _Label253;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label253 = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSchPTIIncome {
            get
            {
                return _txtSchPTIIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchPTIIncome = value;
            }
        }

        internal virtual global::System.Windows.Forms.TextBox txtSchPTITDS {
            get
            {
                return _txtSchPTITDS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _txtSchPTITDS = value;
            }
        }

        internal virtual global::FarPoint.Win.Spread.FpSpread sprPTI {
            get
            {
                return _sprPTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                global::FarPoint.Win.Spread.AdvanceEventHandler           advanceHandler   = sprPTI_Advance;
                global::FarPoint.Win.Spread.ChangeEventHandler            changeHandler    = sprPTI_Change;
                global::System.Windows.Forms.MouseEventHandler            mouseDownHandler = sprPTI_MouseDown;
                global::System.EventHandler            enterHandler = sprPTI_Enter;
                global::System.EventHandler            leaveHandler = sprPTI_Leave;
                global::FarPoint.Win.Spread.FpSpread spread        = _sprPTI;
                if (spread is object)
                {
                    spread.Advance -= advanceHandler;
                    spread.Change -= changeHandler;
                    spread.MouseDown -= mouseDownHandler;
                    spread.Enter -= enterHandler;
                    spread.Leave -= leaveHandler;
                }

                _sprPTI = value;
                spread  = _sprPTI;
                if (spread is object)
                {
                    spread.Advance += advanceHandler;
                    spread.Change += changeHandler;
                    spread.MouseDown += mouseDownHandler;
                    spread.Enter += enterHandler;
                    spread.Leave += leaveHandler;
                }
            }
        }

        internal virtual global::FarPoint.Win.Spread.SheetView sprPTI_Sheet1 {
            get
            {
                return _sprPTI_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _sprPTI_Sheet1 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label292 {
            get
            {
                return _Label292;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label292 = value;
            }
        }

        internal virtual global::System.Windows.Forms.Label Label287 {
            get
            {
                return _Label287;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _Label287 = value;
            }
        }
    }
}
