namespace ElveTra
{
	public partial class frmITR2_26 : System.Windows.Forms.Form
	{
		private FarPoint.Win.Spread.FpSpread _sprESOP;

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

		private FarPoint.Win.Spread.SheetView _sprESOP_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprESOP_Sheet1
		{
			get
			{
				return _sprESOP_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprESOP_Sheet1 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotalTaxAttributedAmt;

		internal virtual System.Windows.Forms.TextBox txtTotalTaxAttributedAmt
		{
			get
			{
				return _txtTotalTaxAttributedAmt;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalTaxAttributedAmt = value;
			}
		}

		private System.Windows.Forms.TextBox _TextBox1;

		internal virtual System.Windows.Forms.TextBox TextBox1
		{
			get
			{
				return _TextBox1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TextBox1 = value;
			}
		}

		private System.Windows.Forms.Label _Label452;

		internal virtual System.Windows.Forms.Label Label452
		{
			get
			{
				return _Label452;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label452 = value;
			}
		}

		private System.Windows.Forms.Label _Label455;

		internal virtual System.Windows.Forms.Label Label455
		{
			get
			{
				return _Label455;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label455 = value;
			}
		}

		private System.Windows.Forms.Label _Label425;

		internal virtual System.Windows.Forms.Label Label425
		{
			get
			{
				return _Label425;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label425 = value;
			}
		}

		private System.Windows.Forms.Label _Label422;

		internal virtual System.Windows.Forms.Label Label422
		{
			get
			{
				return _Label422;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label422 = value;
			}
		}

		private System.Windows.Forms.Label _Label423;

		internal virtual System.Windows.Forms.Label Label423
		{
			get
			{
				return _Label423;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label423 = value;
			}
		}

		private System.Windows.Forms.Label _Label424;

		internal virtual System.Windows.Forms.Label Label424
		{
			get
			{
				return _Label424;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label424 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage24;

		internal virtual System.Windows.Forms.TabPage TabPage24
		{
			get
			{
				return _TabPage24;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage24 = value;
			}
		}

		private System.Windows.Forms.Label _Label454;

		internal virtual System.Windows.Forms.Label Label454
		{
			get
			{
				return _Label454;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label454 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotalVDA;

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

		private System.Windows.Forms.Label _Label453;

		internal virtual System.Windows.Forms.Label Label453
		{
			get
			{
				return _Label453;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label453 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprVDA;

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

		private FarPoint.Win.Spread.SheetView _sprVDA_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprVDA_Sheet1
		{
			get
			{
				return _sprVDA_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprVDA_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _lblITR2;

		internal virtual System.Windows.Forms.Label lblITR2
		{
			get
			{
				return _lblITR2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_lblITR2 = value;
			}
		}

		private System.Windows.Forms.Label _Label456;

		internal virtual System.Windows.Forms.Label Label456
		{
			get
			{
				return _Label456;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label456 = value;
			}
		}

		private System.Windows.Forms.TextBox _txttotVDA;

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

		private System.Windows.Forms.TextBox _txtCGC3;

		internal virtual System.Windows.Forms.TextBox txtCGC3
		{
			get
			{
				return _txtCGC3;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCGC3 = value;
			}
		}

		private System.Windows.Forms.Label _Label457;

		internal virtual System.Windows.Forms.Label Label457
		{
			get
			{
				return _Label457;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label457 = value;
			}
		}

		private System.Windows.Forms.Label _Label458;

		internal virtual System.Windows.Forms.Label Label458
		{
			get
			{
				return _Label458;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label458 = value;
			}
		}

		private System.Windows.Forms.Label _Label459;

		internal virtual System.Windows.Forms.Label Label459
		{
			get
			{
				return _Label459;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label459 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtBTI3d;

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

		private System.Windows.Forms.Label _Label460;

		internal virtual System.Windows.Forms.Label Label460
		{
			get
			{
				return _Label460;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label460 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtBTI3e;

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

		private System.Windows.Forms.Label _Label461;

		internal virtual System.Windows.Forms.Label Label461
		{
			get
			{
				return _Label461;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label461 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _FpSpread1;

		internal virtual FarPoint.Win.Spread.FpSpread FpSpread1
		{
			get
			{
				return _FpSpread1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_FpSpread1 = value;
			}
		}

		private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
		{
			get
			{
				return _sprTCS_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprTCS_Sheet1 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprTCS;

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

		private System.Windows.Forms.TextBox _txtIncomeNotifiedPrYr89AOS;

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

		private System.Windows.Forms.Label _Label462;

		internal virtual System.Windows.Forms.Label Label462
		{
			get
			{
				return _Label462;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label462 = value;
			}
		}

		private System.Windows.Forms.TextBox _txt80CCHAllowable;

		internal virtual System.Windows.Forms.TextBox txt80CCHAllowable
		{
			get
			{
				return _txt80CCHAllowable;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80CCHAllowable = value;
			}
		}

		private System.Windows.Forms.TextBox _txt80CCHAmt;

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

		private System.Windows.Forms.Label _Label463;

		internal virtual System.Windows.Forms.Label Label463
		{
			get
			{
				return _Label463;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label463 = value;
			}
		}

		private System.Windows.Forms.Label _Label464;

		internal virtual System.Windows.Forms.Label Label464
		{
			get
			{
				return _Label464;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label464 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtsebiRegnNo;

		internal virtual System.Windows.Forms.TextBox txtsebiRegnNo
		{
			get
			{
				return _txtsebiRegnNo;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtsebiRegnNo = value;
			}
		}

		private System.Windows.Forms.Label _Label465;

		internal virtual System.Windows.Forms.Label Label465
		{
			get
			{
				return _Label465;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label465 = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboFiiFpiFlag;

		internal virtual System.Windows.Forms.ComboBox cboFiiFpiFlag
		{
			get
			{
				return _cboFiiFpiFlag;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboFiiFpiFlag = value;
			}
		}

		private System.Windows.Forms.Label _Label466;

		internal virtual System.Windows.Forms.Label Label466
		{
			get
			{
				return _Label466;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label466 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtVerPlace;

		internal virtual System.Windows.Forms.TextBox txtVerPlace
		{
			get
			{
				return _txtVerPlace;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtVerPlace = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboOutNewTax;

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

		private System.Windows.Forms.Label _Label467;

		internal virtual System.Windows.Forms.Label Label467
		{
			get
			{
				return _Label467;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label467 = value;
			}
		}

		private System.Windows.Forms.Label _Label470;

		internal virtual System.Windows.Forms.Label Label470
		{
			get
			{
				return _Label470;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label470 = value;
			}
		}

		private System.Windows.Forms.Label _Label469;

		internal virtual System.Windows.Forms.Label Label469
		{
			get
			{
				return _Label469;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label469 = value;
			}
		}

		private System.Windows.Forms.MaskedTextBox _mskLEIDate;

		internal virtual System.Windows.Forms.MaskedTextBox mskLEIDate
		{
			get
			{
				return _mskLEIDate;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskLEIDate = value;
			}
		}

		private System.Windows.Forms.TextBox _txtLEINumber;

		internal virtual System.Windows.Forms.TextBox txtLEINumber
		{
			get
			{
				return _txtLEINumber;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtLEINumber = value;
			}
		}

		private System.Windows.Forms.Label _Label468;

		internal virtual System.Windows.Forms.Label Label468
		{
			get
			{
				return _Label468;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label468 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSec562XIII;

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

		private System.Windows.Forms.Label _Label471;

		internal virtual System.Windows.Forms.Label Label471
		{
			get
			{
				return _Label471;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label471 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSec562XII;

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

		private System.Windows.Forms.Label _Label319;

		internal virtual System.Windows.Forms.Label Label319
		{
			get
			{
				return _Label319;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label319 = value;
			}
		}

		private FarPoint.Win.Spread.FpSpread _sprOSPTISI;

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

		private FarPoint.Win.Spread.SheetView _sprOSPTISI_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprOSPTISI_Sheet1
		{
			get
			{
				return _sprOSPTISI_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprOSPTISI_Sheet1 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtWinningonlinegame;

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

		private System.Windows.Forms.Label _Label472;

		internal virtual System.Windows.Forms.Label Label472
		{
			get
			{
				return _Label472;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label472 = value;
			}
		}

		private System.Windows.Forms.TextBox _txt80GGCOther;

		internal virtual System.Windows.Forms.TextBox txt80GGCOther
		{
			get
			{
				return _txt80GGCOther;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCOther = value;
			}
		}

		private System.Windows.Forms.TextBox _txt80GGCCash;

		internal virtual System.Windows.Forms.TextBox txt80GGCCash
		{
			get
			{
				return _txt80GGCCash;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txt80GGCCash = value;
			}
		}
	}
}
