using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElveTra;

namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		private System.Windows.Forms.Label _Label536;

		private System.Windows.Forms.TextBox _txtITRUTax140B;

		private System.Windows.Forms.TextBox _txtITRURegularSA;

		private System.Windows.Forms.TextBox _txtITRU234F;

		private System.Windows.Forms.TextBox _txtITRURefundIssue;

		private System.Windows.Forms.TextBox _txtITRURefundClaimed;

		private System.Windows.Forms.TextBox _txtITRUAmtPayableonLastValidRet;

		private System.Windows.Forms.TextBox _txtITRUAmtPayable;

		private System.Windows.Forms.TextBox _txtITRUNetAmtPayable;

		private System.Windows.Forms.TextBox _txtITRUAddiTaxLia;

		private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundNotIssue;

		private System.Windows.Forms.TextBox _txtITRUAggTaxLiaRefundIssue;

		private System.Windows.Forms.Label _Label538;

		private System.Windows.Forms.Label _Label539;

		private System.Windows.Forms.Label _Label540;

		private System.Windows.Forms.Label _Label541;

		private System.Windows.Forms.TextBox _txtITRUtotInconLastValidRet;

		private System.Windows.Forms.Label _Label542;

		private System.Windows.Forms.TextBox _txtITRUTotHead;

		private System.Windows.Forms.Label _Label543;

		private System.Windows.Forms.Label _Label544;

		private System.Windows.Forms.TextBox _txtITRUCG;

		private System.Windows.Forms.Label _Label545;

		private System.Windows.Forms.TextBox _txtITRUHP;

		private System.Windows.Forms.Label _Label546;

		private System.Windows.Forms.TextBox _txtITRUOS;

		private System.Windows.Forms.Label _Label547;

		private System.Windows.Forms.Label _Label548;

		private System.Windows.Forms.Label _Label549;

		private System.Windows.Forms.TextBox _txtITRUTotIncPartBTI;

		private System.Windows.Forms.TextBox _txtITRUBP;

		private System.Windows.Forms.Label _Label550;

		private System.Windows.Forms.Label _Label551;

		private System.Windows.Forms.TextBox _txtITRUAmtRefundable;

		private System.Windows.Forms.TextBox _txtITRUSal;

		private System.Windows.Forms.Label _Label552;

		private System.Windows.Forms.Label _Label553;

		private System.Windows.Forms.Label _Label554;

		private System.Windows.Forms.Label _Label555;

		private System.Windows.Forms.Label _Label556;

		private System.Windows.Forms.Label _Label557;

		private System.Windows.Forms.Label _Label558;

		private System.Windows.Forms.Label _Label559;

		private System.Windows.Forms.Label _Label560;

		private System.Windows.Forms.TextBox _txtITRUTaxDue;

		private System.Windows.Forms.Label _Label561;

		private System.Windows.Forms.Label _Label537;

		internal virtual System.Windows.Forms.Label Label536
		{
			get
			{
				return this._Label536;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label536 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUTax140B
		{
			get
			{
				return this._txtITRUTax140B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUTax140B_TextChanged);
				TextBox txtITRUTax140B = this._txtITRUTax140B;
				if (txtITRUTax140B != null)
				{
					txtITRUTax140B.TextChanged -= d;
				}
				this._txtITRUTax140B = value;
				txtITRUTax140B = this._txtITRUTax140B;
				if (txtITRUTax140B != null)
				{
					txtITRUTax140B.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRURegularSA
		{
			get
			{
				return this._txtITRURegularSA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox txtITRURegularSA = this._txtITRURegularSA;
				if (txtITRURegularSA != null)
				{
					txtITRURegularSA.TextChanged -= d;
				}
				this._txtITRURegularSA = value;
				txtITRURegularSA = this._txtITRURegularSA;
				if (txtITRURegularSA != null)
				{
					txtITRURegularSA.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRU234F
		{
			get
			{
				return this._txtITRU234F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtAggTaxLiaRefundNotIssue_TextChanged);
				TextBox txtITRU234F = this._txtITRU234F;
				if (txtITRU234F != null)
				{
					txtITRU234F.TextChanged -= d;
				}
				this._txtITRU234F = value;
				txtITRU234F = this._txtITRU234F;
				if (txtITRU234F != null)
				{
					txtITRU234F.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRURefundIssue
		{
			get
			{
				return this._txtITRURefundIssue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox txtITRURefundIssue = this._txtITRURefundIssue;
				if (txtITRURefundIssue != null)
				{
					txtITRURefundIssue.TextChanged -= d;
				}
				this._txtITRURefundIssue = value;
				txtITRURefundIssue = this._txtITRURefundIssue;
				if (txtITRURefundIssue != null)
				{
					txtITRURefundIssue.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRURefundClaimed
		{
			get
			{
				return this._txtITRURefundClaimed;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox txtITRURefundClaimed = this._txtITRURefundClaimed;
				if (txtITRURefundClaimed != null)
				{
					txtITRURefundClaimed.TextChanged -= d;
				}
				this._txtITRURefundClaimed = value;
				txtITRURefundClaimed = this._txtITRURefundClaimed;
				if (txtITRURefundClaimed != null)
				{
					txtITRURefundClaimed.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAmtPayableonLastValidRet
		{
			get
			{
				return this._txtITRUAmtPayableonLastValidRet;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox txtITRUAmtPayableonLastValidRet = this._txtITRUAmtPayableonLastValidRet;
				if (txtITRUAmtPayableonLastValidRet != null)
				{
					txtITRUAmtPayableonLastValidRet.TextChanged -= d;
				}
				this._txtITRUAmtPayableonLastValidRet = value;
				txtITRUAmtPayableonLastValidRet = this._txtITRUAmtPayableonLastValidRet;
				if (txtITRUAmtPayableonLastValidRet != null)
				{
					txtITRUAmtPayableonLastValidRet.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAmtPayable
		{
			get
			{
				return this._txtITRUAmtPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox txtITRUAmtPayable = this._txtITRUAmtPayable;
				if (txtITRUAmtPayable != null)
				{
					txtITRUAmtPayable.TextChanged -= d;
				}
				this._txtITRUAmtPayable = value;
				txtITRUAmtPayable = this._txtITRUAmtPayable;
				if (txtITRUAmtPayable != null)
				{
					txtITRUAmtPayable.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUNetAmtPayable
		{
			get
			{
				return this._txtITRUNetAmtPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUNetAmtPayable = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAddiTaxLia
		{
			get
			{
				return this._txtITRUAddiTaxLia;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUAddiTaxLia_TextChanged);
				TextBox txtITRUAddiTaxLia = this._txtITRUAddiTaxLia;
				if (txtITRUAddiTaxLia != null)
				{
					txtITRUAddiTaxLia.TextChanged -= d;
				}
				this._txtITRUAddiTaxLia = value;
				txtITRUAddiTaxLia = this._txtITRUAddiTaxLia;
				if (txtITRUAddiTaxLia != null)
				{
					txtITRUAddiTaxLia.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundNotIssue
		{
			get
			{
				return this._txtITRUAggTaxLiaRefundNotIssue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtAggTaxLiaRefundNotIssue_TextChanged);
				TextBox txtITRUAggTaxLiaRefundNotIssue = this._txtITRUAggTaxLiaRefundNotIssue;
				if (txtITRUAggTaxLiaRefundNotIssue != null)
				{
					txtITRUAggTaxLiaRefundNotIssue.TextChanged -= d;
				}
				this._txtITRUAggTaxLiaRefundNotIssue = value;
				txtITRUAggTaxLiaRefundNotIssue = this._txtITRUAggTaxLiaRefundNotIssue;
				if (txtITRUAggTaxLiaRefundNotIssue != null)
				{
					txtITRUAggTaxLiaRefundNotIssue.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAggTaxLiaRefundIssue
		{
			get
			{
				return this._txtITRUAggTaxLiaRefundIssue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtAggTaxLiaRefundNotIssue_TextChanged);
				TextBox txtITRUAggTaxLiaRefundIssue = this._txtITRUAggTaxLiaRefundIssue;
				if (txtITRUAggTaxLiaRefundIssue != null)
				{
					txtITRUAggTaxLiaRefundIssue.TextChanged -= d;
				}
				this._txtITRUAggTaxLiaRefundIssue = value;
				txtITRUAggTaxLiaRefundIssue = this._txtITRUAggTaxLiaRefundIssue;
				if (txtITRUAggTaxLiaRefundIssue != null)
				{
					txtITRUAggTaxLiaRefundIssue.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label538
		{
			get
			{
				return this._Label538;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label538 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label539
		{
			get
			{
				return this._Label539;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label539 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label540
		{
			get
			{
				return this._Label540;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label540 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label541
		{
			get
			{
				return this._Label541;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label541 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUtotInconLastValidRet
		{
			get
			{
				return this._txtITRUtotInconLastValidRet;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUtotInconLastValidRet = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label542
		{
			get
			{
				return this._Label542;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label542 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUTotHead
		{
			get
			{
				return this._txtITRUTotHead;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUTotHead_TextChanged);
				TextBox txtITRUTotHead = this._txtITRUTotHead;
				if (txtITRUTotHead != null)
				{
					txtITRUTotHead.TextChanged -= d;
				}
				this._txtITRUTotHead = value;
				txtITRUTotHead = this._txtITRUTotHead;
				if (txtITRUTotHead != null)
				{
					txtITRUTotHead.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label543
		{
			get
			{
				return this._Label543;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label543 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label544
		{
			get
			{
				return this._Label544;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label544 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUCG
		{
			get
			{
				return this._txtITRUCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox txtITRUCG = this._txtITRUCG;
				if (txtITRUCG != null)
				{
					txtITRUCG.TextChanged -= d;
				}
				this._txtITRUCG = value;
				txtITRUCG = this._txtITRUCG;
				if (txtITRUCG != null)
				{
					txtITRUCG.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label545
		{
			get
			{
				return this._Label545;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label545 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUHP
		{
			get
			{
				return this._txtITRUHP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox txtITRUHP = this._txtITRUHP;
				if (txtITRUHP != null)
				{
					txtITRUHP.TextChanged -= d;
				}
				this._txtITRUHP = value;
				txtITRUHP = this._txtITRUHP;
				if (txtITRUHP != null)
				{
					txtITRUHP.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label546
		{
			get
			{
				return this._Label546;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label546 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUOS
		{
			get
			{
				return this._txtITRUOS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox txtITRUOS = this._txtITRUOS;
				if (txtITRUOS != null)
				{
					txtITRUOS.TextChanged -= d;
				}
				this._txtITRUOS = value;
				txtITRUOS = this._txtITRUOS;
				if (txtITRUOS != null)
				{
					txtITRUOS.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label547
		{
			get
			{
				return this._Label547;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label547 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label548
		{
			get
			{
				return this._Label548;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label548 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label549
		{
			get
			{
				return this._Label549;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label549 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUTotIncPartBTI
		{
			get
			{
				return this._txtITRUTotIncPartBTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUTotIncPartBTI = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUBP
		{
			get
			{
				return this._txtITRUBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox txtITRUBP = this._txtITRUBP;
				if (txtITRUBP != null)
				{
					txtITRUBP.TextChanged -= d;
				}
				this._txtITRUBP = value;
				txtITRUBP = this._txtITRUBP;
				if (txtITRUBP != null)
				{
					txtITRUBP.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label550
		{
			get
			{
				return this._Label550;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label550 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label551
		{
			get
			{
				return this._Label551;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label551 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUAmtRefundable
		{
			get
			{
				return this._txtITRUAmtRefundable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox txtITRUAmtRefundable = this._txtITRUAmtRefundable;
				if (txtITRUAmtRefundable != null)
				{
					txtITRUAmtRefundable.TextChanged -= d;
				}
				this._txtITRUAmtRefundable = value;
				txtITRUAmtRefundable = this._txtITRUAmtRefundable;
				if (txtITRUAmtRefundable != null)
				{
					txtITRUAmtRefundable.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUSal
		{
			get
			{
				return this._txtITRUSal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler d = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox txtITRUSal = this._txtITRUSal;
				if (txtITRUSal != null)
				{
					txtITRUSal.TextChanged -= d;
				}
				this._txtITRUSal = value;
				txtITRUSal = this._txtITRUSal;
				if (txtITRUSal != null)
				{
					txtITRUSal.TextChanged += d;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label552
		{
			get
			{
				return this._Label552;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label552 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label553
		{
			get
			{
				return this._Label553;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label553 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label554
		{
			get
			{
				return this._Label554;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label554 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label555
		{
			get
			{
				return this._Label555;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label555 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label556
		{
			get
			{
				return this._Label556;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label556 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label557
		{
			get
			{
				return this._Label557;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label557 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label558
		{
			get
			{
				return this._Label558;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label558 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label559
		{
			get
			{
				return this._Label559;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label559 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label560
		{
			get
			{
				return this._Label560;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label560 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtITRUTaxDue
		{
			get
			{
				return this._txtITRUTaxDue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUTaxDue = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label561
		{
			get
			{
				return this._Label561;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label561 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label537
		{
			get
			{
				return this._Label537;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label537 = value;
			}
		}

		private void txtFirstName_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.txtFirstName, "First Name");
		}

		private void txtMiddleName_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.txtMiddleName, "Middle Name");
		}

		private void txtLastName_MouseEnter(object sender, EventArgs e)
		{
			this.ToolTip1.SetToolTip(this.txtLastName, "Last Name");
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
