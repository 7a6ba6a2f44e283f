using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;

using System;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		private Label _Label210;

		internal virtual Label Label210 {
			get { return _Label210; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label210 = value;
			}
		}
		private TextBox _txtSITAXTotal;
        internal virtual TextBox txtSITAXTotal
		{
			get { return _txtSITAXTotal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtSITAXTotal_TextChanged;
				TextBox withEventsField__txtSITAXTotal = _txtSITAXTotal;
				if ((withEventsField__txtSITAXTotal != null)) {
					withEventsField__txtSITAXTotal.TextChanged -= eventHandler;
				}
				_txtSITAXTotal = value;
				withEventsField__txtSITAXTotal = _txtSITAXTotal;
				if ((withEventsField__txtSITAXTotal != null)) {
					withEventsField__txtSITAXTotal.TextChanged += eventHandler;
				}
			}
		}
		
		private TextBox _txtSchdSITotal;
        internal virtual TextBox txtSchdSITotal
		{
			get { return _txtSchdSITotal; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtSchdSITotal_TextChanged;
				TextBox withEventsField__txtSchdSITotal = _txtSchdSITotal;
				if ((withEventsField__txtSchdSITotal != null)) {
					withEventsField__txtSchdSITotal.TextChanged -= eventHandler;
				}
				_txtSchdSITotal = value;
				withEventsField__txtSchdSITotal = _txtSchdSITotal;
				if ((withEventsField__txtSchdSITotal != null)) {
					withEventsField__txtSchdSITotal.TextChanged += eventHandler;
				}
			}
		}
		
		private FarPoint.Win.Spread.FpSpread _sprIncChargebleIT3;
        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3
		{
			get { return _sprIncChargebleIT3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprIncChargebleIT3_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprIncChargebleIT3_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprIncChargebleIT3_ComboCloseUp;
				MouseEventHandler mouseEventHandler = sprIncChargebleIT3_MouseDown;
				FarPoint.Win.Spread.FpSpread withEventsField__sprIncChargebleIT3 = _sprIncChargebleIT3;
				if ((withEventsField__sprIncChargebleIT3 != null)) {
					withEventsField__sprIncChargebleIT3.Advance -= advanceEventHandler;
					withEventsField__sprIncChargebleIT3.Change -= changeEventHandler;
					withEventsField__sprIncChargebleIT3.ComboCloseUp -= editorNotifyEventHandler;
					((Control)withEventsField__sprIncChargebleIT3).MouseDown -= mouseEventHandler;
				}
				_sprIncChargebleIT3 = value;
				withEventsField__sprIncChargebleIT3 = _sprIncChargebleIT3;
				if ((withEventsField__sprIncChargebleIT3 != null)) {
					withEventsField__sprIncChargebleIT3.Advance += advanceEventHandler;
					withEventsField__sprIncChargebleIT3.Change += changeEventHandler;
					withEventsField__sprIncChargebleIT3.ComboCloseUp += editorNotifyEventHandler;
					((Control)withEventsField__sprIncChargebleIT3).MouseDown += mouseEventHandler;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprIncChargebleIT3_Sheet1;
        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1
		{
			get { return _sprIncChargebleIT3_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprIncChargebleIT3_Sheet1 = value;
			}
		}
		private PictureBox _PicNonEReturnAckno;

        internal virtual PictureBox PicNonEReturnAckno
		{
			get { return _PicNonEReturnAckno; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = PicNonEReturnAckno_Click;
				EventHandler eventHandler1 = PicNonEReturnAckno_MouseEnter;
				PictureBox withEventsField__PicNonEReturnAckno = _PicNonEReturnAckno;
				if ((withEventsField__PicNonEReturnAckno != null)) {
					withEventsField__PicNonEReturnAckno.Click -= eventHandler;
					withEventsField__PicNonEReturnAckno.MouseEnter -= eventHandler1;
				}
				_PicNonEReturnAckno = value;
				withEventsField__PicNonEReturnAckno = _PicNonEReturnAckno;
				if ((withEventsField__PicNonEReturnAckno != null)) {
					withEventsField__PicNonEReturnAckno.Click += eventHandler;
					withEventsField__PicNonEReturnAckno.MouseEnter += eventHandler1;
				}
			}
		}
		private ComboBox _cboFPI;

		internal virtual ComboBox cboFPI {
			get { return _cboFPI; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_cboFPI = value;
			}
		}
		private Label _Label212;

		internal virtual Label Label212 {
			get { return _Label212; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label212 = value;
			}
		}
		private TextBox _txtSEBIRegNo;

		internal virtual TextBox txtSEBIRegNo {
			get { return _txtSEBIRegNo; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtSEBIRegNo = value;
			}
		}
		private Label _Label213;

		internal virtual Label Label213 {
			get { return _Label213; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label213 = value;
			}
		}
		private Label _Label214;

		internal virtual Label Label214 {
			get { return _Label214; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label214 = value;
			}
		}
		private Label _Label215;

		internal virtual Label Label215 {
			get { return _Label215; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label215 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprSchBA;

        internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
		{
			get { return _sprSchBA; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprSchBA_Advance;
				MouseEventHandler mouseEventHandler = sprSchBA_MouseDown;
				FarPoint.Win.Spread.FpSpread withEventsField__sprSchBA = _sprSchBA;
				if ((withEventsField__sprSchBA != null)) {
					withEventsField__sprSchBA.Advance -= advanceEventHandler;
					((Control)withEventsField__sprSchBA).MouseDown -= mouseEventHandler;
				}
				_sprSchBA = value;
				withEventsField__sprSchBA = _sprSchBA;
				if ((withEventsField__sprSchBA != null)) {
					withEventsField__sprSchBA.Advance += advanceEventHandler;
					((Control)withEventsField__sprSchBA).MouseDown += mouseEventHandler;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1 {
			get { return _sprSchBA_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSchBA_Sheet1 = value;
			}
		}
		private Label _Label258;

		internal virtual Label Label258 {
			get { return _Label258; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label258 = value;
			}
		}
		private Label _Label259;

		internal virtual Label Label259 {
			get { return _Label259; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label259 = value;
			}
		}
		private Label _Label260;

		internal virtual Label Label260 {
			get { return _Label260; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label260 = value;
			}
		}
		private ComboBox _cboYNOutsideIndia;

		internal virtual ComboBox cboYNOutsideIndia {
			get { return _cboYNOutsideIndia; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_cboYNOutsideIndia = value;
			}
		}
		private Label _Label261;

		internal virtual Label Label261 {
			get { return _Label261; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label261 = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

        internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
		{
			get { return _sprHouseProperty; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprHouseProperty_Advance;
				MouseEventHandler mouseEventHandler = sprHouseProperty_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprHouseProperty_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprHouseProperty_ButtonClicked;
				FarPoint.Win.Spread.FpSpread withEventsField__sprHouseProperty = _sprHouseProperty;
				if ((withEventsField__sprHouseProperty != null)) {
					withEventsField__sprHouseProperty.Advance -= advanceEventHandler;
					((Control)withEventsField__sprHouseProperty).MouseDown -= mouseEventHandler;
					withEventsField__sprHouseProperty.Change -= changeEventHandler;
					withEventsField__sprHouseProperty.ButtonClicked -= editorNotifyEventHandler;
				}
				_sprHouseProperty = value;
				withEventsField__sprHouseProperty = _sprHouseProperty;
				if ((withEventsField__sprHouseProperty != null)) {
					withEventsField__sprHouseProperty.Advance += advanceEventHandler;
					((Control)withEventsField__sprHouseProperty).MouseDown += mouseEventHandler;
					withEventsField__sprHouseProperty.Change += changeEventHandler;
					withEventsField__sprHouseProperty.ButtonClicked += editorNotifyEventHandler;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

        internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
		{
			get { return _sprHouseProperty_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprHouseProperty_Sheet1 = value;
			}
		}
		private Button _btnTenantDetails;

        internal virtual Button btnTenantDetails
		{
			get { return _btnTenantDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btnTenantDetails_Click;
				Button withEventsField__btnTenantDetails = _btnTenantDetails;
				if ((withEventsField__btnTenantDetails != null)) {
					withEventsField__btnTenantDetails.Click -= eventHandler;
				}
				_btnTenantDetails = value;
				withEventsField__btnTenantDetails = _btnTenantDetails;
				if ((withEventsField__btnTenantDetails != null)) {
					withEventsField__btnTenantDetails.Click += eventHandler;
				}
			}
		}
		private GroupBox _grbTenant;

		internal virtual GroupBox grbTenant {
			get { return _grbTenant; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_grbTenant = value;
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

        internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
		{
			get { return _sprTenantDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprTenantDetails_Advance;
				MouseEventHandler mouseEventHandler = sprTenantDetails_MouseDown;
				FarPoint.Win.Spread.FpSpread withEventsField__sprTenantDetails = _sprTenantDetails;
				if ((withEventsField__sprTenantDetails != null)) {
					withEventsField__sprTenantDetails.Advance -= advanceEventHandler;
					((Control)withEventsField__sprTenantDetails).MouseDown -= mouseEventHandler;
				}
				_sprTenantDetails = value;
				withEventsField__sprTenantDetails = _sprTenantDetails;
				if ((withEventsField__sprTenantDetails != null)) {
					withEventsField__sprTenantDetails.Advance += advanceEventHandler;
					((Control)withEventsField__sprTenantDetails).MouseDown += mouseEventHandler;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1 {
			get { return _sprTenantDetails_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprTenantDetails_Sheet1 = value;
			}
		}
		private Label _Label124;
		
		internal virtual Label Label124 {
			get { return _Label124; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label124 = value;
			}
		}
		
		private Label _Label278;
		
		internal virtual Label Label278 {
			get { return _Label278; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label278 = value;
			}
		}
		
		private FarPoint.Win.Spread.FpSpread _sprTDS26QB;
		
		internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QB {
			get { return _sprTDS26QB; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = sprTDS26QB_Enter;
				EventHandler eventHandler1 = sprTDS26QB_Leave;
				FarPoint.Win.Spread.AdvanceEventHandler advanceEventHandler = sprTDS26QB_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprTDS26QB_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler = sprTDS26QB_EditChange;
				MouseEventHandler mouseEventHandler = sprTDS26QB_MouseDown;
				FarPoint.Win.Spread.EditorNotifyEventHandler editorNotifyEventHandler1 = sprTDS26QB_ComboCloseUp;
				FarPoint.Win.Spread.FpSpread withEventsField__sprTDS26QB = _sprTDS26QB;
				if ((withEventsField__sprTDS26QB != null)) {
					((Control)withEventsField__sprTDS26QB).Enter -= eventHandler;
					((Control)withEventsField__sprTDS26QB).Leave -= eventHandler1;
					withEventsField__sprTDS26QB.Advance -= advanceEventHandler;
					withEventsField__sprTDS26QB.Change -= changeEventHandler;
					withEventsField__sprTDS26QB.EditChange -= editorNotifyEventHandler;
					((Control)withEventsField__sprTDS26QB).MouseDown -= mouseEventHandler;
					withEventsField__sprTDS26QB.ComboCloseUp -= editorNotifyEventHandler1;
				}
				_sprTDS26QB = value;
				withEventsField__sprTDS26QB = _sprTDS26QB;
				if ((withEventsField__sprTDS26QB != null)) {
					((Control)withEventsField__sprTDS26QB).Enter += eventHandler;
					((Control)withEventsField__sprTDS26QB).Leave += eventHandler1;
					withEventsField__sprTDS26QB.Advance += advanceEventHandler;
					withEventsField__sprTDS26QB.Change += changeEventHandler;
					withEventsField__sprTDS26QB.EditChange += editorNotifyEventHandler;
					((Control)withEventsField__sprTDS26QB).MouseDown += mouseEventHandler;
					withEventsField__sprTDS26QB.ComboCloseUp += editorNotifyEventHandler1;
				}
			}
		}
		
		private FarPoint.Win.Spread.SheetView _sprTDS26QB_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprTDS26QB_Sheet1 {
			get { return _sprTDS26QB_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprTDS26QB_Sheet1 = value;
			}
		}
		
		private TextBox _txtNoticeNo;
		
		internal virtual TextBox txtNoticeNo {
			get { return _txtNoticeNo; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_txtNoticeNo = value;
			}
		}
		
		private Button _btnNext;

        internal virtual Button btnNext
		{
			get { return _btnNext; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btnNext_Click;
				Button withEventsField__btnNext = _btnNext;
				if ((withEventsField__btnNext != null)) {
					withEventsField__btnNext.Click -= eventHandler;
				}
				_btnNext = value;
				withEventsField__btnNext = _btnNext;
				if ((withEventsField__btnNext != null)) {
					withEventsField__btnNext.Click += eventHandler;
				}
			}
		}
		
		private Button _btnPrev;

        internal virtual Button btnPrev
		{
			get { return _btnPrev; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btnPrev_Click;
				Button withEventsField__btnPrev = _btnPrev;
				if ((withEventsField__btnPrev != null)) {
					withEventsField__btnPrev.Click -= eventHandler;
				}
				_btnPrev = value;
				withEventsField__btnPrev = _btnPrev;
				if ((withEventsField__btnPrev != null)) {
					withEventsField__btnPrev.Click += eventHandler;
				}
			}
		}
		
		private FarPoint.Win.Spread.FpSpread _sprValidation;

        internal virtual FarPoint.Win.Spread.FpSpread sprValidation
		{
			get { return _sprValidation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.CellClickEventHandler cellClickEventHandler = sprErrorReport_CellClick;
				MouseEventHandler mouseEventHandler = sprValidation_MouseDown;
				FarPoint.Win.Spread.FpSpread withEventsField__sprValidation = _sprValidation;
				if ((withEventsField__sprValidation != null)) {
					withEventsField__sprValidation.CellClick -= cellClickEventHandler;
					((Control)withEventsField__sprValidation).MouseDown -= mouseEventHandler;
				}
				_sprValidation = value;
				withEventsField__sprValidation = _sprValidation;
				if ((withEventsField__sprValidation != null)) {
					withEventsField__sprValidation.CellClick += cellClickEventHandler;
					((Control)withEventsField__sprValidation).MouseDown += mouseEventHandler;
				}
			}
		}
		
		private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;
		
		internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1 {
			get { return _sprValidation_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprValidation_Sheet1 = value;
			}
		}
		
		private System.Windows.Forms.ContextMenuStrip _mnuOption;

		internal virtual System.Windows.Forms.ContextMenuStrip mnuOption {
			get { return _mnuOption; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_mnuOption = value;
			}
		}
		
		private ToolStripMenuItem _mnuInsertRow;

        internal virtual ToolStripMenuItem mnuInsertRow
		{
			get { return _mnuInsertRow; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = mnuInsertRow_Click;
				ToolStripMenuItem withEventsField__mnuInsertRow = _mnuInsertRow;
				if ((withEventsField__mnuInsertRow != null)) {
					withEventsField__mnuInsertRow.Click -= eventHandler;
				}
				_mnuInsertRow = value;
				withEventsField__mnuInsertRow = _mnuInsertRow;
				if ((withEventsField__mnuInsertRow != null)) {
					withEventsField__mnuInsertRow.Click += eventHandler;
				}
			}
		}
		
		private ToolStripMenuItem _mnuDeleteRow;
		
		internal virtual ToolStripMenuItem mnuDeleteRow {
			get { return _mnuDeleteRow; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_mnuDeleteRow = value;
			}
		}
		
		private ToolStripMenuItem _mnuPreview;

        internal virtual ToolStripMenuItem mnuPreview
		{
			get { return _mnuPreview; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = mnuPreview_Click;
				ToolStripMenuItem withEventsField__mnuPreview = _mnuPreview;
				if ((withEventsField__mnuPreview != null)) {
					withEventsField__mnuPreview.Click -= eventHandler;
				}
				_mnuPreview = value;
				withEventsField__mnuPreview = _mnuPreview;
				if ((withEventsField__mnuPreview != null)) {
					withEventsField__mnuPreview.Click += eventHandler;
				}
			}
		}
		
		private ToolStripMenuItem _mnuPrint;

        internal virtual ToolStripMenuItem mnuPrint
		{
			get { return _mnuPrint; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = mnuPrint_Click;
				ToolStripMenuItem withEventsField__mnuPrint = _mnuPrint;
				if ((withEventsField__mnuPrint != null)) {
					withEventsField__mnuPrint.Click -= eventHandler;
				}
				_mnuPrint = value;
				withEventsField__mnuPrint = _mnuPrint;
				if ((withEventsField__mnuPrint != null)) {
					withEventsField__mnuPrint.Click += eventHandler;
				}
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprCGSetOffLOsses;

		internal virtual FarPoint.Win.Spread.FpSpread sprCGSetOffLOsses {
			get { return _sprCGSetOffLOsses; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprCGSetOffLOsses_Change;
				MouseEventHandler mouseEventHandler = sprCGSetOffLOsses_MouseDown;
				FarPoint.Win.Spread.FpSpread withEventsField__sprCGSetOffLOsses = _sprCGSetOffLOsses;
				if ((withEventsField__sprCGSetOffLOsses != null)) {
					withEventsField__sprCGSetOffLOsses.Change -= changeEventHandler;
					((Control)withEventsField__sprCGSetOffLOsses).MouseDown -= mouseEventHandler;
				}
				_sprCGSetOffLOsses = value;
				withEventsField__sprCGSetOffLOsses = _sprCGSetOffLOsses;
				if ((withEventsField__sprCGSetOffLOsses != null)) {
					withEventsField__sprCGSetOffLOsses.Change += changeEventHandler;
					((Control)withEventsField__sprCGSetOffLOsses).MouseDown += mouseEventHandler;
				}
			}
		}
		private FarPoint.Win.Spread.SheetView _sprCGSetOffLOsses_Sheet1;

		internal virtual FarPoint.Win.Spread.SheetView sprCGSetOffLOsses_Sheet1 {
			get { return _sprCGSetOffLOsses_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprCGSetOffLOsses_Sheet1 = value;
			}
		}
		private TabPage _TabPage19;

        internal virtual TabPage TabPage19
		{
			get { return _TabPage19; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_TabPage19 = value;
			}
		}
		private Label _Label76;

		internal virtual Label Label76 {
			get { return _Label76; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label76 = value;
			}
		}
		private ComboBox _ComboBox1;

		internal virtual ComboBox ComboBox1 {
			get { return _ComboBox1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_ComboBox1 = value;
			}
		}
		private TextBox _TextBox3;

		internal virtual TextBox TextBox3 {
			get { return _TextBox3; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_TextBox3 = value;
			}
		}
		private Label _Label88;

		internal virtual Label Label88 {
			get { return _Label88; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label88 = value;
			}
		}
		private Label _Label98;

		internal virtual Label Label98 {
			get { return _Label98; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label98 = value;
			}
		}
		private MaskedTextBox _MaskedTextBox1;

		internal virtual MaskedTextBox MaskedTextBox1 {
			get { return _MaskedTextBox1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_MaskedTextBox1 = value;
			}
		}
		private Label _Label112;

		internal virtual Label Label112 {
			get { return _Label112; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label112 = value;
			}
		}
		private Label _Label126;

		internal virtual Label Label126 {
			get { return _Label126; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label126 = value;
			}
		}
		private Label _Label127;

		internal virtual Label Label127 {
			get { return _Label127; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label127 = value;
			}
		}
	}
}
