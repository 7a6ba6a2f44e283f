using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAF;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAF_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAE;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAE_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAD;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAD_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAC;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAC_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAB;

		private FarPoint.Win.Spread.SheetView _sprITR2SchFAB_Sheet1;

		private FarPoint.Win.Spread.FpSpread _sprSchITR2FAA;

		private FarPoint.Win.Spread.SheetView _sprSchITR2FAA_Sheet1;

		private Label _Label625;

		private Label _Label626;

		private Label _Label627;

		private Label _Label628;

		private Label _Label629;

		private Label _Label651;

		private Label _Label652;

		private ContextMenuStrip _mnuOption;

		private ToolStripMenuItem _mnuInsertRow;

		private ToolStripMenuItem _mnuDeleteRow;

		private ToolStripMenuItem _mnuPreview;

		private ToolStripMenuItem _mnuPrint;

		private Label _Label191;

		private PictureBox _PicDSC;

		private Label _lblDSCUseManual;

		private Label _lblValidation;

		private TextBox _txtPercntAnyTrade;

		private TextBox _txtPercntNatOfTrade;

		private Label _Label216;

		private Label _Label623;

		private FarPoint.Win.Spread.FpSpread _sprSchAMTC16;

		private FarPoint.Win.Spread.SheetView _sprSchAMTC16_Sheet1;

		private Label _Label653;

		private TextBox _txtSchPTIIncome;

		private TextBox _txtSchPTITDS;

		private FarPoint.Win.Spread.FpSpread _sprPTI;

		private FarPoint.Win.Spread.SheetView _sprPTI_Sheet1;

		private Label _Label654;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAF
		{
			get
			{
				return this._sprITR2SchFAF;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAF_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAF_ComboCloseUp;
				KeyEventHandler value4 = sprITR2SchFAF_KeyDown;
				KeyEventHandler value5 = sprITR2SchFAF_KeyUp;
				MouseEventHandler value6 = sprITR2SchFAF_MouseDown;
				EventHandler value7 = sprSchITR2FAF_Enter;
				EventHandler value8 = sprSchITR2FAF_Leave;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAF;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					fpSpread.KeyDown -= value4;
					fpSpread.KeyUp -= value5;
					fpSpread.MouseDown -= value6;
					fpSpread.Enter -= value7;
					fpSpread.Leave -= value8;
				}
				this._sprITR2SchFAF = value;
				fpSpread = this._sprITR2SchFAF;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					fpSpread.KeyDown += value4;
					fpSpread.KeyUp += value5;
					fpSpread.MouseDown += value6;
					fpSpread.Enter += value7;
					fpSpread.Leave += value8;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAF_Sheet1
		{
			get
			{
				return this._sprITR2SchFAF_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprITR2SchFAF_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAE
		{
			get
			{
				return this._sprITR2SchFAE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAE_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAE_ComboCloseUp;
				MouseEventHandler value4 = sprITR2SchFAE_MouseDown;
				EventHandler value5 = sprSchITR2FAE_Enter;
				EventHandler value6 = sprSchITR2FAE_Leave;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAE;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					fpSpread.MouseDown -= value4;
					fpSpread.Enter -= value5;
					fpSpread.Leave -= value6;
				}
				this._sprITR2SchFAE = value;
				fpSpread = this._sprITR2SchFAE;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					fpSpread.MouseDown += value4;
					fpSpread.Enter += value5;
					fpSpread.Leave += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAE_Sheet1
		{
			get
			{
				return this._sprITR2SchFAE_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprITR2SchFAE_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAD
		{
			get
			{
				return this._sprITR2SchFAD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAD_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAD_ComboCloseUp;
				KeyEventHandler value4 = sprITR2SchFAD_KeyDown;
				KeyEventHandler value5 = sprITR2SchFAD_KeyUp;
				MouseEventHandler value6 = sprITR2SchFAD_MouseDown;
				EventHandler value7 = sprSchITR2FAD_Enter;
				EventHandler value8 = sprSchITR2FAD_Leave;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAD;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					fpSpread.KeyDown -= value4;
					fpSpread.KeyUp -= value5;
					fpSpread.MouseDown -= value6;
					fpSpread.Enter -= value7;
					fpSpread.Leave -= value8;
				}
				this._sprITR2SchFAD = value;
				fpSpread = this._sprITR2SchFAD;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					fpSpread.KeyDown += value4;
					fpSpread.KeyUp += value5;
					fpSpread.MouseDown += value6;
					fpSpread.Enter += value7;
					fpSpread.Leave += value8;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAD_Sheet1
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

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAC
		{
			get
			{
				return this._sprITR2SchFAC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAC_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAC_ComboCloseUp;
				KeyEventHandler value4 = sprITR2SchFAC_KeyDown;
				KeyEventHandler value5 = sprITR2SchFAC_KeyUp;
				MouseEventHandler value6 = sprITR2SchFAC_MouseDown;
				EventHandler value7 = sprSchITR2FAC_Enter;
				EventHandler value8 = sprSchITR2FAC_Leave;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAC;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					fpSpread.KeyDown -= value4;
					fpSpread.KeyUp -= value5;
					fpSpread.MouseDown -= value6;
					fpSpread.Enter -= value7;
					fpSpread.Leave -= value8;
				}
				this._sprITR2SchFAC = value;
				fpSpread = this._sprITR2SchFAC;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					fpSpread.KeyDown += value4;
					fpSpread.KeyUp += value5;
					fpSpread.MouseDown += value6;
					fpSpread.Enter += value7;
					fpSpread.Leave += value8;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAC_Sheet1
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

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAB
		{
			get
			{
				return this._sprITR2SchFAB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAB_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAB_ComboCloseUp;
				KeyEventHandler value4 = sprITR2SchFAB_KeyDown;
				KeyEventHandler value5 = sprITR2SchFAB_KeyUp;
				MouseEventHandler value6 = sprITR2SchFAB_MouseDown;
				EventHandler value7 = sprSchITR2FAb_Enter;
				EventHandler value8 = sprSchITR2FAb_Leave;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprITR2SchFAB;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					fpSpread.KeyDown -= value4;
					fpSpread.KeyUp -= value5;
					fpSpread.MouseDown -= value6;
					fpSpread.Enter -= value7;
					fpSpread.Leave -= value8;
				}
				this._sprITR2SchFAB = value;
				fpSpread = this._sprITR2SchFAB;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					fpSpread.KeyDown += value4;
					fpSpread.KeyUp += value5;
					fpSpread.MouseDown += value6;
					fpSpread.Enter += value7;
					fpSpread.Leave += value8;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAB_Sheet1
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

		internal virtual FarPoint.Win.Spread.FpSpread sprSchITR2FAA
		{
			get
			{
				return this._sprSchITR2FAA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSchITR2FAA_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprSchITR2FAA_ComboCloseUp;
				KeyEventHandler value4 = sprSchITR2FAA_KeyDown;
				KeyEventHandler value5 = sprSchITR2FAA_KeyUp;
				MouseEventHandler value6 = sprSchITR2FAA_MouseDown;
				EventHandler value7 = sprSchITR2FAA_Enter;
				EventHandler value8 = sprSchITR2FAA_Leave;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprSchITR2FAA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					fpSpread.KeyDown -= value4;
					fpSpread.KeyUp -= value5;
					fpSpread.MouseDown -= value6;
					fpSpread.Enter -= value7;
					fpSpread.Leave -= value8;
				}
				this._sprSchITR2FAA = value;
				fpSpread = this._sprSchITR2FAA;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					fpSpread.KeyDown += value4;
					fpSpread.KeyUp += value5;
					fpSpread.MouseDown += value6;
					fpSpread.Enter += value7;
					fpSpread.Leave += value8;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchITR2FAA_Sheet1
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

		internal virtual Label Label625
		{
			get
			{
				return this._Label625;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label625 = value;
			}
		}

		internal virtual Label Label626
		{
			get
			{
				return this._Label626;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label626 = value;
			}
		}

		internal virtual Label Label627
		{
			get
			{
				return this._Label627;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label627 = value;
			}
		}

		internal virtual Label Label628
		{
			get
			{
				return this._Label628;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label628 = value;
			}
		}

		internal virtual Label Label629
		{
			get
			{
				return this._Label629;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label629 = value;
			}
		}

		internal virtual Label Label651
		{
			get
			{
				return this._Label651;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label651 = value;
			}
		}

		internal virtual Label Label652
		{
			get
			{
				return this._Label652;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label652 = value;
			}
		}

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

		internal virtual ToolStripMenuItem mnuInsertRow
		{
			get
			{
				return this._mnuInsertRow;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuInsertRow_Click;
				ToolStripMenuItem toolStripMenuItem = this._mnuInsertRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				this._mnuInsertRow = value;
				toolStripMenuItem = this._mnuInsertRow;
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
				return this._mnuDeleteRow;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuDeleteRow_Click;
				ToolStripMenuItem toolStripMenuItem = this._mnuDeleteRow;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				this._mnuDeleteRow = value;
				toolStripMenuItem = this._mnuDeleteRow;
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
				return this._mnuPreview;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuPreview_Click;
				ToolStripMenuItem toolStripMenuItem = this._mnuPreview;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				this._mnuPreview = value;
				toolStripMenuItem = this._mnuPreview;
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
				return this._mnuPrint;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuPrint_Click;
				ToolStripMenuItem toolStripMenuItem = this._mnuPrint;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click -= value2;
				}
				this._mnuPrint = value;
				toolStripMenuItem = this._mnuPrint;
				if (toolStripMenuItem != null)
				{
					toolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual Label Label191
		{
			get
			{
				return this._Label191;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label191 = value;
			}
		}

		internal virtual PictureBox PicDSC
		{
			get
			{
				return this._PicDSC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicDSC_Click;
				PictureBox pictureBox = this._PicDSC;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
				}
				this._PicDSC = value;
				pictureBox = this._PicDSC;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
				}
			}
		}

		internal virtual Label lblDSCUseManual
		{
			get
			{
				return this._lblDSCUseManual;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = lblDSCUseManual_Click;
				Label label = this._lblDSCUseManual;
				if (label != null)
				{
					label.Click -= value2;
				}
				this._lblDSCUseManual = value;
				label = this._lblDSCUseManual;
				if (label != null)
				{
					label.Click += value2;
				}
			}
		}

		internal virtual Label lblValidation
		{
			get
			{
				return this._lblValidation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Label613_Click;
				Label label = this._lblValidation;
				if (label != null)
				{
					label.Click -= value2;
				}
				this._lblValidation = value;
				label = this._lblValidation;
				if (label != null)
				{
					label.Click += value2;
				}
			}
		}

		internal virtual TextBox txtPercntAnyTrade
		{
			get
			{
				return this._txtPercntAnyTrade;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtPercntAnyTrade = value;
			}
		}

		internal virtual TextBox txtPercntNatOfTrade
		{
			get
			{
				return this._txtPercntNatOfTrade;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtPercntNatOfTrade = value;
			}
		}

		internal virtual Label Label216
		{
			get
			{
				return this._Label216;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label216 = value;
			}
		}

		internal virtual Label Label623
		{
			get
			{
				return this._Label623;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label623 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC16
		{
			get
			{
				return this._sprSchAMTC16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSchAMTC16 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC16_Sheet1
		{
			get
			{
				return this._sprSchAMTC16_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSchAMTC16_Sheet1 = value;
			}
		}

		internal virtual Label Label653
		{
			get
			{
				return this._Label653;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label653 = value;
			}
		}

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

		internal virtual FarPoint.Win.Spread.FpSpread sprPTI
		{
			get
			{
				return this._sprPTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprPTI_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprPTI_Change;
				MouseEventHandler value4 = sprPTI_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprPTI;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseDown -= value4;
				}
				this._sprPTI = value;
				fpSpread = this._sprPTI;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprPTI_Sheet1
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

		internal virtual Label Label654
		{
			get
			{
				return this._Label654;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label654 = value;
			}
		}
	}
}
