namespace ElveTra
{
	public partial class frmITR2_25 : global::System.Windows.Forms.Form
	{
		[global::System.Runtime.CompilerServices.AccessedThroughProperty("grbSal171")]
		private global::System.Windows.Forms.GroupBox _grbSal171;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprsal171")]
		private global::FarPoint.Win.Spread.FpSpread _sprsal171;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprsal171_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprsal171_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("btnSal171")]
		private global::System.Windows.Forms.Button _btnSal171;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("grbSal172")]
		private global::System.Windows.Forms.GroupBox _grbSal172;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("btnSal172")]
		private global::System.Windows.Forms.Button _btnSal172;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSal172")]
		private global::FarPoint.Win.Spread.FpSpread _sprSal172;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSal172_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSal172_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("grbSal173")]
		private global::System.Windows.Forms.GroupBox _grbSal173;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("btnSal173")]
		private global::System.Windows.Forms.Button _btnSal173;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSal173")]
		private global::FarPoint.Win.Spread.FpSpread _sprSal173;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSal173_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSal173_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCGLand")]
		private global::FarPoint.Win.Spread.FpSpread _sprSTCGLand;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprSTCGLand_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGLand")]
		private global::FarPoint.Win.Spread.FpSpread _sprLTCGLand;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGLand_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("pnlLTCG1")]
		private global::System.Windows.Forms.Panel _pnlLTCG1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("btnLTCG1")]
		private global::System.Windows.Forms.Button _btnLTCG1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGDeduct1")]
		private global::FarPoint.Win.Spread.FpSpread _sprLTCGDeduct1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprLTCGDeduct1_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprLTCGDeduct1_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("LinkLabel1")]
		private global::System.Windows.Forms.LinkLabel _LinkLabel1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label130")]
		private global::System.Windows.Forms.Label _Label130;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("grbITRDetails")]
		private global::System.Windows.Forms.GroupBox _grbITRDetails;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("btnITRDetails")]
		private global::System.Windows.Forms.Button _btnITRDetails;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtITRDetails")]
		private global::System.Windows.Forms.TextBox _txtITRDetails;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITRDetails")]
		private global::FarPoint.Win.Spread.FpSpread _sprITRDetails;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprITRDetails_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprITRDetails_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage21")]
		private global::System.Windows.Forms.TabPage _TabPage21;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("TabPage22")]
		private global::System.Windows.Forms.TabPage _TabPage22;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprCG112A")]
		private global::FarPoint.Win.Spread.FpSpread _sprCG112A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("sprCG112A_Sheet1")]
		private global::FarPoint.Win.Spread.SheetView _sprCG112A_Sheet1;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtCostAcqWithoutIndx112A")]
		private global::System.Windows.Forms.TextBox _txtCostAcqWithoutIndx112A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtAcquisitionCost112A")]
		private global::System.Windows.Forms.TextBox _txtAcquisitionCost112A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtLTCGBeforelowerB1B2112A")]
		private global::System.Windows.Forms.TextBox _txtLTCGBeforelowerB1B2112A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtFairMktValueCapAst112A")]
		private global::System.Windows.Forms.TextBox _txtFairMktValueCapAst112A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtExpExclCnctTransfer112A")]
		private global::System.Windows.Forms.TextBox _txtExpExclCnctTransfer112A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductions112A")]
		private global::System.Windows.Forms.TextBox _txtDeductions112A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtSaleValue112A")]
		private global::System.Windows.Forms.TextBox _txtSaleValue112A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtBalance112A")]
		private global::System.Windows.Forms.TextBox _txtBalance112A;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtFamilyPension")]
		private global::System.Windows.Forms.TextBox _txtFamilyPension;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label102")]
		private global::System.Windows.Forms.Label _Label102;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label155")]
		private global::System.Windows.Forms.Label _Label155;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("txtDeductionUs57iia")]
		private global::System.Windows.Forms.TextBox _txtDeductionUs57iia;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label178")]
		private global::System.Windows.Forms.Label _Label178;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("cboNonResJuri")]
		private global::System.Windows.Forms.ComboBox _cboNonResJuri;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label203")]
		private global::System.Windows.Forms.Label _Label203;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label320")]
		private global::System.Windows.Forms.Label _Label320;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label318")]
		private global::System.Windows.Forms.Label _Label318;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label314")]
		private global::System.Windows.Forms.Label _Label314;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label312")]
		private global::System.Windows.Forms.Label _Label312;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label310")]
		private global::System.Windows.Forms.Label _Label310;

		[global::System.Runtime.CompilerServices.AccessedThroughProperty("Label298")]
		private global::System.Windows.Forms.Label _Label298;

		internal virtual global::System.Windows.Forms.GroupBox grbSal171
		{
			get
			{
				return _grbSal171;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grbSal171 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprsal171
		{
			get
			{
				return _sprsal171;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprsal171_Change);
				global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(sprsal171_MouseDown);
				global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprsal171_Advance);
				global::FarPoint.Win.Spread.FpSpread sprsal = _sprsal171;
				if (sprsal != null)
				{
					sprsal.Change -= value2;
					sprsal.MouseDown -= value3;
					sprsal.Advance -= value4;
				}
				_sprsal171 = value;
				sprsal = _sprsal171;
				if (sprsal != null)
				{
					sprsal.Change += value2;
					sprsal.MouseDown += value3;
					sprsal.Advance += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprsal171_Sheet1
		{
			get
			{
				return _sprsal171_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprsal171_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Button btnSal171
		{
			get
			{
				return _btnSal171;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(btnSal171_Click);
				global::System.Windows.Forms.Button btnSal = _btnSal171;
				if (btnSal != null)
				{
					btnSal.Click -= value2;
				}
				_btnSal171 = value;
				btnSal = _btnSal171;
				if (btnSal != null)
				{
					btnSal.Click += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.GroupBox grbSal172
		{
			get
			{
				return _grbSal172;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grbSal172 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Button btnSal172
		{
			get
			{
				return _btnSal172;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(btnSal172_Click);
				global::System.Windows.Forms.Button btnSal = _btnSal172;
				if (btnSal != null)
				{
					btnSal.Click -= value2;
				}
				_btnSal172 = value;
				btnSal = _btnSal172;
				if (btnSal != null)
				{
					btnSal.Click += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSal172
		{
			get
			{
				return _sprSal172;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprsal172_Change);
				global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(sprsal172_MouseDown);
				global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprsal172_Advance);
				global::FarPoint.Win.Spread.FpSpread sprSal = _sprSal172;
				if (sprSal != null)
				{
					sprSal.Change -= value2;
					sprSal.MouseDown -= value3;
					sprSal.Advance -= value4;
				}
				_sprSal172 = value;
				sprSal = _sprSal172;
				if (sprSal != null)
				{
					sprSal.Change += value2;
					sprSal.MouseDown += value3;
					sprSal.Advance += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSal172_Sheet1
		{
			get
			{
				return _sprSal172_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSal172_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.GroupBox grbSal173
		{
			get
			{
				return _grbSal173;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grbSal173 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Button btnSal173
		{
			get
			{
				return _btnSal173;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(btnSal173_Click);
				global::System.Windows.Forms.Button btnSal = _btnSal173;
				if (btnSal != null)
				{
					btnSal.Click -= value2;
				}
				_btnSal173 = value;
				btnSal = _btnSal173;
				if (btnSal != null)
				{
					btnSal.Click += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSal173
		{
			get
			{
				return _sprSal173;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprsal173_Change);
				global::System.Windows.Forms.MouseEventHandler value3 = new global::System.Windows.Forms.MouseEventHandler(sprsal173_MouseDown);
				global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprsal173_Advance);
				global::FarPoint.Win.Spread.FpSpread sprSal = _sprSal173;
				if (sprSal != null)
				{
					sprSal.Change -= value2;
					sprSal.MouseDown -= value3;
					sprSal.Advance -= value4;
				}
				_sprSal173 = value;
				sprSal = _sprSal173;
				if (sprSal != null)
				{
					sprSal.Change += value2;
					sprSal.MouseDown += value3;
					sprSal.Advance += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSal173_Sheet1
		{
			get
			{
				return _sprSal173_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSal173_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprSTCGLand
		{
			get
			{
				return _sprSTCGLand;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprSTCGLand_ButtonClicked);
				global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprSTCGLand_Change);
				global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprSTCGLand_Advance);
				global::FarPoint.Win.Spread.FpSpread sprSTCGLand = _sprSTCGLand;
				if (sprSTCGLand != null)
				{
					sprSTCGLand.ButtonClicked -= value2;
					sprSTCGLand.Change -= value3;
					sprSTCGLand.Advance -= value4;
				}
				_sprSTCGLand = value;
				sprSTCGLand = _sprSTCGLand;
				if (sprSTCGLand != null)
				{
					sprSTCGLand.ButtonClicked += value2;
					sprSTCGLand.Change += value3;
					sprSTCGLand.Advance += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
		{
			get
			{
				return _sprSTCGLand_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCGLand_Sheet1 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprLTCGLand
		{
			get
			{
				return _sprLTCGLand;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.EditorNotifyEventHandler value2 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprLTCGLand_ButtonClicked);
				global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprLTCGLand_Change);
				global::FarPoint.Win.Spread.AdvanceEventHandler value4 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprLTCGLand_Advance);
				global::FarPoint.Win.Spread.FpSpread sprLTCGLand = _sprLTCGLand;
				if (sprLTCGLand != null)
				{
					sprLTCGLand.ButtonClicked -= value2;
					sprLTCGLand.Change -= value3;
					sprLTCGLand.Advance -= value4;
				}
				_sprLTCGLand = value;
				sprLTCGLand = _sprLTCGLand;
				if (sprLTCGLand != null)
				{
					sprLTCGLand.ButtonClicked += value2;
					sprLTCGLand.Change += value3;
					sprLTCGLand.Advance += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
		{
			get
			{
				return _sprLTCGLand_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCGLand_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Panel pnlLTCG1
		{
			get
			{
				return _pnlLTCG1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_pnlLTCG1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Button btnLTCG1
		{
			get
			{
				return _btnLTCG1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(btnLTCG1_Click);
				global::System.Windows.Forms.Button btnLTCG = _btnLTCG1;
				if (btnLTCG != null)
				{
					btnLTCG.Click -= value2;
				}
				_btnLTCG1 = value;
				btnLTCG = _btnLTCG1;
				if (btnLTCG != null)
				{
					btnLTCG.Click += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprLTCGDeduct1
		{
			get
			{
				return _sprLTCGDeduct1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprLTCGDeduct1_Advance);
				global::FarPoint.Win.Spread.FpSpread sprLTCGDeduct = _sprLTCGDeduct1;
				if (sprLTCGDeduct != null)
				{
					sprLTCGDeduct.Advance -= value2;
				}
				_sprLTCGDeduct1 = value;
				sprLTCGDeduct = _sprLTCGDeduct1;
				if (sprLTCGDeduct != null)
				{
					sprLTCGDeduct.Advance += value2;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprLTCGDeduct1_Sheet1
		{
			get
			{
				return _sprLTCGDeduct1_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCGDeduct1_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.LinkLabel LinkLabel1
		{
			get
			{
				return _LinkLabel1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.Windows.Forms.LinkLabelLinkClickedEventHandler value2 = new global::System.Windows.Forms.LinkLabelLinkClickedEventHandler(LinkLabel1_LinkClicked);
				global::System.Windows.Forms.LinkLabel LinkLabel = _LinkLabel1;
				if (LinkLabel != null)
				{
					LinkLabel.LinkClicked -= value2;
				}
				_LinkLabel1 = value;
				LinkLabel = _LinkLabel1;
				if (LinkLabel != null)
				{
					LinkLabel.LinkClicked += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label130
		{
			get
			{
				return _Label130;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label130 = value;
			}
		}

		internal virtual global::System.Windows.Forms.GroupBox grbITRDetails
		{
			get
			{
				return _grbITRDetails;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grbITRDetails = value;
			}
		}

		internal virtual global::System.Windows.Forms.Button btnITRDetails
		{
			get
			{
				return _btnITRDetails;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(btnITRDetails_Click);
				global::System.Windows.Forms.Button btnITRDetails = _btnITRDetails;
				if (btnITRDetails != null)
				{
					btnITRDetails.Click -= value2;
				}
				_btnITRDetails = value;
				btnITRDetails = _btnITRDetails;
				if (btnITRDetails != null)
				{
					btnITRDetails.Click += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtITRDetails
		{
			get
			{
				return _txtITRDetails;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtITRDetails = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprITRDetails
		{
			get
			{
				return _sprITRDetails;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.ChangeEventHandler value2 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprITRDetails_Change);
				global::FarPoint.Win.Spread.AdvanceEventHandler value3 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprITRDetails_Advance);
				global::System.Windows.Forms.MouseEventHandler value4 = new global::System.Windows.Forms.MouseEventHandler(sprITRDetails_MouseDown);
				global::FarPoint.Win.Spread.FpSpread sprITRDetails = _sprITRDetails;
				if (sprITRDetails != null)
				{
					sprITRDetails.Change -= value2;
					sprITRDetails.Advance -= value3;
					sprITRDetails.MouseDown -= value4;
				}
				_sprITRDetails = value;
				sprITRDetails = _sprITRDetails;
				if (sprITRDetails != null)
				{
					sprITRDetails.Change += value2;
					sprITRDetails.Advance += value3;
					sprITRDetails.MouseDown += value4;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprITRDetails_Sheet1
		{
			get
			{
				return _sprITRDetails_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITRDetails_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage21
		{
			get
			{
				return _TabPage21;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage21 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TabPage TabPage22
		{
			get
			{
				return _TabPage22;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage22 = value;
			}
		}

		internal virtual global::FarPoint.Win.Spread.FpSpread sprCG112A
		{
			get
			{
				return _sprCG112A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::FarPoint.Win.Spread.AdvanceEventHandler value2 = new global::FarPoint.Win.Spread.AdvanceEventHandler(sprCG112A_Advance);
				global::FarPoint.Win.Spread.ChangeEventHandler value3 = new global::FarPoint.Win.Spread.ChangeEventHandler(sprCG112A_Change);
				global::FarPoint.Win.Spread.EditorNotifyEventHandler value4 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_EditChange);
				global::System.Windows.Forms.MouseEventHandler value5 = new global::System.Windows.Forms.MouseEventHandler(sprCG112A_MouseDown);
				global::FarPoint.Win.Spread.EditorNotifyEventHandler value6 = new global::FarPoint.Win.Spread.EditorNotifyEventHandler(sprCG112A_ComboSelChange);
				global::FarPoint.Win.Spread.FpSpread sprCG = _sprCG112A;
				if (sprCG != null)
				{
					sprCG.Advance -= value2;
					sprCG.Change -= value3;
					sprCG.EditChange -= value4;
					sprCG.MouseDown -= value5;
					sprCG.ComboSelChange -= value6;
				}
				_sprCG112A = value;
				sprCG = _sprCG112A;
				if (sprCG != null)
				{
					sprCG.Advance += value2;
					sprCG.Change += value3;
					sprCG.EditChange += value4;
					sprCG.MouseDown += value5;
					sprCG.ComboSelChange += value6;
				}
			}
		}

		internal virtual global::FarPoint.Win.Spread.SheetView sprCG112A_Sheet1
		{
			get
			{
				return _sprCG112A_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprCG112A_Sheet1 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtCostAcqWithoutIndx112A
		{
			get
			{
				return _txtCostAcqWithoutIndx112A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtCostAcqWithoutIndx112A = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtAcquisitionCost112A
		{
			get
			{
				return _txtAcquisitionCost112A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtAcquisitionCost112A = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtLTCGBeforelowerB1B2112A
		{
			get
			{
				return _txtLTCGBeforelowerB1B2112A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtLTCGBeforelowerB1B2112A = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFairMktValueCapAst112A
		{
			get
			{
				return _txtFairMktValueCapAst112A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtFairMktValueCapAst112A = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtExpExclCnctTransfer112A
		{
			get
			{
				return _txtExpExclCnctTransfer112A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtExpExclCnctTransfer112A = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtDeductions112A
		{
			get
			{
				return _txtDeductions112A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtDeductions112A = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtSaleValue112A
		{
			get
			{
				return _txtSaleValue112A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtSaleValue112A = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtBalance112A
		{
			get
			{
				return _txtBalance112A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtBalance112A = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtFamilyPension
		{
			get
			{
				return _txtFamilyPension;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler value2 = new global::System.EventHandler(txtFamilyPension_TextChanged);
				global::System.Windows.Forms.TextBox txtFamilyPension = _txtFamilyPension;
				if (txtFamilyPension != null)
				{
					txtFamilyPension.TextChanged -= value2;
				}
				_txtFamilyPension = value;
				txtFamilyPension = _txtFamilyPension;
				if (txtFamilyPension != null)
				{
					txtFamilyPension.TextChanged += value2;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label102
		{
			get
			{
				return _Label102;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label102 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label155
		{
			get
			{
				return _Label155;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label155 = value;
			}
		}

		internal virtual global::System.Windows.Forms.TextBox txtDeductionUs57iia
		{
			get
			{
				return _txtDeductionUs57iia;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtDeductionUs57iia = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label178
		{
			get
			{
				return _Label178;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label178 = value;
			}
		}

		internal virtual global::System.Windows.Forms.ComboBox cboNonResJuri
		{
			get
			{
				return _cboNonResJuri;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboNonResJuri = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label203
		{
			get
			{
				return _Label203;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label203 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label320
		{
			get
			{
				return _Label320;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label320 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label318
		{
			get
			{
				return _Label318;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label318 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label314
		{
			get
			{
				return _Label314;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label314 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label312
		{
			get
			{
				return _Label312;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label312 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label310
		{
			get
			{
				return _Label310;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label310 = value;
			}
		}

		internal virtual global::System.Windows.Forms.Label Label298
		{
			get
			{
				return _Label298;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label298 = value;
			}
		}
	}
}
