using Microsoft.VisualBasic;
using System;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtUnabsorbedAgriIncome
		{
			get
			{
				return _txtUnabsorbedAgriIncome;
			}

			set
			{
				EventHandler eventHandler = txtNetAgriIncome_TextChanged;
				TextBox withEventsField__txtUnabsorbedAgriIncome = _txtUnabsorbedAgriIncome;
				if (withEventsField__txtUnabsorbedAgriIncome != null)
				{
					withEventsField__txtUnabsorbedAgriIncome.TextChanged -= eventHandler;
				}

				_txtUnabsorbedAgriIncome = value;
				withEventsField__txtUnabsorbedAgriIncome = _txtUnabsorbedAgriIncome;
				if (withEventsField__txtUnabsorbedAgriIncome != null)
				{
					withEventsField__txtUnabsorbedAgriIncome.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label210
		{
			get
			{
				return _Label210;
			}

			set
			{
				_Label210 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtExpenditureIncome
		{
			get
			{
				return _txtExpenditureIncome;
			}

			set
			{
				EventHandler eventHandler = txtNetAgriIncome_TextChanged;
				TextBox withEventsField__txtExpenditureIncome = _txtExpenditureIncome;
				if (withEventsField__txtExpenditureIncome != null)
				{
					withEventsField__txtExpenditureIncome.TextChanged -= eventHandler;
				}

				_txtExpenditureIncome = value;
				withEventsField__txtExpenditureIncome = _txtExpenditureIncome;
				if (withEventsField__txtExpenditureIncome != null)
				{
					withEventsField__txtExpenditureIncome.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label211
		{
			get
			{
				return _Label211;
			}

			set
			{
				_Label211 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label212
		{
			get
			{
				return _Label212;
			}

			set
			{
				_Label212 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label189
		{
			get
			{
				return _Label189;
			}

			set
			{
				_Label189 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
		{
			get
			{
				return _sprSTCG;
			}

			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = sprSTCG_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = sprSTCG_Change;
				EventHandler eventHandler3 = sprSTCG_MouseEnter;
				FarPoint.Win.Spread.FpSpread withEventsField__sprSTCG = _sprSTCG;
				if (withEventsField__sprSTCG != null)
				{
					withEventsField__sprSTCG.ButtonClicked -= eventHandler;
					withEventsField__sprSTCG.Change -= eventHandler2;
					((Control)withEventsField__sprSTCG).MouseEnter -= eventHandler3;
				}

				_sprSTCG = value;
				withEventsField__sprSTCG = _sprSTCG;
				if (withEventsField__sprSTCG != null)
				{
					withEventsField__sprSTCG.ButtonClicked += eventHandler;
					withEventsField__sprSTCG.Change += eventHandler2;
					((Control)withEventsField__sprSTCG).MouseEnter += eventHandler3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
		{
			get
			{
				return _sprSTCG_Sheet1;
			}

			set
			{
				_sprSTCG_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprLTCG
		{
			get
			{
				return _sprLTCG;
			}

			set
			{
				FarPoint.Win.Spread.ChangeEventHandler eventHandler = sprLTCG_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler2 = sprLTCG_ButtonClicked;
				EventHandler eventHandler3 = sprLTCG_MouseEnter;
				FarPoint.Win.Spread.FpSpread withEventsField__sprLTCG = _sprLTCG;
				if (withEventsField__sprLTCG != null)
				{
					withEventsField__sprLTCG.Change -= eventHandler;
					withEventsField__sprLTCG.ButtonClicked -= eventHandler2;
					((Control)withEventsField__sprLTCG).MouseEnter -= eventHandler3;
				}

				_sprLTCG = value;
				withEventsField__sprLTCG = _sprLTCG;
				if (withEventsField__sprLTCG != null)
				{
					withEventsField__sprLTCG.Change += eventHandler;
					withEventsField__sprLTCG.ButtonClicked += eventHandler2;
					((Control)withEventsField__sprLTCG).MouseEnter += eventHandler3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprLTCG_Sheet1
		{
			get
			{
				return _sprLTCG_Sheet1;
			}

			set
			{
				_sprLTCG_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Panel pnlSTCG1
		{
			get
			{
				return _pnlSTCG1;
			}

			set
			{
				_pnlSTCG1 = value;
			}
		}

		internal virtual System.Windows.Forms.Button btnSTCG1
		{
			get
			{
				return _btnSTCG1;
			}

			set
			{
				EventHandler eventHandler = btnSTCG1_Click;
				Button withEventsField__btnSTCG1 = _btnSTCG1;
				if (withEventsField__btnSTCG1 != null)
				{
					withEventsField__btnSTCG1.Click -= eventHandler;
				}

				_btnSTCG1 = value;
				withEventsField__btnSTCG1 = _btnSTCG1;
				if (withEventsField__btnSTCG1 != null)
				{
					withEventsField__btnSTCG1.Click += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG1
		{
			get
			{
				return _sprSTCG1;
			}

			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprSTCG1_Advance;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = sprSTCG1_Change;
				MouseEventHandler eventHandler3 = sprSTCG1_MouseDown;
				FarPoint.Win.Spread.FpSpread withEventsField__sprSTCG1 = _sprSTCG1;
				if (withEventsField__sprSTCG1 != null)
				{
					withEventsField__sprSTCG1.Advance -= eventHandler;
					withEventsField__sprSTCG1.Change -= eventHandler2;
					((Control)withEventsField__sprSTCG1).MouseDown -= eventHandler3;
				}

				_sprSTCG1 = value;
				withEventsField__sprSTCG1 = _sprSTCG1;
				if (withEventsField__sprSTCG1 != null)
				{
					withEventsField__sprSTCG1.Advance += eventHandler;
					withEventsField__sprSTCG1.Change += eventHandler2;
					((Control)withEventsField__sprSTCG1).MouseDown += eventHandler3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSTCG1_Sheet1
		{
			get
			{
				return _sprSTCG1_Sheet1;
			}

			set
			{
				_sprSTCG1_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Panel pnlSTCG2
		{
			get
			{
				return _pnlSTCG2;
			}

			set
			{
				_pnlSTCG2 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG2
		{
			get
			{
				return _sprSTCG2;
			}

			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprSTCG2_Advance;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = sprSTCG2_Change;
				MouseEventHandler eventHandler4 = sprSTCG2_MouseDown;
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler3 = sprSTCG2_ComboCloseUp;
				FarPoint.Win.Spread.FpSpread withEventsField__sprSTCG2 = _sprSTCG2;
				if (withEventsField__sprSTCG2 != null)
				{
					withEventsField__sprSTCG2.Advance -= eventHandler;
					withEventsField__sprSTCG2.Change -= eventHandler2;
					((Control)withEventsField__sprSTCG2).MouseDown -= eventHandler4;
					withEventsField__sprSTCG2.ComboCloseUp -= eventHandler3;
				}

				_sprSTCG2 = value;
				withEventsField__sprSTCG2 = _sprSTCG2;
				if (withEventsField__sprSTCG2 != null)
				{
					withEventsField__sprSTCG2.Advance += eventHandler;
					withEventsField__sprSTCG2.Change += eventHandler2;
					((Control)withEventsField__sprSTCG2).MouseDown += eventHandler4;
					withEventsField__sprSTCG2.ComboCloseUp += eventHandler3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSTCG2_Sheet1
		{
			get
			{
				return _sprSTCG2_Sheet1;
			}

			set
			{
				_sprSTCG2_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Button btnSTCG2
		{
			get
			{
				return _btnSTCG2;
			}

			set
			{
				EventHandler eventHandler = btnSTCG2_Click;
				Button withEventsField__btnSTCG2 = _btnSTCG2;
				if (withEventsField__btnSTCG2 != null)
				{
					withEventsField__btnSTCG2.Click -= eventHandler;
				}

				_btnSTCG2 = value;
				withEventsField__btnSTCG2 = _btnSTCG2;
				if (withEventsField__btnSTCG2 != null)
				{
					withEventsField__btnSTCG2.Click += eventHandler;
				}
			}
		}

		protected virtual System.Windows.Forms.Panel pnlLTCG7
		{
			get
			{
				return _pnlLTCG7;
			}

			set
			{
				_pnlLTCG7 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct7
		{
			get
			{
				return _sprDeduct7;
			}

			set
			{
				MouseEventHandler eventHandler3 = sprDeduct7_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprDeduct7_Advance;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = sprDeduct7_Change;
				FarPoint.Win.Spread.FpSpread withEventsField__sprDeduct7 = _sprDeduct7;
				if (withEventsField__sprDeduct7 != null)
				{
					((Control)withEventsField__sprDeduct7).MouseDown -= eventHandler3;
					withEventsField__sprDeduct7.Advance -= eventHandler;
					withEventsField__sprDeduct7.Change -= eventHandler2;
				}

				_sprDeduct7 = value;
				withEventsField__sprDeduct7 = _sprDeduct7;
				if (withEventsField__sprDeduct7 != null)
				{
					((Control)withEventsField__sprDeduct7).MouseDown += eventHandler3;
					withEventsField__sprDeduct7.Advance += eventHandler;
					withEventsField__sprDeduct7.Change += eventHandler2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDeduct7_Sheet1
		{
			get
			{
				return _sprDeduct7_Sheet1;
			}

			set
			{
				_sprDeduct7_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Button btnLTCG7
		{
			get
			{
				return _btnLTCG7;
			}

			set
			{
				EventHandler eventHandler = btnLTCG7_Click;
				Button withEventsField__btnLTCG7 = _btnLTCG7;
				if (withEventsField__btnLTCG7 != null)
				{
					withEventsField__btnLTCG7.Click -= eventHandler;
				}

				_btnLTCG7 = value;
				withEventsField__btnLTCG7 = _btnLTCG7;
				if (withEventsField__btnLTCG7 != null)
				{
					withEventsField__btnLTCG7.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Panel pnlLTCG8
		{
			get
			{
				return _pnlLTCG8;
			}

			set
			{
				_pnlLTCG8 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduct8
		{
			get
			{
				return _sprDeduct8;
			}

			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = sprDeduct8_ComboCloseUp;
				MouseEventHandler eventHandler4 = sprDeduct8_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = sprDeduct8_Change;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler3 = sprDeduct8_Advance;
				FarPoint.Win.Spread.FpSpread withEventsField__sprDeduct8 = _sprDeduct8;
				if (withEventsField__sprDeduct8 != null)
				{
					withEventsField__sprDeduct8.ComboCloseUp -= eventHandler;
					((Control)withEventsField__sprDeduct8).MouseDown -= eventHandler4;
					withEventsField__sprDeduct8.Change -= eventHandler2;
					withEventsField__sprDeduct8.Advance -= eventHandler3;
				}

				_sprDeduct8 = value;
				withEventsField__sprDeduct8 = _sprDeduct8;
				if (withEventsField__sprDeduct8 != null)
				{
					withEventsField__sprDeduct8.ComboCloseUp += eventHandler;
					((Control)withEventsField__sprDeduct8).MouseDown += eventHandler4;
					withEventsField__sprDeduct8.Change += eventHandler2;
					withEventsField__sprDeduct8.Advance += eventHandler3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprDeduct8_Sheet1
		{
			get
			{
				return _sprDeduct8_Sheet1;
			}

			set
			{
				_sprDeduct8_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Button btnLTCG8
		{
			get
			{
				return _btnLTCG8;
			}

			set
			{
				EventHandler eventHandler = btnLTCG8_Click;
				Button withEventsField__btnLTCG8 = _btnLTCG8;
				if (withEventsField__btnLTCG8 != null)
				{
					withEventsField__btnLTCG8.Click -= eventHandler;
				}

				_btnLTCG8 = value;
				withEventsField__btnLTCG8 = _btnLTCG8;
				if (withEventsField__btnLTCG8 != null)
				{
					withEventsField__btnLTCG8.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btnTenantDetails
		{
			get
			{
				return _btnTenantDetails;
			}

			set
			{
				EventHandler eventHandler = btnTenantDetails_Click;
				Button withEventsField__btnTenantDetails = _btnTenantDetails;
				if (withEventsField__btnTenantDetails != null)
				{
					withEventsField__btnTenantDetails.Click -= eventHandler;
				}

				_btnTenantDetails = value;
				withEventsField__btnTenantDetails = _btnTenantDetails;
				if (withEventsField__btnTenantDetails != null)
				{
					withEventsField__btnTenantDetails.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.GroupBox grbTenant
		{
			get
			{
				return _grbTenant;
			}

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

			set
			{
				MouseEventHandler eventHandler2 = sprTenantDetails_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprTenantDetails_Advance;
				FarPoint.Win.Spread.FpSpread withEventsField__sprTenantDetails = _sprTenantDetails;
				if (withEventsField__sprTenantDetails != null)
				{
					((Control)withEventsField__sprTenantDetails).MouseDown -= eventHandler2;
					withEventsField__sprTenantDetails.Advance -= eventHandler;
				}

				_sprTenantDetails = value;
				withEventsField__sprTenantDetails = _sprTenantDetails;
				if (withEventsField__sprTenantDetails != null)
				{
					((Control)withEventsField__sprTenantDetails).MouseDown += eventHandler2;
					withEventsField__sprTenantDetails.Advance += eventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
		{
			get
			{
				return _sprTenantDetails_Sheet1;
			}

			set
			{
				_sprTenantDetails_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
		{
			get
			{
				return _sprHouseProperty;
			}

			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler = sprHouseProperty_Advance;
				FarPoint.Win.Spread.ChangeEventHandler eventHandler2 = sprHouseProperty_Change;
				MouseEventHandler eventHandler3 = sprHouseProperty_MouseDown;
				FarPoint.Win.Spread.FpSpread withEventsField__sprHouseProperty = _sprHouseProperty;
				if (withEventsField__sprHouseProperty != null)
				{
					withEventsField__sprHouseProperty.Advance -= eventHandler;
					withEventsField__sprHouseProperty.Change -= eventHandler2;
					((Control)withEventsField__sprHouseProperty).MouseDown -= eventHandler3;
				}

				_sprHouseProperty = value;
				withEventsField__sprHouseProperty = _sprHouseProperty;
				if (withEventsField__sprHouseProperty != null)
				{
					withEventsField__sprHouseProperty.Advance += eventHandler;
					withEventsField__sprHouseProperty.Change += eventHandler2;
					((Control)withEventsField__sprHouseProperty).MouseDown += eventHandler3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
		{
			get
			{
				return _sprHouseProperty_Sheet1;
			}

			set
			{
				_sprHouseProperty_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
		{
			get
			{
				return _sprITR2SchFAG;
			}

			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler eventHandler = sprITR2SchFAG_ComboCloseUp;
				EventHandler eventHandler2 = sprITR2SchFAG_Enter;
				EventHandler eventHandler3 = sprITR2SchFAG_Leave;
				MouseEventHandler eventHandler4 = sprITR2SchFAG_MouseDown;
				FarPoint.Win.Spread.AdvanceEventHandler eventHandler5 = sprITR2SchFAG_Advance;
				FarPoint.Win.Spread.FpSpread withEventsField__sprITR2SchFAG = _sprITR2SchFAG;
				if (withEventsField__sprITR2SchFAG != null)
				{
					withEventsField__sprITR2SchFAG.ComboCloseUp -= eventHandler;
					((Control)withEventsField__sprITR2SchFAG).Enter -= eventHandler2;
					((Control)withEventsField__sprITR2SchFAG).Leave -= eventHandler3;
					((Control)withEventsField__sprITR2SchFAG).MouseDown -= eventHandler4;
					withEventsField__sprITR2SchFAG.Advance -= eventHandler5;
				}

				_sprITR2SchFAG = value;
				withEventsField__sprITR2SchFAG = _sprITR2SchFAG;
				if (withEventsField__sprITR2SchFAG != null)
				{
					withEventsField__sprITR2SchFAG.ComboCloseUp += eventHandler;
					((Control)withEventsField__sprITR2SchFAG).Enter += eventHandler2;
					((Control)withEventsField__sprITR2SchFAG).Leave += eventHandler3;
					((Control)withEventsField__sprITR2SchFAG).MouseDown += eventHandler4;
					withEventsField__sprITR2SchFAG.Advance += eventHandler5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
		{
			get
			{
				return _sprITR2SchFAG_Sheet1;
			}

			set
			{
				_sprITR2SchFAG_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label174
		{
			get
			{
				return _Label174;
			}

			set
			{
				_Label174 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalDeductionAllowable
		{
			get
			{
				return _txtTotalDeductionAllowable;
			}

			set
			{
				EventHandler eventHandler = txtTotalDeductionAllowable_TextChanged;
				TextBox withEventsField__txtTotalDeductionAllowable = _txtTotalDeductionAllowable;
				if (withEventsField__txtTotalDeductionAllowable != null)
				{
					withEventsField__txtTotalDeductionAllowable.TextChanged -= eventHandler;
				}

				_txtTotalDeductionAllowable = value;
				withEventsField__txtTotalDeductionAllowable = _txtTotalDeductionAllowable;
				if (withEventsField__txtTotalDeductionAllowable != null)
				{
					withEventsField__txtTotalDeductionAllowable.TextChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label200
		{
			get
			{
				return _Label200;
			}

			set
			{
				_Label200 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label198
		{
			get
			{
				return _Label198;
			}

			set
			{
				_Label198 = value;
			}
		}

		internal virtual System.Windows.Forms.ContextMenuStrip mnuOption
		{
			get
			{
				return _mnuOption;
			}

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

			set
			{
				EventHandler eventHandler = mnuInsertRow_Click;
				ToolStripMenuItem withEventsField__mnuInsertRow = _mnuInsertRow;
				if (withEventsField__mnuInsertRow != null)
				{
					withEventsField__mnuInsertRow.Click -= eventHandler;
				}

				_mnuInsertRow = value;
				withEventsField__mnuInsertRow = _mnuInsertRow;
				if (withEventsField__mnuInsertRow != null)
				{
					withEventsField__mnuInsertRow.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
		{
			get
			{
				return _mnuDeleteRow;
			}

			set
			{
				EventHandler eventHandler = mnuDeleteRow_Click;
				ToolStripMenuItem withEventsField__mnuDeleteRow = _mnuDeleteRow;
				if (withEventsField__mnuDeleteRow != null)
				{
					withEventsField__mnuDeleteRow.Click -= eventHandler;
				}

				_mnuDeleteRow = value;
				withEventsField__mnuDeleteRow = _mnuDeleteRow;
				if (withEventsField__mnuDeleteRow != null)
				{
					withEventsField__mnuDeleteRow.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuPreview
		{
			get
			{
				return _mnuPreview;
			}

			set
			{
				EventHandler eventHandler = mnuPreview_Click;
				ToolStripMenuItem withEventsField__mnuPreview = _mnuPreview;
				if (withEventsField__mnuPreview != null)
				{
					withEventsField__mnuPreview.Click -= eventHandler;
				}

				_mnuPreview = value;
				withEventsField__mnuPreview = _mnuPreview;
				if (withEventsField__mnuPreview != null)
				{
					withEventsField__mnuPreview.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolStripMenuItem mnuPrint
		{
			get
			{
				return _mnuPrint;
			}

			set
			{
				EventHandler eventHandler = mnuPrint_Click;
				ToolStripMenuItem withEventsField__mnuPrint = _mnuPrint;
				if (withEventsField__mnuPrint != null)
				{
					withEventsField__mnuPrint.Click -= eventHandler;
				}

				_mnuPrint = value;
				withEventsField__mnuPrint = _mnuPrint;
				if (withEventsField__mnuPrint != null)
				{
					withEventsField__mnuPrint.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicDSC
		{
			get
			{
				return _PicDSC;
			}

			set
			{
				EventHandler eventHandler = PicDSC_Click;
				PictureBox withEventsField__PicDSC = _PicDSC;
				if (withEventsField__PicDSC != null)
				{
					withEventsField__PicDSC.Click -= eventHandler;
				}

				_PicDSC = value;
				withEventsField__PicDSC = _PicDSC;
				if (withEventsField__PicDSC != null)
				{
					withEventsField__PicDSC.Click += eventHandler;
				}
			}
		}
	}
}
