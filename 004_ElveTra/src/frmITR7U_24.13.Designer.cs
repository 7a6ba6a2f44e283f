using System;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7U_24 : System.Windows.Forms.Form
	{
		[System.Runtime.CompilerServices.AccessedThroughProperty("Label826")]
		private System.Windows.Forms.Label _Label826;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label827")]
		private System.Windows.Forms.Label _Label827;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label820")]
		private System.Windows.Forms.Label _Label820;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label821")]
		private System.Windows.Forms.Label _Label821;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33ii")]
		private System.Windows.Forms.TextBox _txtPartB33ii;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33v")]
		private System.Windows.Forms.TextBox _txtPartB33v;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33vi")]
		private System.Windows.Forms.TextBox _txtPartB33vi;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33iii")]
		private System.Windows.Forms.TextBox _txtPartB33iii;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33iv")]
		private System.Windows.Forms.TextBox _txtPartB33iv;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label814")]
		private System.Windows.Forms.Label _Label814;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label815")]
		private System.Windows.Forms.Label _Label815;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label816")]
		private System.Windows.Forms.Label _Label816;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label817")]
		private System.Windows.Forms.Label _Label817;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label818")]
		private System.Windows.Forms.Label _Label818;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label819")]
		private System.Windows.Forms.Label _Label819;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label594")]
		private System.Windows.Forms.Label _Label594;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB33i")]
		private System.Windows.Forms.TextBox _txtPartB33i;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB32")]
		private System.Windows.Forms.TextBox _txtPartB32;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtPartB31")]
		private System.Windows.Forms.TextBox _txtPartB31;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label595")]
		private System.Windows.Forms.Label _Label595;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label667")]
		private System.Windows.Forms.Label _Label667;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboPartB3Ia")]
		private System.Windows.Forms.ComboBox _cboPartB3Ia;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboPartB3Ib")]
		private System.Windows.Forms.ComboBox _cboPartB3Ib;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboPartB3Ic")]
		private System.Windows.Forms.ComboBox _cboPartB3Ic;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboPartB3Id")]
		private System.Windows.Forms.ComboBox _cboPartB3Id;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label775")]
		private System.Windows.Forms.Label _Label775;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label809")]
		private System.Windows.Forms.Label _Label809;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label813")]
		private System.Windows.Forms.Label _Label813;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTaxIncChargUs115BBI")]
		private System.Windows.Forms.TextBox _txtTaxIncChargUs115BBI;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label856")]
		private System.Windows.Forms.Label _Label856;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCGC3")]
		private System.Windows.Forms.TextBox _txtCGC3;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label763")]
		private System.Windows.Forms.Label _Label763;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCGC2")]
		private System.Windows.Forms.TextBox _txtCGC2;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label760")]
		private System.Windows.Forms.Label _Label760;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label857")]
		private System.Windows.Forms.Label _Label857;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label767")]
		private System.Windows.Forms.Label _Label767;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label766")]
		private System.Windows.Forms.Label _Label766;

		[System.Runtime.CompilerServices.AccessedThroughProperty("TabPage29")]
		private System.Windows.Forms.TabPage _TabPage29;

		[System.Runtime.CompilerServices.AccessedThroughProperty("spr115BBI")]
		private FarPoint.Win.Spread.FpSpread _spr115BBI;

		[System.Runtime.CompilerServices.AccessedThroughProperty("spr115BBI_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr115BBI_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("SprScheduleR")]
		private FarPoint.Win.Spread.FpSpread _SprScheduleR;

		[System.Runtime.CompilerServices.AccessedThroughProperty("SprScheduleR_Sheet1")]
		private FarPoint.Win.Spread.SheetView _SprScheduleR_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label859")]
		private System.Windows.Forms.Label _Label859;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label858")]
		private System.Windows.Forms.Label _Label858;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label66")]
		private System.Windows.Forms.Label _Label66;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label25")]
		private System.Windows.Forms.Label _Label25;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotAmtDepositedBack2")]
		private System.Windows.Forms.TextBox _txtTotAmtDepositedBack2;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtAmtTaxed")]
		private System.Windows.Forms.TextBox _txtAmtTaxed;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtA2TotInvestment_11_5")]
		private System.Windows.Forms.TextBox _txtA2TotInvestment_11_5;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprScheduleD")]
		private FarPoint.Win.Spread.FpSpread _sprScheduleD;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprScheduleD_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprScheduleD_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboIE2IncomeFromOS")]
		private System.Windows.Forms.ComboBox _cboIE2IncomeFromOS;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboIE2IncomeFromCG")]
		private System.Windows.Forms.ComboBox _cboIE2IncomeFromCG;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboIE2IncomeFromBP")]
		private System.Windows.Forms.ComboBox _cboIE2IncomeFromBP;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboIE2IncomeFromHP")]
		private System.Windows.Forms.ComboBox _cboIE2IncomeFromHP;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotDA")]
		private System.Windows.Forms.TextBox _txtTotDA;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotIA")]
		private System.Windows.Forms.TextBox _txtTotIA;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label747")]
		private System.Windows.Forms.Label _Label747;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label746")]
		private System.Windows.Forms.Label _Label746;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label745")]
		private System.Windows.Forms.Label _Label745;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label711")]
		private System.Windows.Forms.Label _Label711;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label675")]
		private System.Windows.Forms.Label _Label675;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label674")]
		private System.Windows.Forms.Label _Label674;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label673")]
		private System.Windows.Forms.Label _Label673;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label670")]
		private System.Windows.Forms.Label _Label670;

		internal virtual System.Windows.Forms.Label Label826
		{
			get
			{
				return _Label826;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label826 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label827
		{
			get
			{
				return _Label827;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label827 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label820
		{
			get
			{
				return _Label820;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label820 = value;
			}
		}


		internal virtual System.Windows.Forms.Label Label821
		{
			get
			{
				return _Label821;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label821 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB33ii
		{
			get
			{
				return _txtPartB33ii;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtPartB33ix_TextChanged;
				System.Windows.Forms.TextBox withEventsField__txtPartB33ii = _txtPartB33ii;
				if (withEventsField__txtPartB33ii != null)
				{
					withEventsField__txtPartB33ii.TextChanged -= obj;
				}
				_txtPartB33ii = value;
				withEventsField__txtPartB33ii = _txtPartB33ii;
				if (withEventsField__txtPartB33ii != null)
				{
					withEventsField__txtPartB33ii.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB33v
		{
			get
			{
				return _txtPartB33v;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtPartB33ix_TextChanged;
				System.Windows.Forms.TextBox withEventsField__txtPartB33v = _txtPartB33v;
				if (withEventsField__txtPartB33v != null)
				{
					withEventsField__txtPartB33v.TextChanged -= obj;
				}
				_txtPartB33v = value;
				withEventsField__txtPartB33v = _txtPartB33v;
				if (withEventsField__txtPartB33v != null)
				{
					withEventsField__txtPartB33v.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB33vi
		{
			get
			{
				return _txtPartB33vi;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtPartB33ix_TextChanged;
				System.Windows.Forms.TextBox withEventsField__txtPartB33vi = _txtPartB33vi;
				if (withEventsField__txtPartB33vi != null)
				{
					withEventsField__txtPartB33vi.TextChanged -= obj;
				}
				_txtPartB33vi = value;
				withEventsField__txtPartB33vi = _txtPartB33vi;
				if (withEventsField__txtPartB33vi != null)
				{
					withEventsField__txtPartB33vi.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB33iii
		{
			get
			{
				return _txtPartB33iii;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtPartB33ix_TextChanged;
				System.Windows.Forms.TextBox withEventsField__txtPartB33iii = _txtPartB33iii;
				if (withEventsField__txtPartB33iii != null)
				{
					withEventsField__txtPartB33iii.TextChanged -= obj;
				}
				_txtPartB33iii = value;
				withEventsField__txtPartB33iii = _txtPartB33iii;
				if (withEventsField__txtPartB33iii != null)
				{
					withEventsField__txtPartB33iii.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB33iv
		{
			get
			{
				return _txtPartB33iv;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtPartB33ix_TextChanged;
				System.Windows.Forms.TextBox withEventsField__txtPartB33iv = _txtPartB33iv;
				if (withEventsField__txtPartB33iv != null)
				{
					withEventsField__txtPartB33iv.TextChanged -= obj;
				}
				_txtPartB33iv = value;
				withEventsField__txtPartB33iv = _txtPartB33iv;
				if (withEventsField__txtPartB33iv != null)
				{
					withEventsField__txtPartB33iv.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label814
		{
			get
			{
				return _Label814;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label814 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label815
		{
			get
			{
				return _Label815;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label815 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label816
		{
			get
			{
				return _Label816;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label816 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label817
		{
			get
			{
				return _Label817;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label817 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label818
		{
			get
			{
				return _Label818;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label818 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label819
		{
			get
			{
				return _Label819;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label819 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label594
		{
			get
			{
				return _Label594;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label594 = value;
			}
		}


		internal virtual System.Windows.Forms.TextBox txtPartB33i
		{
			get
			{
				return _txtPartB33i;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtPartB33ix_TextChanged;
				System.Windows.Forms.TextBox withEventsField__txtPartB33i = _txtPartB33i;
				if (withEventsField__txtPartB33i != null)
				{
					withEventsField__txtPartB33i.TextChanged -= obj;
				}
				_txtPartB33i = value;
				withEventsField__txtPartB33i = _txtPartB33i;
				if (withEventsField__txtPartB33i != null)
				{
					withEventsField__txtPartB33i.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB32
		{
			get
			{
				return _txtPartB32;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtPartB35_TextChanged;
				System.Windows.Forms.TextBox withEventsField__txtPartB32 = _txtPartB32;
				if (withEventsField__txtPartB32 != null)
				{
					withEventsField__txtPartB32.TextChanged -= obj;
				}
				_txtPartB32 = value;
				withEventsField__txtPartB32 = _txtPartB32;
				if (withEventsField__txtPartB32 != null)
				{
					withEventsField__txtPartB32.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtPartB31
		{
			get
			{
				return _txtPartB31;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtPartB35_TextChanged;
				System.Windows.Forms.TextBox withEventsField__txtPartB31 = _txtPartB31;
				if (withEventsField__txtPartB31 != null)
				{
					withEventsField__txtPartB31.TextChanged -= obj;
				}
				_txtPartB31 = value;
				withEventsField__txtPartB31 = _txtPartB31;
				if (withEventsField__txtPartB31 != null)
				{
					withEventsField__txtPartB31.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label595
		{
			get
			{
				return _Label595;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label595 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label667
		{
			get
			{
				return _Label667;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label667 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboPartB3Ia
		{
			get
			{
				return _cboPartB3Ia;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboPartB3Ia = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboPartB3Ib
		{
			get
			{
				return _cboPartB3Ib;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboPartB3Ib = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboPartB3Ic
		{
			get
			{
				return _cboPartB3Ic;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboPartB3Ic = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboPartB3Id
		{
			get
			{
				return _cboPartB3Id;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboPartB3Id = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label775
		{
			get
			{
				return _Label775;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label775 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label809
		{
			get
			{
				return _Label809;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label809 = value;
			}
		}


		internal virtual System.Windows.Forms.Label Label813
		{
			get
			{
				return _Label813;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label813 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxIncChargUs115BBI
		{
			get
			{
				return _txtTaxIncChargUs115BBI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxIncChargUs115BBI = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label856
		{
			get
			{
				return _Label856;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label856 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCGC3
		{
			get
			{
				return _txtCGC3;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCGC3 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label763
		{
			get
			{
				return _Label763;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label763 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCGC2
		{
			get
			{
				return _txtCGC2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = txtTotalCG_TextChanged;
				EventHandler obj2 = txtCGC2_TextChanged;
				System.Windows.Forms.TextBox withEventsField__txtCGC2 = _txtCGC2;
				if (withEventsField__txtCGC2 != null)
				{
					withEventsField__txtCGC2.TextChanged -= obj;
					withEventsField__txtCGC2.TextChanged -= obj2;
				}
				_txtCGC2 = value;
				withEventsField__txtCGC2 = _txtCGC2;
				if (withEventsField__txtCGC2 != null)
				{
					withEventsField__txtCGC2.TextChanged += obj;
					withEventsField__txtCGC2.TextChanged += obj2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label760
		{
			get
			{
				return _Label760;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label760 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label857
		{
			get
			{
				return _Label857;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label857 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label767
		{
			get
			{
				return _Label767;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label767 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label766
		{
			get
			{
				return _Label766;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label766 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage29
		{
			get
			{
				return _TabPage29;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage29 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr115BBI
		{
			get
			{
				return _spr115BBI;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj = spr115BBI_Change;
				FarPoint.Win.Spread.FpSpread withEventsField__spr115BBI = _spr115BBI;
				if (withEventsField__spr115BBI != null)
				{
					withEventsField__spr115BBI.Change -= obj;
				}
				
				_spr115BBI = value;
				withEventsField__spr115BBI = _spr115BBI;
				if (withEventsField__spr115BBI != null)
				{
					withEventsField__spr115BBI.Change += obj;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr115BBI_Sheet1
		{
			get
			{
				return _spr115BBI_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr115BBI_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread SprScheduleR
		{
			get
			{
				return _SprScheduleR;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj = SprScheduleR_Change;
				FarPoint.Win.Spread.AdvanceEventHandler obj2 = SprScheduleR_Advance;
				FarPoint.Win.Spread.FpSpread withEventsField__SprScheduleR = _SprScheduleR;
				if (withEventsField__SprScheduleR != null)
				{
					withEventsField__SprScheduleR.Change -= obj;
					withEventsField__SprScheduleR.Advance -= obj2;
				}
				_SprScheduleR = value;
				withEventsField__SprScheduleR = _SprScheduleR;
				if (withEventsField__SprScheduleR != null)
				{
					withEventsField__SprScheduleR.Change += obj;
					withEventsField__SprScheduleR.Advance += obj2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView SprScheduleR_Sheet1
		{
			get
			{
				return _SprScheduleR_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SprScheduleR_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label859
		{
			get
			{
				return _Label859;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label859 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label858
		{
			get
			{
				return _Label858;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label858 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label66
		{
			get
			{
				return _Label66;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label66 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label25
		{
			get
			{
				return _Label25;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label25 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotAmtDepositedBack2
		{
			get
			{
				return _txtTotAmtDepositedBack2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotAmtDepositedBack2 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAmtTaxed
		{
			get
			{
				return _txtAmtTaxed;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAmtTaxed = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtA2TotInvestment_11_5
		{
			get
			{
				return _txtA2TotInvestment_11_5;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtA2TotInvestment_11_5 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprScheduleD
		{
			get
			{
				return _sprScheduleD;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler obj = sprScheduleD_Change;
				FarPoint.Win.Spread.AdvanceEventHandler obj2 = sprScheduleD_Advance;
				FarPoint.Win.Spread.FpSpread withEventsField__sprScheduleD = _sprScheduleD;
				if (withEventsField__sprScheduleD != null)
				{
					withEventsField__sprScheduleD.Change -= obj;
					withEventsField__sprScheduleD.Advance -= obj2;
				}
				_sprScheduleD = value;
				withEventsField__sprScheduleD = _sprScheduleD;
				if (withEventsField__sprScheduleD != null)
				{
					withEventsField__sprScheduleD.Change += obj;
					withEventsField__sprScheduleD.Advance += obj2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprScheduleD_Sheet1
		{
			get
			{
				return _sprScheduleD_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprScheduleD_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromOS
		{
			get
			{
				return _cboIE2IncomeFromOS;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIE2IncomeFromOS = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromCG
		{
			get
			{
				return _cboIE2IncomeFromCG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIE2IncomeFromCG = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromBP
		{
			get
			{
				return _cboIE2IncomeFromBP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIE2IncomeFromBP = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboIE2IncomeFromHP
		{
			get
			{
				return _cboIE2IncomeFromHP;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboIE2IncomeFromHP = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotDA
		{
			get
			{
				return _txtTotDA;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotDA = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotIA
		{
			get
			{
				return _txtTotIA;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotIA = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label747
		{
			get
			{
				return _Label747;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label747 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label746
		{
			get
			{
				return _Label746;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label746 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label745
		{
			get
			{
				return _Label745;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label745 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label711
		{
			get
			{
				return _Label711;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label711 = value;
			}
		}


		internal virtual System.Windows.Forms.Label Label675
		{
			get
			{
				return _Label675;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label675 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label674
		{
			get
			{
				return _Label674;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label674 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label673
		{
			get
			{
				return _Label673;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label673 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label670
		{
			get
			{
				return _Label670;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label670 = value;
			}
		}
	}
}
