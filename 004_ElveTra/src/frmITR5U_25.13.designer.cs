using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;

namespace ElveTra
{
	public partial class frmITR5U_25 : System.Windows.Forms.Form
	{
		internal virtual FpSpread sprManuAc
		{
			get
			{
				return _sprManuAc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var changeHandler = new ChangeEventHandler(sprManu_Ac_Ind_Change);
				if (_sprManuAc != null)
				{
					_sprManuAc.Change -= changeHandler;
				}
				_sprManuAc = value;
				if (_sprManuAc != null)
				{
					_sprManuAc.Change += changeHandler;
				}
			}
		}

		internal virtual SheetView sprManuAc_Sheet1
		{
			get
			{
				return _sprManuAc_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprManuAc_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprUnlisted
		{
			get
			{
				return _sprUnlisted;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var advanceHandler = new AdvanceEventHandler(sprUnlisted_Advance);
				var enterHandler = new EventHandler(sprUnlisted_Enter);
				var leaveHandler = new EventHandler(sprUnlisted_Leave);
				var mouseDownHandler = new MouseEventHandler(sprUnlisted_MouseDown);
				if (_sprUnlisted != null)
				{
					_sprUnlisted.Advance -= advanceHandler;
					_sprUnlisted.Enter -= enterHandler;
					_sprUnlisted.Leave -= leaveHandler;
					_sprUnlisted.MouseDown -= mouseDownHandler;
				}
				_sprUnlisted = value;
				if (_sprUnlisted != null)
				{
					_sprUnlisted.Advance += advanceHandler;
					_sprUnlisted.Enter += enterHandler;
					_sprUnlisted.Leave += leaveHandler;
					_sprUnlisted.MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual SheetView sprUnlisted_Sheet1
		{
			get
			{
				return _sprUnlisted_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprUnlisted_Sheet1 = value;
			}
		}

		internal virtual Label Label401
		{
			get
			{
				return _Label401;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label401 = value;
			}
		}

		internal virtual Label Label139
		{
			get
			{
				return _Label139;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label139 = value;
			}
		}

		internal virtual TextBox txtHPArrears
		{
			get
			{
				return _txtHPArrears;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtHPArrears = value;
			}
		}

		internal virtual FpSpread sprSTCGLand
		{
			get
			{
				return _sprSTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var buttonClickedHandler = new EditorNotifyEventHandler(sprSTCGLand_ButtonClicked);
				var changeHandler = new ChangeEventHandler(sprSTCGLand_Change);
				var advanceHandler = new AdvanceEventHandler(sprSTCGLand_Advance);
				if (_sprSTCGLand != null)
				{
					_sprSTCGLand.ButtonClicked -= buttonClickedHandler;
					_sprSTCGLand.Change -= changeHandler;
					_sprSTCGLand.Advance -= advanceHandler;
				}
				_sprSTCGLand = value;
				if (_sprSTCGLand != null)
				{
					_sprSTCGLand.ButtonClicked += buttonClickedHandler;
					_sprSTCGLand.Change += changeHandler;
					_sprSTCGLand.Advance += advanceHandler;
				}
			}
		}

		internal virtual SheetView sprSTCGLand_Sheet1
		{
			get
			{
				return _sprSTCGLand_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCGLand_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprLTCGLand
		{
			get
			{
				return _sprLTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var buttonClickedHandler = new EditorNotifyEventHandler(sprLTCGLand_ButtonClicked);
				var advanceHandler = new AdvanceEventHandler(sprLTCGLand_Advance);
				var changeHandler = new ChangeEventHandler(sprLTCGLand_Change);
				if (_sprLTCGLand != null)
				{
					_sprLTCGLand.ButtonClicked -= buttonClickedHandler;
					_sprLTCGLand.Advance -= advanceHandler;
					_sprLTCGLand.Change -= changeHandler;
				}
				_sprLTCGLand = value;
				if (_sprLTCGLand != null)
				{
					_sprLTCGLand.ButtonClicked += buttonClickedHandler;
					_sprLTCGLand.Advance += advanceHandler;
					_sprLTCGLand.Change += changeHandler;
				}
			}
		}

		internal virtual SheetView sprLTCGLand_Sheet1
		{
			get
			{
				return _sprLTCGLand_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCGLand_Sheet1 = value;
			}
		}

		internal virtual TextBox txtOSOthers
		{
			get
			{
				return _txtOSOthers;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtDividendsIncome_TextChanged);
				if (_txtOSOthers != null)
				{
					_txtOSOthers.TextChanged -= textChangedHandler;
				}
				_txtOSOthers = value;
				if (_txtOSOthers != null)
				{
					_txtOSOthers.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label150
		{
			get
			{
				return _Label150;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label150 = value;
			}
		}

		internal virtual TextBox txtOtherGrossIncome
		{
			get
			{
				return _txtOtherGrossIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOtherGrossIncome_TextChanged);
				if (_txtOtherGrossIncome != null)
				{
					_txtOtherGrossIncome.TextChanged -= textChangedHandler;
				}
				_txtOtherGrossIncome = value;
				if (_txtOtherGrossIncome != null)
				{
					_txtOtherGrossIncome.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label175
		{
			get
			{
				return _Label175;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label175 = value;
			}
		}

		internal virtual FpSpread sprOSOther
		{
			get
			{
				return _sprOSOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var changeHandler = new ChangeEventHandler(sprOSOther_Change);
				var advanceHandler = new AdvanceEventHandler(sprOSOther_Advance);
				var mouseDownHandler = new MouseEventHandler(sprOSOther_MouseDown);
				if (_sprOSOther != null)
				{
					_sprOSOther.Change -= changeHandler;
					_sprOSOther.Advance -= advanceHandler;
					_sprOSOther.MouseDown -= mouseDownHandler;
				}
				_sprOSOther = value;
				if (_sprOSOther != null)
				{
					_sprOSOther.Change += changeHandler;
					_sprOSOther.Advance += advanceHandler;
					_sprOSOther.MouseDown += mouseDownHandler;
				}
			}
		}

		internal virtual SheetView sprOSOther_Sheet1
		{
			get
			{
				return _sprOSOther_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOSOther_Sheet1 = value;
			}
		}

		internal virtual TextBox txtanyotherpropinadeqcons562x
		{
			get
			{
				return _txtanyotherpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				if (_txtanyotherpropinadeqcons562x != null)
				{
					_txtanyotherpropinadeqcons562x.TextChanged -= textChangedHandler;
				}
				_txtanyotherpropinadeqcons562x = value;
				if (_txtanyotherpropinadeqcons562x != null)
				{
					_txtanyotherpropinadeqcons562x.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual TextBox txtanyotherpropwithoutcons562x
		{
			get
			{
				return _txtanyotherpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				if (_txtanyotherpropwithoutcons562x != null)
				{
					_txtanyotherpropwithoutcons562x.TextChanged -= textChangedHandler;
				}
				_txtanyotherpropwithoutcons562x = value;
				if (_txtanyotherpropwithoutcons562x != null)
				{
					_txtanyotherpropwithoutcons562x.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual TextBox txtimmovpropinadeqcons562x
		{
			get
			{
				return _txtimmovpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				if (_txtimmovpropinadeqcons562x != null)
				{
					_txtimmovpropinadeqcons562x.TextChanged -= textChangedHandler;
				}
				_txtimmovpropinadeqcons562x = value;
				if (_txtimmovpropinadeqcons562x != null)
				{
					_txtimmovpropinadeqcons562x.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual TextBox txtimmovpropwithoutcons562x
		{
			get
			{
				return _txtimmovpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				var secondTextChangedHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				if (_txtimmovpropwithoutcons562x != null)
				{
					_txtimmovpropwithoutcons562x.TextChanged -= textChangedHandler;
					_txtimmovpropwithoutcons562x.TextChanged -= secondTextChangedHandler;
				}
				_txtimmovpropwithoutcons562x = value;
				if (_txtimmovpropwithoutcons562x != null)
				{
					_txtimmovpropwithoutcons562x.TextChanged += textChangedHandler;
					_txtimmovpropwithoutcons562x.TextChanged += secondTextChangedHandler;
				}
			}
		}

		internal virtual TextBox txtOSaggrtvaluewithoutcons562x
		{
			get
			{
				return _txtOSaggrtvaluewithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				if (_txtOSaggrtvaluewithoutcons562x != null)
				{
					_txtOSaggrtvaluewithoutcons562x.TextChanged -= textChangedHandler;
				}
				_txtOSaggrtvaluewithoutcons562x = value;
				if (_txtOSaggrtvaluewithoutcons562x != null)
				{
					_txtOSaggrtvaluewithoutcons562x.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label67
		{
			get
			{
				return _Label67;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label67 = value;
			}
		}

		internal virtual Label Label101
		{
			get
			{
				return _Label101;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label101 = value;
			}
		}

		internal virtual Label Label138
		{
			get
			{
				return _Label138;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label138 = value;
			}
		}

		internal virtual Label Label144
		{
			get
			{
				return _Label144;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label144 = value;
			}
		}

		internal virtual Label Label145
		{
			get
			{
				return _Label145;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label145 = value;
			}
		}

		internal virtual TextBox txtTot562x
		{
			get
			{
				return _txtTot562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtDividendsIncome_TextChanged);
				if (_txtTot562x != null)
				{
					_txtTot562x.TextChanged -= textChangedHandler;
				}
				_txtTot562x = value;
				if (_txtTot562x != null)
				{
					_txtTot562x.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label146
		{
			get
			{
				return _Label146;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label146 = value;
			}
		}

		internal virtual TextBox txtOSPassInc
		{
			get
			{
				return _txtOSPassInc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSbnksaving_TextChanged);
				if (_txtOSPassInc != null)
				{
					_txtOSPassInc.TextChanged -= textChangedHandler;
				}
				_txtOSPassInc = value;
				if (_txtOSPassInc != null)
				{
					_txtOSPassInc.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label147
		{
			get
			{
				return _Label147;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label147 = value;
			}
		}

		internal virtual TextBox txtOSotherinterest
		{
			get
			{
				return _txtOSotherinterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSbnksaving_TextChanged);
				if (_txtOSotherinterest != null)
				{
					_txtOSotherinterest.TextChanged -= textChangedHandler;
				}
				_txtOSotherinterest = value;
				if (_txtOSotherinterest != null)
				{
					_txtOSotherinterest.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual TextBox txtOSTaxRefund
		{
			get
			{
				return _txtOSTaxRefund;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSbnksaving_TextChanged);
				if (_txtOSTaxRefund != null)
				{
					_txtOSTaxRefund.TextChanged -= textChangedHandler;
				}
				_txtOSTaxRefund = value;
				if (_txtOSTaxRefund != null)
				{
					_txtOSTaxRefund.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual TextBox txtOSTermDeposit
		{
			get
			{
				return _txtOSTermDeposit;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSbnksaving_TextChanged);
				if (_txtOSTermDeposit != null)
				{
					_txtOSTermDeposit.TextChanged -= textChangedHandler;
				}
				_txtOSTermDeposit = value;
				if (_txtOSTermDeposit != null)
				{
					_txtOSTermDeposit.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual TextBox txtOSbnksaving
		{
			get
			{
				return _txtOSbnksaving;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOSbnksaving_TextChanged);
				if (_txtOSbnksaving != null)
				{
					_txtOSbnksaving.TextChanged -= textChangedHandler;
				}
				_txtOSbnksaving = value;
				if (_txtOSbnksaving != null)
				{
					_txtOSbnksaving.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label148
		{
			get
			{
				return _Label148;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label148 = value;
			}
		}

		internal virtual Label Label149
		{
			get
			{
				return _Label149;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label149 = value;
			}
		}

		internal virtual Label Label151
		{
			get
			{
				return _Label151;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label151 = value;
			}
		}

		internal virtual TextBox txtDividendsIncome
		{
			get
			{
				return _txtDividendsIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtDividendsIncome_TextChanged);
				if (_txtDividendsIncome != null)
				{
					_txtDividendsIncome.TextChanged -= textChangedHandler;
				}
				_txtDividendsIncome = value;
				if (_txtDividendsIncome != null)
				{
					_txtDividendsIncome.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label152
		{
			get
			{
				return _Label152;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label152 = value;
			}
		}

		internal virtual TextBox txtInterestIncome
		{
			get
			{
				return _txtInterestIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtDividendsIncome_TextChanged);
				if (_txtInterestIncome != null)
				{
					_txtInterestIncome.TextChanged -= textChangedHandler;
				}
				_txtInterestIncome = value;
				if (_txtInterestIncome != null)
				{
					_txtInterestIncome.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual TextBox txtRentalIncome
		{
			get
			{
				return _txtRentalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtDividendsIncome_TextChanged);
				if (_txtRentalIncome != null)
				{
					_txtRentalIncome.TextChanged -= textChangedHandler;
				}
				_txtRentalIncome = value;
				if (_txtRentalIncome != null)
				{
					_txtRentalIncome.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual Label Label153
		{
			get
			{
				return _Label153;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label153 = value;
			}
		}

		internal virtual Label Label154
		{
			get
			{
				return _Label154;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label154 = value;
			}
		}

		internal virtual Label Label156
		{
			get
			{
				return _Label156;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label156 = value;
			}
		}

		internal virtual Label Label157
		{
			get
			{
				return _Label157;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label157 = value;
			}
		}

		internal virtual TextBox txtOS_SI_PassIncome
		{
			get
			{
				return _txtOS_SI_PassIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtWinningFromLotteries_TextChanged);
				if (_txtOS_SI_PassIncome != null)
				{
					_txtOS_SI_PassIncome.TextChanged -= textChangedHandler;
				}
				_txtOS_SI_PassIncome = value;
				if (_txtOS_SI_PassIncome != null)
				{
					_txtOS_SI_PassIncome.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual TextBox txtOS69D
		{
			get
			{
				return _txtOS69D;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtOS68_TextChanged);
				if (_txtOS69D != null)
				{
					_txtOS69D.TextChanged -= textChangedHandler;
				}
				_txtOS69D = value;
				if (_txtOS69D != null)
				{
					_txtOS69D.TextChanged += textChangedHandler;
				}
			}
		}

		internal virtual TextBox txtOSTotSI
		{
			get
			{
				return _txtOSTotSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var textChangedHandler = new EventHandler(txtIncomeFrmOthSrc_TextChanged);
				if (_txtOSTotSI != null)
				{
					_txtOSTotSI.TextChanged -= textChangedHandler;
				}
				_txtOSTotSI = value;
				if (_txtOSTotSI != null)
				{
					_txtOSTotSI.TextChanged += textChangedHandler;
				}
			}
		}
	}

}
