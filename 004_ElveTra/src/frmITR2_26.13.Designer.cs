namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{

		internal virtual FarPoint.Win.Spread.FpSpread sprESOP
		{
			get
			{
				return _sprESOP;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.EditorNotifyEventHandler SprESOPEventHandler = default;
				SprESOPEventHandler = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprESOP_ButtonClicked);
				FarPoint.Win.Spread.ChangeEventHandler SprESOPEventHandler1 = default;
				SprESOPEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(sprESOP_Change);
				if (_sprESOP != null)
				{
					_sprESOP.ButtonClicked -= SprESOPEventHandler;
					_sprESOP.Change -= SprESOPEventHandler1;
				}
				_sprESOP = value;
				if (_sprESOP != null)
				{
					_sprESOP.ButtonClicked += SprESOPEventHandler;
					_sprESOP.Change += SprESOPEventHandler1;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalVDA
		{
			get
			{
				return _txtTotalVDA;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler txtTotalVDAEventHandler = default;
				txtTotalVDAEventHandler = new System.EventHandler(txtTotalVDA_TextChanged);
				if (_txtTotalVDA != null)
				{
					_txtTotalVDA.TextChanged -= txtTotalVDAEventHandler;
				}
				_txtTotalVDA = value;
				if (_txtTotalVDA != null)
				{
					_txtTotalVDA.TextChanged += txtTotalVDAEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprVDA
		{
			get
			{
				return _sprVDA;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler SprVDAEventHandler = default;
				SprVDAEventHandler = new FarPoint.Win.Spread.AdvanceEventHandler(sprVDA_Advance);
				FarPoint.Win.Spread.ChangeEventHandler SprVDAEventHandler1 = default;
				SprVDAEventHandler1 = new FarPoint.Win.Spread.ChangeEventHandler(sprVDA_Change);
				System.Windows.Forms.MouseEventHandler SprVDAEventHandler2 = default;
				SprVDAEventHandler2 = new System.Windows.Forms.MouseEventHandler(sprVDA_MouseDown);
				if (_sprVDA != null)
				{
					_sprVDA.Advance -= SprVDAEventHandler;
					_sprVDA.Change -= SprVDAEventHandler1;
					((System.Windows.Forms.Control)_sprVDA).MouseDown -= SprVDAEventHandler2;
				}
				_sprVDA = value;
				if (_sprVDA != null)
				{
					_sprVDA.Advance += SprVDAEventHandler;
					_sprVDA.Change += SprVDAEventHandler1;
					((System.Windows.Forms.Control)_sprVDA).MouseDown += SprVDAEventHandler2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txttotVDA
		{
			get
			{
				return _txttotVDA;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler TXTTotalCGEventHandler = default;
				TXTTotalCGEventHandler = new System.EventHandler(txtTotalCG_TextChanged);
				if (_txttotVDA != null)
				{
					_txttotVDA.TextChanged -= TXTTotalCGEventHandler;
				}
				_txttotVDA = value;
				if (_txttotVDA != null)
				{
					_txttotVDA.TextChanged += TXTTotalCGEventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBTI3d
		{
			get
			{
				return _txtBTI3d;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler TXTCGIncomeEventHandler = default;
				TXTCGIncomeEventHandler = new System.EventHandler(txtCGIncome_TextChanged);
				if (_txtBTI3d != null)
				{
					_txtBTI3d.TextChanged -= TXTCGIncomeEventHandler;
				}
				_txtBTI3d = value;
				if (_txtBTI3d != null)
				{
					_txtBTI3d.TextChanged += TXTCGIncomeEventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtBTI3e
		{
			get
			{
				return _txtBTI3e;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler TXTSalIncomeEventHandler = default;
				TXTSalIncomeEventHandler = new System.EventHandler(txtSalIncome_TextChanged);
				if (_txtBTI3e != null)
				{
					_txtBTI3e.TextChanged -= TXTSalIncomeEventHandler;
				}
				_txtBTI3e = value;
				if (_txtBTI3e != null)
				{
					_txtBTI3e.TextChanged += TXTSalIncomeEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTCS
		{
			get
			{
				return _sprTCS;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler SprTCSEventHandler = default;
				SprTCSEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprTCS_Change);
				FarPoint.Win.Spread.AdvanceEventHandler SprTCSEventHandler1 = default;
				SprTCSEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprTCS_Advance);
				System.Windows.Forms.MouseEventHandler SprTCSEventHandler2 = default;
				SprTCSEventHandler2 = new System.Windows.Forms.MouseEventHandler(sprTCS_MouseDown);
				System.EventHandler SprTCSEventHandler3 = default;
				SprTCSEventHandler3 = new System.EventHandler(sprTCS_Enter);
				System.EventHandler SprTCSEventHandler4 = default;
				SprTCSEventHandler4 = new System.EventHandler(sprTCS_Leave);
				FarPoint.Win.Spread.EditorNotifyEventHandler SprTCSEventHandler5 = default;
				SprTCSEventHandler5 = new FarPoint.Win.Spread.EditorNotifyEventHandler(sprTCS_ComboCloseUp);
				if (_sprTCS != null)
				{
					_sprTCS.Change -= SprTCSEventHandler;
					_sprTCS.Advance -= SprTCSEventHandler1;
					((System.Windows.Forms.Control)_sprTCS).MouseDown -= SprTCSEventHandler2;
					((System.Windows.Forms.Control)_sprTCS).Enter -= SprTCSEventHandler3;
					((System.Windows.Forms.Control)_sprTCS).Leave -= SprTCSEventHandler4;
					_sprTCS.ComboCloseUp -= SprTCSEventHandler5;
				}
				_sprTCS = value;
				if (_sprTCS != null)
				{
					_sprTCS.Change += SprTCSEventHandler;
					_sprTCS.Advance += SprTCSEventHandler1;
					((System.Windows.Forms.Control)_sprTCS).MouseDown += SprTCSEventHandler2;
					((System.Windows.Forms.Control)_sprTCS).Enter += SprTCSEventHandler3;
					((System.Windows.Forms.Control)_sprTCS).Leave += SprTCSEventHandler4;
					_sprTCS.ComboCloseUp += SprTCSEventHandler5;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtIncomeNotifiedPrYr89AOS
		{
			get
			{
				return _txtIncomeNotifiedPrYr89AOS;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler TXTFamilyPensionEventHandler = default;
				TXTFamilyPensionEventHandler = new System.EventHandler(txtFamilyPension_TextChanged);
				if (_txtIncomeNotifiedPrYr89AOS != null)
				{
					_txtIncomeNotifiedPrYr89AOS.TextChanged -= TXTFamilyPensionEventHandler;
				}
				_txtIncomeNotifiedPrYr89AOS = value;
				if (_txtIncomeNotifiedPrYr89AOS != null)
				{
					_txtIncomeNotifiedPrYr89AOS.TextChanged += TXTFamilyPensionEventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80CCHAmt
		{
			get
			{
				return _txt80CCHAmt;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler TXT80CAmtEventHandler = default;
				TXT80CAmtEventHandler = new System.EventHandler(txt80CAmt_TextChanged);
				if (_txt80CCHAmt != null)
				{
					_txt80CCHAmt.TextChanged -= TXT80CAmtEventHandler;
				}
				_txt80CCHAmt = value;
				if (_txt80CCHAmt != null)
				{
					_txt80CCHAmt.TextChanged += TXT80CAmtEventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboOutNewTax
		{
			get
			{
				return _cboOutNewTax;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler cboOutNewTaxEventHandler = default;
				cboOutNewTaxEventHandler = new System.EventHandler(cboOutNewTax_SelectedIndexChanged);
				if (_cboOutNewTax != null)
				{
					_cboOutNewTax.SelectedIndexChanged -= cboOutNewTaxEventHandler;
				}
				_cboOutNewTax = value;
				if (_cboOutNewTax != null)
				{
					_cboOutNewTax.SelectedIndexChanged += cboOutNewTaxEventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSec562XIII
		{
			get
			{
				return _txtSec562XIII;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler TXTFamilyPensionEventHandler = default;
				TXTFamilyPensionEventHandler = new System.EventHandler(txtFamilyPension_TextChanged);
				if (_txtSec562XIII != null)
				{
					_txtSec562XIII.TextChanged -= TXTFamilyPensionEventHandler;
				}
				_txtSec562XIII = value;
				if (_txtSec562XIII != null)
				{
					_txtSec562XIII.TextChanged += TXTFamilyPensionEventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSec562XII
		{
			get
			{
				return _txtSec562XII;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler TXTFamilyPensionEventHandler = default;
				TXTFamilyPensionEventHandler = new System.EventHandler(txtFamilyPension_TextChanged);
				if (_txtSec562XII != null)
				{
					_txtSec562XII.TextChanged -= TXTFamilyPensionEventHandler;
				}
				_txtSec562XII = value;
				if (_txtSec562XII != null)
				{
					_txtSec562XII.TextChanged += TXTFamilyPensionEventHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSPTISI
		{
			get
			{
				return _sprOSPTISI;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler SprOSPTISIEventHandler = default;
				SprOSPTISIEventHandler = new FarPoint.Win.Spread.ChangeEventHandler(sprOSPTISI_Change);
				FarPoint.Win.Spread.AdvanceEventHandler SprOSPTISIEventHandler1 = default;
				SprOSPTISIEventHandler1 = new FarPoint.Win.Spread.AdvanceEventHandler(sprOSPTISI_Advance);
				System.EventHandler SprOSPTISIEventHandler2 = default;
				SprOSPTISIEventHandler2 = new System.EventHandler(sprOSPTISI_Enter);
				System.EventHandler SprOSPTISIEventHandler3 = default;
				SprOSPTISIEventHandler3 = new System.EventHandler(sprOSPTISI_Leave);
				System.Windows.Forms.MouseEventHandler SprOSPTISIEventHandler4 = default;
				SprOSPTISIEventHandler4 = new System.Windows.Forms.MouseEventHandler(sprOSPTISI_MouseDown);
				if (_sprOSPTISI != null)
				{
					_sprOSPTISI.Change -= SprOSPTISIEventHandler;
					_sprOSPTISI.Advance -= SprOSPTISIEventHandler1;
					((System.Windows.Forms.Control)_sprOSPTISI).Enter -= SprOSPTISIEventHandler2;
					((System.Windows.Forms.Control)_sprOSPTISI).Leave -= SprOSPTISIEventHandler3;
					((System.Windows.Forms.Control)_sprOSPTISI).MouseDown -= SprOSPTISIEventHandler4;
				}
				_sprOSPTISI = value;
				if (_sprOSPTISI != null)
				{
					_sprOSPTISI.Change += SprOSPTISIEventHandler;
					_sprOSPTISI.Advance += SprOSPTISIEventHandler1;
					((System.Windows.Forms.Control)_sprOSPTISI).Enter += SprOSPTISIEventHandler2;
					((System.Windows.Forms.Control)_sprOSPTISI).Leave += SprOSPTISIEventHandler3;
					((System.Windows.Forms.Control)_sprOSPTISI).MouseDown += SprOSPTISIEventHandler4;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtWinningonlinegame
		{
			get
			{
				return _txtWinningonlinegame;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler TXTFamilyPensionEventHandler = default;
				TXTFamilyPensionEventHandler = new System.EventHandler(txtWinningFromLotteries_TextChanged);
				if (_txtWinningonlinegame != null)
				{
					_txtWinningonlinegame.TextChanged -= TXTFamilyPensionEventHandler;
				}
				_txtWinningonlinegame = value;
				if (_txtWinningonlinegame != null)
				{
					_txtWinningonlinegame.TextChanged += TXTFamilyPensionEventHandler;
				}
			}
		}
	}
}
