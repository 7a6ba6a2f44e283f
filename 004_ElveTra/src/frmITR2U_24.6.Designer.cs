using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR2U_24 : System.Windows.Forms.Form
	{
		internal virtual TextBox txtUnabsorbedAgriIncome {
			get {
				return _txtUnabsorbedAgriIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtNetAgriIncome_TextChanged;
				if (_txtUnabsorbedAgriIncome != null)
				{
					_txtUnabsorbedAgriIncome.TextChanged -= eventHandler;
				}

				_txtUnabsorbedAgriIncome = value;
				if (_txtUnabsorbedAgriIncome != null)
				{
					_txtUnabsorbedAgriIncome.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label210 {
			get {
				return _Label210;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label210 = value;
			}
		}

		internal virtual TextBox txtExpenditureIncome {
			get {
				return _txtExpenditureIncome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtNetAgriIncome_TextChanged;
				if (_txtExpenditureIncome != null)
				{
					_txtExpenditureIncome.TextChanged -= eventHandler;
				}

				_txtExpenditureIncome = value;
				if (_txtExpenditureIncome != null)
				{
					_txtExpenditureIncome.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label211 {
			get {
				return _Label211;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label211 = value;
			}
		}

		internal virtual Label Label212 {
			get {
				return _Label212;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label212 = value;
			}
		}

		internal virtual Label Label189 {
			get {
				return _Label189;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label189 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG {
			get {
				return _sprSTCG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = sprSTCG_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSTCG_Change;
				EventHandler eventHandler1 = sprSTCG_MouseEnter;
				if (_sprSTCG != null)
				{
					_sprSTCG.ButtonClicked -= eventHandler;
					_sprSTCG.Change -= changeEventHandler;
					((Control)_sprSTCG).MouseEnter -= eventHandler1;
				}

				_sprSTCG = value;
				if (_sprSTCG != null)
				{
					_sprSTCG.ButtonClicked += eventHandler;
					_sprSTCG.Change += changeEventHandler;
					((Control)_sprSTCG).MouseEnter += eventHandler1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1 {
			get {
				return _sprSTCG_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSTCG_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprLTCG {
			get {
				return _sprLTCG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprLTCG_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = sprLTCG_ButtonClicked;
				EventHandler eventHandler1 = sprLTCG_MouseEnter;
				if (_sprLTCG != null)
				{
					_sprLTCG.Change -= changeEventHandler;
					_sprLTCG.ButtonClicked -= eventHandler;
					((Control)_sprLTCG).MouseEnter -= eventHandler1;
				}

				_sprLTCG = value;
				if (_sprLTCG != null)
				{
					_sprLTCG.Change += changeEventHandler;
					_sprLTCG.ButtonClicked += eventHandler;
					((Control)_sprLTCG).MouseEnter += eventHandler1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1 {
			get {
				return _sprLTCG_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprLTCG_Sheet1 = value;
			}
		}

		internal virtual Panel pnlSTCG1 {
			get {
				return _pnlSTCG1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_pnlSTCG1 = value;
			}
		}

		internal virtual Button btnSTCG1 {
			get {
				return _btnSTCG1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btnSTCG1_Click;
				if (_btnSTCG1 != null)
				{
					_btnSTCG1.Click -= eventHandler;
				}

				_btnSTCG1 = value;
				if (_btnSTCG1 != null)
				{
					_btnSTCG1.Click += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG1 {
			get {
				return _sprSTCG1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprSTCG1_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSTCG1_Change;
				MouseEventHandler mouseEventHandler = sprSTCG1_MouseDown;
				if (_sprSTCG1 != null)
				{
					_sprSTCG1.Advance -= eventHandler;
					_sprSTCG1.Change -= changeEventHandler;
					((Control)_sprSTCG1).MouseDown -= mouseEventHandler;
				}

				_sprSTCG1 = value;
				if (_sprSTCG1 != null)
				{
					_sprSTCG1.Advance += eventHandler;
					_sprSTCG1.Change += changeEventHandler;
					((Control)_sprSTCG1).MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSTCG1_Sheet1 {
			get {
				return _sprSTCG1_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSTCG1_Sheet1 = value;
			}
		}

		internal virtual Panel pnlSTCG2 {
			get {
				return _pnlSTCG2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_pnlSTCG2 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG2 {
			get {
				return _sprSTCG2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprSTCG2_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprSTCG2_Change;
				MouseEventHandler mouseEventHandler = sprSTCG2_MouseDown;
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler1 = sprSTCG2_ComboCloseUp;
				if (_sprSTCG2 != null)
				{
					_sprSTCG2.Advance -= eventHandler;
					_sprSTCG2.Change -= changeEventHandler;
					((Control)_sprSTCG2).MouseDown -= mouseEventHandler;
					_sprSTCG2.ComboCloseUp -= eventHandler1;
				}

				_sprSTCG2 = value;
				if (_sprSTCG2 != null)
				{
					_sprSTCG2.Advance += eventHandler;
					_sprSTCG2.Change += changeEventHandler;
					((Control)_sprSTCG2).MouseDown += mouseEventHandler;
					_sprSTCG2.ComboCloseUp += eventHandler1;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSTCG2_Sheet1 {
			get {
				return _sprSTCG2_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprSTCG2_Sheet1 = value;
			}
		}

		internal virtual Button btnSTCG2 {
			get {
				return _btnSTCG2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btnSTCG2_Click;
				if (_btnSTCG2 != null)
				{
					_btnSTCG2.Click -= eventHandler;
				}

				_btnSTCG2 = value;
				if (_btnSTCG2 != null)
				{
					_btnSTCG2.Click += eventHandler;
				}
			}
		}

		protected virtual Panel pnlLTCG7 {
			get {
				return _pnlLTCG7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_pnlLTCG7 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct7 {
			get {
				return _sprDeduct7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				MouseEventHandler mouseEventHandler = sprDeduct7_MouseDown;
				if (_sprDeduct7 != null)
				{
					((Control)_sprDeduct7).MouseDown -= mouseEventHandler;
				}

				_sprDeduct7 = value;
				if (_sprDeduct7 != null)
				{
					((Control)_sprDeduct7).MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDeduct7_Sheet1 {
			get {
				return _sprDeduct7_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprDeduct7_Sheet1 = value;
			}
		}

		internal virtual Button btnLTCG7 {
			get {
				return _btnLTCG7;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btnLTCG7_Click;
				if (_btnLTCG7 != null)
				{
					_btnLTCG7.Click -= eventHandler;
				}

				_btnLTCG7 = value;
				if (_btnLTCG7 != null)
				{
					_btnLTCG7.Click += eventHandler;
				}
			}
		}

		internal virtual Panel pnlLTCG8 {
			get {
				return _pnlLTCG8;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_pnlLTCG8 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct8 {
			get {
				return _sprDeduct8;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = sprDeduct8_ComboCloseUp;
				MouseEventHandler mouseEventHandler = sprDeduct8_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprDeduct8_Change;
				if (_sprDeduct8 != null)
				{
					_sprDeduct8.ComboCloseUp -= eventHandler;
					((Control)_sprDeduct8).MouseDown -= mouseEventHandler;
					_sprDeduct8.Change -= changeEventHandler;
				}

				_sprDeduct8 = value;
				if (_sprDeduct8 != null)
				{
					_sprDeduct8.ComboCloseUp += eventHandler;
					((Control)_sprDeduct8).MouseDown += mouseEventHandler;
					_sprDeduct8.Change += changeEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDeduct8_Sheet1 {
			get {
				return _sprDeduct8_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprDeduct8_Sheet1 = value;
			}
		}

		internal virtual Button btnLTCG8 {
			get {
				return _btnLTCG8;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btnLTCG8_Click;
				if (_btnLTCG8 != null)
				{
					_btnLTCG8.Click -= eventHandler;
				}

				_btnLTCG8 = value;
				if (_btnLTCG8 != null)
				{
					_btnLTCG8.Click += eventHandler;
				}
			}
		}

		internal virtual Button btnTenantDetails {
			get {
				return _btnTenantDetails;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btnTenantDetails_Click;
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click -= eventHandler;
				}

				_btnTenantDetails = value;
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click += eventHandler;
				}
			}
		}

		internal virtual GroupBox grbTenant {
			get {
				return _grbTenant;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_grbTenant = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails {
			get {
				return _sprTenantDetails;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				MouseEventHandler mouseEventHandler = sprTenantDetails_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprTenantDetails_Advance;
				if (_sprTenantDetails != null)
				{
					((Control)_sprTenantDetails).MouseDown -= mouseEventHandler;
					_sprTenantDetails.Advance -= eventHandler;
				}

				_sprTenantDetails = value;
				if (_sprTenantDetails != null)
				{
					((Control)_sprTenantDetails).MouseDown += mouseEventHandler;
					_sprTenantDetails.Advance += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1 {
			get {
				return _sprTenantDetails_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprTenantDetails_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty {
			get {
				return _sprHouseProperty;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprHouseProperty_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeEventHandler = sprHouseProperty_Change;
				MouseEventHandler mouseEventHandler = sprHouseProperty_MouseDown;
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.Advance -= eventHandler;
					_sprHouseProperty.Change -= changeEventHandler;
					((Control)_sprHouseProperty).MouseDown -= mouseEventHandler;
				}

				_sprHouseProperty = value;
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.Advance += eventHandler;
					_sprHouseProperty.Change += changeEventHandler;
					((Control)_sprHouseProperty).MouseDown += mouseEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1 {
			get {
				return _sprHouseProperty_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprHouseProperty_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG {
			get {
				return _sprITR2SchFAG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = sprITR2SchFAG_ComboCloseUp;
				EventHandler eventHandler1 = sprITR2SchFAG_Enter;
				EventHandler eventHandler2 = sprITR2SchFAG_Leave;
				MouseEventHandler mouseEventHandler = sprITR2SchFAG_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler3 = sprITR2SchFAG_Advance;
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.ComboCloseUp -= eventHandler;
					((Control)_sprITR2SchFAG).Enter -= eventHandler1;
					((Control)_sprITR2SchFAG).Leave -= eventHandler2;
					((Control)_sprITR2SchFAG).MouseDown -= mouseEventHandler;
					_sprITR2SchFAG.Advance -= eventHandler3;
				}

				_sprITR2SchFAG = value;
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.ComboCloseUp += eventHandler;
					((Control)_sprITR2SchFAG).Enter += eventHandler1;
					((Control)_sprITR2SchFAG).Leave += eventHandler2;
					((Control)_sprITR2SchFAG).MouseDown += mouseEventHandler;
					_sprITR2SchFAG.Advance += eventHandler3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1 {
			get {
				return _sprITR2SchFAG_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_sprITR2SchFAG_Sheet1 = value;
			}
		}

		internal virtual Label Label174 {
			get {
				return _Label174;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label174 = value;
			}
		}

		internal virtual TextBox txtTotalDeductionAllowable {
			get {
				return _txtTotalDeductionAllowable;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = txtTotalDeductionAllowable_TextChanged;
				if (_txtTotalDeductionAllowable != null)
				{
					_txtTotalDeductionAllowable.TextChanged -= eventHandler;
				}

				_txtTotalDeductionAllowable = value;
				if (_txtTotalDeductionAllowable != null)
				{
					_txtTotalDeductionAllowable.TextChanged += eventHandler;
				}
			}
		}

		internal virtual Label Label200 {
			get {
				return _Label200;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label200 = value;
			}
		}

		internal virtual Label Label198 {
			get {
				return _Label198;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_Label198 = value;
			}
		}

		internal virtual ContextMenuStrip mnuOption {
			get {
				return _mnuOption;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				_mnuOption = value;
			}
		}

		internal virtual ToolStripMenuItem mnuInsertRow {
			get {
				return _mnuInsertRow;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = mnuInsertRow_Click;
				if (_mnuInsertRow != null)
				{
					_mnuInsertRow.Click -= eventHandler;
				}

				_mnuInsertRow = value;
				if (_mnuInsertRow != null)
				{
					_mnuInsertRow.Click += eventHandler;
				}
			}
		}

		internal virtual ToolStripMenuItem mnuDeleteRow {
			get {
				return _mnuDeleteRow;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = mnuDeleteRow_Click;
				if (_mnuDeleteRow != null)
				{
					_mnuDeleteRow.Click -= eventHandler;
				}

				_mnuDeleteRow = value;
				if (_mnuDeleteRow != null)
				{
					_mnuDeleteRow.Click += eventHandler;
				}
			}
		}

		internal virtual ToolStripMenuItem mnuPreview {
			get {
				return _mnuPreview;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = mnuPreview_Click;
				if (_mnuPreview != null)
				{
					_mnuPreview.Click -= eventHandler;
				}

				_mnuPreview = value;
				if (_mnuPreview != null)
				{
					_mnuPreview.Click += eventHandler;
				}
			}
		}

		internal virtual ToolStripMenuItem mnuPrint {
			get {
				return _mnuPrint;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = mnuPrint_Click;
				if (_mnuPrint != null)
				{
					_mnuPrint.Click -= eventHandler;
				}

				_mnuPrint = value;
				if (_mnuPrint != null)
				{
					_mnuPrint.Click += eventHandler;
				}
			}
		}

		internal virtual PictureBox PicDSC {
			get {
				return _PicDSC;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = PicDSC_Click;
				if (_PicDSC != null)
				{
					_PicDSC.Click -= eventHandler;
				}

				_PicDSC = value;
				if (_PicDSC != null)
				{
					_PicDSC.Click += eventHandler;
				}
			}
		}

		internal virtual Label Label112 {
			get {
				return _Label112;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = Label112_Click;
				if (_Label112 != null)
				{
					_Label112.Click -= eventHandler;
				}

				_Label112 = value;
				if (_Label112 != null)
				{
					_Label112.Click += eventHandler;
				}
			}
		}
	}
}
