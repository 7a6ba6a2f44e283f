using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_25 : System.Windows.Forms.Form
	{
		
		internal virtual System.Windows.Forms.Panel Panel3
		{
			get
			{
				return _Panel3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel3 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabControl TabControl1
		{
			get
			{
				return _TabControl1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.DrawItemEventHandler obj1 = this.TabControl1_DrawItem;
				System.EventHandler obj2 = this.TabControl1_Click;
				if (_TabControl1 != null)
				{
					_TabControl1.DrawItem -= obj1;
					_TabControl1.Click -= obj2;
				}
				_TabControl1 = value;
				if (_TabControl1 != null)
				{
					_TabControl1.DrawItem += obj1;
					_TabControl1.Click += obj2;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage2
		{
			get
			{
				return _TabPage2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage2 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Button btnPrev
		{
			get
			{
				return _btnPrev;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.btnPrev_Click;
				if (_btnPrev != null)
				{
					_btnPrev.Click -= obj1;
				}
				_btnPrev = value;
				if (_btnPrev != null)
				{
					_btnPrev.Click += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Button btnNext
		{
			get
			{
				return _btnNext;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.btnNext_Click;
				if (_btnNext != null)
				{
					_btnNext.Click -= obj1;
				}
				_btnNext = value;
				if (_btnNext != null)
				{
					_btnNext.Click += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Panel Panel1
		{
			get
			{
				return _Panel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Panel1 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage3
		{
			get
			{
				return _TabPage3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage3 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage4
		{
			get
			{
				return _TabPage4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage4 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage5
		{
			get
			{
				return _TabPage5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage5 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage6
		{
			get
			{
				return _TabPage6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage6 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage7
		{
			get
			{
				return _TabPage7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage7 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage8
		{
			get
			{
				return _TabPage8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage8 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage9
		{
			get
			{
				return _TabPage9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage9 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage10
		{
			get
			{
				return _TabPage10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage10 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage11
		{
			get
			{
				return _TabPage11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage11 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage12
		{
			get
			{
				return _TabPage12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage12 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage13
		{
			get
			{
				return _TabPage13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage13 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TabPage TabPage14
		{
			get
			{
				return _TabPage14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage14 = value;
			}
		}
		
		internal virtual System.Windows.Forms.ToolTip ToolTip1
		{
			get
			{
				return _ToolTip1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.DrawToolTipEventHandler obj1 = this.ToolTip1_Draw;
				if (_ToolTip1 != null)
				{
					_ToolTip1.Draw -= obj1;
				}
				_ToolTip1 = value;
				if (_ToolTip1 != null)
				{
					_ToolTip1.Draw += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.Label Label50
		{
			get
			{
				return _Label50;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label50 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label49
		{
			get
			{
				return _Label49;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label49 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label48
		{
			get
			{
				return _Label48;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label48 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label47
		{
			get
			{
				return _Label47;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label47 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label46
		{
			get
			{
				return _Label46;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label46 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label45
		{
			get
			{
				return _Label45;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label45 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label44
		{
			get
			{
				return _Label44;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label44 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label43
		{
			get
			{
				return _Label43;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label43 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label42
		{
			get
			{
				return _Label42;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label42 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label41
		{
			get
			{
				return _Label41;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label41 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label40
		{
			get
			{
				return _Label40;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label40 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label39
		{
			get
			{
				return _Label39;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label39 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label38
		{
			get
			{
				return _Label38;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label38 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label37
		{
			get
			{
				return _Label37;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label37 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label36
		{
			get
			{
				return _Label36;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label36 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label35
		{
			get
			{
				return _Label35;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label35 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label60
		{
			get
			{
				return _Label60;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label60 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label59
		{
			get
			{
				return _Label59;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label59 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label58
		{
			get
			{
				return _Label58;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label58 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label57
		{
			get
			{
				return _Label57;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label57 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label56
		{
			get
			{
				return _Label56;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label56 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label55
		{
			get
			{
				return _Label55;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label55 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label54
		{
			get
			{
				return _Label54;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label54 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label52
		{
			get
			{
				return _Label52;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label52 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label51
		{
			get
			{
				return _Label51;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label51 = value;
			}
		}
		
		internal virtual System.Windows.Forms.Label Label61
		{
			get
			{
				return _Label61;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label61 = value;
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtCGIncome
		{
			get
			{
				return _txtCGIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtCGIncome_TextChanged;
				if (_txtCGIncome != null)
				{
					_txtCGIncome.TextChanged -= obj1;
				}
				_txtCGIncome = value;
				if (_txtCGIncome != null)
				{
					_txtCGIncome.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtLTCG
		{
			get
			{
				return _txtLTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtTotalSTCG_TextChanged;
				if (_txtLTCG != null)
				{
					_txtLTCG.TextChanged -= obj1;
				}
				_txtLTCG = value;
				if (_txtLTCG != null)
				{
					_txtLTCG.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtLTCG20Per
		{
			get
			{
				return _txtLTCG20Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtLTCGwithIndex_TextChanged;
				if (_txtLTCG20Per != null)
				{
					_txtLTCG20Per.TextChanged -= obj1;
				}
				_txtLTCG20Per = value;
				if (_txtLTCG20Per != null)
				{
					_txtLTCG20Per.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtLTCG10Per
		{
			get
			{
				return _txtLTCG10Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtLTCGwithIndex_TextChanged;
				if (_txtLTCG10Per != null)
				{
					_txtLTCG10Per.TextChanged -= obj1;
				}
				_txtLTCG10Per = value;
				if (_txtLTCG10Per != null)
				{
					_txtLTCG10Per.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtTotalSTCG
		{
			get
			{
				return _txtTotalSTCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtTotalSTCG_TextChanged;
				if (_txtTotalSTCG != null)
				{
					_txtTotalSTCG.TextChanged -= obj1;
				}
				_txtTotalSTCG = value;
				if (_txtTotalSTCG != null)
				{
					_txtTotalSTCG.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtSTCG30Per
		{
			get
			{
				return _txtSTCG30Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtSTCG15Per_TextChanged;
				if (_txtSTCG30Per != null)
				{
					_txtSTCG30Per.TextChanged -= obj1;
				}
				_txtSTCG30Per = value;
				if (_txtSTCG30Per != null)
				{
					_txtSTCG30Per.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtSTCG15Per
		{
			get
			{
				return _txtSTCG15Per;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtSTCG15Per_TextChanged;
				if (_txtSTCG15Per != null)
				{
					_txtSTCG15Per.TextChanged -= obj1;
				}
				_txtSTCG15Per = value;
				if (_txtSTCG15Per != null)
				{
					_txtSTCG15Per.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtHPIncome
		{
			get
			{
				return _txtHPIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtSalIncome_TextChanged;
				if (_txtHPIncome != null)
				{
					_txtHPIncome.TextChanged -= obj1;
				}
				_txtHPIncome = value;
				if (_txtHPIncome != null)
				{
					_txtHPIncome.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtSalIncome
		{
			get
			{
				return _txtSalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtSalIncome_TextChanged;
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged -= obj1;
				}
				_txtSalIncome = value;
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtBalanceTotalIncome
		{
			get
			{
				return _txtBalanceTotalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtSplIncome_TextChanged;
				System.EventHandler obj2 = this.txtBalanceTotalIncome_TextChanged;
				if (_txtBalanceTotalIncome != null)
				{
					_txtBalanceTotalIncome.TextChanged -= obj1;
					_txtBalanceTotalIncome.TextChanged -= obj2;
				}
				_txtBalanceTotalIncome = value;
				if (_txtBalanceTotalIncome != null)
				{
					_txtBalanceTotalIncome.TextChanged += obj1;
					_txtBalanceTotalIncome.TextChanged += obj2;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtDeductionChapVIA
		{
			get
			{
				return _txtDeductionChapVIA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtGrossTotalIncome_TextChanged;
				if (_txtDeductionChapVIA != null)
				{
					_txtDeductionChapVIA.TextChanged -= obj1;
				}
				_txtDeductionChapVIA = value;
				if (_txtDeductionChapVIA != null)
				{
					_txtDeductionChapVIA.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtSplIncome
		{
			get
			{
				return _txtSplIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtSplIncome_TextChanged;
				System.EventHandler obj2 = this.txtGrossTotalIncome_TextChanged;
				if (_txtSplIncome != null)
				{
					_txtSplIncome.TextChanged -= obj1;
					_txtSplIncome.TextChanged -= obj2;
				}
				_txtSplIncome = value;
				if (_txtSplIncome != null)
				{
					_txtSplIncome.TextChanged += obj1;
					_txtSplIncome.TextChanged += obj2;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtGrossTotalIncome
		{
			get
			{
				return _txtGrossTotalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtGrossTotalIncome_TextChanged;
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged -= obj1;
				}
				_txtGrossTotalIncome = value;
				if (_txtGrossTotalIncome != null)
				{
					_txtGrossTotalIncome.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtBfLossesSetOff
		{
			get
			{
				return _txtBfLossesSetOff;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtBalanceAftSetOff_TextChanged;
				if (_txtBfLossesSetOff != null)
				{
					_txtBfLossesSetOff.TextChanged -= obj1;
				}
				_txtBfLossesSetOff = value;
				if (_txtBfLossesSetOff != null)
				{
					_txtBfLossesSetOff.TextChanged += obj1;
				}
			}
		}
		
		internal virtual System.Windows.Forms.TextBox txtBalanceAftSetOff
		{
			get
			{
				return _txtBalanceAftSetOff;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj1 = this.txtBalanceAftSetOff_TextChanged;
				if (_txtBalanceAftSetOff != null)
				{
					_txtBalanceAftSetOff.TextChanged -= obj1;
				}
				_txtBalanceAftSetOff = value;
				if (_txtBalanceAftSetOff != null)
				{
					_txtBalanceAftSetOff.TextChanged += obj1;
				}
			}
		}
	}
}
