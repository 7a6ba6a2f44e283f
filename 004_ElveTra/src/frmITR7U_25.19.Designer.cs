using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR7U_25 : Form
	{
		[AccessedThroughProperty("sprITRUTxPayment")]
		private FpSpread _sprITRUTxPayment;

		[AccessedThroughProperty("sprITRUTxPayment_Sheet1")]
		private SheetView _sprITRUTxPayment_Sheet1;

		[AccessedThroughProperty("txtITRU140B")]
		private TextBox _txtITRU140B;

		[AccessedThroughProperty("Label907")]
		private Label _Label907;

		[AccessedThroughProperty("Label908")]
		private Label _Label908;

		[AccessedThroughProperty("txtITRUTax140B")]
		private TextBox _txtITRUTax140B;

		[AccessedThroughProperty("txtITRURegularSA")]
		private TextBox _txtITRURegularSA;

		[AccessedThroughProperty("txtITRU234F")]
		private TextBox _txtITRU234F;

		[AccessedThroughProperty("txtITRURefundIssue")]
		private TextBox _txtITRURefundIssue;

		[AccessedThroughProperty("txtITRURefundClaimed")]
		private TextBox _txtITRURefundClaimed;

		[AccessedThroughProperty("txtITRUAmtPayableonLastValidRet")]
		private TextBox _txtITRUAmtPayableonLastValidRet;

		[AccessedThroughProperty("txtITRUAmtPayable")]
		private TextBox _txtITRUAmtPayable;

		[AccessedThroughProperty("txtITRUTaxDue")]
		private TextBox _txtITRUTaxDue;

		[AccessedThroughProperty("txtITRUNetAmtPayable")]
		private TextBox _txtITRUNetAmtPayable;

		[AccessedThroughProperty("txtITRUAddiTaxLia")]
		private TextBox _txtITRUAddiTaxLia;

		[AccessedThroughProperty("txtITRUAggTaxLiaRefundNotIssue")]
		private TextBox _txtITRUAggTaxLiaRefundNotIssue;

		[AccessedThroughProperty("txtITRUAggTaxLiaRefundIssue")]
		private TextBox _txtITRUAggTaxLiaRefundIssue;

		[AccessedThroughProperty("Label910")]
		private Label _Label910;

		[AccessedThroughProperty("Label911")]
		private Label _Label911;

		[AccessedThroughProperty("Label912")]
		private Label _Label912;

		[AccessedThroughProperty("Label913")]
		private Label _Label913;

		[AccessedThroughProperty("txtITRUtotInconLastValidRet")]
		private TextBox _txtITRUtotInconLastValidRet;

		[AccessedThroughProperty("Label914")]
		private Label _Label914;

		[AccessedThroughProperty("txtITRUTotHead")]
		private TextBox _txtITRUTotHead;

		[AccessedThroughProperty("Label915")]
		private Label _Label915;

		[AccessedThroughProperty("Label916")]
		private Label _Label916;

		[AccessedThroughProperty("txtITRUCG")]
		private TextBox _txtITRUCG;

		[AccessedThroughProperty("Label917")]
		private Label _Label917;

		[AccessedThroughProperty("txtITRUHP")]
		private TextBox _txtITRUHP;

		[AccessedThroughProperty("Label918")]
		private Label _Label918;

		[AccessedThroughProperty("txtITRUOS")]
		private TextBox _txtITRUOS;

		[AccessedThroughProperty("Label919")]
		private Label _Label919;

		[AccessedThroughProperty("Label920")]
		private Label _Label920;

		[AccessedThroughProperty("Label921")]
		private Label _Label921;

		[AccessedThroughProperty("txtITRUTotIncPartBTI")]
		private TextBox _txtITRUTotIncPartBTI;

		[AccessedThroughProperty("txtITRUBP")]
		private TextBox _txtITRUBP;

		[AccessedThroughProperty("Label922")]
		private Label _Label922;

		[AccessedThroughProperty("Label923")]
		private Label _Label923;

		[AccessedThroughProperty("txtITRUAmtRefundable")]
		private TextBox _txtITRUAmtRefundable;

		[AccessedThroughProperty("txtITRUSal")]
		private TextBox _txtITRUSal;

		[AccessedThroughProperty("Label924")]
		private Label _Label924;

		[AccessedThroughProperty("Label925")]
		private Label _Label925;

		[AccessedThroughProperty("Label926")]
		private Label _Label926;

		[AccessedThroughProperty("Label927")]
		private Label _Label927;

		[AccessedThroughProperty("Label928")]
		private Label _Label928;

		[AccessedThroughProperty("Label929")]
		private Label _Label929;

		[AccessedThroughProperty("Label930")]
		private Label _Label930;

		[AccessedThroughProperty("Label931")]
		private Label _Label931;

		[AccessedThroughProperty("Label932")]
		private Label _Label932;

		[AccessedThroughProperty("Label933")]
		private Label _Label933;

		[AccessedThroughProperty("Label934")]
		private Label _Label934;

		[AccessedThroughProperty("Label909")]
		private Label _Label909;

		internal virtual FpSpread sprITRUTxPayment
		{
			get
			{
				return this._sprITRUTxPayment;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = new AdvanceEventHandler(this.sprITRUTxPayment_Advance);
				ChangeEventHandler value3 = new ChangeEventHandler(this.sprITRUTxPayment_Change);
				MouseEventHandler value4 = new MouseEventHandler(this.sprITRUTxPayment_MouseDown);
				FpSpread fpSpread = this._sprITRUTxPayment;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseDown -= value4;
				}
				this._sprITRUTxPayment = value;
				fpSpread = this._sprITRUTxPayment;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.MouseDown += value4;
				}
			}
		}

		internal virtual SheetView sprITRUTxPayment_Sheet1
		{
			get
			{
				return this._sprITRUTxPayment_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._sprITRUTxPayment_Sheet1 = value;
			}
		}

		internal virtual TextBox txtITRU140B
		{
			get
			{
				return this._txtITRU140B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRU140B_TextChanged);
				TextBox textBox = this._txtITRU140B;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRU140B = value;
				textBox = this._txtITRU140B;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label907
		{
			get
			{
				return this._Label907;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label907 = value;
			}
		}

		internal virtual Label Label908
		{
			get
			{
				return this._Label908;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label908 = value;
			}
		}

		internal virtual TextBox txtITRUTax140B
		{
			get
			{
				return this._txtITRUTax140B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUTax140B_TextChanged);
				TextBox textBox = this._txtITRUTax140B;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUTax140B = value;
				textBox = this._txtITRUTax140B;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRURegularSA
		{
			get
			{
				return this._txtITRURegularSA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox textBox = this._txtITRURegularSA;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRURegularSA = value;
				textBox = this._txtITRURegularSA;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRU234F
		{
			get
			{
				return this._txtITRU234F;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAggTaxLiaRefundNotIssue_TextChanged);
				TextBox textBox = this._txtITRU234F;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRU234F = value;
				textBox = this._txtITRU234F;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRURefundIssue
		{
			get
			{
				return this._txtITRURefundIssue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox textBox = this._txtITRURefundIssue;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRURefundIssue = value;
				textBox = this._txtITRURefundIssue;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRURefundClaimed
		{
			get
			{
				return this._txtITRURefundClaimed;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox textBox = this._txtITRURefundClaimed;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRURefundClaimed = value;
				textBox = this._txtITRURefundClaimed;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRUAmtPayableonLastValidRet
		{
			get
			{
				return this._txtITRUAmtPayableonLastValidRet;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox textBox = this._txtITRUAmtPayableonLastValidRet;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUAmtPayableonLastValidRet = value;
				textBox = this._txtITRUAmtPayableonLastValidRet;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRUAmtPayable
		{
			get
			{
				return this._txtITRUAmtPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox textBox = this._txtITRUAmtPayable;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUAmtPayable = value;
				textBox = this._txtITRUAmtPayable;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRUTaxDue
		{
			get
			{
				return this._txtITRUTaxDue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUTaxDue = value;
			}
		}

		internal virtual TextBox txtITRUNetAmtPayable
		{
			get
			{
				return this._txtITRUNetAmtPayable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUNetAmtPayable = value;
			}
		}

		internal virtual TextBox txtITRUAddiTaxLia
		{
			get
			{
				return this._txtITRUAddiTaxLia;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUAddiTaxLia_TextChanged);
				TextBox textBox = this._txtITRUAddiTaxLia;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUAddiTaxLia = value;
				textBox = this._txtITRUAddiTaxLia;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRUAggTaxLiaRefundNotIssue
		{
			get
			{
				return this._txtITRUAggTaxLiaRefundNotIssue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAggTaxLiaRefundNotIssue_TextChanged);
				TextBox textBox = this._txtITRUAggTaxLiaRefundNotIssue;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUAggTaxLiaRefundNotIssue = value;
				textBox = this._txtITRUAggTaxLiaRefundNotIssue;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRUAggTaxLiaRefundIssue
		{
			get
			{
				return this._txtITRUAggTaxLiaRefundIssue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtAggTaxLiaRefundNotIssue_TextChanged);
				TextBox textBox = this._txtITRUAggTaxLiaRefundIssue;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUAggTaxLiaRefundIssue = value;
				textBox = this._txtITRUAggTaxLiaRefundIssue;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label910
		{
			get
			{
				return this._Label910;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label910 = value;
			}
		}

		internal virtual Label Label911
		{
			get
			{
				return this._Label911;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label911 = value;
			}
		}

		internal virtual Label Label912
		{
			get
			{
				return this._Label912;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label912 = value;
			}
		}

		internal virtual Label Label913
		{
			get
			{
				return this._Label913;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label913 = value;
			}
		}

		internal virtual TextBox txtITRUtotInconLastValidRet
		{
			get
			{
				return this._txtITRUtotInconLastValidRet;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUtotInconLastValidRet = value;
			}
		}

		internal virtual Label Label914
		{
			get
			{
				return this._Label914;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label914 = value;
			}
		}

		internal virtual TextBox txtITRUTotHead
		{
			get
			{
				return this._txtITRUTotHead;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUTotHead_TextChanged);
				TextBox textBox = this._txtITRUTotHead;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUTotHead = value;
				textBox = this._txtITRUTotHead;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label915
		{
			get
			{
				return this._Label915;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label915 = value;
			}
		}

		internal virtual Label Label916
		{
			get
			{
				return this._Label916;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label916 = value;
			}
		}

		internal virtual TextBox txtITRUCG
		{
			get
			{
				return this._txtITRUCG;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox textBox = this._txtITRUCG;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUCG = value;
				textBox = this._txtITRUCG;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label917
		{
			get
			{
				return this._Label917;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label917 = value;
			}
		}

		internal virtual TextBox txtITRUHP
		{
			get
			{
				return this._txtITRUHP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox textBox = this._txtITRUHP;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUHP = value;
				textBox = this._txtITRUHP;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label918
		{
			get
			{
				return this._Label918;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label918 = value;
			}
		}

		internal virtual TextBox txtITRUOS
		{
			get
			{
				return this._txtITRUOS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox textBox = this._txtITRUOS;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUOS = value;
				textBox = this._txtITRUOS;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label919
		{
			get
			{
				return this._Label919;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label919 = value;
			}
		}

		internal virtual Label Label920
		{
			get
			{
				return this._Label920;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label920 = value;
			}
		}

		internal virtual Label Label921
		{
			get
			{
				return this._Label921;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label921 = value;
			}
		}

		internal virtual TextBox txtITRUTotIncPartBTI
		{
			get
			{
				return this._txtITRUTotIncPartBTI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._txtITRUTotIncPartBTI = value;
			}
		}

		internal virtual TextBox txtITRUBP
		{
			get
			{
				return this._txtITRUBP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox textBox = this._txtITRUBP;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUBP = value;
				textBox = this._txtITRUBP;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label922
		{
			get
			{
				return this._Label922;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label922 = value;
			}
		}

		internal virtual Label Label923
		{
			get
			{
				return this._Label923;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label923 = value;
			}
		}

		internal virtual TextBox txtITRUAmtRefundable
		{
			get
			{
				return this._txtITRUAmtRefundable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUAmtPayable_TextChanged);
				TextBox textBox = this._txtITRUAmtRefundable;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUAmtRefundable = value;
				textBox = this._txtITRUAmtRefundable;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtITRUSal
		{
			get
			{
				return this._txtITRUSal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = new EventHandler(this.txtITRUSal_TextChanged);
				TextBox textBox = this._txtITRUSal;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				this._txtITRUSal = value;
				textBox = this._txtITRUSal;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label924
		{
			get
			{
				return this._Label924;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label924 = value;
			}
		}

		internal virtual Label Label925
		{
			get
			{
				return this._Label925;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label925 = value;
			}
		}

		internal virtual Label Label926
		{
			get
			{
				return this._Label926;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label926 = value;
			}
		}

		internal virtual Label Label927
		{
			get
			{
				return this._Label927;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label927 = value;
			}
		}

		internal virtual Label Label928
		{
			get
			{
				return this._Label928;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label928 = value;
			}
		}

		internal virtual Label Label929
		{
			get
			{
				return this._Label929;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label929 = value;
			}
		}

		internal virtual Label Label930
		{
			get
			{
				return this._Label930;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label930 = value;
			}
		}

		internal virtual Label Label931
		{
			get
			{
				return this._Label931;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label931 = value;
			}
		}

		internal virtual Label Label932
		{
			get
			{
				return this._Label932;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label932 = value;
			}
		}

		internal virtual Label Label933
		{
			get
			{
				return this._Label933;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label933 = value;
			}
		}

		internal virtual Label Label934
		{
			get
			{
				return this._Label934;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label934 = value;
			}
		}

		internal virtual Label Label909
		{
			get
			{
				return this._Label909;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				this._Label909 = value;
			}
		}

		private void frmITR7_FormClosing(object sender, FormClosingEventArgs e)
		{
			new clsReturnFile().ReadFile(this.dtAssesseeInfo.Rows[0]["File_No"].ToString());
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void frmITR7_KeyDown(object sender, KeyEventArgs e)
		{
			if (e.KeyCode == Keys.F2)
			{
				this.PicFillFrmComputation_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F3)
			{
				this.PicSave_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F4)
			{
				this.PicValidateData_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F5)
			{
				this.PicNonEReturnAckno_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F6)
			{
				this.PicGenerateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F7)
			{
				this.picValidateJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F8)
			{
				this.PicPreview_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F9)
			{
				this.PicPrint_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F10)
			{
				this.PicImportJson_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.F11)
			{
				this.PicUploadReturn_Click(RuntimeHelpers.GetObjectValue(sender), e);
			}
			else if (e.KeyCode == Keys.Escape)
			{
				ProjectData.EndApp();
			}
		}
	}
}
