using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR2_25 : Form
	{
		internal virtual CheckBox ChkMaxMin
		{
			get
			{
				return _ChkMaxMin;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = ChkMaxMin_CheckedChanged;
				CheckBox chkMaxMin = _ChkMaxMin;
				if (chkMaxMin != null)
				{
					chkMaxMin.CheckedChanged -= value2;
				}
				_ChkMaxMin = value;
				chkMaxMin = _ChkMaxMin;
				if (chkMaxMin != null)
				{
					chkMaxMin.CheckedChanged += value2;
				}
			}
		}

		internal virtual LinkLabel LinkRefBFLA
		{
			get
			{
				return _LinkRefBFLA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler value2 = LinkRefBFLA_LinkClicked;
				LinkLabel linkRefBFLA = _LinkRefBFLA;
				if (linkRefBFLA != null)
				{
					linkRefBFLA.LinkClicked -= value2;
				}
				_LinkRefBFLA = value;
				linkRefBFLA = _LinkRefBFLA;
				if (linkRefBFLA != null)
				{
					linkRefBFLA.LinkClicked += value2;
				}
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
				EventHandler value2 = piclocknewregime_Click;
				PictureBox pictureBox = _piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
				}
				_piclocknewregime = value;
				pictureBox = _piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
				}
			}
		}

		internal virtual Label Label512
		{
			get
			{
				return _Label512;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label512 = value;
			}
		}

		internal virtual Label Label511
		{
			get
			{
				return _Label511;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label511 = value;
			}
		}

		internal virtual Label Label510
		{
			get
			{
				return _Label510;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label510 = value;
			}
		}

		internal virtual Label Label509
		{
			get
			{
				return _Label509;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label509 = value;
			}
		}

		internal virtual Label Label508
		{
			get
			{
				return _Label508;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label508 = value;
			}
		}

		internal virtual LinkLabel LinkLabel2
		{
			get
			{
				return _LinkLabel2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler value2 = LinkLabel2_LinkClicked;
				LinkLabel linkLabel = _LinkLabel2;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				_LinkLabel2 = value;
				linkLabel = _LinkLabel2;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
				}
			}
		}

		internal virtual Button btnRecal87A
		{
			get
			{
				return _btnRecal87A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = btnRecal87A_Click;
				Button btnRecal87A = _btnRecal87A;
				if (btnRecal87A != null)
				{
					btnRecal87A.Click -= value2;
				}
				_btnRecal87A = value;
				btnRecal87A = _btnRecal87A;
				if (btnRecal87A != null)
				{
					btnRecal87A.Click += value2;
				}
			}
		}

		internal virtual CheckBox ChkManual
		{
			get
			{
				return _ChkManual;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ChkManual = value;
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
			checked
			{
				if (TabControl1.SelectedIndex > 0)
				{
					TabControl1.SelectTab(TabControl1.SelectedIndex - 1);
				}
			}
		}

		private void btnNext_Click(object sender, EventArgs e)
		{
			checked
			{
				if (TabControl1.SelectedIndex < TabControl1.TabCount - 1)
				{
					TabControl1.SelectTab(TabControl1.SelectedIndex + 1);
				}
			}
		}
	}
}
