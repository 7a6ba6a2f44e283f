using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.CodeDom.Compiler;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra;

public partial class frmITR4_26 : Form
{
	[AccessedThroughProperty("lblFillFrom")]
	private Label _lblFillFrom;

	[AccessedThroughProperty("txtPAN")]
	private MaskedTextBox _txtPAN;

	[AccessedThroughProperty("Label125")]
	private Label _Label125;

	[AccessedThroughProperty("Label20")]
	private Label _Label20;

	[AccessedThroughProperty("Label126")]
	private Label _Label126;

	[AccessedThroughProperty("Label47")]
	private Label _Label47;

	[AccessedThroughProperty("Label50")]
	private Label _Label50;

	[AccessedThroughProperty("Label74")]
	private Label _Label74;

	[AccessedThroughProperty("Label115")]
	private Label _Label115;

	[AccessedThroughProperty("Label91")]
	private Label _Label91;

	[AccessedThroughProperty("Label89")]
	private Label _Label89;

	[AccessedThroughProperty("Label127")]
	private Label _Label127;

	[AccessedThroughProperty("Label129")]
	private Label _Label129;

	[AccessedThroughProperty("Label93")]
	private Label _Label93;

	[AccessedThroughProperty("txt87A")]
	private TextBox _txt87A;

	[AccessedThroughProperty("spr44AE")]
	private FpSpread _spr44AE;

	[AccessedThroughProperty("spr44AE_Sheet1")]
	private SheetView _spr44AE_Sheet1;

	[AccessedThroughProperty("PicPrint")]
	private PictureBox _PicPrint;

	[AccessedThroughProperty("PicFillFrmComputation")]
	private PictureBox _PicFillFrmComputation;

	[AccessedThroughProperty("PicValidateData")]
	private PictureBox _PicValidateData;

	[AccessedThroughProperty("PicUploadReturn")]
	private PictureBox _PicUploadReturn;

	[AccessedThroughProperty("PicImportJson")]
	private PictureBox _PicImportJson;

	[AccessedThroughProperty("PicGenerateJson")]
	private PictureBox _PicGenerateJson;

	[AccessedThroughProperty("PicPreview")]
	private PictureBox _PicPreview;

	[AccessedThroughProperty("PicSave")]
	private PictureBox _PicSave;

	[AccessedThroughProperty("picValidateJson")]
	private PictureBox _picValidateJson;

	[AccessedThroughProperty("PicNonEReturnAckno")]
	private PictureBox _PicNonEReturnAckno;

	[AccessedThroughProperty("Label61")]
	private Label _Label61;

	[AccessedThroughProperty("txtAadharNo")]
	private TextBox _txtAadharNo;

	[AccessedThroughProperty("Label81")]
	private Label _Label81;

	[AccessedThroughProperty("txtNoticeNo")]
	private TextBox _txtNoticeNo;

	[AccessedThroughProperty("Label83")]
	private Label _Label83;

	[AccessedThroughProperty("sprSchBA")]
	private FpSpread _sprSchBA;

	[AccessedThroughProperty("sprSchBA_Sheet1")]
	private SheetView _sprSchBA_Sheet1;

	[AccessedThroughProperty("Label79")]
	private Label _Label79;

	[AccessedThroughProperty("TabPage8")]
	private TabPage _TabPage8;

	[AccessedThroughProperty("Label60")]
	private Label _Label60;

	[AccessedThroughProperty("sprValidation")]
	private FpSpread _sprValidation;

	[AccessedThroughProperty("sprValidation_Sheet1")]
	private SheetView _sprValidation_Sheet1;

	[AccessedThroughProperty("mnuOption")]
	private ContextMenuStrip _mnuOption;

	[AccessedThroughProperty("mnuInsertRow")]
	private ToolStripMenuItem _mnuInsertRow;

	[AccessedThroughProperty("mnuDeleteRow")]
	private ToolStripMenuItem _mnuDeleteRow;

	[AccessedThroughProperty("mnuPreview")]
	private ToolStripMenuItem _mnuPreview;

	[AccessedThroughProperty("mnuPrint")]
	private ToolStripMenuItem _mnuPrint;

	[AccessedThroughProperty("Label49")]
	private Label _Label49;

	[AccessedThroughProperty("txtDeduction")]
	private TextBox _txtDeduction;

	[AccessedThroughProperty("PicDSC")]
	private PictureBox _PicDSC;

	[AccessedThroughProperty("Label100")]
	private Label _Label100;

	[AccessedThroughProperty("Label98")]
	private Label _Label98;

	[AccessedThroughProperty("txtTotal44AE")]
	private TextBox _txtTotal44AE;

	[AccessedThroughProperty("txtSalaryInterestPaid")]
	private TextBox _txtSalaryInterestPaid;

	[AccessedThroughProperty("Label57")]
	private Label _Label57;

	[AccessedThroughProperty("txtTotAdvTxAmt")]
	private TextBox _txtTotAdvTxAmt;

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

	internal virtual MaskedTextBox txtPAN
	{
		get
		{
			return _txtPAN;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtPAN_LostFocus;
			MaskedTextBox txtPAN = _txtPAN;
			if (txtPAN != null)
			{
				txtPAN.LostFocus -= value2;
			}
			_txtPAN = value;
			txtPAN = _txtPAN;
			if (txtPAN != null)
			{
				txtPAN.LostFocus += value2;
			}
		}
	}

	internal virtual Label Label125
	{
		get
		{
			return _Label125;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label125 = value;
		}
	}

	internal virtual Label Label20
	{
		get
		{
			return _Label20;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label20 = value;
		}
	}

	internal virtual Label Label126
	{
		get
		{
			return _Label126;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label126 = value;
		}
	}

	internal virtual Label Label47
	{
		get
		{
			return _Label47;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label47 = value;
		}
	}

	internal virtual Label Label50
	{
		get
		{
			return _Label50;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label50 = value;
		}
	}

	internal virtual Label Label74
	{
		get
		{
			return _Label74;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label74 = value;
		}
	}

	internal virtual Label Label115
	{
		get
		{
			return _Label115;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label115 = value;
		}
	}

	internal virtual Label Label91
	{
		get
		{
			return _Label91;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label91 = value;
		}
	}

	internal virtual Label Label89
	{
		get
		{
			return _Label89;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label89 = value;
		}
	}

	internal virtual Label Label127
	{
		get
		{
			return _Label127;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label127 = value;
		}
	}

	internal virtual Label Label129
	{
		get
		{
			return _Label129;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label129 = value;
		}
	}

	internal virtual Label Label93
	{
		get
		{
			return _Label93;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label93 = value;
		}
	}

	internal virtual TextBox txt87A
	{
		get
		{
			return _txt87A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txt87A_TextChanged;
			TextBox txt87A = _txt87A;
			if (txt87A != null)
			{
				txt87A.TextChanged -= value2;
			}
			_txt87A = value;
			txt87A = _txt87A;
			if (txt87A != null)
			{
				txt87A.TextChanged += value2;
			}
		}
	}

	internal virtual FpSpread spr44AE
	{
		get
		{
			return _spr44AE;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = spr44AE_Advance;
			ChangeEventHandler value3 = spr44AE_Change;
			MouseEventHandler value4 = spr44AE_MouseDown;
			FpSpread axfpSpread = _spr44AE;
			if (axfpSpread != null)
			{
				axfpSpread.Advance -= value2;
				axfpSpread.Change -= value3;
				((Control)(object)axfpSpread).MouseDown -= value4;
			}
			_spr44AE = value;
			axfpSpread = _spr44AE;
			if (axfpSpread != null)
			{
				axfpSpread.Advance += value2;
				axfpSpread.Change += value3;
				((Control)(object)axfpSpread).MouseDown += value4;
			}
		}
	}

	internal virtual SheetView spr44AE_Sheet1
	{
		get
		{
			return _spr44AE_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_spr44AE_Sheet1 = value;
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
			EventHandler value2 = PicPrint_Click;
			EventHandler value3 = PicPrint_MouseEnter;
			PictureBox picPrint = _PicPrint;
			if (picPrint != null)
			{
				((Control)(object)picPrint).Click -= value2;
				((Control)(object)picPrint).MouseEnter -= value3;
			}
			_PicPrint = value;
			picPrint = _PicPrint;
			if (picPrint != null)
			{
				((Control)(object)picPrint).Click += value2;
				((Control)(object)picPrint).MouseEnter += value3;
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
			EventHandler value2 = PicFillFrmComputation_Click;
			EventHandler value3 = PicFillFrmComputation_MouseEnter;
			PictureBox picFillFrmComputation = _PicFillFrmComputation;
			if (picFillFrmComputation != null)
			{
				((Control)(object)picFillFrmComputation).Click -= value2;
				((Control)(object)picFillFrmComputation).MouseEnter -= value3;
			}
			_PicFillFrmComputation = value;
			picFillFrmComputation = _PicFillFrmComputation;
			if (picFillFrmComputation != null)
			{
				((Control)(object)picFillFrmComputation).Click += value2;
				((Control)(object)picFillFrmComputation).MouseEnter += value3;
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
			EventHandler value2 = PicValidateData_Click;
			EventHandler value3 = PicValidateData_MouseEnter;
			PictureBox picValidateData = _PicValidateData;
			if (picValidateData != null)
			{
				((Control)(object)picValidateData).Click -= value2;
				((Control)(object)picValidateData).MouseEnter -= value3;
			}
			_PicValidateData = value;
			picValidateData = _PicValidateData;
			if (picValidateData != null)
			{
				((Control)(object)picValidateData).Click += value2;
				((Control)(object)picValidateData).MouseEnter += value3;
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
			EventHandler value2 = PicUploadReturn_MouseEnter;
			EventHandler value3 = PicUploadReturn_Click;
			PictureBox picUploadReturn = _PicUploadReturn;
			if (picUploadReturn != null)
			{
				((Control)(object)picUploadReturn).MouseEnter -= value2;
				((Control)(object)picUploadReturn).Click -= value3;
			}
			_PicUploadReturn = value;
			picUploadReturn = _PicUploadReturn;
			if (picUploadReturn != null)
			{
				((Control)(object)picUploadReturn).MouseEnter += value2;
				((Control)(object)picUploadReturn).Click += value3;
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
			EventHandler value2 = PicImportJson_Click;
			EventHandler value3 = PicImportJson_MouseEnter;
			PictureBox picImportJson = _PicImportJson;
			if (picImportJson != null)
			{
				((Control)(object)picImportJson).Click -= value2;
				((Control)(object)picImportJson).MouseEnter -= value3;
			}
			_PicImportJson = value;
			picImportJson = _PicImportJson;
			if (picImportJson != null)
			{
				((Control)(object)picImportJson).Click += value2;
				((Control)(object)picImportJson).MouseEnter += value3;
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
			EventHandler value2 = PicGenerateJson_Click;
			EventHandler value3 = PicGenerateJson_MouseEnter;
			PictureBox picGenerateJson = _PicGenerateJson;
			if (picGenerateJson != null)
			{
				((Control)(object)picGenerateJson).Click -= value2;
				((Control)(object)picGenerateJson).MouseEnter -= value3;
			}
			_PicGenerateJson = value;
			picGenerateJson = _PicGenerateJson;
			if (picGenerateJson != null)
			{
				((Control)(object)picGenerateJson).Click += value2;
				((Control)(object)picGenerateJson).MouseEnter += value3;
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
			EventHandler value2 = PicPreview_Click;
			EventHandler value3 = PicPreview_MouseEnter;
			PictureBox picPreview = _PicPreview;
			if (picPreview != null)
			{
				((Control)(object)picPreview).Click -= value2;
				((Control)(object)picPreview).MouseEnter -= value3;
			}
			_PicPreview = value;
			picPreview = _PicPreview;
			if (picPreview != null)
			{
				((Control)(object)picPreview).Click += value2;
				((Control)(object)picPreview).MouseEnter += value3;
			}
		}
	}

	internal virtual PictureBox PicSave
	{
		get
		{
			return _PicSave;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = PicSave_Click;
			EventHandler value3 = PicSave_MouseEnter;
			PictureBox picSave = _PicSave;
			if (picSave != null)
			{
				((Control)(object)picSave).Click -= value2;
				((Control)(object)picSave).MouseEnter -= value3;
			}
			_PicSave = value;
			picSave = _PicSave;
			if (picSave != null)
			{
				((Control)(object)picSave).Click += value2;
				((Control)(object)picSave).MouseEnter += value3;
			}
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
			EventHandler value2 = picValidateJson_Click;
			EventHandler value3 = picValidateJson_MouseEnter;
			PictureBox picValidateJson = _picValidateJson;
			if (picValidateJson != null)
			{
				((Control)(object)picValidateJson).Click -= value2;
				((Control)(object)picValidateJson).MouseEnter -= value3;
			}
			_picValidateJson = value;
			picValidateJson = _picValidateJson;
			if (picValidateJson != null)
			{
				((Control)(object)picValidateJson).Click += value2;
				((Control)(object)picValidateJson).MouseEnter += value3;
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
			EventHandler value2 = PicNonEReturnAckno_Click;
			EventHandler value3 = PicNonEReturnAckno_MouseEnter;
			PictureBox picNonEReturnAckno = _PicNonEReturnAckno;
			if (picNonEReturnAckno != null)
			{
				((Control)(object)picNonEReturnAckno).Click -= value2;
				((Control)(object)picNonEReturnAckno).MouseEnter -= value3;
			}
			_PicNonEReturnAckno = value;
			picNonEReturnAckno = _PicNonEReturnAckno;
			if (picNonEReturnAckno != null)
			{
				((Control)(object)picNonEReturnAckno).Click += value2;
				((Control)(object)picNonEReturnAckno).MouseEnter += value3;
			}
		}
	}

	internal virtual Label Label61
	{
		get
		{
			return _Label61;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label61 = value;
		}
	}

	internal virtual TextBox txtAadharNo
	{
		get
		{
			return _txtAadharNo;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtAadharNo_TextChanged;
			TextBox txtAadharNo = _txtAadharNo;
			if (txtAadharNo != null)
			{
				txtAadharNo.TextChanged -= value2;
			}
			_txtAadharNo = value;
			txtAadharNo = _txtAadharNo;
			if (txtAadharNo != null)
			{
				txtAadharNo.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label81
	{
		get
		{
			return _Label81;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label81 = value;
		}
	}

	internal virtual TextBox txtNoticeNo
	{
		get
		{
			return _txtNoticeNo;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtNoticeNo = value;
		}
	}

	internal virtual Label Label83
	{
		get
		{
			return _Label83;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label83 = value;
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
			AdvanceEventHandler value2 = sprSchBA_Advance;
			MouseEventHandler value3 = sprSchBA_MouseDown;
			FpSpread axfpSpread = _sprSchBA;
			if (axfpSpread != null)
			{
				axfpSpread.Advance -= value2;
				((Control)(object)axfpSpread).MouseDown -= value3;
			}
			_sprSchBA = value;
			axfpSpread = _sprSchBA;
			if (axfpSpread != null)
			{
				axfpSpread.Advance += value2;
				((Control)(object)axfpSpread).MouseDown += value3;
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

	internal virtual Label Label79
	{
		get
		{
			return _Label79;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label79 = value;
		}
	}

	internal virtual TabPage TabPage8
	{
		get
		{
			return _TabPage8;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TabPage8 = value;
		}
	}

	internal virtual Label Label60
	{
		get
		{
			return _Label60;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label60 = value;
		}
	}

	internal virtual FpSpread sprValidation
	{
		get
		{
			return _sprValidation;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			CellClickEventHandler value2 = sprValidation_CellClick;
			FpSpread axfpSpread = _sprValidation;
			if (axfpSpread != null)
			{
				axfpSpread.CellClick -= value2;
			}
			_sprValidation = value;
			axfpSpread = _sprValidation;
			if (axfpSpread != null)
			{
				axfpSpread.CellClick += value2;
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

	internal virtual ContextMenuStrip mnuOption
	{
		get
		{
			return _mnuOption;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_mnuOption = value;
		}
	}

	internal virtual ToolStripMenuItem mnuInsertRow
	{
		get
		{
			return _mnuInsertRow;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = mnuInsertRow_Click;
			ToolStripMenuItem mnuInsertRow = _mnuInsertRow;
			if (mnuInsertRow != null)
			{
				((ToolStripItem)(object)mnuInsertRow).Click -= value2;
			}
			_mnuInsertRow = value;
			mnuInsertRow = _mnuInsertRow;
			if (mnuInsertRow != null)
			{
				((ToolStripItem)(object)mnuInsertRow).Click += value2;
			}
		}
	}

	internal virtual ToolStripMenuItem mnuDeleteRow
	{
		get
		{
			return _mnuDeleteRow;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = mnuDeleteRow_Click;
			ToolStripMenuItem mnuDeleteRow = _mnuDeleteRow;
			if (mnuDeleteRow != null)
			{
				((ToolStripItem)(object)mnuDeleteRow).Click -= value2;
			}
			_mnuDeleteRow = value;
			mnuDeleteRow = _mnuDeleteRow;
			if (mnuDeleteRow != null)
			{
				((ToolStripItem)(object)mnuDeleteRow).Click += value2;
			}
		}
	}

	internal virtual ToolStripMenuItem mnuPreview
	{
		get
		{
			return _mnuPreview;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = mnuPreview_Click;
			ToolStripMenuItem mnuPreview = _mnuPreview;
			if (mnuPreview != null)
			{
				((ToolStripItem)(object)mnuPreview).Click -= value2;
			}
			_mnuPreview = value;
			mnuPreview = _mnuPreview;
			if (mnuPreview != null)
			{
				((ToolStripItem)(object)mnuPreview).Click += value2;
			}
		}
	}

	internal virtual ToolStripMenuItem mnuPrint
	{
		get
		{
			return _mnuPrint;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = mnuPrint_Click;
			ToolStripMenuItem mnuPrint = _mnuPrint;
			if (mnuPrint != null)
			{
				((ToolStripItem)(object)mnuPrint).Click -= value2;
			}
			_mnuPrint = value;
			mnuPrint = _mnuPrint;
			if (mnuPrint != null)
			{
				((ToolStripItem)(object)mnuPrint).Click += value2;
			}
		}
	}

	internal virtual Label Label49
	{
		get
		{
			return _Label49;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = Label49_Click;
			Label label = _Label49;
			if (label != null)
			{
				((Control)(object)label).Click -= value2;
			}
			_Label49 = value;
			label = _Label49;
			if (label != null)
			{
				((Control)(object)label).Click += value2;
			}
		}
	}

	internal virtual TextBox txtDeduction
	{
		get
		{
			return _txtDeduction;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtDeduction = value;
		}
	}

	internal virtual PictureBox PicDSC
	{
		get
		{
			return _PicDSC;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = PicDSC_Click;
			PictureBox picDSC = _PicDSC;
			if (picDSC != null)
			{
				((Control)(object)picDSC).Click -= value2;
			}
			_PicDSC = value;
			picDSC = _PicDSC;
			if (picDSC != null)
			{
				((Control)(object)picDSC).Click += value2;
			}
		}
	}

	internal virtual Label Label100
	{
		get
		{
			return _Label100;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label100 = value;
		}
	}

	internal virtual Label Label98
	{
		get
		{
			return _Label98;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label98 = value;
		}
	}

	internal virtual TextBox txtTotal44AE
	{
		get
		{
			return _txtTotal44AE;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtTotal44AE_TextChanged;
			TextBox txtTotal44AE = _txtTotal44AE;
			if (txtTotal44AE != null)
			{
				txtTotal44AE.TextChanged -= value2;
			}
			_txtTotal44AE = value;
			txtTotal44AE = _txtTotal44AE;
			if (txtTotal44AE != null)
			{
				txtTotal44AE.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtSalaryInterestPaid
	{
		get
		{
			return _txtSalaryInterestPaid;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSalaryInterestPaid_TextChanged;
			TextBox txtSalaryInterestPaid = _txtSalaryInterestPaid;
			if (txtSalaryInterestPaid != null)
			{
				txtSalaryInterestPaid.TextChanged -= value2;
			}
			_txtSalaryInterestPaid = value;
			txtSalaryInterestPaid = _txtSalaryInterestPaid;
			if (txtSalaryInterestPaid != null)
			{
				txtSalaryInterestPaid.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label57
	{
		get
		{
			return _Label57;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label57 = value;
		}
	}

	internal virtual TextBox txtTotAdvTxAmt
	{
		get
		{
			return _txtTotAdvTxAmt;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotAdvTxAmt = value;
		}
	}
}
