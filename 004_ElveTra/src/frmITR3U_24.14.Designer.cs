using System;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR3U_24 : global::System.Windows.Forms.Form
	{
		[AccessedThroughProperty("txtSal16ia")]
		private global::System.Windows.Forms.TextBox _txtSal16ia;

		[AccessedThroughProperty("Label396")]
		private global::System.Windows.Forms.Label _Label396;

		[AccessedThroughProperty("Label395")]
		private global::System.Windows.Forms.Label _Label395;

		[AccessedThroughProperty("Label394")]
		private global::System.Windows.Forms.Label _Label394;

		[AccessedThroughProperty("Label360")]
		private global::System.Windows.Forms.Label _Label360;

		[AccessedThroughProperty("Label361")]
		private global::System.Windows.Forms.Label _Label361;

		[AccessedThroughProperty("txtNetSalary")]
		private global::System.Windows.Forms.TextBox _txtNetSalary;

		[AccessedThroughProperty("Label139")]
		private global::System.Windows.Forms.Label _Label139;

		[AccessedThroughProperty("Label137")]
		private global::System.Windows.Forms.Label _Label137;

		[AccessedThroughProperty("txtOSPassInc")]
		private global::System.Windows.Forms.TextBox _txtOSPassInc;

		[AccessedThroughProperty("Label140")]
		private global::System.Windows.Forms.Label _Label140;

		[AccessedThroughProperty("txtTot562x")]
		private global::System.Windows.Forms.TextBox _txtTot562x;

		[AccessedThroughProperty("Label368")]
		private global::System.Windows.Forms.Label _Label368;

		[AccessedThroughProperty("txtanyotherpropinadeqcons562x")]
		private global::System.Windows.Forms.TextBox _txtanyotherpropinadeqcons562x;

		[AccessedThroughProperty("txtanyotherpropwithoutcons562x")]
		private global::System.Windows.Forms.TextBox _txtanyotherpropwithoutcons562x;

		[AccessedThroughProperty("txtimmovpropinadeqcons562x")]
		private global::System.Windows.Forms.TextBox _txtimmovpropinadeqcons562x;

		[AccessedThroughProperty("txtimmovpropwithoutcons562x")]
		private global::System.Windows.Forms.TextBox _txtimmovpropwithoutcons562x;

		[AccessedThroughProperty("txtOSaggrtvaluewithoutcons562x")]
		private global::System.Windows.Forms.TextBox _txtOSaggrtvaluewithoutcons562x;

		[AccessedThroughProperty("Label367")]
		private global::System.Windows.Forms.Label _Label367;

		[AccessedThroughProperty("Label365")]
		private global::System.Windows.Forms.Label _Label365;

		[AccessedThroughProperty("Label364")]
		private global::System.Windows.Forms.Label _Label364;

		[AccessedThroughProperty("Label363")]
		private global::System.Windows.Forms.Label _Label363;

		[AccessedThroughProperty("Label362")]
		private global::System.Windows.Forms.Label _Label362;

		[AccessedThroughProperty("txtOSOthers")]
		private global::System.Windows.Forms.TextBox _txtOSOthers;

		[AccessedThroughProperty("Label150")]
		private global::System.Windows.Forms.Label _Label150;

		[AccessedThroughProperty("txtOtherGrossIncome")]
		private global::System.Windows.Forms.TextBox _txtOtherGrossIncome;

		[AccessedThroughProperty("Label175")]
		private global::System.Windows.Forms.Label _Label175;

		[AccessedThroughProperty("sprOSOther")]
		private global::FarPoint.Win.Spread.FpSpread _sprOSOther;

		[AccessedThroughProperty("sprOSOther_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;

		[AccessedThroughProperty("txtOS_SI_PassIncome")]
		private global::System.Windows.Forms.TextBox _txtOS_SI_PassIncome;

		[AccessedThroughProperty("txtOS69D")]
		private global::System.Windows.Forms.TextBox _txtOS69D;

		[AccessedThroughProperty("txtOSTotSI")]
		private global::System.Windows.Forms.TextBox _txtOSTotSI;

		[AccessedThroughProperty("txtOS68")]
		private global::System.Windows.Forms.TextBox _txtOS68;

		[AccessedThroughProperty("txtOS69")]
		private global::System.Windows.Forms.TextBox _txtOS69;

		[AccessedThroughProperty("txtOS69A")]
		private global::System.Windows.Forms.TextBox _txtOS69A;

		[AccessedThroughProperty("txtOS69B")]
		private global::System.Windows.Forms.TextBox _txtOS69B;

		[AccessedThroughProperty("txtOS69C")]
		private global::System.Windows.Forms.TextBox _txtOS69C;

		[AccessedThroughProperty("txtOSTot115BBE")]
		private global::System.Windows.Forms.TextBox _txtOSTot115BBE;

		[AccessedThroughProperty("Label138")]
		private global::System.Windows.Forms.Label _Label138;

		[AccessedThroughProperty("sprOSSI")]
		private global::FarPoint.Win.Spread.FpSpread _sprOSSI;

		[AccessedThroughProperty("sprOSSI_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

		[AccessedThroughProperty("Label378")]
		private global::System.Windows.Forms.Label _Label378;

		[AccessedThroughProperty("Label377")]
		private global::System.Windows.Forms.Label _Label377;

		[AccessedThroughProperty("Label376")]
		private global::System.Windows.Forms.Label _Label376;

		[AccessedThroughProperty("txtOSPFTax")]
		private global::System.Windows.Forms.TextBox _txtOSPFTax;

		[AccessedThroughProperty("txtOSPFIncome")]
		private global::System.Windows.Forms.TextBox _txtOSPFIncome;

		[AccessedThroughProperty("Label375")]
		private global::System.Windows.Forms.Label _Label375;

		[AccessedThroughProperty("Label374")]
		private global::System.Windows.Forms.Label _Label374;

		[AccessedThroughProperty("Label373")]
		private global::System.Windows.Forms.Label _Label373;

		[AccessedThroughProperty("Label372")]
		private global::System.Windows.Forms.Label _Label372;

		[AccessedThroughProperty("Label371")]
		private global::System.Windows.Forms.Label _Label371;

		[AccessedThroughProperty("Label370")]
		private global::System.Windows.Forms.Label _Label370;

		internal virtual global::System.Windows.Forms.TextBox txtSal16ia
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtSal16ia;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtSal16ia_TextChanged;
				global::System.Windows.Forms.TextBox txtSal16ia = this._txtSal16ia;
				if (txtSal16ia != null)
				{
					txtSal16ia.TextChanged -= value2;
				}
				this._txtSal16ia = value;
				txtSal16ia = this._txtSal16ia;
				if (txtSal16ia != null)
				{
					txtSal16ia.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label396
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label396;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label396 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label395
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label395;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label395 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label394
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label394;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label394 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label360
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label360;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label360 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label361
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label361;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label361 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtNetSalary
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtNetSalary;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtNetSalary_TextChanged;
				global::System.Windows.Forms.TextBox txtNetSalary = this._txtNetSalary;
				if (txtNetSalary != null)
				{
					txtNetSalary.TextChanged -= value2;
				}
				this._txtNetSalary = value;
				txtNetSalary = this._txtNetSalary;
				if (txtNetSalary != null)
				{
					txtNetSalary.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label139
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label139;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label139 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label137
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label137;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label137 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSPassInc
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOSPassInc;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox txtOSPassInc = this._txtOSPassInc;
				if (txtOSPassInc != null)
				{
					txtOSPassInc.TextChanged -= value2;
				}
				this._txtOSPassInc = value;
				txtOSPassInc = this._txtOSPassInc;
				if (txtOSPassInc != null)
				{
					txtOSPassInc.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label140
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label140;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label140 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtTot562x
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtTot562x;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox txtTot562x = this._txtTot562x;
				if (txtTot562x != null)
				{
					txtTot562x.TextChanged -= value2;
				}
				this._txtTot562x = value;
				txtTot562x = this._txtTot562x;
				if (txtTot562x != null)
				{
					txtTot562x.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label368
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label368;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label368 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtanyotherpropinadeqcons562x;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x = this._txtanyotherpropinadeqcons562x;
				if (txtanyotherpropinadeqcons562x != null)
				{
					txtanyotherpropinadeqcons562x.TextChanged -= value2;
				}
				this._txtanyotherpropinadeqcons562x = value;
				txtanyotherpropinadeqcons562x = this._txtanyotherpropinadeqcons562x;
				if (txtanyotherpropinadeqcons562x != null)
				{
					txtanyotherpropinadeqcons562x.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtanyotherpropwithoutcons562x;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x = this._txtanyotherpropwithoutcons562x;
				if (txtanyotherpropwithoutcons562x != null)
				{
					txtanyotherpropwithoutcons562x.TextChanged -= value2;
				}
				this._txtanyotherpropwithoutcons562x = value;
				txtanyotherpropwithoutcons562x = this._txtanyotherpropwithoutcons562x;
				if (txtanyotherpropwithoutcons562x != null)
				{
					txtanyotherpropwithoutcons562x.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtimmovpropinadeqcons562x;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtimmovpropinadeqcons562x = this._txtimmovpropinadeqcons562x;
				if (txtimmovpropinadeqcons562x != null)
				{
					txtimmovpropinadeqcons562x.TextChanged -= value2;
				}
				this._txtimmovpropinadeqcons562x = value;
				txtimmovpropinadeqcons562x = this._txtimmovpropinadeqcons562x;
				if (txtimmovpropinadeqcons562x != null)
				{
					txtimmovpropinadeqcons562x.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtimmovpropwithoutcons562x;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				EventHandler value3 = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtimmovpropwithoutcons562x = this._txtimmovpropwithoutcons562x;
				if (txtimmovpropwithoutcons562x != null)
				{
					txtimmovpropwithoutcons562x.TextChanged -= value2;
					txtimmovpropwithoutcons562x.TextChanged -= value3;
				}
				this._txtimmovpropwithoutcons562x = value;
				txtimmovpropwithoutcons562x = this._txtimmovpropwithoutcons562x;
				if (txtimmovpropwithoutcons562x != null)
				{
					txtimmovpropwithoutcons562x.TextChanged += value2;
					txtimmovpropwithoutcons562x.TextChanged += value3;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOSaggrtvaluewithoutcons562x;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x = this._txtOSaggrtvaluewithoutcons562x;
				if (txtOSaggrtvaluewithoutcons562x != null)
				{
					txtOSaggrtvaluewithoutcons562x.TextChanged -= value2;
				}
				this._txtOSaggrtvaluewithoutcons562x = value;
				txtOSaggrtvaluewithoutcons562x = this._txtOSaggrtvaluewithoutcons562x;
				if (txtOSaggrtvaluewithoutcons562x != null)
				{
					txtOSaggrtvaluewithoutcons562x.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label367
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label367;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label367 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label365
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label365;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label365 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label364
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label364;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label364 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label363
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label363;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label363 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label362
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label362;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label362 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSOthers
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOSOthers;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox txtOSOthers = this._txtOSOthers;
				if (txtOSOthers != null)
				{
					txtOSOthers.TextChanged -= value2;
				}
				this._txtOSOthers = value;
				txtOSOthers = this._txtOSOthers;
				if (txtOSOthers != null)
				{
					txtOSOthers.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label150
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label150;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label150 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOtherGrossIncome
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOtherGrossIncome;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOtherGrossIncome_TextChanged;
				global::System.Windows.Forms.TextBox txtOtherGrossIncome = this._txtOtherGrossIncome;
				if (txtOtherGrossIncome != null)
				{
					txtOtherGrossIncome.TextChanged -= value2;
				}
				this._txtOtherGrossIncome = value;
				txtOtherGrossIncome = this._txtOtherGrossIncome;
				if (txtOtherGrossIncome != null)
				{
					txtOtherGrossIncome.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label175
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label175;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label175 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprOSOther
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._sprOSOther;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value2 = this.sprOSOther_Advance;
				MouseEventHandler value3 = this.sprOSOther_MouseDown;
				EventHandler value4 = this.sprOSOther_Enter;
				EventHandler value5 = this.sprOSOther_Leave;
				global::FarPoint.Win.Spread.ChangeEventHandler value6 = this.sprOSOther_Change;
				global::FarPoint.Win.Spread.FpSpread spread = this._sprOSOther;
				if (spread != null)
				{
					spread.Advance -= value2;
					spread.MouseDown -= value3;
					spread.Enter -= value4;
					spread.Leave -= value5;
					spread.Change -= value6;
				}
				this._sprOSOther = value;
				spread = this._sprOSOther;
				if (spread != null)
				{
					spread.Advance += value2;
					spread.MouseDown += value3;
					spread.Enter += value4;
					spread.Leave += value5;
					spread.Change += value6;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._sprOSOther_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOSOther_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOS_SI_PassIncome
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOS_SI_PassIncome;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
				global::System.Windows.Forms.TextBox txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
				if (txtOS_SI_PassIncome != null)
				{
					txtOS_SI_PassIncome.TextChanged -= value2;
				}
				this._txtOS_SI_PassIncome = value;
				txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
				if (txtOS_SI_PassIncome != null)
				{
					txtOS_SI_PassIncome.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOS69D
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOS69D;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOS68_TextChanged;
				global::System.Windows.Forms.TextBox txtOS69D = this._txtOS69D;
				if (txtOS69D != null)
				{
					txtOS69D.TextChanged -= value2;
				}
				this._txtOS69D = value;
				txtOS69D = this._txtOS69D;
				if (txtOS69D != null)
				{
					txtOS69D.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSTotSI
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOSTotSI;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtIncomeFrmOthSrc_TextChanged;
				global::System.Windows.Forms.TextBox txtOSTotSI = this._txtOSTotSI;
				if (txtOSTotSI != null)
				{
					txtOSTotSI.TextChanged -= value2;
				}
				this._txtOSTotSI = value;
				txtOSTotSI = this._txtOSTotSI;
				if (txtOSTotSI != null)
				{
					txtOSTotSI.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOS68
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOS68;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOS68_TextChanged;
				EventHandler value3 = this.txtOS68_TextChanged;
				global::System.Windows.Forms.TextBox txtOS = this._txtOS68;
				if (txtOS != null)
				{
					txtOS.TextChanged -= value2;
					txtOS.TextChanged -= value3;
				}
				this._txtOS68 = value;
				txtOS = this._txtOS68;
				if (txtOS != null)
				{
					txtOS.TextChanged += value2;
					txtOS.TextChanged += value3;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOS69
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOS69;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOS68_TextChanged;
				global::System.Windows.Forms.TextBox txtOS = this._txtOS69;
				if (txtOS != null)
				{
					txtOS.TextChanged -= value2;
				}
				this._txtOS69 = value;
				txtOS = this._txtOS69;
				if (txtOS != null)
				{
					txtOS.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOS69A
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOS69A;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOS68_TextChanged;
				global::System.Windows.Forms.TextBox txtOS69A = this._txtOS69A;
				if (txtOS69A != null)
				{
					txtOS69A.TextChanged -= value2;
				}
				this._txtOS69A = value;
				txtOS69A = this._txtOS69A;
				if (txtOS69A != null)
				{
					txtOS69A.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOS69B
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOS69B;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOS68_TextChanged;
				global::System.Windows.Forms.TextBox txtOS69B = this._txtOS69B;
				if (txtOS69B != null)
				{
					txtOS69B.TextChanged -= value2;
				}
				this._txtOS69B = value;
				txtOS69B = this._txtOS69B;
				if (txtOS69B != null)
				{
					txtOS69B.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOS69C
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOS69C;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtOS68_TextChanged;
				global::System.Windows.Forms.TextBox txtOS69C = this._txtOS69C;
				if (txtOS69C != null)
				{
					txtOS69C.TextChanged -= value2;
				}
				this._txtOS69C = value;
				txtOS69C = this._txtOS69C;
				if (txtOS69C != null)
				{
					txtOS69C.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSTot115BBE
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOSTot115BBE;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
				global::System.Windows.Forms.TextBox txtOSTot115BBE = this._txtOSTot115BBE;
				if (txtOSTot115BBE != null)
				{
					txtOSTot115BBE.TextChanged -= value2;
				}
				this._txtOSTot115BBE = value;
				txtOSTot115BBE = this._txtOSTot115BBE;
				if (txtOSTot115BBE != null)
				{
					txtOSTot115BBE.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label138
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label138;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label138 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprOSSI
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._sprOSSI;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value2 = this.sprOSSI_Advance;
				MouseEventHandler value3 = this.sprOSSI_MouseDown;
				EventHandler value4 = this.sprOSSI_Enter;
				EventHandler value5 = this.sprOSSI_Leave;
				global::FarPoint.Win.Spread.ChangeEventHandler value6 = this.sprOSSI_Change;
				global::FarPoint.Win.Spread.FpSpread spread = this._sprOSSI;
				if (spread != null)
				{
					spread.Advance -= value2;
					spread.MouseDown -= value3;
					spread.Enter -= value4;
					spread.Leave -= value5;
					spread.Change -= value6;
				}
				this._sprOSSI = value;
				spread = this._sprOSSI;
				if (spread != null)
				{
					spread.Advance += value2;
					spread.MouseDown += value3;
					spread.Enter += value4;
					spread.Leave += value5;
					spread.Change += value6;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._sprOSSI_Sheet1;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOSSI_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label378
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label378;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label378 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label377
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label377;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label377 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label376
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label376;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label376 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSPFTax
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOSPFTax;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtOSPFTax = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtOSPFIncome
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._txtOSPFIncome;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = this.txtWinningFromLotteries_TextChanged;
				global::System.Windows.Forms.TextBox txtOSPFIncome = this._txtOSPFIncome;
				if (txtOSPFIncome != null)
				{
					txtOSPFIncome.TextChanged -= value2;
				}
				this._txtOSPFIncome = value;
				txtOSPFIncome = this._txtOSPFIncome;
				if (txtOSPFIncome != null)
				{
					txtOSPFIncome.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label375
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label375;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label375 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label374
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label374;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label374 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label373
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label373;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label373 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label372
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label372;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label372 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label371
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label371;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label371 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label370
		{
			[System.Diagnostics.DebuggerNonUserCode]
			get
			{
				return this._Label370;
			}
			[System.Diagnostics.DebuggerNonUserCode]
			[System.Runtime.CompilerServices.MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label370 = value;
			}
		}
	}
}
