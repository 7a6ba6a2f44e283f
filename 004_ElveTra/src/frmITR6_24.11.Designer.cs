using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR6_24 : Form
	{
		internal virtual FpSpread sprITR2SchFAC
		{
			get
			{
				return _sprITR2SchFAC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler value2 = sprSchITR2FAC_ComboCloseUp;
				KeyEventHandler value3 = sprITR2SchFAC_KeyDown;
				KeyEventHandler value4 = sprITR2SchFAC_KeyUp;
				MouseEventHandler value5 = sprITR2SchFAC_MouseDown;
				AdvanceEventHandler value6 = sprITR2SchFAC_Advance;
				EventHandler value7 = sprITR2SchFAC_Leave;
				EventHandler value8 = sprSchITR2FAC_Enter;
				FpSpread fpSpread = _sprITR2SchFAC;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp -= value2;
					fpSpread.KeyDown -= value3;
					fpSpread.KeyUp -= value4;
					fpSpread.MouseDown -= value5;
					fpSpread.Advance -= value6;
					fpSpread.Leave -= value7;
					fpSpread.Enter -= value8;
				}
				_sprITR2SchFAC = value;
				fpSpread = _sprITR2SchFAC;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp += value2;
					fpSpread.KeyDown += value3;
					fpSpread.KeyUp += value4;
					fpSpread.MouseDown += value5;
					fpSpread.Advance += value6;
					fpSpread.Leave += value7;
					fpSpread.Enter += value8;
				}
			}
		}

		internal virtual SheetView sprITR2SchFAC_Sheet1
		{
			get
			{
				return _sprITR2SchFAC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAC_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprITR2SchFAB
		{
			get
			{
				return _sprITR2SchFAB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler value2 = sprSchITR2FAB_ComboCloseUp;
				KeyEventHandler value3 = sprITR2SchFAB_KeyDown;
				KeyEventHandler value4 = sprITR2SchFAB_KeyUp;
				MouseEventHandler value5 = sprITR2SchFAB_MouseDown;
				AdvanceEventHandler value6 = sprITR2SchFAB_Advance;
				EventHandler value7 = sprSchITR2FAB_Leave;
				EventHandler value8 = sprITR2SchFAB_Enter;
				FpSpread fpSpread = _sprITR2SchFAB;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp -= value2;
					fpSpread.KeyDown -= value3;
					fpSpread.KeyUp -= value4;
					fpSpread.MouseDown -= value5;
					fpSpread.Advance -= value6;
					fpSpread.Leave -= value7;
					fpSpread.Enter -= value8;
				}
				_sprITR2SchFAB = value;
				fpSpread = _sprITR2SchFAB;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp += value2;
					fpSpread.KeyDown += value3;
					fpSpread.KeyUp += value4;
					fpSpread.MouseDown += value5;
					fpSpread.Advance += value6;
					fpSpread.Leave += value7;
					fpSpread.Enter += value8;
				}
			}
		}

		internal virtual SheetView sprITR2SchFAB_Sheet1
		{
			get
			{
				return _sprITR2SchFAB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAB_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprSchITR2FAA
		{
			get
			{
				return _sprSchITR2FAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler value2 = sprSchITR2FAA_ComboCloseUp1;
				KeyEventHandler value3 = sprSchITR2FAA_KeyDown;
				KeyEventHandler value4 = sprSchITR2FAA_KeyUp;
				MouseEventHandler value5 = sprSchITR2FAA_MouseDown;
				AdvanceEventHandler value6 = sprSchITR2FAA_Advance1;
				EventHandler value7 = sprSchITR2FAA_Leave;
				EventHandler value8 = sprSchITR2FAA_Enter;
				FpSpread fpSpread = _sprSchITR2FAA;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp -= value2;
					fpSpread.KeyDown -= value3;
					fpSpread.KeyUp -= value4;
					fpSpread.MouseDown -= value5;
					fpSpread.Advance -= value6;
					fpSpread.Leave -= value7;
					fpSpread.Enter -= value8;
				}
				_sprSchITR2FAA = value;
				fpSpread = _sprSchITR2FAA;
				if (fpSpread != null)
				{
					fpSpread.ComboCloseUp += value2;
					fpSpread.KeyDown += value3;
					fpSpread.KeyUp += value4;
					fpSpread.MouseDown += value5;
					fpSpread.Advance += value6;
					fpSpread.Leave += value7;
					fpSpread.Enter += value8;
				}
			}
		}

		internal virtual SheetView sprSchITR2FAA_Sheet1
		{
			get
			{
				return _sprSchITR2FAA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchITR2FAA_Sheet1 = value;
			}
		}

		internal virtual Label Label121
		{
			get
			{
				return _Label121;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label121 = value;
			}
		}

		internal virtual Label Label120
		{
			get
			{
				return _Label120;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label120 = value;
			}
		}

		internal virtual Label Label119
		{
			get
			{
				return _Label119;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label119 = value;
			}
		}

		internal virtual Label Label118
		{
			get
			{
				return _Label118;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label118 = value;
			}
		}

		internal virtual Label Label117
		{
			get
			{
				return _Label117;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label117 = value;
			}
		}

		internal virtual Label Label109
		{
			get
			{
				return _Label109;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label109 = value;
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
				ToolStripMenuItem mnuInsertRow = _mnuInsertRow;
				if (mnuInsertRow != null)
				{
					mnuInsertRow.Click -= value2;
				}
				_mnuInsertRow = value;
				mnuInsertRow = _mnuInsertRow;
				if (mnuInsertRow != null)
				{
					mnuInsertRow.Click += value2;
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
				ToolStripMenuItem mnuDeleteRow = _mnuDeleteRow;
				if (mnuDeleteRow != null)
				{
					mnuDeleteRow.Click -= value2;
				}
				_mnuDeleteRow = value;
				mnuDeleteRow = _mnuDeleteRow;
				if (mnuDeleteRow != null)
				{
					mnuDeleteRow.Click += value2;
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
				ToolStripMenuItem mnuPreview = _mnuPreview;
				if (mnuPreview != null)
				{
					mnuPreview.Click -= value2;
				}
				_mnuPreview = value;
				mnuPreview = _mnuPreview;
				if (mnuPreview != null)
				{
					mnuPreview.Click += value2;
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
				ToolStripMenuItem mnuPrint = _mnuPrint;
				if (mnuPrint != null)
				{
					mnuPrint.Click -= value2;
				}
				_mnuPrint = value;
				mnuPrint = _mnuPrint;
				if (mnuPrint != null)
				{
					mnuPrint.Click += value2;
				}
			}
		}

		internal virtual ComboBox txtAuditorName
		{
			get
			{
				return _txtAuditorName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAuditorName_SelectedIndexChanged;
				ComboBox txtAuditorName = _txtAuditorName;
				if (txtAuditorName != null)
				{
					txtAuditorName.SelectedIndexChanged -= value2;
				}
				_txtAuditorName = value;
				txtAuditorName = _txtAuditorName;
				if (txtAuditorName != null)
				{
					txtAuditorName.SelectedIndexChanged += value2;
				}
			}
		}

		internal virtual CheckBox chkAutoCalculatrDEM
		{
			get
			{
				return _chkAutoCalculatrDEM;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = chkAutoCalculatrDEM_CheckedChanged;
				CheckBox chkAutoCalculatrDEM = _chkAutoCalculatrDEM;
				if (chkAutoCalculatrDEM != null)
				{
					chkAutoCalculatrDEM.CheckedChanged -= value2;
				}
				_chkAutoCalculatrDEM = value;
				chkAutoCalculatrDEM = _chkAutoCalculatrDEM;
				if (chkAutoCalculatrDEM != null)
				{
					chkAutoCalculatrDEM.CheckedChanged += value2;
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
				PictureBox picDSC = _PicDSC;
				if (picDSC != null)
				{
					picDSC.Click -= value2;
				}
				_PicDSC = value;
				picDSC = _PicDSC;
				if (picDSC != null)
				{
					picDSC.Click += value2;
				}
			}
		}

		internal virtual Label Label363
		{
			get
			{
				return _Label363;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Label363_Click;
				Label label = _Label363;
				if (label != null)
				{
					label.Click -= value2;
				}
				_Label363 = value;
				label = _Label363;
				if (label != null)
				{
					label.Click += value2;
				}
			}
		}

		internal virtual FpSpread sprMAT
		{
			get
			{
				return _sprMAT;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = sprMAT_Change;
				FpSpread fpSpread = _sprMAT;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				_sprMAT = value;
				fpSpread = _sprMAT;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		internal virtual Label lblDITLogin
		{
			get
			{
				return _lblDITLogin;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = lblDITLogin_Click;
				Label lblDITLogin = _lblDITLogin;
				if (lblDITLogin != null)
				{
					lblDITLogin.Click -= value2;
				}
				_lblDITLogin = value;
				lblDITLogin = _lblDITLogin;
				if (lblDITLogin != null)
				{
					lblDITLogin.Click += value2;
				}
			}
		}

		internal virtual Label Label364
		{
			get
			{
				return _Label364;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label364 = value;
			}
		}

		internal virtual FpSpread sprAuditReport
		{
			get
			{
				return _sprAuditReport;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprAuditReport_Advance;
				FpSpread fpSpread = _sprAuditReport;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
				}
				_sprAuditReport = value;
				fpSpread = _sprAuditReport;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
				}
			}
		}

		internal virtual SheetView sprAuditReport_Sheet1
		{
			get
			{
				return _sprAuditReport_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprAuditReport_Sheet1 = value;
			}
		}

		internal virtual Label Label177
		{
			get
			{
				return _Label177;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label177 = value;
			}
		}

		internal virtual FpSpread sprSchICDS
		{
			get
			{
				return _sprSchICDS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler value2 = sprSchICDS_Change;
				EventHandler value3 = sprSchICDS_Leave;
				EventHandler value4 = sprSchICDS_Enter;
				MouseEventHandler value5 = sprSchICDS_MouseDown;
				FpSpread fpSpread = _sprSchICDS;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.Leave -= value3;
					fpSpread.Enter -= value4;
					fpSpread.MouseDown -= value5;
				}
				_sprSchICDS = value;
				fpSpread = _sprSchICDS;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.Leave += value3;
					fpSpread.Enter += value4;
					fpSpread.MouseDown += value5;
				}
			}
		}

		internal virtual SheetView sprSchICDS_Sheet1
		{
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

		internal virtual Label Label365
		{
			get
			{
				return _Label365;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label365 = value;
			}
		}

		internal virtual TextBox txtSchPTIIncome
		{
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

		internal virtual TextBox txtSchPTITDS
		{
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

		internal virtual FpSpread sprPTI
		{
			get
			{
				return _sprPTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprPTI_Advance;
				ChangeEventHandler value3 = sprPTI_Change;
				MouseEventHandler value4 = sprPTI_MouseDown;
				FpSpread fpSpread = _sprPTI;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseDown -= value4;
				}
				_sprPTI = value;
				fpSpread = _sprPTI;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.MouseDown += value4;
				}
			}
		}

		internal virtual SheetView sprPTI_Sheet1
		{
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

		internal virtual Label Label366
		{
			get
			{
				return _Label366;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label366 = value;
			}
		}

		internal virtual Label Label287
		{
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

		internal virtual Label Label286
		{
			get
			{
				return _Label286;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label286 = value;
			}
		}

		internal virtual Label Label155
		{
			get
			{
				return _Label155;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label155 = value;
			}
		}

		internal virtual Label Label289
		{
			get
			{
				return _Label289;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label289 = value;
			}
		}

		internal virtual Label Label285
		{
			get
			{
				return _Label285;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label285 = value;
			}
		}

		internal virtual Label Label282
		{
			get
			{
				return _Label282;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label282 = value;
			}
		}

		internal virtual Label Label281
		{
			get
			{
				return _Label281;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label281 = value;
			}
		}

		internal virtual Label Label280
		{
			get
			{
				return _Label280;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label280 = value;
			}
		}

		internal virtual Label Label283
		{
			get
			{
				return _Label283;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label283 = value;
			}
		}

		internal virtual Label Label284
		{
			get
			{
				return _Label284;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label284 = value;
			}
		}

		internal virtual Label Label362
		{
			get
			{
				return _Label362;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label362 = value;
			}
		}

		internal virtual MaskedTextBox txtTaxReliefAY
		{
			get
			{
				return _txtTaxReliefAY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxReliefAY = value;
			}
		}

		internal virtual Label Label369
		{
			get
			{
				return _Label369;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label369 = value;
			}
		}
	}
}
