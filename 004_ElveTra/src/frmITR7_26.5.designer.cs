using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7_26 : Form
	{
		[System.Runtime.CompilerServices.AccessedThroughProperty("sprValidation")]
		private FpSpread _sprValidation;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprValidation_Sheet1")]
		private SheetView _sprValidation_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotInvestment_11_5")]
		private TextBox _txtTotInvestment_11_5;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotClosingBlc")]
		private TextBox _txtTotClosingBlc;

		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolTip1")]
		private ToolTip _ToolTip1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("picValidateJson")]
		private PictureBox _picValidateJson;

		[System.Runtime.CompilerServices.AccessedThroughProperty("lblFillFrom")]
		private Label _lblFillFrom;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicPrint")]
		private PictureBox _PicPrint;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicFillFrmComputation")]
		private PictureBox _PicFillFrmComputation;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicValidateData")]
		private PictureBox _PicValidateData;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicUploadReturn")]
		private PictureBox _PicUploadReturn;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicImportJson")]
		private PictureBox _PicImportJson;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicGenerateJson")]
		private PictureBox _PicGenerateJson;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicPreview")]
		private PictureBox _PicPreview;

		[System.Runtime.CompilerServices.AccessedThroughProperty("PicNonEReturnAckno")]
		private PictureBox _PicNonEReturnAckno;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchBA")]
		private FpSpread _sprSchBA;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchBA_Sheet1")]
		private SheetView _sprSchBA_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label634")]
		private Label _Label634;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label646")]
		private Label _Label646;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label647")]
		private Label _Label647;

		[System.Runtime.CompilerServices.AccessedThroughProperty("cboYNOutsideIndia")]
		private ComboBox _cboYNOutsideIndia;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label648")]
		private Label _Label648;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprHouseProperty")]
		private FpSpread _sprHouseProperty;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprHouseProperty_Sheet1")]
		private SheetView _sprHouseProperty_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("grbTenant")]
		private GroupBox _grbTenant;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprTenantDetails")]
		private FpSpread _sprTenantDetails;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprTenantDetails_Sheet1")]
		private SheetView _sprTenantDetails_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("grpITR2CoOwnProperty")]
		private GroupBox _grpITR2CoOwnProperty;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2CoOwnerProp")]
		private FpSpread _sprITR2CoOwnerProp;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2CoOwnerProp_Sheet1")]
		private SheetView _sprITR2CoOwnerProp_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("btnTenantDetails")]
		private Button _btnTenantDetails;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchAMTC15")]
		private FpSpread _sprSchAMTC15;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchAMTC15_Sheet1")]
		private SheetView _sprSchAMTC15_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI")]
		private FpSpread _sprITR2SchdFSI;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdFSI_Sheet1")]
		private SheetView _sprITR2SchdFSI_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR")]
		private FpSpread _sprITR2SchdTR;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchdTR_Sheet1")]
		private SheetView _sprITR2SchdTR_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAG")]
		private FpSpread _sprITR2SchFAG;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprITR2SchFAG_Sheet1")]
		private SheetView _sprITR2SchFAG_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label624")]
		private Label _Label624;

		internal virtual FpSpread sprValidation
		{
			get
			{
				return _sprValidation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				CellClickEventHandler value2 = new CellClickEventHandler(this.sprValidation_CellClick);
				if (_sprValidation != null)
				{
					_sprValidation.CellClick -= value2;
				}
				_sprValidation = value;
				if (_sprValidation != null)
				{
					_sprValidation.CellClick += value2;
				}
			}
		}

		internal virtual SheetView sprValidation_Sheet1
		{
			get
			{
				return _sprValidation_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprValidation_Sheet1 = value;
			}
		}

		internal virtual TextBox txtTotInvestment_11_5
		{
			get
			{
				return _txtTotInvestment_11_5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotInvestment_11_5 = value;
			}
		}

		internal virtual TextBox txtTotClosingBlc
		{
			get
			{
				return _txtTotClosingBlc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtTotClosingBlc_TextChanged);
				if (_txtTotClosingBlc != null)
				{
					_txtTotClosingBlc.TextChanged -= value2;
				}
				_txtTotClosingBlc = value;
				if (_txtTotClosingBlc != null)
				{
					_txtTotClosingBlc.TextChanged += value2;
				}
			}
		}

		internal virtual ToolTip ToolTip1
		{
			get
			{
				return _ToolTip1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ToolTip1 = value;
			}
		}

		internal virtual PictureBox picValidateJson
		{
			get
			{
				return _picValidateJson;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(picValidateJson_Click);
				EventHandler value3 = new EventHandler(picValidateXML_MouseEnter);
				if (_picValidateJson != null)
				{
					_picValidateJson.Click -= value2;
					_picValidateJson.MouseEnter -= value3;
				}
				_picValidateJson = value;
				if (_picValidateJson != null)
				{
					_picValidateJson.Click += value2;
					_picValidateJson.MouseEnter += value3;
				}
			}
		}

		internal virtual Label lblFillFrom
		{
			get
			{
				return _lblFillFrom;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblFillFrom = value;
			}
		}

		internal virtual PictureBox PicPrint
		{
			get
			{
				return _PicPrint;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(PicPrint_MouseEnter);
				EventHandler value3 = new EventHandler(PicPrint_Click);
				if (_PicPrint != null)
				{
					_PicPrint.MouseEnter -= value2;
					_PicPrint.Click -= value3;
				}
				_PicPrint = value;
				if (_PicPrint != null)
				{
					_PicPrint.MouseEnter += value2;
					_PicPrint.Click += value3;
				}
			}
		}

		internal virtual PictureBox PicFillFrmComputation
		{
			get
			{
				return _PicFillFrmComputation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(PicFillFrmComputation_Click);
				EventHandler value3 = new EventHandler(PicFillFrmComputation_MouseEnter);
				if (_PicFillFrmComputation != null)
				{
					_PicFillFrmComputation.Click -= value2;
					_PicFillFrmComputation.MouseEnter -= value3;
				}
				_PicFillFrmComputation = value;
				if (_PicFillFrmComputation != null)
				{
					_PicFillFrmComputation.Click += value2;
					_PicFillFrmComputation.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicValidateData
		{
			get
			{
				return _PicValidateData;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(PicValidateData_Click);
				EventHandler value3 = new EventHandler(PicValidateData_MouseEnter);
				if (_PicValidateData != null)
				{
					_PicValidateData.Click -= value2;
					_PicValidateData.MouseEnter -= value3;
				}
				_PicValidateData = value;
				if (_PicValidateData != null)
				{
					_PicValidateData.Click += value2;
					_PicValidateData.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicUploadReturn
		{
			get
			{
				return _PicUploadReturn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(PicUploadReturn_Click);
				EventHandler value3 = new EventHandler(PicUploadReturn_MouseEnter);
				if (_PicUploadReturn != null)
				{
					_PicUploadReturn.Click -= value2;
					_PicUploadReturn.MouseEnter -= value3;
				}
				_PicUploadReturn = value;
				if (_PicUploadReturn != null)
				{
					_PicUploadReturn.Click += value2;
					_PicUploadReturn.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicImportJson
		{
			get
			{
				return _PicImportJson;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(PicImportJson_Click);
				EventHandler value3 = new EventHandler(PicImportXML_MouseEnter);
				if (_PicImportJson != null)
				{
					_PicImportJson.Click -= value2;
					_PicImportJson.MouseEnter -= value3;
				}
				_PicImportJson = value;
				if (_PicImportJson != null)
				{
					_PicImportJson.Click += value2;
					_PicImportJson.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicGenerateJson
		{
			get
			{
				return _PicGenerateJson;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(PicGenerateJson_Click);
				EventHandler value3 = new EventHandler(PicGenerateXML_MouseEnter);
				if (_PicGenerateJson != null)
				{
					_PicGenerateJson.Click -= value2;
					_PicGenerateJson.MouseEnter -= value3;
				}
				_PicGenerateJson = value;
				if (_PicGenerateJson != null)
				{
					_PicGenerateJson.Click += value2;
					_PicGenerateJson.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicPreview
		{
			get
			{
				return _PicPreview;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(PicPreview_Click);
				EventHandler value3 = new EventHandler(PicPreview_MouseEnter);
				if (_PicPreview != null)
				{
					_PicPreview.Click -= value2;
					_PicPreview.MouseEnter -= value3;
				}
				_PicPreview = value;
				if (_PicPreview != null)
				{
					_PicPreview.Click += value2;
					_PicPreview.MouseEnter += value3;
				}
			}
		}

		internal virtual PictureBox PicNonEReturnAckno
		{
			get
			{
				return _PicNonEReturnAckno;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(PicNonEReturnAckno_MouseHover);
				EventHandler value3 = new EventHandler(PicNonEReturnAckno_MouseEnter);
				EventHandler value4 = new EventHandler(PicNonEReturnAckno_Click);
				if (_PicNonEReturnAckno != null)
				{
					_PicNonEReturnAckno.MouseHover -= value2;
					_PicNonEReturnAckno.MouseEnter -= value3;
					_PicNonEReturnAckno.Click -= value4;

				}
				_PicNonEReturnAckno = value;
				if (_PicNonEReturnAckno != null)
				{
					_PicNonEReturnAckno.MouseHover += value2;
					_PicNonEReturnAckno.MouseEnter += value3;
					_PicNonEReturnAckno.Click += value4;
				}
			}
		}

		internal virtual FpSpread sprSchBA
		{
			get
			{
				return _sprSchBA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprSchBA_Advance);
				MouseEventHandler value3 = new MouseEventHandler(this.sprSchBA_MouseDown);
				if (_sprSchBA != null)
				{
					_sprSchBA.Advance -= value2;
					_sprSchBA.MouseDown -= value3;
				}
				_sprSchBA = value;
				if (_sprSchBA != null)
				{
					_sprSchBA.Advance += value2;
					_sprSchBA.MouseDown += value3;
				}
			}
		}

		internal virtual SheetView sprSchBA_Sheet1
		{
			get
			{
				return _sprSchBA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchBA_Sheet1 = value;
			}
		}

		internal virtual Label Label634
		{
			get
			{
				return _Label634;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label634 = value;
			}
		}

		internal virtual Label Label646
		{
			get
			{
				return _Label646;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label646 = value;
			}
		}

		internal virtual Label Label647
		{
			get
			{
				return _Label647;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label647 = value;
			}
		}

		internal virtual ComboBox cboYNOutsideIndia
		{
			get
			{
				return _cboYNOutsideIndia;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboYNOutsideIndia = value;
			}
		}

		internal virtual Label Label648
		{
			get
			{
				return _Label648;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label648 = value;
			}
		}

		internal virtual FpSpread sprHouseProperty
		{
			get
			{
				return _sprHouseProperty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = new MouseEventHandler(this.sprHouseProperty_MouseDown);
				ChangeEventHandler value3 = new ChangeEventHandler(this.sprHouseProperty_Change);
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.MouseDown -= value2;
					_sprHouseProperty.Change -= value3;
				}
				_sprHouseProperty = value;
				if (_sprHouseProperty != null)
				{
					_sprHouseProperty.MouseDown += value2;
					_sprHouseProperty.Change += value3;
				}
			}
		}

		internal virtual SheetView sprHouseProperty_Sheet1
		{
			get
			{
				return _sprHouseProperty_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprHouseProperty_Sheet1 = value;
			}
		}

		internal virtual GroupBox grbTenant
		{
			get
			{
				return _grbTenant;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grbTenant = value;
			}
		}

		internal virtual FpSpread sprTenantDetails
		{
			get
			{
				return _sprTenantDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprTenantDetails_Advance);
				MouseEventHandler value3 = new MouseEventHandler(this.sprTenantDetails_MouseDown);
				if (_sprTenantDetails != null)
				{
					_sprTenantDetails.Advance -= value2;
					_sprTenantDetails.MouseDown -= value3;
				}
				_sprTenantDetails = value;
				if (_sprTenantDetails != null)
				{
					_sprTenantDetails.Advance += value2;
					_sprTenantDetails.MouseDown += value3;
				}
			}
		}

		internal virtual SheetView sprTenantDetails_Sheet1
		{
			get
			{
				return _sprTenantDetails_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprTenantDetails_Sheet1 = value;
			}
		}

		internal virtual GroupBox grpITR2CoOwnProperty
		{
			get
			{
				return _grpITR2CoOwnProperty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grpITR2CoOwnProperty = value;
			}
		}

		internal virtual FpSpread sprITR2CoOwnerProp
		{
			get
			{
				return _sprITR2CoOwnerProp;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				MouseEventHandler value2 = new MouseEventHandler(this.sprITR2CoOwnerProp_MouseDown);
				if (_sprITR2CoOwnerProp != null)
				{
					_sprITR2CoOwnerProp.MouseDown -= value2;
				}
				_sprITR2CoOwnerProp = value;
				if (_sprITR2CoOwnerProp != null)
				{
					_sprITR2CoOwnerProp.MouseDown += value2;
				}
			}
		}

		internal virtual SheetView sprITR2CoOwnerProp_Sheet1
		{
			get
			{
				return _sprITR2CoOwnerProp_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2CoOwnerProp_Sheet1 = value;
			}
		}

		internal virtual Button btnTenantDetails
		{
			get
			{
				return _btnTenantDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(btnTenantDetails_Click);
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click -= value2;
				}
				_btnTenantDetails = value;
				if (_btnTenantDetails != null)
				{
					_btnTenantDetails.Click += value2;
				}
			}
		}

		internal virtual FpSpread sprSchAMTC15
		{
			get
			{
				return _sprSchAMTC15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchAMTC15 = value;
			}
		}

		internal virtual SheetView sprSchAMTC15_Sheet1
		{
			get
			{
				return _sprSchAMTC15_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchAMTC15_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprITR2SchdFSI
		{
			get
			{
				return _sprITR2SchdFSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprITR2SchdFSI_Advance);
				EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(this.sprITR2SchdFSI_ComboCloseUp1);
				KeyEventHandler value4 = new KeyEventHandler(this.sprITR2SchdFSI_KeyDown);
				KeyEventHandler value5 = new KeyEventHandler(this.sprITR2SchdFSI_KeyUp);
				MouseEventHandler value6 = new MouseEventHandler(this.sprITR2SchdFSI_MouseDown);
				if (_sprITR2SchdFSI != null)
				{
					_sprITR2SchdFSI.Advance -= value2;
					_sprITR2SchdFSI.ComboCloseUp -= value3;
					_sprITR2SchdFSI.KeyDown -= value4;
					_sprITR2SchdFSI.KeyUp -= value5;
					_sprITR2SchdFSI.MouseDown -= value6;
				}
				_sprITR2SchdFSI = value;
				if (_sprITR2SchdFSI != null)
				{
					_sprITR2SchdFSI.Advance += value2;
					_sprITR2SchdFSI.ComboCloseUp += value3;
					_sprITR2SchdFSI.KeyDown += value4;
					_sprITR2SchdFSI.KeyUp += value5;
					_sprITR2SchdFSI.MouseDown += value6;
				}
			}
		}

		internal virtual SheetView sprITR2SchdFSI_Sheet1
		{
			get
			{
				return _sprITR2SchdFSI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchdFSI_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprITR2SchdTR
		{
			get
			{
				return _sprITR2SchdTR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprITR2SchdTR_Advance);
				ChangeEventHandler value3 = new ChangeEventHandler(this.sprITR2SchdTR_Change);
				EditorNotifyEventHandler value4 = new EditorNotifyEventHandler(this.sprITR2SchdTR_ComboCloseUp);
				KeyEventHandler value5 = new KeyEventHandler(this.sprITR2SchdTR_KeyDown);
				KeyEventHandler value6 = new KeyEventHandler(this.sprITR2SchdTR_KeyUp);
				MouseEventHandler value7 = new MouseEventHandler(this.sprITR2SchdTR_MouseDown);
				if (_sprITR2SchdTR != null)
				{
					_sprITR2SchdTR.Advance -= value2;
					_sprITR2SchdTR.Change -= value3;
					_sprITR2SchdTR.ComboCloseUp -= value4;
					_sprITR2SchdTR.KeyDown -= value5;
					_sprITR2SchdTR.KeyUp -= value6;
					_sprITR2SchdTR.MouseDown -= value7;
				}
				_sprITR2SchdTR = value;
				if (_sprITR2SchdTR != null)
				{
					_sprITR2SchdTR.Advance += value2;
					_sprITR2SchdTR.Change += value3;
					_sprITR2SchdTR.ComboCloseUp += value4;
					_sprITR2SchdTR.KeyDown += value5;
					_sprITR2SchdTR.KeyUp += value6;
					_sprITR2SchdTR.MouseDown += value7;
				}
			}
		}

		internal virtual SheetView sprITR2SchdTR_Sheet1
		{
			get
			{
				return _sprITR2SchdTR_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchdTR_Sheet1 = value;
			}
		}

		internal virtual FpSpread sprITR2SchFAG
		{
			get
			{
				return _sprITR2SchFAG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprITR2SchFAG_Advance);
				EditorNotifyEventHandler value3 = new EditorNotifyEventHandler(this.sprITR2SchFAG_ComboCloseUp);
				KeyEventHandler value4 = new KeyEventHandler(this.sprITR2SchFAG_KeyDown);
				KeyEventHandler value5 = new KeyEventHandler(this.sprITR2SchFAG_KeyUp);
				MouseEventHandler value6 = new MouseEventHandler(this.sprITR2SchFAG_MouseDown);
				EventHandler value7 = new EventHandler(sprSchITR2FAG_Enter);
				EventHandler value8 = new EventHandler(sprSchITR2FAG_Leave);
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.Advance -= value2;
					_sprITR2SchFAG.ComboCloseUp -= value3;
					_sprITR2SchFAG.KeyDown -= value4;
					_sprITR2SchFAG.KeyUp -= value5;
					_sprITR2SchFAG.MouseDown -= value6;
					_sprITR2SchFAG.Enter -= value7;
					_sprITR2SchFAG.Leave -= value8;
				}
				_sprITR2SchFAG = value;
				if (_sprITR2SchFAG != null)
				{
					_sprITR2SchFAG.Advance += value2;
					_sprITR2SchFAG.ComboCloseUp += value3;
					_sprITR2SchFAG.KeyDown += value4;
					_sprITR2SchFAG.KeyUp += value5;
					_sprITR2SchFAG.MouseDown += value6;
					_sprITR2SchFAG.Enter += value7;
					_sprITR2SchFAG.Leave += value8;
				}
			}
		}

		internal virtual SheetView sprITR2SchFAG_Sheet1
		{
			get
			{
				return _sprITR2SchFAG_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITR2SchFAG_Sheet1 = value;
			}
		}

		internal virtual Label Label624
		{
			get
			{
				return _Label624;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label624 = value;
			}
		}
	}
}
