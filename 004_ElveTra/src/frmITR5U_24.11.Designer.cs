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

		internal virtual System.Windows.Forms.Label Label428 { get; set; }
		internal virtual System.Windows.Forms.MaskedTextBox mskDateofBusCommencement { get; set; }
		internal virtual System.Windows.Forms.Label Label431 { get; set; }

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

		internal virtual FarPoint.Win.Spread.SheetView sprCGDeduction54EC_Sheet1 { get; set; }
		internal virtual System.Windows.Forms.Label Label430 { get; set; }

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

		internal virtual System.Windows.Forms.Label Label387 { get; set; }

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

		internal virtual System.Windows.Forms.Label Label23 { get; set; }
		internal virtual System.Windows.Forms.Label Label131 { get; set; }
		internal virtual System.Windows.Forms.Label lbl44AESal { get; set; }
		internal virtual System.Windows.Forms.TextBox txtSalRemrtnToPartnerFirm { get; set; }
		internal virtual System.Windows.Forms.ComboBox cboCapacity { get; set; }
		internal virtual System.Windows.Forms.TabPage TabPage29 { get; set; }
		internal virtual System.Windows.Forms.TabPage TabPage30 { get; set; }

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

		internal virtual FarPoint.Win.Spread.SheetView sprCG115AD_Sheet1 { get; set; }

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

		internal virtual FarPoint.Win.Spread.SheetView sprCG112A_Sheet1 { get; set; }
		internal virtual System.Windows.Forms.Label Label195 { get; set; }
		internal virtual System.Windows.Forms.Label Label434 { get; set; }
		internal virtual System.Windows.Forms.ContextMenuStrip ContextMenuStrip2 { get; set; }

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

		internal virtual System.Windows.Forms.Label Label115 { get; set; }
		internal virtual System.Windows.Forms.Label Label435 { get; set; }
		internal virtual System.Windows.Forms.ComboBox cboAgrOFAllPayMade { get; set; }
		internal virtual System.Windows.Forms.ComboBox cboAgrOFAllAmtsRcvd { get; set; }
		internal virtual System.Windows.Forms.ComboBox cboTotalSalesExcOneCr { get; set; }
		internal virtual System.Windows.Forms.ComboBox cboIncDclrdUs { get; set; }
		internal virtual System.Windows.Forms.Label Label436 { get; set; }
		internal virtual System.Windows.Forms.Label Label437 { get; set; }
		internal virtual System.Windows.Forms.Label Label438 { get; set; }
		internal virtual System.Windows.Forms.Label Label439 { get; set; }
		internal virtual System.Windows.Forms.CheckBox chkAccountAuditFlag { get; set; }
		internal virtual System.Windows.Forms.Label Label394 { get; set; }
		internal virtual System.Windows.Forms.TextBox txtFMV112A { get; set; }
		internal virtual System.Windows.Forms.Label Label399 { get; set; }
		internal virtual System.Windows.Forms.Label Label400 { get; set; }
		internal virtual System.Windows.Forms.Label Label440 { get; set; }
		internal virtual System.Windows.Forms.Label Label441 { get; set; }
		internal virtual System.Windows.Forms.Label Label442 { get; set; }
		internal virtual System.Windows.Forms.Label Label443 { get; set; }
		internal virtual System.Windows.Forms.Label Label444 { get; set; }
		internal virtual System.Windows.Forms.Label Label445 { get; set; }
		internal virtual System.Windows.Forms.TextBox txtBalance112A { get; set; }
		internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A { get; set; }
		internal virtual System.Windows.Forms.TextBox txtAcquisitionCost112A { get; set; }
		internal virtual System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A { get; set; }
		internal virtual System.Windows.Forms.TextBox txtFairMktValueCapAst112A { get; set; }
		internal virtual System.Windows.Forms.TextBox txtExpExclCnctTransfer112A { get; set; }
		internal virtual System.Windows.Forms.TextBox txtDeductions112A { get; set; }
		internal virtual System.Windows.Forms.TextBox txtSaleValue112A { get; set; }
		internal virtual System.Windows.Forms.Label Label217 { get; set; }
		internal virtual System.Windows.Forms.Label Label255 { get; set; }
		internal virtual System.Windows.Forms.Label Label257 { get; set; }
		internal virtual System.Windows.Forms.Label Label262 { get; set; }
		internal virtual System.Windows.Forms.Label Label363 { get; set; }
		internal virtual System.Windows.Forms.Label Label389 { get; set; }
		internal virtual System.Windows.Forms.Label Label393 { get; set; }
		internal virtual System.Windows.Forms.Label Label414 { get; set; }
		internal virtual System.Windows.Forms.Label Label432 { get; set; }
		internal virtual System.Windows.Forms.TextBox txtBalance115AD { get; set; }
		internal virtual System.Windows.Forms.TextBox txtCostAcqWithoutIndx115AD { get; set; }
	}
}
