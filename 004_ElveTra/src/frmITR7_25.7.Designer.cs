namespace ElveTra
{
	public partial class frmITR7_25 : System.Windows.Forms.Form
	{
		[System.Runtime.CompilerServices.AccessedThroughProperty("cmdDetailsOfCoOwner")]
		private System.Windows.Forms.Button _cmdDetailsOfCoOwner;

		internal virtual System.Windows.Forms.Button cmdDetailsOfCoOwner
		{
			get
			{
				return _cmdDetailsOfCoOwner;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = cmdDetailsOfCoOwner_Click;
				System.Windows.Forms.Button button = _cmdDetailsOfCoOwner;
				if (button != null)
				{
					button.Click -= obj;
				}
				_cmdDetailsOfCoOwner = value;
				button = _cmdDetailsOfCoOwner;
				if (button != null)
				{
					button.Click += obj;
				}
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprValidation")]
		private FarPoint.Win.Spread.FpSpread _sprValidation;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprValidation_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprValidation_Sheet1;

		internal virtual FarPoint.Win.Spread.FpSpread sprValidation
		{
			get
			{
				return _sprValidation;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.CellClickEventHandler obj = sprValidation_CellClick;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprValidation;
				if (fpSpread != null)
				{
					fpSpread.CellClick -= obj;
				}
				_sprValidation = value;
				fpSpread = _sprValidation;
				if (fpSpread != null)
				{
					fpSpread.CellClick += obj;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprValidation_Sheet1
		{
			get
			{
				return _sprValidation_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprValidation_Sheet1 = value;
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotInvestment_11_5")]
		private System.Windows.Forms.TextBox _txtTotInvestment_11_5;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotClosingBlc")]
		private System.Windows.Forms.TextBox _txtTotClosingBlc;

		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolTip1")]
		private System.Windows.Forms.ToolTip _ToolTip1;

		internal virtual System.Windows.Forms.TextBox txtTotInvestment_11_5
		{
			get
			{
				return _txtTotInvestment_11_5;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotInvestment_11_5 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotClosingBlc
		{
			get
			{
				return _txtTotClosingBlc;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = txtTotClosingBlc_TextChanged;
				System.Windows.Forms.TextBox textBox = _txtTotClosingBlc;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtTotClosingBlc = value;
				textBox = _txtTotClosingBlc;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.ToolTip ToolTip1
		{
			get
			{
				return _ToolTip1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_ToolTip1 = value;
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("picValidateJson")]
		private System.Windows.Forms.PictureBox _picValidateJson;

		internal virtual System.Windows.Forms.PictureBox picValidateJson
		{
			get
			{
				return _picValidateJson;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = picValidateJson_Click;
				System.EventHandler value3 = picValidateXML_MouseEnter;
				System.Windows.Forms.PictureBox pictureBox = _picValidateJson;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
					pictureBox.MouseEnter -= value3;
				}
				_picValidateJson = value;
				pictureBox = _picValidateJson;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
					pictureBox.MouseEnter += value3;
				}
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("lblFillFrom")]
		private System.Windows.Forms.Label _lblFillFrom;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicPrint")]
		private System.Windows.Forms.PictureBox _PicPrint;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicFillFrmComputation")]
		private System.Windows.Forms.PictureBox _PicFillFrmComputation;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicValidateData")]
		private System.Windows.Forms.PictureBox _PicValidateData;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicUploadReturn")]
		private System.Windows.Forms.PictureBox _PicUploadReturn;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicImportJson")]
		private System.Windows.Forms.PictureBox _PicImportJson;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicGenerateJson")]
		private System.Windows.Forms.PictureBox _PicGenerateJson;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicPreview")]
		private System.Windows.Forms.PictureBox _PicPreview;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicNonEReturnAckno")]
		private System.Windows.Forms.PictureBox _PicNonEReturnAckno;

		internal virtual System.Windows.Forms.Label lblFillFrom
		{
			get
			{
				return _lblFillFrom;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_lblFillFrom = value;
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicPrint
		{
			get
			{
				return _PicPrint;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = PicPrint_MouseEnter;
				System.EventHandler value3 = PicPrint_Click;
				System.Windows.Forms.PictureBox pictureBox = _PicPrint;
				if (pictureBox != null)
				{
					pictureBox.MouseEnter -= value2;
					pictureBox.Click -= value3;
				}
				_PicPrint = value;
				pictureBox = _PicPrint;
				if (pictureBox != null)
				{
					pictureBox.MouseEnter += value2;
					pictureBox.Click += value3;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
		{
			get
			{
				return _PicFillFrmComputation;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = PicFillFrmComputation_Click;
				System.EventHandler value3 = PicFillFrmComputation_MouseEnter;
				System.Windows.Forms.PictureBox pictureBox = _PicFillFrmComputation;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
					pictureBox.MouseEnter -= value3;
				}
				_PicFillFrmComputation = value;
				pictureBox = _PicFillFrmComputation;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
					pictureBox.MouseEnter += value3;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicValidateData
		{
			get
			{
				return _PicValidateData;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = PicValidateData_Click;
				System.EventHandler value3 = PicValidateData_MouseEnter;
				System.Windows.Forms.PictureBox pictureBox = _PicValidateData;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
					pictureBox.MouseEnter -= value3;
				}
				_PicValidateData = value;
				pictureBox = _PicValidateData;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
					pictureBox.MouseEnter += value3;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicUploadReturn
		{
			get
			{
				return _PicUploadReturn;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = PicUploadReturn_Click;
				System.EventHandler value3 = PicUploadReturn_MouseEnter;
				System.Windows.Forms.PictureBox pictureBox = _PicUploadReturn;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
					pictureBox.MouseEnter -= value3;
				}
				_PicUploadReturn = value;
				pictureBox = _PicUploadReturn;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
					pictureBox.MouseEnter += value3;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicImportJson
		{
			get
			{
				return _PicImportJson;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = PicImportJson_Click;
				System.EventHandler value3 = PicImportXML_MouseEnter;
				System.Windows.Forms.PictureBox pictureBox = _PicImportJson;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
					pictureBox.MouseEnter -= value3;
				}
				_PicImportJson = value;
				pictureBox = _PicImportJson;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
					pictureBox.MouseEnter += value3;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicGenerateJson
		{
			get
			{
				return _PicGenerateJson;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = PicGenerateJson_Click;
				System.EventHandler value3 = PicGenerateXML_MouseEnter;
				System.Windows.Forms.PictureBox pictureBox = _PicGenerateJson;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
					pictureBox.MouseEnter -= value3;
				}
				_PicGenerateJson = value;
				pictureBox = _PicGenerateJson;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
					pictureBox.MouseEnter += value3;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicPreview
		{
			get
			{
				return _PicPreview;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = PicPreview_Click;
				System.EventHandler value3 = PicPreview_MouseEnter;
				System.Windows.Forms.PictureBox pictureBox = _PicPreview;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
					pictureBox.MouseEnter -= value3;
				}
				_PicPreview = value;
				pictureBox = _PicPreview;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
					pictureBox.MouseEnter += value3;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
		{
			get
			{
				return _PicNonEReturnAckno;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler value2 = PicNonEReturnAckno_MouseHover;
				System.EventHandler value3 = PicNonEReturnAckno_MouseEnter;
				System.EventHandler value4 = PicNonEReturnAckno_Click;
				System.Windows.Forms.PictureBox pictureBox = _PicNonEReturnAckno;
				if (pictureBox != null)
				{
					pictureBox.MouseHover -= value2;
					pictureBox.MouseEnter -= value3;
					pictureBox.Click -= value4;
				}
				_PicNonEReturnAckno = value;
				pictureBox = _PicNonEReturnAckno;
				if (pictureBox != null)
				{
					pictureBox.MouseHover += value2;
					pictureBox.MouseEnter += value3;
					pictureBox.Click += value4;
				}
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchBA")]
		private FarPoint.Win.Spread.FpSpread _sprSchBA;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchBA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSchBA_Sheet1;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchBA
		{
			get
			{
				return _sprSchBA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprSchBA_Advance;
				System.Windows.Forms.MouseEventHandler value3 = sprSchBA_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprSchBA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((System.Windows.Forms.Control)fpSpread).MouseDown -= value3;
				}
				_sprSchBA = value;
				fpSpread = _sprSchBA;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((System.Windows.Forms.Control)fpSpread).MouseDown += value3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchBA_Sheet1
		{
			get
			{
				return _sprSchBA_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchBA_Sheet1 = value;
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label634")]
		private System.Windows.Forms.Label _Label634;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label646")]
		private System.Windows.Forms.Label _Label646;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label647")]
		private System.Windows.Forms.Label _Label647;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboYNOutsideIndia")]
		private System.Windows.Forms.ComboBox _cboYNOutsideIndia;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label648")]
		private System.Windows.Forms.Label _Label648;

		internal virtual System.Windows.Forms.Label Label634
		{
			get
			{
				return _Label634;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label634 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label646
		{
			get
			{
				return _Label646;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label646 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label647
		{
			get
			{
				return _Label647;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label647 = value;
			}
		}

		internal virtual System.Windows.Forms.ComboBox cboYNOutsideIndia
		{
			get
			{
				return _cboYNOutsideIndia;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_cboYNOutsideIndia = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label648
		{
			get
			{
				return _Label648;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label648 = value;
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprHouseProperty")]
		private FarPoint.Win.Spread.FpSpread _sprHouseProperty;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprHouseProperty_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprHouseProperty_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("grbTenant")]
		private System.Windows.Forms.GroupBox _grbTenant;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprTenantDetails")]
		private FarPoint.Win.Spread.FpSpread _sprTenantDetails;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprTenantDetails_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprTenantDetails_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("grpITR2CoOwnProperty")]
		private System.Windows.Forms.GroupBox _grpITR2CoOwnProperty;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2CoOwnerProp")]
		private FarPoint.Win.Spread.FpSpread _sprITR2CoOwnerProp;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2CoOwnerProp_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2CoOwnerProp_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("btnTenantDetails")]
		private System.Windows.Forms.Button _btnTenantDetails;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchAMTC15")]
		private FarPoint.Win.Spread.FpSpread _sprSchAMTC15;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchAMTC15_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSchAMTC15_Sheet1;

		internal virtual FarPoint.Win.Spread.FpSpread sprHouseProperty
		{
			get
			{
				return _sprHouseProperty;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler value2 = sprHouseProperty_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprHouseProperty_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprHouseProperty;
				if (fpSpread != null)
				{
					((System.Windows.Forms.Control)fpSpread).MouseDown -= value2;
					fpSpread.Change -= value3;
				}
				_sprHouseProperty = value;
				fpSpread = _sprHouseProperty;
				if (fpSpread != null)
				{
					((System.Windows.Forms.Control)fpSpread).MouseDown += value2;
					fpSpread.Change += value3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHouseProperty_Sheet1
		{
			get
			{
				return _sprHouseProperty_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprHouseProperty_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.GroupBox grbTenant
		{
			get
			{
				return _grbTenant;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grbTenant = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTenantDetails
		{
			get
			{
				return _sprTenantDetails;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprTenantDetails_Advance;
				System.Windows.Forms.MouseEventHandler value3 = sprTenantDetails_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprTenantDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					((System.Windows.Forms.Control)fpSpread).MouseDown -= value3;
				}
				_sprTenantDetails = value;
				fpSpread = _sprTenantDetails;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					((System.Windows.Forms.Control)fpSpread).MouseDown += value3;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTenantDetails_Sheet1
		{
			get
			{
				return _sprTenantDetails_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprTenantDetails_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.GroupBox grpITR2CoOwnProperty
		{
			get
			{
				return _grpITR2CoOwnProperty;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_grpITR2CoOwnProperty = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2CoOwnerProp
		{
			get
			{
				return _sprITR2CoOwnerProp;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.Windows.Forms.MouseEventHandler value2 = sprITR2CoOwnerProp_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprITR2CoOwnerProp;
				if (fpSpread != null)
				{
					((System.Windows.Forms.Control)fpSpread).MouseDown -= value2;
				}
				_sprITR2CoOwnerProp = value;
				fpSpread = _sprITR2CoOwnerProp;
				if (fpSpread != null)
				{
					((System.Windows.Forms.Control)fpSpread).MouseDown += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2CoOwnerProp_Sheet1
		{
			get
			{
				return _sprITR2CoOwnerProp_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2CoOwnerProp_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Button btnTenantDetails
		{
			get
			{
				return _btnTenantDetails;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				System.EventHandler obj = btnTenantDetails_Click;
				System.Windows.Forms.Button button = _btnTenantDetails;
				if (button != null)
				{
					button.Click -= obj;
				}
				_btnTenantDetails = value;
				button = _btnTenantDetails;
				if (button != null)
				{
					button.Click += obj;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC15
		{
			get
			{
				return _sprSchAMTC15;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchAMTC15 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC15_Sheet1
		{
			get
			{
				return _sprSchAMTC15_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchAMTC15_Sheet1 = value;
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchdFSI;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchdFSI_Sheet1;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdFSI
		{
			get
			{
				return _sprITR2SchdFSI;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchdFSI_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchdFSI_ComboCloseUp1;
				System.Windows.Forms.KeyEventHandler value4 = sprITR2SchdFSI_KeyDown;
				System.Windows.Forms.KeyEventHandler value5 = sprITR2SchdFSI_KeyUp;
				System.Windows.Forms.MouseEventHandler value6 = sprITR2SchdFSI_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprITR2SchdFSI;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					((System.Windows.Forms.Control)fpSpread).KeyDown -= value4;
					((System.Windows.Forms.Control)fpSpread).KeyUp -= value5;
					((System.Windows.Forms.Control)fpSpread).MouseDown -= value6;
				}
				_sprITR2SchdFSI = value;
				fpSpread = _sprITR2SchdFSI;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					((System.Windows.Forms.Control)fpSpread).KeyDown += value4;
					((System.Windows.Forms.Control)fpSpread).KeyUp += value5;
					((System.Windows.Forms.Control)fpSpread).MouseDown += value6;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdFSI_Sheet1
		{
			get
			{
				return _sprITR2SchdFSI_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchdFSI_Sheet1 = value;
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchdTR;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchdTR_Sheet1;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchdTR
		{
			get
			{
				return _sprITR2SchdTR;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchdTR_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprITR2SchdTR_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler value4 = sprITR2SchdTR_ComboCloseUp;
				System.Windows.Forms.KeyEventHandler value5 = sprITR2SchdTR_KeyDown;
				System.Windows.Forms.KeyEventHandler value6 = sprITR2SchdTR_KeyUp;
				System.Windows.Forms.MouseEventHandler value7 = sprITR2SchdTR_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprITR2SchdTR;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.ComboCloseUp -= value4;
					((System.Windows.Forms.Control)fpSpread).KeyDown -= value5;
					((System.Windows.Forms.Control)fpSpread).KeyUp -= value6;
					((System.Windows.Forms.Control)fpSpread).MouseDown -= value7;
				}
				_sprITR2SchdTR = value;
				fpSpread = _sprITR2SchdTR;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.ComboCloseUp += value4;
					((System.Windows.Forms.Control)fpSpread).KeyDown += value5;
					((System.Windows.Forms.Control)fpSpread).KeyUp += value6;
					((System.Windows.Forms.Control)fpSpread).MouseDown += value7;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchdTR_Sheet1
		{
			get
			{
				return _sprITR2SchdTR_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchdTR_Sheet1 = value;
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAG")]
		private FarPoint.Win.Spread.FpSpread _sprITR2SchFAG;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAG_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprITR2SchFAG_Sheet1;

		internal virtual FarPoint.Win.Spread.FpSpread sprITR2SchFAG
		{
			get
			{
				return _sprITR2SchFAG;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprITR2SchFAG_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler value3 = sprITR2SchFAG_ComboCloseUp;
				System.Windows.Forms.KeyEventHandler value4 = sprITR2SchFAG_KeyDown;
				System.Windows.Forms.KeyEventHandler value5 = sprITR2SchFAG_KeyUp;
				System.Windows.Forms.MouseEventHandler value6 = sprITR2SchFAG_MouseDown;
				System.EventHandler value7 = sprSchITR2FAG_Enter;
				System.EventHandler value8 = sprSchITR2FAG_Leave;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprITR2SchFAG;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.ComboCloseUp -= value3;
					((System.Windows.Forms.Control)fpSpread).KeyDown -= value4;
					((System.Windows.Forms.Control)fpSpread).KeyUp -= value5;
					((System.Windows.Forms.Control)fpSpread).MouseDown -= value6;
					((System.Windows.Forms.Control)fpSpread).Enter -= value7;
					((System.Windows.Forms.Control)fpSpread).Leave -= value8;
				}
				_sprITR2SchFAG = value;
				fpSpread = _sprITR2SchFAG;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.ComboCloseUp += value3;
					((System.Windows.Forms.Control)fpSpread).KeyDown += value4;
					((System.Windows.Forms.Control)fpSpread).KeyUp += value5;
					((System.Windows.Forms.Control)fpSpread).MouseDown += value6;
					((System.Windows.Forms.Control)fpSpread).Enter += value7;
					((System.Windows.Forms.Control)fpSpread).Leave += value8;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprITR2SchFAG_Sheet1
		{
			get
			{
				return _sprITR2SchFAG_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAG_Sheet1 = value;
			}
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label624")]
		private System.Windows.Forms.Label _Label624;

		internal virtual System.Windows.Forms.Label Label624
		{
			get
			{
				return _Label624;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label624 = value;
			}
		}
	}
}
