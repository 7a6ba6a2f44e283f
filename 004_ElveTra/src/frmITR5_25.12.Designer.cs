using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;


namespace ElveTra
{
	public partial class frmITR5_25 : global::System.Windows.Forms.Form
	{
		internal virtual global::FarPoint.Win.Spread.SheetView sprManuAc_Sheet1
		{
			get
			{
				return this._sprManuAc_Sheet1;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprManuAc_Sheet1 = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprUnlisted
		{
			get
			{
				return this._sprUnlisted;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler obj = this.sprUnlisted_Advance;
				global::System.EventHandler value2 = this.sprUnlisted_Enter;
				EventHandler value3 = this.sprUnlisted_Leave;
				MouseEventHandler value4 = this.sprUnlisted_MouseDown;
					global::FarPoint.Win.Spread.FpSpread sprUnlisted = this._sprUnlisted;
				if (sprUnlisted != null)
				{
					sprUnlisted.Advance -= obj;
					sprUnlisted.Enter -= value2;
					sprUnlisted.Leave -= value3;
					sprUnlisted.MouseDown -= value4;
				}
				this._sprUnlisted = value;
				sprUnlisted = this._sprUnlisted;
				if (sprUnlisted != null)
				{
					sprUnlisted.Advance += obj;
					sprUnlisted.Enter += value2;
					sprUnlisted.Leave += value3;
					sprUnlisted.MouseDown += value4;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1
		{
			get
			{
				return this._sprUnlisted_Sheet1;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprUnlisted_Sheet1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label401
		{
			get
			{
				return this._Label401;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label401 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label139
		{
			get
			{
				return this._Label139;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label139 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtHPArrears
		{
			get
			{
				return this._txtHPArrears;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtHPArrears = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprSTCGLand
		{
			get
			{
				return this._sprSTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler obj = this.sprSTCGLand_ButtonClicked;
				ChangeEventHandler value2 = this.sprSTCGLand_Change;
				AdvanceEventHandler value3 = this.sprSTCGLand_Advance;
					global::FarPoint.Win.Spread.FpSpread sprSTCGLand = this._sprSTCGLand;
				if (sprSTCGLand != null)
				{
					sprSTCGLand.ButtonClicked -= obj;
					sprSTCGLand.Change -= value2;
					sprSTCGLand.Advance -= value3;
				}
				this._sprSTCGLand = value;
				sprSTCGLand = this._sprSTCGLand;
				if (sprSTCGLand != null)
				{
					sprSTCGLand.ButtonClicked += obj;
					sprSTCGLand.Change += value2;
					sprSTCGLand.Advance += value3;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
		{
			get
			{
				return this._sprSTCGLand_Sheet1;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprSTCGLand_Sheet1 = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprLTCGLand
		{
			get
			{
				return this._sprLTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EditorNotifyEventHandler obj = this.sprLTCGLand_ButtonClicked;
				AdvanceEventHandler value2 = this.sprLTCGLand_Advance;
				ChangeEventHandler value3 = this.sprLTCGLand_Change;
					global::FarPoint.Win.Spread.FpSpread sprLTCGLand = this._sprLTCGLand;
				if (sprLTCGLand != null)
				{
					sprLTCGLand.ButtonClicked -= obj;
					sprLTCGLand.Advance -= value2;
					sprLTCGLand.Change -= value3;
				}
				this._sprLTCGLand = value;
				sprLTCGLand = this._sprLTCGLand;
				if (sprLTCGLand != null)
				{
					sprLTCGLand.ButtonClicked += obj;
					sprLTCGLand.Advance += value2;
					sprLTCGLand.Change += value3;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
		{
			get
			{
				return this._sprLTCGLand_Sheet1;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprLTCGLand_Sheet1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOSOthers
		{
			get
			{
				return this._txtOSOthers;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox txtOSOthers = this._txtOSOthers;
				if (txtOSOthers != null)
				{
					txtOSOthers.TextChanged -= obj;
				}
				this._txtOSOthers = value;
				txtOSOthers = this._txtOSOthers;
				if (txtOSOthers != null)
				{
					txtOSOthers.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label150
		{
			get
			{
				return this._Label150;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label150 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOtherGrossIncome
		{
			get
			{
				return this._txtOtherGrossIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOtherGrossIncome_TextChanged;
				global::System.Windows.Forms.TextBox txtOtherGrossIncome = this._txtOtherGrossIncome;
				if (txtOtherGrossIncome != null)
				{
					txtOtherGrossIncome.TextChanged -= obj;
				}
				this._txtOtherGrossIncome = value;
				txtOtherGrossIncome = this._txtOtherGrossIncome;
				if (txtOtherGrossIncome != null)
				{
					txtOtherGrossIncome.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label175
		{
			get
			{
				return this._Label175;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label175 = value;
			}
		}
		internal virtual global::FarPoint.Win.Spread.FpSpread sprOSOther
		{
			get
			{
				return this._sprOSOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler obj = this.sprOSOther_Change;
				AdvanceEventHandler value2 = this.sprOSOther_Advance;
				MouseEventHandler value3 = this.sprOSOther_MouseDown;
					global::FarPoint.Win.Spread.FpSpread sprOSOther = this._sprOSOther;
				if (sprOSOther != null)
				{
					sprOSOther.Change -= obj;
					sprOSOther.Advance -= value2;
					sprOSOther.MouseDown -= value3;
				}
				this._sprOSOther = value;
				sprOSOther = this._sprOSOther;
				if (sprOSOther != null)
				{
					sprOSOther.Change += obj;
					sprOSOther.Advance += value2;
					sprOSOther.MouseDown += value3;
				}
			}
		}
		internal virtual global::FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
		{
			get
			{
				return this._sprOSOther_Sheet1;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprOSOther_Sheet1 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
		{
			get
			{
				return this._txtanyotherpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x = this._txtanyotherpropinadeqcons562x;
				if (txtanyotherpropinadeqcons562x != null)
				{
					txtanyotherpropinadeqcons562x.TextChanged -= obj;
				}
				this._txtanyotherpropinadeqcons562x = value;
				txtanyotherpropinadeqcons562x = this._txtanyotherpropinadeqcons562x;
				if (txtanyotherpropinadeqcons562x != null)
				{
					txtanyotherpropinadeqcons562x.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
		{
			get
			{
				return this._txtanyotherpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x = this._txtanyotherpropwithoutcons562x;
				if (txtanyotherpropwithoutcons562x != null)
				{
					txtanyotherpropwithoutcons562x.TextChanged -= obj;
				}
				this._txtanyotherpropwithoutcons562x = value;
				txtanyotherpropwithoutcons562x = this._txtanyotherpropwithoutcons562x;
				if (txtanyotherpropwithoutcons562x != null)
				{
					txtanyotherpropwithoutcons562x.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
		{
			get
			{
				return this._txtimmovpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtimmovpropinadeqcons562x = this._txtimmovpropinadeqcons562x;
				if (txtimmovpropinadeqcons562x != null)
				{
					txtimmovpropinadeqcons562x.TextChanged -= obj;
				}
				this._txtimmovpropinadeqcons562x = value;
				txtimmovpropinadeqcons562x = this._txtimmovpropinadeqcons562x;
				if (txtimmovpropinadeqcons562x != null)
				{
					txtimmovpropinadeqcons562x.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
		{
			get
			{
				return this._txtimmovpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				EventHandler value2 = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtimmovpropwithoutcons562x = this._txtimmovpropwithoutcons562x;
				if (txtimmovpropwithoutcons562x != null)
				{
					txtimmovpropwithoutcons562x.TextChanged -= obj;
					txtimmovpropwithoutcons562x.TextChanged -= value2;
				}
				this._txtimmovpropwithoutcons562x = value;
				txtimmovpropwithoutcons562x = this._txtimmovpropwithoutcons562x;
				if (txtimmovpropwithoutcons562x != null)
				{
					txtimmovpropwithoutcons562x.TextChanged += obj;
					txtimmovpropwithoutcons562x.TextChanged += value2;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
		{
			get
			{
				return this._txtOSaggrtvaluewithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSaggrtvaluewithoutcons562x_TextChanged;
				global::System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x = this._txtOSaggrtvaluewithoutcons562x;
				if (txtOSaggrtvaluewithoutcons562x != null)
				{
					txtOSaggrtvaluewithoutcons562x.TextChanged -= obj;
				}
				this._txtOSaggrtvaluewithoutcons562x = value;
				txtOSaggrtvaluewithoutcons562x = this._txtOSaggrtvaluewithoutcons562x;
				if (txtOSaggrtvaluewithoutcons562x != null)
				{
					txtOSaggrtvaluewithoutcons562x.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label67
		{
			get
			{
				return this._Label67;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label67 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label101
		{
			get
			{
				return this._Label101;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label101 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label138
		{
			get
			{
				return this._Label138;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label138 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label144
		{
			get
			{
				return this._Label144;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label144 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label145
		{
			get
			{
				return this._Label145;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label145 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtTot562x
		{
			get
			{
				return this._txtTot562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox txtTot562x = this._txtTot562x;
				if (txtTot562x != null)
				{
					txtTot562x.TextChanged -= obj;
				}
				this._txtTot562x = value;
				txtTot562x = this._txtTot562x;
				if (txtTot562x != null)
				{
					txtTot562x.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label146
		{
			get
			{
				return this._Label146;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label146 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOSPassInc
		{
			get
			{
				return this._txtOSPassInc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox txtOSPassInc = this._txtOSPassInc;
				if (txtOSPassInc != null)
				{
					txtOSPassInc.TextChanged -= obj;
				}
				this._txtOSPassInc = value;
				txtOSPassInc = this._txtOSPassInc;
				if (txtOSPassInc != null)
				{
					txtOSPassInc.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label147
		{
			get
			{
				return this._Label147;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label147 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOSotherinterest
		{
			get
			{
				return this._txtOSotherinterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox txtOSotherinterest = this._txtOSotherinterest;
				if (txtOSotherinterest != null)
				{
					txtOSotherinterest.TextChanged -= obj;
				}
				this._txtOSotherinterest = value;
				txtOSotherinterest = this._txtOSotherinterest;
				if (txtOSotherinterest != null)
				{
					txtOSotherinterest.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOSTaxRefund
		{
			get
			{
				return this._txtOSTaxRefund;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox txtOSTaxRefund = this._txtOSTaxRefund;
				if (txtOSTaxRefund != null)
				{
					txtOSTaxRefund.TextChanged -= obj;
				}
				this._txtOSTaxRefund = value;
				txtOSTaxRefund = this._txtOSTaxRefund;
				if (txtOSTaxRefund != null)
				{
					txtOSTaxRefund.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOSTermDeposit
		{
			get
			{
				return this._txtOSTermDeposit;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox txtOSTermDeposit = this._txtOSTermDeposit;
				if (txtOSTermDeposit != null)
				{
					txtOSTermDeposit.TextChanged -= obj;
				}
				this._txtOSTermDeposit = value;
				txtOSTermDeposit = this._txtOSTermDeposit;
				if (txtOSTermDeposit != null)
				{
					txtOSTermDeposit.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOSbnksaving
		{
			get
			{
				return this._txtOSbnksaving;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOSbnksaving_TextChanged;
				global::System.Windows.Forms.TextBox txtOSbnksaving = this._txtOSbnksaving;
				if (txtOSbnksaving != null)
				{
					txtOSbnksaving.TextChanged -= obj;
				}
				this._txtOSbnksaving = value;
				txtOSbnksaving = this._txtOSbnksaving;
				if (txtOSbnksaving != null)
				{
					txtOSbnksaving.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label148
		{
			get
			{
				return this._Label148;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label148 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label149
		{
			get
			{
				return this._Label149;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label149 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label151
		{
			get
			{
				return this._Label151;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label151 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtDividendsIncome
		{
			get
			{
				return this._txtDividendsIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox txtDividendsIncome = this._txtDividendsIncome;
				if (txtDividendsIncome != null)
				{
					txtDividendsIncome.TextChanged -= obj;
				}
				this._txtDividendsIncome = value;
				txtDividendsIncome = this._txtDividendsIncome;
				if (txtDividendsIncome != null)
				{
					txtDividendsIncome.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label152
		{
			get
			{
				return this._Label152;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label152 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtInterestIncome
		{
			get
			{
				return this._txtInterestIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox txtInterestIncome = this._txtInterestIncome;
				if (txtInterestIncome != null)
				{
					txtInterestIncome.TextChanged -= obj;
				}
				this._txtInterestIncome = value;
				txtInterestIncome = this._txtInterestIncome;
				if (txtInterestIncome != null)
				{
					txtInterestIncome.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtRentalIncome
		{
			get
			{
				return this._txtRentalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtDividendsIncome_TextChanged;
				global::System.Windows.Forms.TextBox txtRentalIncome = this._txtRentalIncome;
				if (txtRentalIncome != null)
				{
					txtRentalIncome.TextChanged -= obj;
				}
				this._txtRentalIncome = value;
				txtRentalIncome = this._txtRentalIncome;
				if (txtRentalIncome != null)
				{
					txtRentalIncome.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.Label Label153
		{
			get
			{
				return this._Label153;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label153 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label154
		{
			get
			{
				return this._Label154;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label154 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label156
		{
			get
			{
				return this._Label156;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label156 = value;
			}
		}
		internal virtual global::System.Windows.Forms.Label Label157
		{
			get
			{
				return this._Label157;
			}
		    [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label157 = value;
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOS_SI_PassIncome
		{
			get
			{
				return this._txtOS_SI_PassIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtWinningFromLotteries_TextChanged;
				global::System.Windows.Forms.TextBox txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
				if (txtOS_SI_PassIncome != null)
				{
					txtOS_SI_PassIncome.TextChanged -= obj;
				}
				this._txtOS_SI_PassIncome = value;
				txtOS_SI_PassIncome = this._txtOS_SI_PassIncome;
				if (txtOS_SI_PassIncome != null)
				{
					txtOS_SI_PassIncome.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOS69D
		{
			get
			{
				return this._txtOS69D;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOS68_TextChanged;
				global::System.Windows.Forms.TextBox txtOS69D = this._txtOS69D;
				if (txtOS69D != null)
				{
					txtOS69D.TextChanged -= obj;
				}
				this._txtOS69D = value;
				txtOS69D = this._txtOS69D;
				if (txtOS69D != null)
				{
					txtOS69D.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOSTotSI
		{
			get
			{
				return this._txtOSTotSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtIncomeFrmOthSrc_TextChanged;
				global::System.Windows.Forms.TextBox txtOSTotSI = this._txtOSTotSI;
				if (txtOSTotSI != null)
				{
					txtOSTotSI.TextChanged -= obj;
				}
				this._txtOSTotSI = value;
				txtOSTotSI = this._txtOSTotSI;
				if (txtOSTotSI != null)
				{
					txtOSTotSI.TextChanged += obj;
				}
			}
		}
		internal virtual global::System.Windows.Forms.TextBox txtOS68
		{
			get
			{
				return this._txtOS68;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler obj = this.txtOS68_TextChanged;
				EventHandler value2 = this.txtOS68_TextChanged;
				global::System.Windows.Forms.TextBox txtOS68 = this._txtOS68;
				if (txtOS68 != null)
				{
					txtOS68.TextChanged -= obj;
					txtOS68.TextChanged -= value2;
				}
				this._txtOS68 = value;
				txtOS68 = this._txtOS68;
				if (txtOS68 != null)
				{
					txtOS68.TextChanged += obj;
					txtOS68.TextChanged += value2;
				}
			}
		}
	}
}
