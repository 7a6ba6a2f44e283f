using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		internal virtual FarPoint.Win.Spread.FpSpread sprOSPTISI
		{
			get
			{
				return _sprOSPTISI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj = sprOSPTISI_Change;
				FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprOSPTISI_Advance;
				EventHandler obj3 = sprOSPTISI_Enter;
				EventHandler obj4 = sprOSPTISI_Leave;
				MouseEventHandler obj5 = sprOSPTISI_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = this._sprOSPTISI;
				if (fpSpread != null)
				{
					fpSpread.Change -= obj;
					fpSpread.Advance -= obj2;
					fpSpread.Enter -= obj3;
					fpSpread.Leave -= obj4;
					fpSpread.MouseDown -= obj5;
				}
				this._sprOSPTISI = value;
				fpSpread = this._sprOSPTISI;
				if (fpSpread != null)
				{
					fpSpread.Change += obj;
					fpSpread.Advance += obj2;
					fpSpread.Enter += obj3;
					fpSpread.Leave += obj4;
					fpSpread.MouseDown += obj5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOSPTISI_Sheet1
		{
			get
			{
				return _sprOSPTISI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOSPTISI_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtWinningonlinegame
		{
			get
			{
				return _txtWinningonlinegame;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtWinningFromLotteries_TextChanged;
				TextBox textBox = this._txtWinningonlinegame;
				if (textBox != null)
				{
					textBox.TextChanged -= obj;
				}
				_txtWinningonlinegame = value;
				textBox = this._txtWinningonlinegame;
				if (textBox != null)
				{
					textBox.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label472
		{
			get
			{
				return _Label472;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label472 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCOther
		{
			get
			{
				return _txt80GGCOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCOther = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCCash
		{
			get
			{
				return _txt80GGCCash;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCCash = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCeligibleamt
		{
			get
			{
				return _txt80GGCeligibleamt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCeligibleamt = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80GGCTotal
		{
			get
			{
				return _txt80GGCTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCTotal = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label473
		{
			get
			{
				return _Label473;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label473 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80GGC
		{
			get
			{
				return _spr80GGC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj = spr80GGC_Advance;
				FarPoint.Win.Spread.ChangeEventHandler obj2 = spr80GGC_Change;
				MouseEventHandler obj3 = spr80GGC_MouseDown;
				EventHandler obj4 = spr80GGC_Leave;
				EventHandler obj5 = spr80GGC_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = this._spr80GGC;
				if (fpSpread != null)
				{
					fpSpread.Advance -= obj;
					fpSpread.Change -= obj2;
					fpSpread.MouseDown -= obj3;
					fpSpread.Leave -= obj4;
					fpSpread.Enter -= obj5;
				}
				this._spr80GGC = value;
				fpSpread = this._spr80GGC;
				if (fpSpread != null)
				{
					fpSpread.Advance += obj;
					fpSpread.Change += obj2;
					fpSpread.MouseDown += obj3;
					fpSpread.Leave += obj4;
					fpSpread.Enter += obj5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80GGC_Sheet1
		{
			get
			{
				return _spr80GGC_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80GGC_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label474
		{
			get
			{
				return _Label474;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label474 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DD
		{
			get
			{
				return _spr80DD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj = spr80DD_Advance;
				MouseEventHandler obj2 = spr80DD_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = this._spr80DD;
				if (fpSpread != null)
				{
					fpSpread.Advance -= obj;
					fpSpread.MouseDown -= obj2;
				}
				this._spr80DD = value;
				fpSpread = this._spr80DD;
				if (fpSpread != null)
				{
					fpSpread.Advance += obj;
					fpSpread.MouseDown += obj2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DD_Sheet1
		{
			get
			{
				return _spr80DD_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80DD_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox TextBox3
		{
			get
			{
				return _TextBox3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TextBox3 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label64
		{
			get
			{
				return _Label64;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label64 = value;
			}
		}

		internal virtual PictureBox piclocknewregime
		{
			get
			{
				return _piclocknewregime;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = piclocknewregime_Click;
				PictureBox pictureBox = this._piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click -= obj;
				}
				_piclocknewregime = value;
				pictureBox = this._piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click += obj;
				}
			}
		}

		internal virtual TextBox txtDPIITRegNo
		{
			get
			{
				return _txtDPIITRegNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtDPIITRegNo = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label475
		{
			get
			{
				return _Label475;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label475 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPanofStartUp
		{
			get
			{
				return _txtPanofStartUp;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPanofStartUp = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label476
		{
			get
			{
				return _Label476;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label476 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboITRDueDate
		{
			get
			{
				return _cboITRDueDate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboITRDueDate = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label477
		{
			get
			{
				return _Label477;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label477 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label480
		{
			get
			{
				return _Label480;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label480 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80U
		{
			get
			{
				return _spr80U;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj = spr80U_Advance;
				EventHandler obj2 = spr80U_Leave;
				EventHandler obj3 = spr80U_Enter;
				MouseEventHandler obj4 = spr80U_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _spr80U;
				if (fpSpread != null)
				{
					fpSpread.Advance -= obj;
					fpSpread.Leave -= obj2;
					fpSpread.Enter -= obj3;
					fpSpread.MouseDown -= obj4;
				}
				_spr80U = value;
				fpSpread = _spr80U;
				if (fpSpread != null)
				{
					fpSpread.Advance += obj;
					fpSpread.Leave += obj2;
					fpSpread.Enter += obj3;
					fpSpread.MouseDown += obj4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80U_Sheet1
		{
			get
			{
				return _spr80U_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80U_Sheet1 = value;
			}
		}

		internal virtual CheckBox chkprintdate
		{
			get
			{
				return _chkprintdate;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkprintdate = value;
			}
		}

		internal virtual CheckBox ChkuploadITR
		{
			get
			{
				return _ChkuploadITR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = ChkuploadITR_CheckedChanged;
				CheckBox checkBox = _ChkuploadITR;
				if (checkBox != null)
				{
					checkBox.CheckedChanged -= obj;
				}
				_ChkuploadITR = value;
				checkBox = _ChkuploadITR;
				if (checkBox != null)
				{
					checkBox.CheckedChanged += obj;
				}
			}
		}

		internal virtual CheckBox chkEditGCSetoff
		{
			get
			{
				return _chkEditGCSetoff;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkEditGCSetoff = value;
			}
		}

		internal virtual CheckBox chkPDF
		{
			get
			{
				return _chkPDF;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_chkPDF = value;
			}
		}

		private void txtFirstName_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(txtFirstName, "First Name");
		}

		private void txtMiddleName_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(txtMiddleName, "Middle Name");
		}

		private void txtLastName_MouseEnter(object sender, EventArgs e)
		{
			ToolTip1.SetToolTip(txtLastName, "Last Name");
		}

		private void ToolTip1_Draw(object sender, DrawToolTipEventArgs e)
		{
			e.DrawBackground();
			e.DrawBorder();
			e.DrawText();
		}

		private void btnPrev_Click(object sender, EventArgs e)
		{
			if (TabControl1.SelectedIndex > 0)
			{
				TabControl1.SelectTab(checked(TabControl1.SelectedIndex - 1));
			}
		}

		private void btnNext_Click(object sender, EventArgs e)
		{
			if (TabControl1.SelectedIndex < checked(TabControl1.TabCount - 1))
			{
				TabControl1.SelectTab(checked(TabControl1.SelectedIndex + 1));
			}
		}
	}
}
