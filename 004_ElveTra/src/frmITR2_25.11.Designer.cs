using System;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR2_25 : global::System.Windows.Forms.Form
	{
		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOSTotSI")]
		private System.Windows.Forms.TextBox _txtOSTotSI;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOS69D")]
		private System.Windows.Forms.TextBox _txtOS69D;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOS_SI_PassIncome")]
		private System.Windows.Forms.TextBox _txtOS_SI_PassIncome;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOSOthers")]
		private System.Windows.Forms.TextBox _txtOSOthers;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label149")]
		private System.Windows.Forms.Label _Label149;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label175")]
		private System.Windows.Forms.Label _Label175;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80TTBAllowable")]
		private System.Windows.Forms.TextBox _txt80TTBAllowable;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txt80TTBAmt")]
		private System.Windows.Forms.TextBox _txt80TTBAmt;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label235")]
		private System.Windows.Forms.Label _Label235;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalOthDonat80G")]
		private System.Windows.Forms.TextBox _txtTotalOthDonat80G;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTotalCashDonat80G")]
		private System.Windows.Forms.TextBox _txtTotalCashDonat80G;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationD")]
		private System.Windows.Forms.TextBox _txtOthDonationD;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationd")]
		private System.Windows.Forms.TextBox _txtCashDonationd;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationC")]
		private System.Windows.Forms.TextBox _txtOthDonationC;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationC")]
		private System.Windows.Forms.TextBox _txtCashDonationC;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationB")]
		private System.Windows.Forms.TextBox _txtCashDonationB;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationB")]
		private System.Windows.Forms.TextBox _txtOthDonationB;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtOthDonationA")]
		private System.Windows.Forms.TextBox _txtOthDonationA;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtCashDonationA")]
		private System.Windows.Forms.TextBox _txtCashDonationA;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprEIagri")]
		private FarPoint.Win.Spread.FpSpread _sprEIagri;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprEIagri_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprEIagri_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label188")]
		private System.Windows.Forms.Label _Label188;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprEmtDTAA")]
		private FarPoint.Win.Spread.FpSpread _sprEmtDTAA;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprEmtDTAA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprEmtDTAA_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label236")]
		private System.Windows.Forms.Label _Label236;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label293")]
		private System.Windows.Forms.Label _Label293;

		[System.Runtime.CompilerServices.AccessedThroughProperty("TabPage20")]
		private System.Windows.Forms.TabPage _TabPage20;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label381")]
		private System.Windows.Forms.Label _Label381;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label380")]
		private System.Windows.Forms.Label _Label380;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label379")]
		private System.Windows.Forms.Label _Label379;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchAMTC")]
		private FarPoint.Win.Spread.FpSpread _sprSchAMTC;

		[System.Runtime.CompilerServices.AccessedThroughProperty("sprSchAMTC_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSchAMTC_Sheet1;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label294")]
		private System.Windows.Forms.Label _Label294;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label295")]
		private System.Windows.Forms.Label _Label295;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label384")]
		private System.Windows.Forms.Label _Label384;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label383")]
		private System.Windows.Forms.Label _Label383;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label382")]
		private System.Windows.Forms.Label _Label382;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtAMTJC")]
		private System.Windows.Forms.TextBox _txtAMTJC;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtAMTTotAdj")]
		private System.Windows.Forms.TextBox _txtAMTTotAdj;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtAMTAdj")]
		private System.Windows.Forms.TextBox _txtAMTAdj;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtAMTTotInc")]
		private System.Windows.Forms.TextBox _txtAMTTotInc;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label385")]
		private System.Windows.Forms.Label _Label385;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTI115JC")]
		private System.Windows.Forms.TextBox _txtTI115JC;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtdeemedTax")]
		private System.Windows.Forms.TextBox _txtdeemedTax;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label386")]
		private System.Windows.Forms.Label _Label386;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtdeemedEducation")]
		private System.Windows.Forms.TextBox _txtdeemedEducation;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label387")]
		private System.Windows.Forms.Label _Label387;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtDeemedSurcharge")]
		private System.Windows.Forms.TextBox _txtDeemedSurcharge;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label388")]
		private System.Windows.Forms.Label _Label388;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label389")]
		private System.Windows.Forms.Label _Label389;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label392")]
		private System.Windows.Forms.Label _Label392;

		[System.Runtime.CompilerServices.AccessedThroughProperty("txtTaxPaid115JD")]
		private System.Windows.Forms.TextBox _txtTaxPaid115JD;

		[System.Runtime.CompilerServices.AccessedThroughProperty("Label391")]
		private System.Windows.Forms.Label _Label391;

		internal virtual System.Windows.Forms.TextBox txtOSTotSI
		{
			get
			{
				return _txtOSTotSI;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtIncomeFrmOthSrc_TextChanged;
				TextBox textBox = _txtOSTotSI;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtOSTotSI = value;
				textBox = _txtOSTotSI;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS69D
		{
			get
			{
				return _txtOS69D;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOS68_TextChanged;
				TextBox textBox = _txtOS69D;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtOS69D = value;
				textBox = _txtOS69D;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOS_SI_PassIncome
		{
			get
			{
				return _txtOS_SI_PassIncome;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtWinningFromLotteries_TextChanged;
				TextBox textBox = _txtOS_SI_PassIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtOS_SI_PassIncome = value;
				textBox = _txtOS_SI_PassIncome;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOSOthers
		{
			get
			{
				return _txtOSOthers;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDividendsIncome_TextChanged;
				TextBox textBox = _txtOSOthers;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtOSOthers = value;
				textBox = _txtOSOthers;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label149
		{
			get
			{
				return _Label149;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label149 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label175
		{
			get
			{
				return _Label175;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label175 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80TTBAllowable
		{
			get
			{
				return _txt80TTBAllowable;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAllowable_TextChanged;
				TextBox textBox = _txt80TTBAllowable;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt80TTBAllowable = value;
				textBox = _txt80TTBAllowable;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txt80TTBAmt
		{
			get
			{
				return _txt80TTBAmt;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txt80CAmt_TextChanged;
				TextBox textBox = _txt80TTBAmt;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txt80TTBAmt = value;
				textBox = _txt80TTBAmt;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label235
		{
			get
			{
				return _Label235;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label235 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalOthDonat80G
		{
			get
			{
				return _txtTotalOthDonat80G;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalOthDonat80G = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTotalCashDonat80G
		{
			get
			{
				return _txtTotalCashDonat80G;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalCashDonat80G = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOthDonationD
		{
			get
			{
				return _txtOthDonationD;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox textBox = _txtOthDonationD;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtOthDonationD = value;
				textBox = _txtOthDonationD;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCashDonationd
		{
			get
			{
				return _txtCashDonationd;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox textBox = _txtCashDonationd;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtCashDonationd = value;
				textBox = _txtCashDonationd;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOthDonationC
		{
			get
			{
				return _txtOthDonationC;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox textBox = _txtOthDonationC;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtOthDonationC = value;
				textBox = _txtOthDonationC;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCashDonationC
		{
			get
			{
				return _txtCashDonationC;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox textBox = _txtCashDonationC;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtCashDonationC = value;
				textBox = _txtCashDonationC;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCashDonationB
		{
			get
			{
				return _txtCashDonationB;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox textBox = _txtCashDonationB;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtCashDonationB = value;
				textBox = _txtCashDonationB;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOthDonationB
		{
			get
			{
				return _txtOthDonationB;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox textBox = _txtOthDonationB;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtOthDonationB = value;
				textBox = _txtOthDonationB;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtOthDonationA
		{
			get
			{
				return _txtOthDonationA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtOthDonationA_TextChanged;
				TextBox textBox = _txtOthDonationA;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtOthDonationA = value;
				textBox = _txtOthDonationA;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtCashDonationA
		{
			get
			{
				return _txtCashDonationA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtCashDonationA_TextChanged;
				TextBox textBox = _txtCashDonationA;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtCashDonationA = value;
				textBox = _txtCashDonationA;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprEIagri
		{
			get
			{
				return _sprEIagri;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = sprEIagri_Enter;
				EventHandler value3 = sprEIagri_Leave;
				FarPoint.Win.Spread.AdvanceEventHandler value4 = sprEIagri_Advance;
				System.Windows.Forms.MouseEventHandler value5 = sprEIagri_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprEIagri;
				if (fpSpread != null)
				{
					((System.Windows.Forms.Control)fpSpread).Enter -= value2;
					((System.Windows.Forms.Control)fpSpread).Leave -= value3;
					fpSpread.Advance -= value4;
					((System.Windows.Forms.Control)fpSpread).MouseDown -= value5;
				}
				_sprEIagri = value;
				fpSpread = _sprEIagri;
				if (fpSpread != null)
				{
					((System.Windows.Forms.Control)fpSpread).Enter += value2;
					((System.Windows.Forms.Control)fpSpread).Leave += value3;
					fpSpread.Advance += value4;
					((System.Windows.Forms.Control)fpSpread).MouseDown += value5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprEIagri_Sheet1
		{
			get
			{
				return _sprEIagri_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprEIagri_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label188
		{
			get
			{
				return _Label188;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label188 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprEmtDTAA
		{
			get
			{
				return _sprEmtDTAA;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprEmtDTAA_Change;
				FarPoint.Win.Spread.AdvanceEventHandler value3 = sprEmtDTAA_Advance;
				System.Windows.Forms.MouseEventHandler value4 = sprEmtDTAA_MouseDown;
				FarPoint.Win.Spread.EditorNotifyEventHandler value5 = sprEmtDTAA_ComboCloseUp;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprEmtDTAA;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.Advance -= value3;
					((System.Windows.Forms.Control)fpSpread).MouseDown -= value4;
					fpSpread.ComboCloseUp -= value5;
				}
				_sprEmtDTAA = value;
				fpSpread = _sprEmtDTAA;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.Advance += value3;
					((System.Windows.Forms.Control)fpSpread).MouseDown += value4;
					fpSpread.ComboCloseUp += value5;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprEmtDTAA_Sheet1
		{
			get
			{
				return _sprEmtDTAA_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprEmtDTAA_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label236
		{
			get
			{
				return _Label236;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label236 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label293
		{
			get
			{
				return _Label293;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label293 = value;
			}
		}

		internal virtual System.Windows.Forms.TabPage TabPage20
		{
			get
			{
				return _TabPage20;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_TabPage20 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label381
		{
			get
			{
				return _Label381;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label381 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label380
		{
			get
			{
				return _Label380;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label380 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label379
		{
			get
			{
				return _Label379;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label379 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSchAMTC
		{
			get
			{
				return _sprSchAMTC;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler value2 = sprSchAMTC_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprSchAMTC;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				_sprSchAMTC = value;
				fpSpread = _sprSchAMTC;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSchAMTC_Sheet1
		{
			get
			{
				return _sprSchAMTC_Sheet1;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_sprSchAMTC_Sheet1 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label294
		{
			get
			{
				return _Label294;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label294 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label295
		{
			get
			{
				return _Label295;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label295 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label384
		{
			get
			{
				return _Label384;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label384 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label383
		{
			get
			{
				return _Label383;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label383 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label382
		{
			get
			{
				return _Label382;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label382 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAMTJC
		{
			get
			{
				return _txtAMTJC;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAMTJC_TextChanged;
				TextBox textBox = _txtAMTJC;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtAMTJC = value;
				textBox = _txtAMTJC;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAMTTotAdj
		{
			get
			{
				return _txtAMTTotAdj;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAMTTotInc_TextChanged;
				TextBox textBox = _txtAMTTotAdj;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtAMTTotAdj = value;
				textBox = _txtAMTTotAdj;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAMTAdj
		{
			get
			{
				return _txtAMTAdj;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAMTTotInc_TextChanged;
				TextBox textBox = _txtAMTAdj;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtAMTAdj = value;
				textBox = _txtAMTAdj;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.TextBox txtAMTTotInc
		{
			get
			{
				return _txtAMTTotInc;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtAMTTotInc_TextChanged;
				TextBox textBox = _txtAMTTotInc;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtAMTTotInc = value;
				textBox = _txtAMTTotInc;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label385
		{
			get
			{
				return _Label385;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label385 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTI115JC
		{
			get
			{
				return _txtTI115JC;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtTI115JC = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtdeemedTax
		{
			get
			{
				return _txtdeemedTax;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossTaxLiability_TextChanged;
				TextBox textBox = _txtdeemedTax;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtdeemedTax = value;
				textBox = _txtdeemedTax;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label386
		{
			get
			{
				return _Label386;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label386 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtdeemedEducation
		{
			get
			{
				return _txtdeemedEducation;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_txtdeemedEducation = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label387
		{
			get
			{
				return _Label387;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label387 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtDeemedSurcharge
		{
			get
			{
				return _txtDeemedSurcharge;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtDeemedSurcharge_TextChanged;
				TextBox textBox = _txtDeemedSurcharge;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtDeemedSurcharge = value;
				textBox = _txtDeemedSurcharge;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label388
		{
			get
			{
				return _Label388;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label388 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label389
		{
			get
			{
				return _Label389;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label389 = value;
			}
		}

		internal virtual System.Windows.Forms.Label Label392
		{
			get
			{
				return _Label392;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label392 = value;
			}
		}

		internal virtual System.Windows.Forms.TextBox txtTaxPaid115JD
		{
			get
			{
				return _txtTaxPaid115JD;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = txtGrossTaxPayable_TextChanged;
				TextBox textBox = _txtTaxPaid115JD;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_txtTaxPaid115JD = value;
				textBox = _txtTaxPaid115JD;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label391
		{
			get
			{
				return _Label391;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				_Label391 = value;
			}
		}
	}
}
