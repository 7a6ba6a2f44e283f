namespace ElveTra
{
	public partial class frmITR5U_24 : System.Windows.Forms.Form
	{
		private FarPoint.Win.Spread.FpSpread _sprCGDeduction54EC;
		private System.Windows.Forms.TextBox _txtTotalDeduction54EC;
		private System.Windows.Forms.TextBox _txtNetAgriIncRelateToRule7;
		private FarPoint.Win.Spread.FpSpread _sprCG115AD;
		private FarPoint.Win.Spread.FpSpread _sprCG112A;
		private System.Windows.Forms.ToolStripMenuItem _DeleteRowToolStripMenuItem;

		internal virtual FarPoint.Win.Spread.FpSpread sprCGDeduction54EC
		{
			get { return _sprCGDeduction54EC; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_sprCGDeduction54EC != null)
				{
					_sprCGDeduction54EC.Change -= sprCGDeduction54EC_Change;
					((System.Windows.Forms.Control)_sprCGDeduction54EC).MouseDown -= sprCGDeduction54EC_MouseDown;
					_sprCGDeduction54EC.Advance -= sprCGDeduction54EC_Advance;
				}
				_sprCGDeduction54EC = value;
				if (_sprCGDeduction54EC != null)
				{
					_sprCGDeduction54EC.Change += sprCGDeduction54EC_Change;
					((System.Windows.Forms.Control)_sprCGDeduction54EC).MouseDown += sprCGDeduction54EC_MouseDown;
					_sprCGDeduction54EC.Advance += sprCGDeduction54EC_Advance;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalDeduction54EC
		{
			get { return _txtTotalDeduction54EC; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtTotalDeduction54EC != null)
				{
					_txtTotalDeduction54EC.TextChanged -= txtTotalDeduction54B_TextChanged;
				}
				_txtTotalDeduction54EC = value;
				if (_txtTotalDeduction54EC != null)
				{
					_txtTotalDeduction54EC.TextChanged += txtTotalDeduction54B_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtNetAgriIncRelateToRule7
		{
			get { return _txtNetAgriIncRelateToRule7; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_txtNetAgriIncRelateToRule7 != null)
				{
					_txtNetAgriIncRelateToRule7.TextChanged -= txtExpenditureIncome_TextChanged;
				}
				_txtNetAgriIncRelateToRule7 = value;
				if (_txtNetAgriIncRelateToRule7 != null)
				{
					_txtNetAgriIncRelateToRule7.TextChanged += txtExpenditureIncome_TextChanged;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprCG115AD
		{
			get { return _sprCG115AD; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_sprCG115AD != null)
				{
					_sprCG115AD.Change -= sprCG115AD_Change;
					_sprCG115AD.EditChange -= sprCG115AD_EditChange;
					_sprCG115AD.Advance -= sprCG115AD_Advance;
					((System.Windows.Forms.Control)_sprCG115AD).MouseDown -= sprCG115AD_MouseDown;
				}
				_sprCG115AD = value;
				if (_sprCG115AD != null)
				{
					_sprCG115AD.Change += sprCG115AD_Change;
					_sprCG115AD.EditChange += sprCG115AD_EditChange;
					_sprCG115AD.Advance += sprCG115AD_Advance;
					((System.Windows.Forms.Control)_sprCG115AD).MouseDown += sprCG115AD_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprCG112A
		{
			get { return _sprCG112A; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_sprCG112A != null)
				{
					_sprCG112A.Advance -= sprCG112A_Advance;
					_sprCG112A.Change -= sprCG112A_Change;
					_sprCG112A.EditChange -= sprCG112A_EditChange;
					((System.Windows.Forms.Control)_sprCG112A).MouseDown -= sprCG112A_MouseDown;
				}
				_sprCG112A = value;
				if (_sprCG112A != null)
				{
					_sprCG112A.Advance += sprCG112A_Advance;
					_sprCG112A.Change += sprCG112A_Change;
					_sprCG112A.EditChange += sprCG112A_EditChange;
					((System.Windows.Forms.Control)_sprCG112A).MouseDown += sprCG112A_MouseDown;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolStripMenuItem DeleteRowToolStripMenuItem
		{
			get { return _DeleteRowToolStripMenuItem; }
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				if (_DeleteRowToolStripMenuItem != null)
				{
					_DeleteRowToolStripMenuItem.Click -= DeleteRowToolStripMenuItem_Click;
				}
				_DeleteRowToolStripMenuItem = value;
				if (_DeleteRowToolStripMenuItem != null)
				{
					_DeleteRowToolStripMenuItem.Click += DeleteRowToolStripMenuItem_Click;
				}
			}
		}
	}
}
