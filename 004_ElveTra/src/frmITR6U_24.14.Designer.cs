using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		[AccessedThroughProperty("txtHPArrears")]
		private TextBox _txtHPArrears;

		[AccessedThroughProperty("sprSTCGLand")]
		private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

		[AccessedThroughProperty("sprSTCGLand_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;

		[AccessedThroughProperty("sprLTCGLand")]
		private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

		[AccessedThroughProperty("sprLTCGLand_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;

		[AccessedThroughProperty("txtOSOthers")]
		private TextBox _txtOSOthers;

		[AccessedThroughProperty("Label175")]
		private Label _Label175;

		[AccessedThroughProperty("sprOSOther")]
		private FarPoint.Win.Spread.FpSpread _sprOSOther;

		[AccessedThroughProperty("sprOSOther_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprOSOther_Sheet1;

		[AccessedThroughProperty("txtanyotherpropinadeqcons562x")]
		private TextBox _txtanyotherpropinadeqcons562x;

		[AccessedThroughProperty("txtanyotherpropwithoutcons562x")]
		private TextBox _txtanyotherpropwithoutcons562x;

		[AccessedThroughProperty("txtimmovpropinadeqcons562x")]
		private TextBox _txtimmovpropinadeqcons562x;

		[AccessedThroughProperty("txtimmovpropwithoutcons562x")]
		private TextBox _txtimmovpropwithoutcons562x;

		[AccessedThroughProperty("txtOSaggrtvaluewithoutcons562x")]
		private TextBox _txtOSaggrtvaluewithoutcons562x;

		[AccessedThroughProperty("Label144")]
		private Label _Label144;

		[AccessedThroughProperty("Label145")]
		private Label _Label145;

		[AccessedThroughProperty("Label146")]
		private Label _Label146;

		[AccessedThroughProperty("Label147")]
		private Label _Label147;

		[AccessedThroughProperty("Label148")]
		private Label _Label148;

		[AccessedThroughProperty("txtTot562x")]
		private TextBox _txtTot562x;

		[AccessedThroughProperty("Label149")]
		private Label _Label149;

		[AccessedThroughProperty("txtOSPassInc")]
		private TextBox _txtOSPassInc;

		[AccessedThroughProperty("Label150")]
		private Label _Label150;

		[AccessedThroughProperty("txtOSotherinterest")]
		private TextBox _txtOSotherinterest;

		[AccessedThroughProperty("txtOSTaxRefund")]
		private TextBox _txtOSTaxRefund;

		[AccessedThroughProperty("txtOSTermDeposit")]
		private TextBox _txtOSTermDeposit;

		[AccessedThroughProperty("txtOSbnksaving")]
		private TextBox _txtOSbnksaving;

		[AccessedThroughProperty("Label151")]
		private Label _Label151;

		[AccessedThroughProperty("Label152")]
		private Label _Label152;

		[AccessedThroughProperty("Label153")]
		private Label _Label153;

		[AccessedThroughProperty("Label358")]
		private Label _Label358;

		[AccessedThroughProperty("Label154")]
		private Label _Label154;

		[AccessedThroughProperty("Label156")]
		private Label _Label156;

		[AccessedThroughProperty("txtDividendsIncome")]
		private TextBox _txtDividendsIncome;

		[AccessedThroughProperty("Label157")]
		private Label _Label157;

		[AccessedThroughProperty("txtInterestIncome")]
		private TextBox _txtInterestIncome;

		[AccessedThroughProperty("txtRentalIncome")]
		private TextBox _txtRentalIncome;

		[AccessedThroughProperty("Label158")]
		private Label _Label158;

		[AccessedThroughProperty("Label159")]
		private Label _Label159;

		[AccessedThroughProperty("txtOS69D")]
		private TextBox _txtOS69D;

		[AccessedThroughProperty("txtOS68")]
		private TextBox _txtOS68;

		[AccessedThroughProperty("txtOS69")]
		private TextBox _txtOS69;

		[AccessedThroughProperty("txtOS69A")]
		private TextBox _txtOS69A;

		[AccessedThroughProperty("txtOS69B")]
		private TextBox _txtOS69B;

		[AccessedThroughProperty("txtOS69C")]
		private TextBox _txtOS69C;

		[AccessedThroughProperty("txtOSTot115BBE")]
		private TextBox _txtOSTot115BBE;

		[AccessedThroughProperty("sprOSSI")]
		private FarPoint.Win.Spread.FpSpread _sprOSSI;

		[AccessedThroughProperty("sprOSSI_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

		internal virtual TextBox txtHPArrears
		{
			get
			{
				return _txtHPArrears;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtHPArrears = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
		{
			get
			{
				return _sprSTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprSTCGLand_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler handler2 = sprSTCGLand_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler handler3 = sprSTCGLand_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprSTCGLand;
				if (fpSpread != null)
				{
					fpSpread.Advance -= new FarPoint.Win.Spread.AdvanceEventHandler(handler);
					fpSpread.ButtonClicked -= new FarPoint.Win.Spread.EditorNotifyEventHandler(handler2);
					fpSpread.Change -= new FarPoint.Win.Spread.ChangeEventHandler(handler3);
				}

				_sprSTCGLand = value;
				fpSpread = _sprSTCGLand;
				if (fpSpread != null)
				{
					fpSpread.Advance += new FarPoint.Win.Spread.AdvanceEventHandler(handler);
					fpSpread.ButtonClicked += new FarPoint.Win.Spread.EditorNotifyEventHandler(handler2);
					fpSpread.Change += new FarPoint.Win.Spread.ChangeEventHandler(handler3);
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
		{
			get
			{
				return _sprSTCGLand_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCGLand_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
		{
			get
			{
				return _sprLTCGLand;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprLTCGLand_Advance;
				FarPoint.Win.Spread.EditorNotifyEventHandler handler2 = sprLTCGLand_ButtonClicked;
				FarPoint.Win.Spread.ChangeEventHandler handler3 = sprLTCGLand_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprLTCGLand;
				if (fpSpread != null)
				{
					fpSpread.Advance -= new FarPoint.Win.Spread.AdvanceEventHandler(handler);
					fpSpread.ButtonClicked -= new FarPoint.Win.Spread.EditorNotifyEventHandler(handler2);
					fpSpread.Change -= new FarPoint.Win.Spread.ChangeEventHandler(handler3);
				}

				_sprLTCGLand = value;
				fpSpread = _sprLTCGLand;
				if (fpSpread != null)
				{
					fpSpread.Advance += new FarPoint.Win.Spread.AdvanceEventHandler(handler);
					fpSpread.ButtonClicked += new FarPoint.Win.Spread.EditorNotifyEventHandler(handler2);
					fpSpread.Change += new FarPoint.Win.Spread.ChangeEventHandler(handler3);
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
		{
			get
			{
				return _sprLTCGLand_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCGLand_Sheet1 = value;
			}
		}

		internal virtual TextBox txtOSOthers
		{
			get
			{
				return _txtOSOthers;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtDividendsIncome_TextChanged;
				TextBox textBox = _txtOSOthers;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOSOthers = value;
				textBox = _txtOSOthers;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual Label Label175
		{
			get
			{
				return _Label175;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label175 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSOther
		{
			get
			{
				return _sprOSOther;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler handler = sprOSOther_Advance;
				MouseEventHandler handler2 = sprOSOther_MouseDown;
				EventHandler handler3 = sprOSOther_Enter;
				EventHandler handler4 = sprOSOther_Leave;
				FarPoint.Win.Spread.ChangeEventHandler handler5 = sprOSOther_Change;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprOSOther;
				if (fpSpread != null)
				{
					fpSpread.Advance -= new FarPoint.Win.Spread.AdvanceEventHandler(handler);
					((Control)fpSpread).MouseDown -= new MouseEventHandler(handler2);
					((Control)fpSpread).Enter -= new EventHandler(handler3);
					((Control)fpSpread).Leave -= new EventHandler(handler4);
					fpSpread.Change -= new FarPoint.Win.Spread.ChangeEventHandler(handler5);
				}

				_sprOSOther = value;
				fpSpread = _sprOSOther;
				if (fpSpread != null)
				{
					fpSpread.Advance += new FarPoint.Win.Spread.AdvanceEventHandler(handler);
					((Control)fpSpread).MouseDown += new MouseEventHandler(handler2);
					((Control)fpSpread).Enter += new EventHandler(handler3);
					((Control)fpSpread).Leave += new EventHandler(handler4);
					fpSpread.Change += new FarPoint.Win.Spread.ChangeEventHandler(handler5);
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOSOther_Sheet1
		{
			get
			{
				return _sprOSOther_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOSOther_Sheet1 = value;
			}
		}

		internal virtual TextBox txtanyotherpropinadeqcons562x
		{
			get
			{
				return _txtanyotherpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox textBox = _txtanyotherpropinadeqcons562x;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtanyotherpropinadeqcons562x = value;
				textBox = _txtanyotherpropinadeqcons562x;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtanyotherpropwithoutcons562x
		{
			get
			{
				return _txtanyotherpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox textBox = _txtanyotherpropwithoutcons562x;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtanyotherpropwithoutcons562x = value;
				textBox = _txtanyotherpropwithoutcons562x;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtimmovpropinadeqcons562x
		{
			get
			{
				return _txtimmovpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox textBox = _txtimmovpropinadeqcons562x;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtimmovpropinadeqcons562x = value;
				textBox = _txtimmovpropinadeqcons562x;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtimmovpropwithoutcons562x
		{
			get
			{
				return _txtimmovpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSaggrtvaluewithoutcons562x_TextChanged;
				EventHandler handler2 = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox textBox = _txtimmovpropwithoutcons562x;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
					textBox.TextChanged -= new EventHandler(handler2);
				}

				_txtimmovpropwithoutcons562x = value;
				textBox = _txtimmovpropwithoutcons562x;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
					textBox.TextChanged += new EventHandler(handler2);
				}
			}
		}

		internal virtual TextBox txtOSaggrtvaluewithoutcons562x
		{
			get
			{
				return _txtOSaggrtvaluewithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSaggrtvaluewithoutcons562x_TextChanged;
				TextBox textBox = _txtOSaggrtvaluewithoutcons562x;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOSaggrtvaluewithoutcons562x = value;
				textBox = _txtOSaggrtvaluewithoutcons562x;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual Label Label144
		{
			get
			{
				return _Label144;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label144 = value;
			}
		}

		internal virtual Label Label145
		{
			get
			{
				return _Label145;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label145 = value;
			}
		}

		internal virtual Label Label146
		{
			get
			{
				return _Label146;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label146 = value;
			}
		}

		internal virtual Label Label147
		{
			get
			{
				return _Label147;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label147 = value;
			}
		}

		internal virtual Label Label148
		{
			get
			{
				return _Label148;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label148 = value;
			}
		}

		internal virtual TextBox txtTot562x
		{
			get
			{
				return _txtTot562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtDividendsIncome_TextChanged;
				TextBox textBox = _txtTot562x;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtTot562x = value;
				textBox = _txtTot562x;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual Label Label149
		{
			get
			{
				return _Label149;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label149 = value;
			}
		}

		internal virtual TextBox txtOSPassInc
		{
			get
			{
				return _txtOSPassInc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSbnksaving_TextChanged;
				TextBox textBox = _txtOSPassInc;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOSPassInc = value;
				textBox = _txtOSPassInc;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual Label Label150
		{
			get
			{
				return _Label150;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label150 = value;
			}
		}

		internal virtual TextBox txtOSotherinterest
		{
			get
			{
				return _txtOSotherinterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSbnksaving_TextChanged;
				TextBox textBox = _txtOSotherinterest;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOSotherinterest = value;
				textBox = _txtOSotherinterest;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtOSTaxRefund
		{
			get
			{
				return _txtOSTaxRefund;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSbnksaving_TextChanged;
				TextBox textBox = _txtOSTaxRefund;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOSTaxRefund = value;
				textBox = _txtOSTaxRefund;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtOSTermDeposit
		{
			get
			{
				return _txtOSTermDeposit;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSbnksaving_TextChanged;
				TextBox textBox = _txtOSTermDeposit;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOSTermDeposit = value;
				textBox = _txtOSTermDeposit;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtOSbnksaving
		{
			get
			{
				return _txtOSbnksaving;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOSbnksaving_TextChanged;
				TextBox textBox = _txtOSbnksaving;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOSbnksaving = value;
				textBox = _txtOSbnksaving;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual Label Label151
		{
			get
			{
				return _Label151;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label151 = value;
			}
		}

		internal virtual Label Label152
		{
			get
			{
				return _Label152;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label152 = value;
			}
		}

		internal virtual Label Label153
		{
			get
			{
				return _Label153;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label153 = value;
			}
		}

		internal virtual Label Label358
		{
			get
			{
				return _Label358;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label358 = value;
			}
		}

		internal virtual Label Label154
		{
			get
			{
				return _Label154;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label154 = value;
			}
		}

		internal virtual Label Label156
		{
			get
			{
				return _Label156;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label156 = value;
			}
		}

		internal virtual TextBox txtDividendsIncome
		{
			get
			{
				return _txtDividendsIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtDividendsIncome_TextChanged;
				TextBox textBox = _txtDividendsIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtDividendsIncome = value;
				textBox = _txtDividendsIncome;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual Label Label157
		{
			get
			{
				return _Label157;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label157 = value;
			}
		}

		internal virtual TextBox txtInterestIncome
		{
			get
			{
				return _txtInterestIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtDividendsIncome_TextChanged;
				TextBox textBox = _txtInterestIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtInterestIncome = value;
				textBox = _txtInterestIncome;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtRentalIncome
		{
			get
			{
				return _txtRentalIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtDividendsIncome_TextChanged;
				TextBox textBox = _txtRentalIncome;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtRentalIncome = value;
				textBox = _txtRentalIncome;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual Label Label158
		{
			get
			{
				return _Label158;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label158 = value;
			}
		}

		internal virtual Label Label159
		{
			get
			{
				return _Label159;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label159 = value;
			}
		}

		internal virtual TextBox txtOS69D
		{
			get
			{
				return _txtOS69D;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				TextBox textBox = _txtOS69D;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOS69D = value;
				textBox = _txtOS69D;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtOS68
		{
			get
			{
				return _txtOS68;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				EventHandler handler2 = txtOS68_TextChanged;
				TextBox textBox = _txtOS68;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
					textBox.TextChanged -= new EventHandler(handler2);
				}

				_txtOS68 = value;
				textBox = _txtOS68;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
					textBox.TextChanged += new EventHandler(handler2);
				}
			}
		}

		internal virtual TextBox txtOS69
		{
			get
			{
				return _txtOS69;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				TextBox textBox = _txtOS69;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOS69 = value;
				textBox = _txtOS69;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtOS69A
		{
			get
			{
				return _txtOS69A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				TextBox textBox = _txtOS69A;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOS69A = value;
				textBox = _txtOS69A;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtOS69B
		{
			get
			{
				return _txtOS69B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				TextBox textBox = _txtOS69B;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOS69B = value;
				textBox = _txtOS69B;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtOS69C
		{
			get
			{
				return _txtOS69C;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtOS68_TextChanged;
				TextBox textBox = _txtOS69C;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOS69C = value;
				textBox = _txtOS69C;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual TextBox txtOSTot115BBE
		{
			get
			{
				return _txtOSTot115BBE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler handler = txtWinningFromLotteries_TextChanged;
				TextBox textBox = _txtOSTot115BBE;
				if (textBox != null)
				{
					textBox.TextChanged -= new EventHandler(handler);
				}

				_txtOSTot115BBE = value;
				textBox = _txtOSTot115BBE;
				if (textBox != null)
				{
					textBox.TextChanged += new EventHandler(handler);
				}
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
		{
			get
			{
				return _sprOSSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler handler = sprOSSI_Change;
				EventHandler handler2 = sprOSSI_Leave;
				EventHandler handler3 = sprOSSI_Enter;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprOSSI;
				if (fpSpread != null)
				{
					fpSpread.Change -= new FarPoint.Win.Spread.ChangeEventHandler(handler);
					((Control)fpSpread).Leave -= new EventHandler(handler2);
					((Control)fpSpread).Enter -= new EventHandler(handler3);
				}

				_sprOSSI = value;
				fpSpread = _sprOSSI;
				if (fpSpread != null)
				{
					fpSpread.Change += new FarPoint.Win.Spread.ChangeEventHandler(handler);
					((Control)fpSpread).Leave += new EventHandler(handler2);
					((Control)fpSpread).Enter += new EventHandler(handler3);
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprOSSI_Sheet1
		{
			get
			{
				return _sprOSSI_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprOSSI_Sheet1 = value;
			}
		}
	}
}
