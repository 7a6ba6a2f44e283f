using System;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR1_26 : System.Windows.Forms.Form
	{
		internal virtual System.Windows.Forms.ToolStripMenuItem mnuDeleteRow
		{
			get
			{
				return _mnuDeleteRow;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = mnuDeleteRow_Click;
				global::System.Windows.Forms.ToolStripMenuItem mnuDeleteRow = _mnuDeleteRow;
				if (mnuDeleteRow != null)
				{
					mnuDeleteRow.Click -= value2;
				}
				_mnuDeleteRow = value;
				mnuDeleteRow = _mnuDeleteRow;
				if (mnuDeleteRow != null)
				{
					mnuDeleteRow.Click += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label2
		{
			get
			{
				return _Label2;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label2 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label3
		{
			get
			{
				return _Label3;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label3 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label48
		{
			get
			{
				return _Label48;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label48 = value;
			}
		}
		
		internal virtual FarPoint.Win.Spread.FpSpread sprTDS16AB
		{
			get
			{
				return _sprTDS16AB;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprTDS16AB_Advance1;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprTDS16AB_Change;
				MouseEventHandler value4 = sprTDS16AB_MouseDown;
				FarPoint.Win.Spread.FpSpread sprTDS16AB = _sprTDS16AB;
				if (sprTDS16AB != null)
				{
					sprTDS16AB.Advance -= value2;
					sprTDS16AB.Change -= value3;
					sprTDS16AB.MouseDown -= value4;
				}
				_sprTDS16AB = value;
				sprTDS16AB = _sprTDS16AB;
				if (sprTDS16AB != null)
				{
					sprTDS16AB.Advance += value2;
					sprTDS16AB.Change += value3;
					sprTDS16AB.MouseDown += value4;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTDS16AB_Sheet1
		{
			get
			{
				return _sprTDS16AB_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.SheetViewEventHandler value2 = sprTDS16AB_Sheet1_CellChanged1;
				FarPoint.Win.Spread.SheetView sprTDS16AB_Sheet = _sprTDS16AB_Sheet1;
				if (sprTDS16AB_Sheet != null)
				{
					sprTDS16AB_Sheet.CellChanged -= value2;
				}
				_sprTDS16AB_Sheet1 = value;
				sprTDS16AB_Sheet = _sprTDS16AB_Sheet1;
				if (sprTDS16AB_Sheet != null)
				{
					sprTDS16AB_Sheet.CellChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPayable
		{
			get
			{
				return _txtTaxPayable;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTaxPayable = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalTaxPaid
		{
			get
			{
				return _txtTotalTaxPaid;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTotalTaxPaid_TextChanged_1;
				System.Windows.Forms.TextBox text_Changed = _txtTotalTaxPaid;
				if (text_Changed != null)
				{
					text_Changed.TextChanged -= value2;
				}
				_txtTotalTaxPaid = value;
				text_Changed = _txtTotalTaxPaid;
				if (text_Changed != null)
				{
					text_Changed.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtSATaxPaid
		{
			get
			{
				return _txtSATaxPaid;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtSATaxPaid_TextChanged;
				System.Windows.Forms.TextBox text_Changed = _txtSATaxPaid;
				if (text_Changed != null)
				{
					text_Changed.TextChanged -= value2;
				}
				_txtSATaxPaid = value;
				text_Changed = _txtSATaxPaid;
				if (text_Changed != null)
				{
					text_Changed.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTDSPaid
		{
			get
			{
				return _txtTDSPaid;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTDSPaid_TextChanged;
				System.Windows.Forms.TextBox text_Changed = _txtTDSPaid;
				if (text_Changed != null)
				{
					text_Changed.TextChanged -= value2;
				}
				_txtTDSPaid = value;
				text_Changed = _txtTDSPaid;
				if (text_Changed != null)
				{
					text_Changed.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAdvTaxPaid
		{
			get
			{
				return _txtAdvTaxPaid;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAdvTaxPaid_TextChanged;
				System.Windows.Forms.TextBox text_Changed = _txtAdvTaxPaid;
				if (text_Changed != null)
				{
					text_Changed.TextChanged -= value2;
				}
				_txtAdvTaxPaid = value;
				text_Changed = _txtAdvTaxPaid;
				if (text_Changed != null)
				{
					text_Changed.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label56
		{
			get
			{
				return _Label56;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label56 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label55
		{
			get
			{
				return _Label55;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label55 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label54
		{
			get
			{
				return _Label54;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label54 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label53
		{
			get
			{
				return _Label53;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label53 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label52
		{
			get
			{
				return _Label52;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label52 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotAmtClaimed
		{
			get
			{
				return _txtTotAmtClaimed;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotAmtClaimed = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotTaxDctdOthThanSal
		{
			get
			{
				return _txtTotTaxDctdOthThanSal;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotTaxDctdOthThanSal = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label49
		{
			get
			{
				return _Label49;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label49 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprTDS16A
		{
			get
			{
				return _sprTDS16A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprTDS16A_Advance1;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprTDS16A_Change;
				MouseEventHandler value4 = sprTDS16A_MouseDown;
				FarPoint.Win.Spread.CellClickEventHandler value5 = sprTDS16A_CellClick;
				FarPoint.Win.Spread.FpSpread sprTDS16A = _sprTDS16A;
				if (sprTDS16A != null)
				{
					sprTDS16A.Advance -= value2;
					sprTDS16A.Change -= value3;
					sprTDS16A.MouseDown -= value4;
					sprTDS16A.CellClick -= value5;
				}
				_sprTDS16A = value;
				sprTDS16A = _sprTDS16A;
				if (sprTDS16A != null)
				{
					sprTDS16A.Advance += value2;
					sprTDS16A.Change += value3;
					sprTDS16A.MouseDown += value4;
					sprTDS16A.CellClick += value5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprTDS16A_Sheet1
		{
			get
			{
				return _sprTDS16A_Sheet1;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprTDS16A_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtRefund
		{
			get
			{
				return _txtRefund;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtRefund = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label58
		{
			get
			{
				return _Label58;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label58 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotAdvTxAmt
		{
			get
			{
				return _txtTotAdvTxAmt;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotAdvTxAmt = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label50
		{
			get
			{
				return _Label50;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label50 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotTaxDeductedFrmSal
		{
			get
			{
				return _txtTotTaxDeductedFrmSal;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotTaxDeductedFrmSal = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox mskNoticeDate
		{
			get
			{
				return _mskNoticeDate;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_mskNoticeDate = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label86
		{
			get
			{
				return _Label86;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label86 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label89
		{
			get
			{
				return _Label89;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label89 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label88
		{
			get
			{
				return _Label88;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label88 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPayableAfterRebate
		{
			get
			{
				return _txtTaxPayableAfterRebate;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtTaxPayableAfterRebate_TextChanged;
				System.Windows.Forms.TextBox text_Changed = _txtTaxPayableAfterRebate;
				if (text_Changed != null)
				{
					text_Changed.TextChanged -= value2;
				}
				_txtTaxPayableAfterRebate = value;
				text_Changed = _txtTaxPayableAfterRebate;
				if (text_Changed != null)
				{
					text_Changed.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt87A
		{
			get
			{
				return _txt87A;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt87A_TextChanged;
				System.Windows.Forms.TextBox text_Changed = _txt87A;
				if (text_Changed != null)
				{
					text_Changed.TextChanged -= value2;
				}
				_txt87A = value;
				text_Changed = _txt87A;
				if (text_Changed != null)
				{
					text_Changed.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label lblFillFrom
		{
			get
			{
				return _lblFillFrom;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_lblFillFrom = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox txtPAN
		{
			get
			{
				return _txtPAN;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtPAN = value;
			}
		}

		internal virtual System.Windows.Forms.Panel Panel4
		{
			get
			{
				return _Panel4;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Panel4 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage7
		{
			get
			{
				return _TabPage7;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage7 = value;
			}
		}

		internal virtual System.Windows.Forms.MaskedTextBox txtVerificationPAN
		{
			get
			{
				return _txtVerificationPAN;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtVerificationPAN = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label4
		{
			get
			{
				return _Label4;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label4 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label20
		{
			get
			{
				return _Label20;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label20 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label57
		{
			get
			{
				return _Label57;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label57 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label45
		{
			get
			{
				return _Label45;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label45 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label51
		{
			get
			{
				return _Label51;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label51 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label47
		{
			get
			{
				return _Label47;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label47 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label60
		{
			get
			{
				return _Label60;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label60 = value;
			}
		}
		
		public frmITR1_26()
		{
			Load += new EventHandler(ITR1_Load);
			FormClosing += new System.Windows.Forms.FormClosingEventHandler(frmITR1_FormClosing);
			KeyDown += new System.Windows.Forms.KeyEventHandler(frmITR1_KeyDown);
			dtTaxDetails = new System.Data.DataTable();
			dtAssesseeInfo = new System.Data.DataTable();
			blnFormLoad = false;
			blnNonAck = false;
			textpattern = "^[ A-Za-z0-9!@#$%&*()_+;:',.<>=?/|\\\\\\\\[\\\\]\\\"`'\\t\\r\\n{}-]*$";
			bw = new System.ComponentModel.BackgroundWorker();
			intM = 0;
			InitializeComponent();
		}

		internal virtual System.Windows.Forms.Label Label289
		{
			get
			{
				return _Label289;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label289 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label287
		{
			get
			{
				return _Label287;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label287 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label286
		{
			get
			{
				return _Label286;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label286 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label284
		{
			get
			{
				return _Label284;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label284 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label283
		{
			get
			{
				return _Label283;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label283 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label282
		{
			get
			{
				return _Label282;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label282 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label281
		{
			get
			{
				return _Label281;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label281 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label280
		{
			get
			{
				return _Label280;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label280 = value;
			}
		}
		internal virtual System.Windows.Forms.Label Label279
		{
			get
			{
				return _Label279;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label279 = value;
			}
		}
		internal virtual System.Windows.Forms.PictureBox picValidateJson
		{
			get
			{
				return _picValidateJson;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = picValidateJson_Click;
				EventHandler value3 = picValidateJson_MouseEnter;
				System.Windows.Forms.PictureBox picValidateJson = _picValidateJson;
				if (picValidateJson != null)
				{
					picValidateJson.Click -= value2;
					picValidateJson.MouseEnter -= value3;
				}
				_picValidateJson = value;
				picValidateJson = _picValidateJson;
				if (picValidateJson != null)
				{
					picValidateJson.Click += value2;
					picValidateJson.MouseEnter += value3;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicFillFrmComputation
		{
			get
			{
				return _PicFillFrmComputation;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicFillFrmComputation_Click;
				EventHandler value3 = PicFillFrmComputation_MouseEnter;
				System.Windows.Forms.PictureBox picFillFrmComputation = _PicFillFrmComputation;
				if (picFillFrmComputation != null)
				{
					picFillFrmComputation.Click -= value2;
					picFillFrmComputation.MouseEnter -= value3;
				}
				_PicFillFrmComputation = value;
				picFillFrmComputation = _PicFillFrmComputation;
				if (picFillFrmComputation != null)
				{
					picFillFrmComputation.Click += value2;
					picFillFrmComputation.MouseEnter += value3;
				}
			}
		}
		internal virtual System.Windows.Forms.PictureBox PicNonEReturnAckno
		{
			get
			{
				return _PicNonEReturnAckno;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicNonEReturnAckno_MouseEnter;
				EventHandler value3 = PicNonEReturnAckno_Click;
				System.Windows.Forms.PictureBox picNonEReturnAckno = _PicNonEReturnAckno;
				if (picNonEReturnAckno != null)
				{
					picNonEReturnAckno.MouseEnter -= value2;
					picNonEReturnAckno.Click -= value3;
				}
				_PicNonEReturnAckno = value;
				picNonEReturnAckno = _PicNonEReturnAckno;
				if (picNonEReturnAckno != null)
				{
					picNonEReturnAckno.MouseEnter += value2;
					picNonEReturnAckno.Click += value3;
				}
			}
		}

		internal virtual System.Windows.Forms.PictureBox PicValidateData
		{
			get
			{
				return _PicValidateData;
			}
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = PicValidateData_Click;
				EventHandler value3 = PicValidateData_MouseEnter;
				System.Windows.Forms.PictureBox picValidateData = _PicValidateData;
				if (picValidateData != null)
				{
					picValidateData.Click -= value2;
					picValidateData.MouseEnter -= value3;
				}
				_PicValidateData = value;
				picValidateData = _PicValidateData;
				if (picValidateData != null)
				{
					picValidateData.Click += value2;
					picValidateData.MouseEnter += value3;
				}
			}
		}
	}
}
