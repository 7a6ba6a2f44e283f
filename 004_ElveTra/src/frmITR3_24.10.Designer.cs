namespace ElveTra
{
	public partial class frmITR3_24 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.TextBox txtSal16ia
		{
			get
			{
				return _txtSal16ia;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtSal16ia_TextChanged;
				System.Windows.Forms.TextBox left = _txtSal16ia;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtSal16ia = value;
				left = _txtSal16ia;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNetSalary
		{
			get
			{
				return _txtNetSalary;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtNetSalary_TextChanged;
				System.Windows.Forms.TextBox left = _txtNetSalary;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtNetSalary = value;
				left = _txtNetSalary;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSPassInc
		{
			get
			{
				return _txtOSPassInc;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOSbnksaving_TextChanged;
				System.Windows.Forms.TextBox left = _txtOSPassInc;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOSPassInc = value;
				left = _txtOSPassInc;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTot562x
		{
			get
			{
				return _txtTot562x;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtDividendsIncome_TextChanged;
				System.Windows.Forms.TextBox left = _txtTot562x;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtTot562x = value;
				left = _txtTot562x;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtanyotherpropinadeqcons562x
		{
			get
			{
				return _txtanyotherpropinadeqcons562x;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOSaggrtvaluewithoutcons562x_TextChanged;
				System.Windows.Forms.TextBox left = _txtanyotherpropinadeqcons562x;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtanyotherpropinadeqcons562x = value;
				left = _txtanyotherpropinadeqcons562x;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtanyotherpropwithoutcons562x
		{
			get
			{
				return _txtanyotherpropwithoutcons562x;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOSaggrtvaluewithoutcons562x_TextChanged;
				System.Windows.Forms.TextBox left = _txtanyotherpropwithoutcons562x;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtanyotherpropwithoutcons562x = value;
				left = _txtanyotherpropwithoutcons562x;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtimmovpropinadeqcons562x
		{
			get
			{
				return _txtimmovpropinadeqcons562x;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOSaggrtvaluewithoutcons562x_TextChanged;
				System.Windows.Forms.TextBox left = _txtimmovpropinadeqcons562x;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtimmovpropinadeqcons562x = value;
				left = _txtimmovpropinadeqcons562x;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtimmovpropwithoutcons562x
		{
			get
			{
				return _txtimmovpropwithoutcons562x;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOSaggrtvaluewithoutcons562x_TextChanged;
				System.EventHandler obj2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
				System.Windows.Forms.TextBox left = _txtimmovpropwithoutcons562x;
				if (left != null)
				{
					left.TextChanged -= obj;
					left.TextChanged -= obj2;
				}
				_txtimmovpropwithoutcons562x = value;
				left = _txtimmovpropwithoutcons562x;
				if (left != null)
				{
					left.TextChanged += obj;
					left.TextChanged += obj2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSaggrtvaluewithoutcons562x
		{
			get
			{
				return _txtOSaggrtvaluewithoutcons562x;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOSaggrtvaluewithoutcons562x_TextChanged;
				System.Windows.Forms.TextBox left = _txtOSaggrtvaluewithoutcons562x;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOSaggrtvaluewithoutcons562x = value;
				left = _txtOSaggrtvaluewithoutcons562x;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSOthers
		{
			get
			{
				return _txtOSOthers;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtDividendsIncome_TextChanged;
				System.Windows.Forms.TextBox left = _txtOSOthers;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOSOthers = value;
				left = _txtOSOthers;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOtherGrossIncome
		{
			get
			{
				return _txtOtherGrossIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOtherGrossIncome_TextChanged;
				System.Windows.Forms.TextBox left = _txtOtherGrossIncome;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOtherGrossIncome = value;
				left = _txtOtherGrossIncome;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
		{
			get
			{
				return _sprOSOther;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprOSOther_Advance;
				System.Windows.Forms.MouseEventHandler obj2 = sprOSOther_MouseDown;
				System.EventHandler obj3 = sprOSOther_Enter;
				System.EventHandler obj4 = sprOSOther_Leave;
				FarPoint.Win.Spread.ChangeEventHandler obj5 = sprOSOther_Change;
				FarPoint.Win.Spread.FpSpread left = _sprOSOther;
				if (left != null)
				{
					left.Advance -= obj;
					left.MouseDown -= obj2;
					left.Enter -= obj3;
					left.Leave -= obj4;
					left.Change -= obj5;
				}
				_sprOSOther = value;
				left = _sprOSOther;
				if (left != null)
				{
					left.Advance += obj;
					left.MouseDown += obj2;
					left.Enter += obj3;
					left.Leave += obj4;
					left.Change += obj5;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome
		{
			get
			{
				return _txtOS_SI_PassIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtWinningFromLotteries_TextChanged;
				System.Windows.Forms.TextBox left = _txtOS_SI_PassIncome;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOS_SI_PassIncome = value;
				left = _txtOS_SI_PassIncome;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69D
		{
			get
			{
				return _txtOS69D;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOS68_TextChanged;
				System.Windows.Forms.TextBox left = _txtOS69D;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOS69D = value;
				left = _txtOS69D;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSTotSI
		{
			get
			{
				return _txtOSTotSI;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtIncomeFrmOthSrc_TextChanged;
				System.Windows.Forms.TextBox left = _txtOSTotSI;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOSTotSI = value;
				left = _txtOSTotSI;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS68
		{
			get
			{
				return _txtOS68;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOS68_TextChanged;
				System.EventHandler obj2 = txtOS68_TextChanged;
				System.Windows.Forms.TextBox left = _txtOS68;
				if (left != null)
				{
					left.TextChanged -= obj;
					left.TextChanged -= obj2;
				}
				_txtOS68 = value;
				left = _txtOS68;
				if (left != null)
				{
					left.TextChanged += obj;
					left.TextChanged += obj2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69
		{
			get
			{
				return _txtOS69;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOS68_TextChanged;
				System.Windows.Forms.TextBox left = _txtOS69;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOS69 = value;
				left = _txtOS69;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69A
		{
			get
			{
				return _txtOS69A;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOS68_TextChanged;
				System.Windows.Forms.TextBox left = _txtOS69A;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOS69A = value;
				left = _txtOS69A;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69B
		{
			get
			{
				return _txtOS69B;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOS68_TextChanged;
				System.Windows.Forms.TextBox left = _txtOS69B;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOS69B = value;
				left = _txtOS69B;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69C
		{
			get
			{
				return _txtOS69C;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtOS68_TextChanged;
				System.Windows.Forms.TextBox left = _txtOS69C;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOS69C = value;
				left = _txtOS69C;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSTot115BBE
		{
			get
			{
				return _txtOSTot115BBE;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtWinningFromLotteries_TextChanged;
				System.Windows.Forms.TextBox left = _txtOSTot115BBE;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOSTot115BBE = value;
				left = _txtOSTot115BBE;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
		{
			get
			{
				return _sprOSSI;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler obj = sprOSSI_Advance;
				System.Windows.Forms.MouseEventHandler obj2 = sprOSSI_MouseDown;
				System.EventHandler obj3 = sprOSSI_Enter;
				System.EventHandler obj4 = sprOSSI_Leave;
				FarPoint.Win.Spread.ChangeEventHandler obj5 = sprOSSI_Change;
				FarPoint.Win.Spread.FpSpread left = _sprOSSI;
				if (left != null)
				{
					left.Advance -= obj;
					left.MouseDown -= obj2;
					left.Enter -= obj3;
					left.Leave -= obj4;
					left.Change -= obj5;
				}
				_sprOSSI = value;
				left = _sprOSSI;
				if (left != null)
				{
					left.Advance += obj;
					left.MouseDown += obj2;
					left.Enter += obj3;
					left.Leave += obj4;
					left.Change += obj5;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSPFIncome
		{
			get
			{
				return _txtOSPFIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = txtWinningFromLotteries_TextChanged;
				System.Windows.Forms.TextBox left = _txtOSPFIncome;
				if (left != null)
				{
					left.TextChanged -= obj;
				}
				_txtOSPFIncome = value;
				left = _txtOSPFIncome;
				if (left != null)
				{
					left.TextChanged += obj;
				}
			}
		}
	}
}
