using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR2_24 : Form
	{
		internal virtual TextBox txtUnabsorbedAgriIncome
		{
			get
			{
				return _txtUnabsorbedAgriIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNetAgriIncome_TextChanged;
				TextBox textBox = _txtUnabsorbedAgriIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtUnabsorbedAgriIncome = value;
				textBox = _txtUnabsorbedAgriIncome;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label210
		{
			get
			{
				return _Label210;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label210 = value;
			}
		}

		internal virtual TextBox txtExpenditureIncome
		{
			get
			{
				return _txtExpenditureIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtNetAgriIncome_TextChanged;
				TextBox textBox = _txtExpenditureIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtExpenditureIncome = value;
				textBox = _txtExpenditureIncome;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label211
		{
			get
			{
				return _Label211;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label211 = value;
			}
		}

		internal virtual Label Label212
		{
			get
			{
				return _Label212;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label212 = value;
			}
		}

		internal virtual Label Label189
		{
			get
			{
				return _Label189;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label189 = value;
			}
		}

		internal virtual FpSpread sprSTCG
		{
			get
			{
				return _sprSTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler value2 = sprSTCG_ButtonClicked;
				ChangeEventHandler value3 = sprSTCG_Change;
				EventHandler value4 = sprSTCG_MouseEnter;
				FpSpread fpSpread = _sprSTCG;
				if (fpSpread != null)
				{
					fpSpread.ButtonClicked -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseEnter -= value4;
				}
				_sprSTCG = value;
				fpSpread = _sprSTCG;
				if (fpSpread != null)
				{
					fpSpread.ButtonClicked += value2;
					fpSpread.Change += value3;
					fpSpread.MouseEnter += value4;
				}
			}
		}

		internal virtual SheetView sprSTCG_Sheet1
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

		internal virtual FpSpread sprLTCG
		{
			get
			{
				return _sprLTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = sprLTCG_Change;
				EditorNotifyEventHandler value3 = sprLTCG_ButtonClicked;
				EventHandler value4 = sprLTCG_MouseEnter;
				FpSpread fpSpread = _sprLTCG;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.ButtonClicked -= value3;
					fpSpread.MouseEnter -= value4;
				}
				_sprLTCG = value;
				fpSpread = _sprLTCG;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.ButtonClicked += value3;
					fpSpread.MouseEnter += value4;
				}
			}
		}

		internal virtual SheetView sprLTCG_Sheet1
		{
			get
			{
				return _sprLTCG_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCG_Sheet1 = value;
			}
		}

		internal virtual Panel pnlSTCG1
		{
			get
			{
				return _pnlSTCG1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_pnlSTCG1 = value;
			}
		}

		internal virtual Button btnSTCG1
		{
			get
			{
				return _btnSTCG1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSTCG1_Click;
				Button button = _btnSTCG1;
				if (button != null)
				{
					button.Click -= value2;
				}
				_btnSTCG1 = value;
				button = _btnSTCG1;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual FpSpread sprSTCG1
		{
			get
			{
				return _sprSTCG1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprSTCG1_Advance;
				ChangeEventHandler value3 = sprSTCG1_Change;
				MouseEventHandler value4 = sprSTCG1_MouseDown;
				FpSpread fpSpread = _sprSTCG1;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseDown -= value4;
				}
				_sprSTCG1 = value;
				fpSpread = _sprSTCG1;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.MouseDown += value4;
				}
			}
		}

		internal virtual SheetView sprSTCG1_Sheet1
		{
			get
			{
				return _sprSTCG1_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCG1_Sheet1 = value;
			}
		}

		internal virtual Panel pnlSTCG2
		{
			get
			{
				return _pnlSTCG2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_pnlSTCG2 = value;
			}
		}

		internal virtual FpSpread sprSTCG2
		{
			get
			{
				return _sprSTCG2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprSTCG2_Advance;
				ChangeEventHandler value3 = sprSTCG2_Change;
				MouseEventHandler value4 = sprSTCG2_MouseDown;
				EditorNotifyEventHandler value5 = sprSTCG2_ComboCloseUp;
				FpSpread fpSpread = _sprSTCG2;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseDown -= value4;
					fpSpread.ComboCloseUp -= value5;
				}
				_sprSTCG2 = value;
				fpSpread = _sprSTCG2;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.MouseDown += value4;
					fpSpread.ComboCloseUp += value5;
				}
			}
		}

		internal virtual SheetView sprSTCG2_Sheet1
		{
			get
			{
				return _sprSTCG2_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCG2_Sheet1 = value;
			}
		}

		internal virtual Button btnSTCG2
		{
			get
			{
				return _btnSTCG2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnSTCG2_Click;
				Button button = _btnSTCG2;
				if (button != null)
				{
					button.Click -= value2;
				}
				_btnSTCG2 = value;
				button = _btnSTCG2;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		protected virtual Panel pnlLTCG7
		{
			get
			{
				return _pnlLTCG7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_pnlLTCG7 = value;
			}
		}

		internal virtual FpSpread sprDeduct7
		{
			get
			{
				return _sprDeduct7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = sprDeduct7_MouseDown;
				FpSpread fpSpread = _sprDeduct7;
				if (fpSpread != null)
				{
					fpSpread.MouseDown -= value2;
				}
				_sprDeduct7 = value;
				fpSpread = _sprDeduct7;
				if (fpSpread != null)
				{
					fpSpread.MouseDown += value2;
				}
			}
		}

		internal virtual SheetView sprDeduct7_Sheet1
		{
			get
			{
				return _sprDeduct7_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduct7_Sheet1 = value;
			}
		}

		internal virtual Button btnLTCG7
		{
			get
			{
				return _btnLTCG7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnLTCG7_Click;
				Button button = _btnLTCG7;
				if (button != null)
				{
					button.Click -= value2;
				}
				_btnLTCG7 = value;
				button = _btnLTCG7;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Panel pnlLTCG8
		{
			get
			{
				return _pnlLTCG8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_pnlLTCG8 = value;
			}
		}

		internal virtual FpSpread sprDeduct8
		{
			get
			{
				return _sprDeduct8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler value2 = sprDeduct8_ComboCloseUp;
				MouseEventHandler value3 = sprDeduct8_MouseDown;
				ChangeEventHandler value4 = sprDeduct8_Change;
				FpSpread fpSpread = _sprDeduct8;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp -= value2;
					fpSpread.MouseDown -= value3;
					fpSpread.Change -= value4;
				}
				_sprDeduct8 = value;
				fpSpread = _sprDeduct8;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp += value2;
					fpSpread.MouseDown += value3;
					fpSpread.Change += value4;
				}
			}
		}

		internal virtual SheetView sprDeduct8_Sheet1
		{
			get
			{
				return _sprDeduct8_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduct8_Sheet1 = value;
			}
		}

		internal virtual Button btnLTCG8
		{
			get
			{
				return _btnLTCG8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnLTCG8_Click;
				Button button = _btnLTCG8;
				if (button != null)
				{
					button.Click -= value2;
				}
				_btnLTCG8 = value;
				button = _btnLTCG8;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Button btnTenantDetails
		{
			get
			{
				return _btnTenantDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnTenantDetails_Click;
				Button button = _btnTenantDetails;
				if (button != null)
				{
					button.Click -= value2;
				}
				_btnTenantDetails = value;
				button = _btnTenantDetails;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual GroupBox grbTenant
		{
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

		internal virtual FpSpread sprTenantDetails
		{
			get
			{
				return _sprTenantDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = sprTenantDetails_MouseDown;
				AdvanceEventHandler value3 = sprTenantDetails_Advance;
				FpSpread fpSpread = _sprTenantDetails;
				if (fpSpread != null)
				{
					fpSpread.MouseDown -= value2;
					fpSpread.Advance -= value3;
				}
				_sprTenantDetails = value;
				fpSpread = _sprTenantDetails;
				if (fpSpread != null)
				{
					fpSpread.MouseDown += value2;
					fpSpread.Advance += value3;
				}
			}
		}

		internal virtual SheetView sprTenantDetails_Sheet1
		{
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

		internal virtual FpSpread sprHouseProperty
		{
			get
			{
				return _sprHouseProperty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprHouseProperty_Advance;
				ChangeEventHandler value3 = sprHouseProperty_Change;
				MouseEventHandler value4 = sprHouseProperty_MouseDown;
				FpSpread fpSpread = _sprHouseProperty;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseDown -= value4;
				}
				_sprHouseProperty = value;
				fpSpread = _sprHouseProperty;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.MouseDown += value4;
				}
			}
		}

		internal virtual SheetView sprHouseProperty_Sheet1
		{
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

		internal virtual FpSpread sprITR2SchFAG
		{
			get
			{
				return _sprITR2SchFAG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler value2 = sprITR2SchFAG_ComboCloseUp;
				EventHandler value3 = sprITR2SchFAG_Enter;
				EventHandler value4 = sprITR2SchFAG_Leave;
				MouseEventHandler value5 = sprITR2SchFAG_MouseDown;
				AdvanceEventHandler value6 = sprITR2SchFAG_Advance;
				FpSpread fpSpread = _sprITR2SchFAG;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp -= value2;
					fpSpread.Enter -= value3;
					fpSpread.Leave -= value4;
					fpSpread.MouseDown -= value5;
					fpSpread.Advance -= value6;
				}
				_sprITR2SchFAG = value;
				fpSpread = _sprITR2SchFAG;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp += value2;
					fpSpread.Enter += value3;
					fpSpread.Leave += value4;
					fpSpread.MouseDown += value5;
					fpSpread.Advance += value6;
				}
			}
		}

		internal virtual SheetView sprITR2SchFAG_Sheet1
		{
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

		internal virtual Label Label174
		{
			get
			{
				return _Label174;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label174 = value;
			}
		}

		internal virtual TextBox txtTotalDeductionAllowable
		{
			get
			{
				return _txtTotalDeductionAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalDeductionAllowable_TextChanged;
				TextBox textBox = _txtTotalDeductionAllowable;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtTotalDeductionAllowable = value;
				textBox = _txtTotalDeductionAllowable;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label200
		{
			get
			{
				return _Label200;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label200 = value;
			}
		}

		internal virtual Label Label198
		{
			get
			{
				return _Label198;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label198 = value;
			}
		}

		internal virtual ContextMenuStrip mnuOption
		{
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

		internal virtual ToolStripMenuItem mnuInsertRow
		{
			get
			{
				return _mnuInsertRow;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuInsertRow_Click;
				ToolStripMenuItem toolStripMenuItem = _mnuInsertRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				_mnuInsertRow = value;
				toolStripMenuItem = _mnuInsertRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual ToolStripMenuItem mnuDeleteRow
		{
			get
			{
				return _mnuDeleteRow;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuDeleteRow_Click;
				ToolStripMenuItem toolStripMenuItem = _mnuDeleteRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				_mnuDeleteRow = value;
				toolStripMenuItem = _mnuDeleteRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual ToolStripMenuItem mnuPreview
		{
			get
			{
				return _mnuPreview;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuPreview_Click;
				ToolStripMenuItem toolStripMenuItem = _mnuPreview;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				_mnuPreview = value;
				toolStripMenuItem = _mnuPreview;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual ToolStripMenuItem mnuPrint
		{
			get
			{
				return _mnuPrint;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuPrint_Click;
				ToolStripMenuItem toolStripMenuItem = _mnuPrint;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				_mnuPrint = value;
				toolStripMenuItem = _mnuPrint;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual PictureBox PicDSC
		{
			get
			{
				return _PicDSC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicDSC_Click;
				PictureBox pictureBox = _PicDSC;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
				}
				_PicDSC = value;
				pictureBox = _PicDSC;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
				}
			}
		}

		internal virtual Label Label112
		{
			get
			{
				return _Label112;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Label112_Click;
				Label label = _Label112;
				if (label != null)
				{
					label.Click -= value2;
				}
				_Label112 = value;
				label = _Label112;
				if (label != null)
				{
					label.Click += value2;
				}
			}
		}
	}
}
