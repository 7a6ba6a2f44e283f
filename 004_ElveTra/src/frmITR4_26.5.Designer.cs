namespace ElveTra
{
	public partial class frmITR4_26 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.Label Label151
		{
			get { return _Label151; }
			set { _Label151 = value; }
		}

		internal virtual System.Windows.Forms.Label Label150
		{
			get { return _Label150; }
			set { _Label150 = value; }
		}

		internal virtual System.Windows.Forms.Label Label92
		{
			get { return _Label92; }
			set { _Label92 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtFinInventory
		{
			get { return _txtFinInventory; }
			set
			{
				if (_txtFinInventory != null)
				{
					_txtFinInventory.TextChanged -= txtFinFixed_TextChanged;
				}
				_txtFinInventory = value;
				if (_txtFinInventory != null)
				{
					_txtFinInventory.TextChanged += txtFinFixed_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFinDebtors
		{
			get { return _txtFinDebtors; }
			set
			{
				if (_txtFinDebtors != null)
				{
					_txtFinDebtors.TextChanged -= txtFinFixed_TextChanged;
				}
				_txtFinDebtors = value;
				if (_txtFinDebtors != null)
				{
					_txtFinDebtors.TextChanged += txtFinFixed_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFinBankBalance
		{
			get { return _txtFinBankBalance; }
			set
			{
				if (_txtFinBankBalance != null)
				{
					_txtFinBankBalance.TextChanged -= txtFinFixed_TextChanged;
					_txtFinBankBalance.TextChanged -= txtFinFixed_TextChanged;
				}
				_txtFinBankBalance = value;
				if (_txtFinBankBalance != null)
				{
					_txtFinBankBalance.TextChanged += txtFinFixed_TextChanged;
					_txtFinBankBalance.TextChanged += txtFinFixed_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFinCash
		{
			get { return _txtFinCash; }
			set
			{
				if (_txtFinCash != null)
				{
					_txtFinCash.TextChanged -= txtFinFixed_TextChanged;
				}
				_txtFinCash = value;
				if (_txtFinCash != null)
				{
					_txtFinCash.TextChanged += txtFinFixed_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFinLoans
		{
			get { return _txtFinLoans; }
			set
			{
				if (_txtFinLoans != null)
				{
					_txtFinLoans.TextChanged -= txtFinFixed_TextChanged;
				}
				_txtFinLoans = value;
				if (_txtFinLoans != null)
				{
					_txtFinLoans.TextChanged += txtFinFixed_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFinOtherAsset
		{
			get { return _txtFinOtherAsset; }
			set
			{
				if (_txtFinOtherAsset != null)
				{
					_txtFinOtherAsset.TextChanged -= txtFinFixed_TextChanged;
				}
				_txtFinOtherAsset = value;
				if (_txtFinOtherAsset != null)
				{
					_txtFinOtherAsset.TextChanged += txtFinFixed_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtFinTotAsset
		{
			get { return _txtFinTotAsset; }
			set { _txtFinTotAsset = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtGSTTot
		{
			get { return _txtGSTTot; }
			set { _txtGSTTot = value; }
		}

		internal virtual System.Windows.Forms.Label Label68
		{
			get { return _Label68; }
			set { _Label68 = value; }
		}

		internal virtual System.Windows.Forms.Label Label67
		{
			get { return _Label67; }
			set { _Label67 = value; }
		}

		internal virtual System.Windows.Forms.Label Label69
		{
			get { return _Label69; }
			set { _Label69 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtExemptOth
		{
			get { return _txtExemptOth; }
			set { _txtExemptOth = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprExemptIncome
		{
			get { return _sprExemptIncome; }
			set
			{
				if (_sprExemptIncome != null)
				{
					_sprExemptIncome.Advance -= sprExemptIncome_Advance;
					_sprExemptIncome.Change -= sprExemptIncome_Change;
					_sprExemptIncome.Enter -= sprExemptIncome_Enter;
					_sprExemptIncome.Leave -= sprExemptIncome_Leave;
					_sprExemptIncome.MouseDown -= sprExemptIncome_MouseDown;
				}
				_sprExemptIncome = value;
				if (_sprExemptIncome != null)
				{
					_sprExemptIncome.Advance += sprExemptIncome_Advance;
					_sprExemptIncome.Change += sprExemptIncome_Change;
					_sprExemptIncome.Enter += sprExemptIncome_Enter;
					_sprExemptIncome.Leave += sprExemptIncome_Leave;
					_sprExemptIncome.MouseDown += sprExemptIncome_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprExemptIncome_Sheet1
		{
			get { return _sprExemptIncome_Sheet1; }
			set { _sprExemptIncome_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label15
		{
			get { return _Label15; }
			set { _Label15 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtTDS26QC
		{
			get { return _txtTDS26QC; }
			set { _txtTDS26QC = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QC
		{
			get { return _sprTDS26QC; }
			set
			{
				if (_sprTDS26QC != null)
				{
					_sprTDS26QC.Change -= sprTDS26QC_Change;
					_sprTDS26QC.MouseDown -= sprTDS26QC_MouseDown;
					_sprTDS26QC.Advance -= sprTDS26QC_Advance;
					_sprTDS26QC.EditChange -= sprTDS26QC_EditChange;
				}
				_sprTDS26QC = value;
				if (_sprTDS26QC != null)
				{
					_sprTDS26QC.Change += sprTDS26QC_Change;
					_sprTDS26QC.MouseDown += sprTDS26QC_MouseDown;
					_sprTDS26QC.Advance += sprTDS26QC_Advance;
					_sprTDS26QC.EditChange += sprTDS26QC_EditChange;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTDS26QC_Sheet1
		{
			get { return _sprTDS26QC_Sheet1; }
			set { _sprTDS26QC_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.Label Label87
		{
			get { return _Label87; }
			set { _Label87 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtMobCon
		{
			get { return _txtMobCon; }
			set { _txtMobCon = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtMobCon1
		{
			get { return _txtMobCon1; }
			set { _txtMobCon1 = value; }
		}

		internal virtual System.Windows.Forms.Button btnBussMaster
		{
			get { return _btnBussMaster; }
			set
			{
				if (_btnBussMaster != null)
				{
					_btnBussMaster.Click -= btnBussMaster_Click;
				}
				_btnBussMaster = value;
				if (_btnBussMaster != null)
				{
					_btnBussMaster.Click += btnBussMaster_Click;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprGST
		{
			get { return _sprGST; }
			set
			{
				if (_sprGST != null)
				{
					_sprGST.Change -= sprGST_Change;
					_sprGST.Advance -= sprGST_Advance;
					_sprGST.AnnotationModeEnding -= sprGST_AnnotationModeEnding;
					_sprGST.MouseDown -= sprGST_MouseDown;
				}
				_sprGST = value;
				if (_sprGST != null)
				{
					_sprGST.Change += sprGST_Change;
					_sprGST.Advance += sprGST_Advance;
					_sprGST.AnnotationModeEnding += sprGST_AnnotationModeEnding;
					_sprGST.MouseDown += sprGST_MouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprGST_Sheet1
		{
			get { return _sprGST_Sheet1; }
			set { _sprGST_Sheet1 = value; }
		}

		internal virtual System.Windows.Forms.ComboBox cboCapacity
		{
			get { return _cboCapacity; }
			set { _cboCapacity = value; }
		}

		internal virtual System.Windows.Forms.Button btnSaveToComputation
		{
			get { return _btnSaveToComputation; }
			set
			{
				if (_btnSaveToComputation != null)
				{
					_btnSaveToComputation.Click -= btnSaveToComputation_Click;
				}
				_btnSaveToComputation = value;
				if (_btnSaveToComputation != null)
				{
					_btnSaveToComputation.Click += btnSaveToComputation_Click;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSalNet
		{
			get { return _txtSalNet; }
			set
			{
				if (_txtSalNet != null)
				{
					_txtSalNet.TextChanged -= txtSalNet_TextChanged;
				}
				_txtSalNet = value;
				if (_txtSalNet != null)
				{
					_txtSalNet.TextChanged += txtSalNet_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSal16iiDed
		{
			get { return _txtSal16iiDed; }
			set
			{
				if (_txtSal16iiDed != null)
				{
					_txtSal16iiDed.TextChanged -= txtSalNet_TextChanged;
				}
				_txtSal16iiDed = value;
				if (_txtSal16iiDed != null)
				{
					_txtSal16iiDed.TextChanged += txtSalNet_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSal16iiiDed
		{
			get { return _txtSal16iiiDed; }
			set
			{
				if (_txtSal16iiiDed != null)
				{
					_txtSal16iiiDed.TextChanged -= txtSalNet_TextChanged;
				}
				_txtSal16iiiDed = value;
				if (_txtSal16iiiDed != null)
				{
					_txtSal16iiiDed.TextChanged += txtSalNet_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label29
		{
			get { return _Label29; }
			set { _Label29 = value; }
		}

		internal virtual System.Windows.Forms.Label Label131
		{
			get { return _Label131; }
			set { _Label131 = value; }
		}

		internal virtual System.Windows.Forms.Label Label132
		{
			get { return _Label132; }
			set { _Label132 = value; }
		}

		internal virtual System.Windows.Forms.Label Label133
		{
			get { return _Label133; }
			set { _Label133 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSalLieu
		{
			get { return _txtSalLieu; }
			set
			{
				if (_txtSalLieu != null)
				{
					_txtSalLieu.TextChanged -= txtSal_TextChanged;
				}
				_txtSalLieu = value;
				if (_txtSalLieu != null)
				{
					_txtSalLieu.TextChanged += txtSal_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSalAllow
		{
			get { return _txtSalAllow; }
			set
			{
				if (_txtSalAllow != null)
				{
					_txtSalAllow.TextChanged -= txtSal_TextChanged;
				}
				_txtSalAllow = value;
				if (_txtSalAllow != null)
				{
					_txtSalAllow.TextChanged += txtSal_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSalPer
		{
			get { return _txtSalPer; }
			set
			{
				if (_txtSalPer != null)
				{
					_txtSalPer.TextChanged -= txtSal_TextChanged;
				}
				_txtSalPer = value;
				if (_txtSalPer != null)
				{
					_txtSalPer.TextChanged += txtSal_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSal16iaDed
		{
			get { return _txtSal16iaDed; }
			set
			{
				if (_txtSal16iaDed != null)
				{
					_txtSal16iaDed.TextChanged -= txtSalNet_TextChanged;
				}
				_txtSal16iaDed = value;
				if (_txtSal16iaDed != null)
				{
					_txtSal16iaDed.TextChanged += txtSalNet_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSal
		{
			get { return _txtSal; }
			set
			{
				if (_txtSal != null)
				{
					_txtSal.TextChanged -= txtSal_TextChanged;
				}
				_txtSal = value;
				if (_txtSal != null)
				{
					_txtSal.TextChanged += txtSal_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label134
		{
			get { return _Label134; }
			set { _Label134 = value; }
		}

		internal virtual System.Windows.Forms.Label Label149
		{
			get { return _Label149; }
			set { _Label149 = value; }
		}

		internal virtual System.Windows.Forms.Label Label161
		{
			get { return _Label161; }
			set { _Label161 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtSalIncome
		{
			get { return _txtSalIncome; }
			set
			{
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged -= txtBusinessIncome_TextChanged;
				}
				_txtSalIncome = value;
				if (_txtSalIncome != null)
				{
					_txtSalIncome.TextChanged += txtBusinessIncome_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label162
		{
			get { return _Label162; }
			set { _Label162 = value; }
		}

		internal virtual System.Windows.Forms.ComboBox cboEmployerCategory
		{
			get { return _cboEmployerCategory; }
			set { _cboEmployerCategory = value; }
		}

		internal virtual System.Windows.Forms.Label Label164
		{
			get { return _Label164; }
			set { _Label164 = value; }
		}

		internal virtual System.Windows.Forms.TextBox txtDed57iia
		{
			get { return _txtDed57iia; }
			set
			{
				if (_txtDed57iia != null)
				{
					_txtDed57iia.TextChanged -= txtDed57iia_TextChanged;
				}
				_txtDed57iia = value;
				if (_txtDed57iia != null)
				{
					_txtDed57iia.TextChanged += txtDed57iia_TextChanged;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label165
		{
			get { return _Label165; }
			set { _Label165 = value; }
		}

		internal virtual System.Windows.Forms.Label lblHeader
		{
			get { return _lblHeader; }
			set { _lblHeader = value; }
		}
	}
}
