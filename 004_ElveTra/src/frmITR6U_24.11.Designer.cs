using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6U_24
    {
        [AccessedThroughProperty("sprITR2SchFAD_Sheet1")]
        private SheetView _sprITR2SchFAD_Sheet1;
        internal virtual SheetView sprITR2SchFAD_Sheet1
        {
            get
            {
                return this._sprITR2SchFAD_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchFAD_Sheet1 = value;
            }
        }
        [AccessedThroughProperty("sprITR2SchFAC")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
        {
            get
            {
                return this._sprITR2SchFAC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__sprITR2SchFAC_ComboCloseUpEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAC_ComboCloseUp);
                var withEvents__sprITR2SchFAC_KeyDownEventHandler = new KeyEventHandler(sprITR2SchFAC_KeyDown);
                var withEvents__sprITR2SchFAC_KeyUpEventHandler = new KeyEventHandler(sprITR2SchFAC_KeyUp);
                var withEvents__sprITR2SchFAC_MouseDownEventHandler = new MouseEventHandler(sprITR2SchFAC_MouseDown);
                var withEvents__sprITR2SchFAC_AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAC_Advance);
                var withEvents__sprITR2SchFAC_LeaveEventHandler = new EventHandler(sprITR2SchFAC_Leave);
                var withEvents__sprITR2SchFAC_EnterEventHandler = new EventHandler(sprSchITR2FAC_Enter);
                if (this._sprITR2SchFAC != null)
                {
                    this._sprITR2SchFAC.ComboCloseUp -= withEvents__sprITR2SchFAC_ComboCloseUpEventHandler;
                    this._sprITR2SchFAC.KeyDown -= withEvents__sprITR2SchFAC_KeyDownEventHandler;
                    this._sprITR2SchFAC.KeyUp -= withEvents__sprITR2SchFAC_KeyUpEventHandler;
                    this._sprITR2SchFAC.MouseDown -= withEvents__sprITR2SchFAC_MouseDownEventHandler;
                    this._sprITR2SchFAC.Advance -= withEvents__sprITR2SchFAC_AdvanceEventHandler;
                    this._sprITR2SchFAC.Leave -= withEvents__sprITR2SchFAC_LeaveEventHandler;
                    this._sprITR2SchFAC.Enter -= withEvents__sprITR2SchFAC_EnterEventHandler;
                }

                this._sprITR2SchFAC = value;
                if (this._sprITR2SchFAC != null)
                {
                    this._sprITR2SchFAC.ComboCloseUp += withEvents__sprITR2SchFAC_ComboCloseUpEventHandler;
                    this._sprITR2SchFAC.KeyDown += withEvents__sprITR2SchFAC_KeyDownEventHandler;
                    this._sprITR2SchFAC.KeyUp += withEvents__sprITR2SchFAC_KeyUpEventHandler;
                    this._sprITR2SchFAC.MouseDown += withEvents__sprITR2SchFAC_MouseDownEventHandler;
                    this._sprITR2SchFAC.Advance += withEvents__sprITR2SchFAC_AdvanceEventHandler;
                    this._sprITR2SchFAC.Leave += withEvents__sprITR2SchFAC_LeaveEventHandler;
                    this._sprITR2SchFAC.Enter += withEvents__sprITR2SchFAC_EnterEventHandler;
                }
            }
        }
        [AccessedThroughProperty("sprITR2SchFAC_Sheet1")]
        private SheetView _sprITR2SchFAC_Sheet1;
        internal virtual SheetView sprITR2SchFAC_Sheet1
        {
            get
            {
                return this._sprITR2SchFAC_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchFAC_Sheet1 = value;
            }
        }
        [AccessedThroughProperty("sprITR2SchFAB")]
        private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;
        internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
        {
            get
            {
                return this._sprITR2SchFAB;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__sprITR2SchFAB_ComboCloseUpEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAB_ComboCloseUp);
                var withEvents__sprITR2SchFAB_KeyDownEventHandler = new KeyEventHandler(sprITR2SchFAB_KeyDown);
                var withEvents__sprITR2SchFAB_KeyUpEventHandler = new KeyEventHandler(sprITR2SchFAB_KeyUp);
                var withEvents__sprITR2SchFAB_MouseDownEventHandler = new MouseEventHandler(sprITR2SchFAB_MouseDown);
                var withEvents__sprITR2SchFAB_AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprITR2SchFAB_Advance);
                var withEvents__sprITR2SchFAB_LeaveEventHandler = new EventHandler(sprSchITR2FAB_Leave);
                var withEvents__sprITR2SchFAB_EnterEventHandler = new EventHandler(sprITR2SchFAB_Enter);
                if (this._sprITR2SchFAB != null)
                {
                    this._sprITR2SchFAB.ComboCloseUp -= withEvents__sprITR2SchFAB_ComboCloseUpEventHandler;
                    this._sprITR2SchFAB.KeyDown -= withEvents__sprITR2SchFAB_KeyDownEventHandler;
                    this._sprITR2SchFAB.KeyUp -= withEvents__sprITR2SchFAB_KeyUpEventHandler;
                    this._sprITR2SchFAB.MouseDown -= withEvents__sprITR2SchFAB_MouseDownEventHandler;
                    this._sprITR2SchFAB.Advance -= withEvents__sprITR2SchFAB_AdvanceEventHandler;
                    this._sprITR2SchFAB.Leave -= withEvents__sprITR2SchFAB_LeaveEventHandler;
                    this._sprITR2SchFAB.Enter -= withEvents__sprITR2SchFAB_EnterEventHandler;
                }

                this._sprITR2SchFAB = value;
                if (this._sprITR2SchFAB != null)
                {
                    this._sprITR2SchFAB.ComboCloseUp += withEvents__sprITR2SchFAB_ComboCloseUpEventHandler;
                    this._sprITR2SchFAB.KeyDown += withEvents__sprITR2SchFAB_KeyDownEventHandler;
                    this._sprITR2SchFAB.KeyUp += withEvents__sprITR2SchFAB_KeyUpEventHandler;
                    this._sprITR2SchFAB.MouseDown += withEvents__sprITR2SchFAB_MouseDownEventHandler;
                    this._sprITR2SchFAB.Advance += withEvents__sprITR2SchFAB_AdvanceEventHandler;
                    this._sprITR2SchFAB.Leave += withEvents__sprITR2SchFAB_LeaveEventHandler;
                    this._sprITR2SchFAB.Enter += withEvents__sprITR2SchFAB_EnterEventHandler;
                }
            }
        }
        [AccessedThroughProperty("sprITR2SchFAB_Sheet1")]
        private SheetView _sprITR2SchFAB_Sheet1;
        internal virtual SheetView sprITR2SchFAB_Sheet1
        {
            get
            {
                return this._sprITR2SchFAB_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprITR2SchFAB_Sheet1 = value;
            }
        }
        [AccessedThroughProperty("sprSchITR2FAA")]
        private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;
        internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
        {
            get
            {
                return this._sprSchITR2FAA;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__sprSchITR2FAA_ComboCloseUp1EventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprSchITR2FAA_ComboCloseUp1);
                var withEvents__sprSchITR2FAA_KeyDownEventHandler = new KeyEventHandler(sprSchITR2FAA_KeyDown);
                var withEvents__sprSchITR2FAA_KeyUpEventHandler = new KeyEventHandler(sprSchITR2FAA_KeyUp);
                var withEvents__sprSchITR2FAA_MouseDownEventHandler = new MouseEventHandler(sprSchITR2FAA_MouseDown);
                var withEvents__sprSchITR2FAA_Advance1EventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprSchITR2FAA_Advance1);
                var withEvents__sprSchITR2FAA_LeaveEventHandler = new EventHandler(sprSchITR2FAA_Leave);
                var withEvents__sprSchITR2FAA_EnterEventHandler = new EventHandler(sprSchITR2FAA_Enter);
                if (this._sprSchITR2FAA != null)
                {
                    this._sprSchITR2FAA.ComboCloseUp -= withEvents__sprSchITR2FAA_ComboCloseUp1EventHandler;
                    this._sprSchITR2FAA.KeyDown -= withEvents__sprSchITR2FAA_KeyDownEventHandler;
                    this._sprSchITR2FAA.KeyUp -= withEvents__sprSchITR2FAA_KeyUpEventHandler;
                    this._sprSchITR2FAA.MouseDown -= withEvents__sprSchITR2FAA_MouseDownEventHandler;
                    this._sprSchITR2FAA.Advance -= withEvents__sprSchITR2FAA_Advance1EventHandler;
                    this._sprSchITR2FAA.Leave -= withEvents__sprSchITR2FAA_LeaveEventHandler;
                    this._sprSchITR2FAA.Enter -= withEvents__sprSchITR2FAA_EnterEventHandler;
                }

                this._sprSchITR2FAA = value;
                if (this._sprSchITR2FAA != null)
                {
                    this._sprSchITR2FAA.ComboCloseUp += withEvents__sprSchITR2FAA_ComboCloseUp1EventHandler;
                    this._sprSchITR2FAA.KeyDown += withEvents__sprSchITR2FAA_KeyDownEventHandler;
                    this._sprSchITR2FAA.KeyUp += withEvents__sprSchITR2FAA_KeyUpEventHandler;
                    this._sprSchITR2FAA.MouseDown += withEvents__sprSchITR2FAA_MouseDownEventHandler;
                    this._sprSchITR2FAA.Advance += withEvents__sprSchITR2FAA_Advance1EventHandler;
                    this._sprSchITR2FAA.Leave += withEvents__sprSchITR2FAA_LeaveEventHandler;
                    this._sprSchITR2FAA.Enter += withEvents__sprSchITR2FAA_EnterEventHandler;
                }
            }
        }
        [AccessedThroughProperty("sprSchITR2FAA_Sheet1")]
        private SheetView _sprSchITR2FAA_Sheet1;
        internal virtual SheetView sprSchITR2FAA_Sheet1
        {
            get
            {
                return this._sprSchITR2FAA_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchITR2FAA_Sheet1 = value;
            }
        }
        [AccessedThroughProperty("Label121")]
        private Label _Label121;
        internal virtual Label Label121
        {
            get
            {
                return this._Label121;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label121 = value;
            }
        }
        [AccessedThroughProperty("Label120")]
        private Label _Label120;
        internal virtual Label Label120
        {
            get
            {
                return this._Label120;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label120 = value;
            }
        }
        [AccessedThroughProperty("Label119")]
        private Label _Label119;
        internal virtual Label Label119
        {
            get
            {
                return this._Label119;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label119 = value;
            }
        }
        [AccessedThroughProperty("Label118")]
        private Label _Label118;
        internal virtual Label Label118
        {
            get
            {
                return this._Label118;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label118 = value;
            }
        }
        [AccessedThroughProperty("Label117")]
        private Label _Label117;
        internal virtual Label Label117
        {
            get
            {
                return this._Label117;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label117 = value;
            }
        }
        [AccessedThroughProperty("Label109")]
        private Label _Label109;
        internal virtual Label Label109
        {
            get
            {
                return this._Label109;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label109 = value;
            }
        }
        [AccessedThroughProperty("mnuOption")]
        private ContextMenuStrip _mnuOption;
        internal virtual ContextMenuStrip mnuOption
        {
            get
            {
                return this._mnuOption;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._mnuOption = value;
            }
        }
        [AccessedThroughProperty("mnuInsertRow")]
        private ToolStripMenuItem _mnuInsertRow;
        internal virtual ToolStripMenuItem mnuInsertRow
        {
            get
            {
                return this._mnuInsertRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__mnuInsertRow_ClickEventHandler = new EventHandler(mnuInsertRow_Click);
                if (this._mnuInsertRow != null)
                {
                    this._mnuInsertRow.Click -= withEvents__mnuInsertRow_ClickEventHandler;
                }

                this._mnuInsertRow = value;
                if (this._mnuInsertRow != null)
                {
                    this._mnuInsertRow.Click += withEvents__mnuInsertRow_ClickEventHandler;
                }
            }
        }
        [AccessedThroughProperty("mnuDeleteRow")]
        private ToolStripMenuItem _mnuDeleteRow;
        internal virtual ToolStripMenuItem mnuDeleteRow
        {
            get
            {
                return this._mnuDeleteRow;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__mnuDeleteRow_ClickEventHandler = new EventHandler(mnuDeleteRow_Click);
                if (this._mnuDeleteRow != null)
                {
                    this._mnuDeleteRow.Click -= withEvents__mnuDeleteRow_ClickEventHandler;
                }

                this._mnuDeleteRow = value;
                if (this._mnuDeleteRow != null)
                {
                    this._mnuDeleteRow.Click += withEvents__mnuDeleteRow_ClickEventHandler;
                }
            }
        }
        [AccessedThroughProperty("mnuPreview")]
        private ToolStripMenuItem _mnuPreview;
        internal virtual ToolStripMenuItem mnuPreview
        {
            get
            {
                return this._mnuPreview;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__mnuPreview_ClickEventHandler = new EventHandler(mnuPreview_Click);
                if (this._mnuPreview != null)
                {
                    this._mnuPreview.Click -= withEvents__mnuPreview_ClickEventHandler;
                }

                this._mnuPreview = value;
                if (this._mnuPreview != null)
                {
                    this._mnuPreview.Click += withEvents__mnuPreview_ClickEventHandler;
                }
            }
        }
        [AccessedThroughProperty("mnuPrint")]
        private ToolStripMenuItem _mnuPrint;
        internal virtual ToolStripMenuItem mnuPrint
        {
            get
            {
                return this._mnuPrint;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__mnuPrint_ClickEventHandler = new EventHandler(mnuPrint_Click);
                if (this._mnuPrint != null)
                {
                    this._mnuPrint.Click -= withEvents__mnuPrint_ClickEventHandler;
                }

                this._mnuPrint = value;
                if (this._mnuPrint != null)
                {
                    this._mnuPrint.Click += withEvents__mnuPrint_ClickEventHandler;
                }
            }
        }
        [AccessedThroughProperty("txtAuditorName")]
        private ComboBox _txtAuditorName;
        internal virtual ComboBox txtAuditorName
        {
            get
            {
                return this._txtAuditorName;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__txtAuditorName_SelectedIndexChangedEventHandler = new EventHandler(txtAuditorName_SelectedIndexChanged);
                if (this._txtAuditorName != null)
                {
                    this._txtAuditorName.SelectedIndexChanged -= withEvents__txtAuditorName_SelectedIndexChangedEventHandler;
                }

                this._txtAuditorName = value;
                if (this._txtAuditorName != null)
                {
                    this._txtAuditorName.SelectedIndexChanged += withEvents__txtAuditorName_SelectedIndexChangedEventHandler;
                }
            }
        }

        [AccessedThroughProperty("chkAutoCalculatrDEM")]
        private CheckBox _chkAutoCalculatrDEM;
        internal virtual CheckBox chkAutoCalculatrDEM
        {
            get
            {
                return this._chkAutoCalculatrDEM;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__chkAutoCalculatrDEM_CheckedChangedEventHandler = new EventHandler(chkAutoCalculatrDEM_CheckedChanged);
                if (this._chkAutoCalculatrDEM != null)
                {
                    this._chkAutoCalculatrDEM.CheckedChanged -= withEvents__chkAutoCalculatrDEM_CheckedChangedEventHandler;
                }

                this._chkAutoCalculatrDEM = value;
                if (this._chkAutoCalculatrDEM != null)
                {
                    this._chkAutoCalculatrDEM.CheckedChanged += withEvents__chkAutoCalculatrDEM_CheckedChangedEventHandler;
                }
            }
        }
        [AccessedThroughProperty("PicDSC")]
        private PictureBox _PicDSC;

        internal virtual PictureBox PicDSC
        {
            get
            {
                return this._PicDSC;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__PicDSC_ClickEventHandler = new EventHandler(PicDSC_Click);
                if (this._PicDSC != null)
                {
                    this._PicDSC.Click -= withEvents__PicDSC_ClickEventHandler;
                }

                this._PicDSC = value;
                if (this._PicDSC != null)
                {
                    this._PicDSC.Click += withEvents__PicDSC_ClickEventHandler;
                }
            }
        }
        [AccessedThroughProperty("Label363")]
        private Label _Label363;
        internal virtual Label Label363
        {
            get
            {
                return this._Label363;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__Label363_ClickEventHandler = new EventHandler(Label363_Click);
                if (this._Label363 != null)
                {
                    this._Label363.Click -= withEvents__Label363_ClickEventHandler;
                }

                this._Label363 = value;
                if (this._Label363 != null)
                {
                    this._Label363.Click += withEvents__Label363_ClickEventHandler;
                }
            }
        }
        [AccessedThroughProperty("sprMAT")]
        private FarPoint.Win.Spread.FpSpread _sprMAT;

        internal virtual FarPoint.Win.Spread.FpSpread sprMAT
        {
            get
            {
                return this._sprMAT;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__sprMAT_ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprMAT_Change);
                if (this._sprMAT != null)
                {
                    this._sprMAT.Change -= withEvents__sprMAT_ChangeEventHandler;
                }

                this._sprMAT = value;
                if (this._sprMAT != null)
                {
                    this._sprMAT.Change += withEvents__sprMAT_ChangeEventHandler;
                }
            }
        }
        [AccessedThroughProperty("lblDITLogin")]
        private Label _lblDITLogin;
        internal virtual Label lblDITLogin
        {
            get
            {
                return this._lblDITLogin;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__lblDITLogin_ClickEventHandler = new EventHandler(lblDITLogin_Click);
                if (this._lblDITLogin != null)
                {
                    this._lblDITLogin.Click -= withEvents__lblDITLogin_ClickEventHandler;
                }

                this._lblDITLogin = value;
                if (this._lblDITLogin != null)
                {
                    this._lblDITLogin.Click += withEvents__lblDITLogin_ClickEventHandler;
                }
            }
        }
        [AccessedThroughProperty("Label364")]
        private Label _Label364;
        internal virtual Label Label364
        {
            get
            {
                return this._Label364;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label364 = value;
            }
        }
        [AccessedThroughProperty("sprAuditReport")]
        private FarPoint.Win.Spread.FpSpread _sprAuditReport;
        internal virtual FarPoint.Win.Spread.FpSpread sprAuditReport
        {
            get
            {
                return this._sprAuditReport;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__sprAuditReport_ChangeEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprAuditReport_Advance);
                if (this._sprAuditReport != null)
                {
                    this._sprAuditReport.Advance -= withEvents__sprAuditReport_ChangeEventHandler;
                }

                this._sprAuditReport = value;
                if (this._sprAuditReport != null)
                {
                    this._sprAuditReport.Advance += withEvents__sprAuditReport_ChangeEventHandler;
                }
            }
        }
        [AccessedThroughProperty("sprAuditReport_Sheet1")]
        private SheetView _sprAuditReport_Sheet1;
        internal virtual SheetView sprAuditReport_Sheet1
        {
            get
            {
                return this._sprAuditReport_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprAuditReport_Sheet1 = value;
            }
        }
        [AccessedThroughProperty("Label177")]
        private Label _Label177;
        internal virtual Label Label177
        {
            get
            {
                return this._Label177;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label177 = value;
            }
        }
        [AccessedThroughProperty("sprSchICDS")]
        private FarPoint.Win.Spread.FpSpread _sprSchICDS;
        internal virtual FarPoint.Win.Spread.FpSpread sprSchICDS
        {
            get
            {
                return this._sprSchICDS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__sprSchICDS_ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprSchICDS_Change);
                var withEvents__sprSchICDS_LeaveEventHandler = new EventHandler(sprSchICDS_Leave);
                var withEvents__sprSchICDS_EnterEventHandler = new EventHandler(sprSchICDS_Enter);
                var withEvents__sprSchICDS_MouseDownEventHandler = new MouseEventHandler(sprSchICDS_MouseDown);
                if (this._sprSchICDS != null)
                {
                    this._sprSchICDS.Change -= withEvents__sprSchICDS_ChangeEventHandler;
                    this._sprSchICDS.Leave -= withEvents__sprSchICDS_LeaveEventHandler;
                    this._sprSchICDS.Enter -= withEvents__sprSchICDS_EnterEventHandler;
                    this._sprSchICDS.MouseDown -= withEvents__sprSchICDS_MouseDownEventHandler;
                }

                this._sprSchICDS = value;
                if (this._sprSchICDS != null)
                {
                    this._sprSchICDS.Change += withEvents__sprSchICDS_ChangeEventHandler;
                    this._sprSchICDS.Leave += withEvents__sprSchICDS_LeaveEventHandler;
                    this._sprSchICDS.Enter += withEvents__sprSchICDS_EnterEventHandler;
                    this._sprSchICDS.MouseDown += withEvents__sprSchICDS_MouseDownEventHandler;
                }
            }
        }
        [AccessedThroughProperty("sprSchICDS_Sheet1")]
        private SheetView _sprSchICDS_Sheet1;
        internal virtual SheetView sprSchICDS_Sheet1
        {
            get
            {
                return this._sprSchICDS_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprSchICDS_Sheet1 = value;
            }
        }
        [AccessedThroughProperty("Label365")]
        private Label _Label365;
        internal virtual Label Label365
        {
            get
            {
                return this._Label365;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label365 = value;
            }
        }
        [AccessedThroughProperty("txtSchPTIIncome")]
        private TextBox _txtSchPTIIncome;
        internal virtual TextBox txtSchPTIIncome
        {
            get
            {
                return this._txtSchPTIIncome;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSchPTIIncome = value;
            }
        }
        [AccessedThroughProperty("txtSchPTITDS")]
        private TextBox _txtSchPTITDS;
        internal virtual TextBox txtSchPTITDS
        {
            get
            {
                return this._txtSchPTITDS;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtSchPTITDS = value;
            }
        }
        [AccessedThroughProperty("sprPTI")]
        private FarPoint.Win.Spread.FpSpread _sprPTI;
        internal virtual FarPoint.Win.Spread.FpSpread sprPTI
        {
            get
            {
                return this._sprPTI;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                var withEvents__sprPTI_AdvanceEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprPTI_Advance);
                var withEvents__sprPTI_ChangeEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprPTI_Change);
                var withEvents__sprPTI_MouseDownEventHandler = new MouseEventHandler(sprPTI_MouseDown);
                if (this._sprPTI != null)
                {
                    this._sprPTI.Advance -= withEvents__sprPTI_AdvanceEventHandler;
                    this._sprPTI.Change -= withEvents__sprPTI_ChangeEventHandler;
                    this._sprPTI.MouseDown -= withEvents__sprPTI_MouseDownEventHandler;
                }

                this._sprPTI = value;
                if (this._sprPTI != null)
                {
                    this._sprPTI.Advance += withEvents__sprPTI_AdvanceEventHandler;
                    this._sprPTI.Change += withEvents__sprPTI_ChangeEventHandler;
                    this._sprPTI.MouseDown += withEvents__sprPTI_MouseDownEventHandler;
                }
            }
        }
        [AccessedThroughProperty("sprPTI_Sheet1")]
        private SheetView _sprPTI_Sheet1;
        internal virtual SheetView sprPTI_Sheet1
        {
            get
            {
                return this._sprPTI_Sheet1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._sprPTI_Sheet1 = value;
            }
        }
        [AccessedThroughProperty("Label366")]
        private Label _Label366;
        internal virtual Label Label366
        {
            get
            {
                return this._Label366;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label366 = value;
            }
        }
        [AccessedThroughProperty("Label287")]
        private Label _Label287;
        internal virtual Label Label287
        {
            get
            {
                return this._Label287;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label287 = value;
            }
        }
        [AccessedThroughProperty("Label286")]
        private Label _Label286;
        internal virtual Label Label286
        {
            get
            {
                return this._Label286;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label286 = value;
            }
        }
        [AccessedThroughProperty("Label155")]
        private Label _Label155;
        internal virtual Label Label155
        {
            get
            {
                return this._Label155;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label155 = value;
            }
        }
        [AccessedThroughProperty("Label289")]
        private Label _Label289;
        internal virtual Label Label289
        {
            get
            {
                return this._Label289;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label289 = value;
            }
        }
        [AccessedThroughProperty("Label285")]
        private Label _Label285;
        internal virtual Label Label285
        {
            get
            {
                return this._Label285;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label285 = value;
            }
        }
        [AccessedThroughProperty("Label282")]
        private Label _Label282;
        internal virtual Label Label282
        {
            get
            {
                return this._Label282;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label282 = value;
            }
        }
        [AccessedThroughProperty("Label281")]
        private Label _Label281;
        internal virtual Label Label281
        {
            get
            {
                return this._Label281;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label281 = value;
            }
        }
        [AccessedThroughProperty("Label280")]
        private Label _Label280;
        internal virtual Label Label280
        {
            get
            {
                return this._Label280;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label280 = value;
            }
        }
        [AccessedThroughProperty("Label283")]
        private Label _Label283;
        internal virtual Label Label283
        {
            get
            {
                return this._Label283;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label283 = value;
            }
        }
        [AccessedThroughProperty("Label284")]
        private Label _Label284;
        internal virtual Label Label284
        {
            get
            {
                return this._Label284;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label284 = value;
            }
        }
        [AccessedThroughProperty("Label362")]
        private Label _Label362;
        internal virtual Label Label362
        {
            get
            {
                return this._Label362;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label362 = value;
            }
        }
        [AccessedThroughProperty("txtTaxReliefAY")]
        private MaskedTextBox _txtTaxReliefAY;
        internal virtual MaskedTextBox txtTaxReliefAY
        {
            get
            {
                return this._txtTaxReliefAY;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._txtTaxReliefAY = value;
            }
        }
    }
}
