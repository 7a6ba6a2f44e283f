using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic.CompilerServices;
namespace ElveTra
{
	public partial class frmITR2U_25 : System.Windows.Forms.Form
	{
		#region "WINDOWS FORM DESIGNER REQUIRED CODE"
		internal virtual Button btnSaveToComputation
		{
			get
			{
				return _btnSaveToComputation;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(btnSaveToComputation_Click);
				Button temp = _btnSaveToComputation;
				if (temp != null)
				{
					temp.Click -= val;
				}
				_btnSaveToComputation = value;
				temp = _btnSaveToComputation;
				if (temp != null)
				{
					temp.Click += val;
				}
			}
		}
		private Button _btnSaveToComputation;

		internal virtual ComboBox cboSubResident
		{
			get
			{
				return _cboSubResident;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboSubResident = value;
			}
		}
		private ComboBox _cboSubResident;

		internal virtual Label Label351
		{
			get
			{
				return _Label351;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label351 = value;
			}
		}
		private Label _Label351;

		internal virtual Label Label352
		{
			get
			{
				return _Label352;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label352 = value;
			}
		}
		private Label _Label352;

		internal virtual Label Label354
		{
			get
			{
				return _Label354;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label354 = value;
			}
		}
		private Label _Label354;

		internal virtual TextBox txtNonResTIN
		{
			get
			{
				return _txtNonResTIN;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNonResTIN = value;
			}
		}
		private TextBox _txtNonResTIN;

		internal virtual Label Label353
		{
			get
			{
				return _Label353;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label353 = value;
			}
		}
		private Label _Label353;

		internal virtual GroupBox grbnonResident
		{
			get
			{
				return _grbnonResident;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_grbnonResident = value;
			}
		}
		private GroupBox _grbnonResident;

		internal virtual TextBox txtNonResPeriod
		{
			get
			{
				return _txtNonResPeriod;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNonResPeriod = value;
			}
		}
		private TextBox _txtNonResPeriod;
		internal virtual Label Label355
		{
			get
			{
				return _Label355;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label355 = value;
			}
		}
		private Label _Label355;

		internal virtual Label Label356
		{
			get
			{
				return _Label356;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label356 = value;
			}
		}
		private Label _Label356;

		internal virtual TextBox txtNonResTIN2
		{
			get
			{
				return _txtNonResTIN2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtNonResTIN2 = value;
			}
		}
		private TextBox _txtNonResTIN2;

		internal virtual Label Label357
		{
			get
			{
				return _Label357;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label357 = value;
			}
		}
		private Label _Label357;

		internal virtual FarPoint.Win.Spread.FpSpread sprDirector
		{
			get
			{
				return _sprDirector;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler val = new AdvanceEventHandler(sprDirector_Advance);
				EventHandler val2 = new EventHandler(sprDirector_Enter);
				EventHandler val3 = new EventHandler(sprDirector_Leave);
				MouseEventHandler val4 = new MouseEventHandler(sprDirector_MouseDown);
				FarPoint.Win.Spread.FpSpread temp = _sprDirector;
				if (temp != null)
				{
					temp.Advance -= val;
					temp.Enter -= val2;
					temp.Leave -= val3;
					temp.MouseDown -= val4;
				}
				_sprDirector = value;
				temp = _sprDirector;
				if (temp != null)
				{
					temp.Advance += val;
					temp.Enter += val2;
					temp.Leave += val3;
					temp.MouseDown += val4;
				}
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprDirector;

		internal virtual FarPoint.Win.Spread.SheetView sprDirector_Sheet1
		{
			get
			{
				return _sprDirector_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDirector_Sheet1 = value;
			}
		}
		private FarPoint.Win.Spread.SheetView _sprDirector_Sheet1;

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
		private Label _Label358;

		internal virtual Label Label359
		{
			get
			{
				return _Label359;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label359 = value;
			}
		}
		private Label _Label359;

		internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
		{
			get
			{
				return _sprUnlisted;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(sprUnlisted_Enter);
				EventHandler val2 = new EventHandler(sprUnlisted_Leave);
				AdvanceEventHandler val3 = new AdvanceEventHandler(sprUnlisted_Advance);
				MouseEventHandler val4 = new MouseEventHandler(sprUnlisted_MouseDown);
				FarPoint.Win.Spread.FpSpread temp = _sprUnlisted;
				if (temp != null)
				{
					temp.Enter -= val;
					temp.Leave -= val2;
					temp.Advance -= val3;
					temp.MouseDown -= val4;
				}
				_sprUnlisted = value;
				temp = _sprUnlisted;
				if (temp != null)
				{
					temp.Enter += val;
					temp.Leave += val2;
					temp.Advance += val3;
					temp.MouseDown += val4;
				}
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprUnlisted;

		internal virtual FarPoint.Win.Spread.SheetView sprUnlisted_Sheet1
		{
			get
			{
				return _sprUnlisted_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprUnlisted_Sheet1 = value;
			}
		}
		private FarPoint.Win.Spread.SheetView _sprUnlisted_Sheet1;

		internal virtual Label Label360
		{
			get
			{
				return _Label360;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label360 = value;
			}
		}
		private Label _Label360;

		internal virtual Label Label361
		{
			get
			{
				return _Label361;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label361 = value;
			}
		}
		private Label _Label361;

		internal virtual Label Label368
		{
			get
			{
				return _Label368;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label368 = value;
			}
		}
		private Label _Label368;

		internal virtual Label Label367
		{
			get
			{
				return _Label367;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label367 = value;
			}
		}
		private Label _Label367;

		internal virtual Label Label365
		{
			get
			{
				return _Label365;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label365 = value;
			}
		}
		private Label _Label365;

		internal virtual Label Label364
		{
			get
			{
				return _Label364;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label364 = value;
			}
		}
		private Label _Label364;

		internal virtual Label Label363
		{
			get
			{
				return _Label363;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label363 = value;
			}
		}
		private Label _Label363;

		internal virtual Label Label362
		{
			get
			{
				return _Label362;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label362 = value;
			}
		}
		private Label _Label362;


		internal virtual Label Label373
		{
			get
			{
				return _Label373;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label373 = value;
			}
		}
		private Label _Label373;

		internal virtual Label Label372
		{
			get
			{
				return _Label372;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label372 = value;
			}
		}
		private Label _Label372;

		internal virtual Label Label371
		{
			get
			{
				return _Label371;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label371 = value;
			}
		}
		private Label _Label371;

		internal virtual Label Label370
		{
			get
			{
				return _Label370;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label370 = value;
			}
		}
		private Label _Label370;

		internal virtual Label Label369
		{
			get
			{
				return _Label369;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label369 = value;
			}
		}
		private Label _Label369;

		internal virtual Label Label366
		{
			get
			{
				return _Label366;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label366 = value;
			}
		}
		private Label _Label366;

		internal virtual Label Label374
		{
			get
			{
				return _Label374;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label374 = value;
			}
		}
		private Label _Label374;

		internal virtual Label Label375
		{
			get
			{
				return _Label375;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label375 = value;
			}
		}
		private Label _Label375;

		internal virtual Label Label377
		{
			get
			{
				return _Label377;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label377 = value;
			}
		}
		private Label _Label377;

		internal virtual Label Label376
		{
			get
			{
				return _Label376;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label376 = value;
			}
		}
		private Label _Label376;

		internal virtual TextBox txtOSPFTax
		{
			get
			{
				return _txtOSPFTax;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtOSPFTax = value;
			}
		}
		private TextBox _txtOSPFTax;

		internal virtual TextBox txtOSPFIncome
		{
			get
			{
				return _txtOSPFIncome;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtWinningFromLotteries_TextChanged);
				TextBox temp = _txtOSPFIncome;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtOSPFIncome = value;
				temp = _txtOSPFIncome;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtOSPFIncome;
		internal virtual TextBox txtOSPFAY
		{
			get
			{
				return _txtOSPFAY;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtOSPFAY = value;
			}
		}
		private TextBox _txtOSPFAY;

		internal virtual Label Label378
		{
			get
			{
				return _Label378;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label378 = value;
			}
		}
		private Label _Label378;
		internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
		{
			get
			{
				return _sprOSSI;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				ChangeEventHandler val = new ChangeEventHandler(sprOSSI_Change);
				AdvanceEventHandler val2 = new AdvanceEventHandler(sprOSSI_Advance);
				EventHandler val3 = new EventHandler(sprOSSI_Enter);
				EventHandler val4 = new EventHandler(sprOSSI_Leave);
				MouseEventHandler val5 = new MouseEventHandler(sprOSSI_MouseDown);
				FarPoint.Win.Spread.FpSpread temp = _sprOSSI;
				if (temp != null)
				{
					temp.Change -= val;
					temp.Advance -= val2;
					temp.Enter -= val3;
					temp.Leave -= val4;
					temp.MouseDown -= val5;
				}
				_sprOSSI = value;
				temp = _sprOSSI;
				if (temp != null)
				{
					temp.Change += val;
					temp.Advance += val2;
					temp.Enter += val3;
					temp.Leave += val4;
					temp.MouseDown += val5;
				}
			}
		}
		private FarPoint.Win.Spread.FpSpread _sprOSSI;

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
		private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;

		internal virtual Label Label163
		{
			get
			{
				return _Label163;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label163 = value;
			}
		}
		private Label _Label163;
		internal virtual TextBox txtanyotherpropinadeqcons562x
		{
			get
			{
				return _txtanyotherpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				TextBox temp = _txtanyotherpropinadeqcons562x;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtanyotherpropinadeqcons562x = value;
				temp = _txtanyotherpropinadeqcons562x;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtanyotherpropinadeqcons562x;

		internal virtual TextBox txtanyotherpropwithoutcons562x
		{
			get
			{
				return _txtanyotherpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				TextBox temp = _txtanyotherpropwithoutcons562x;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtanyotherpropwithoutcons562x = value;
				temp = _txtanyotherpropwithoutcons562x;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtanyotherpropwithoutcons562x;

		internal virtual TextBox txtimmovpropinadeqcons562x
		{
			get
			{
				return _txtimmovpropinadeqcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				TextBox temp = _txtimmovpropinadeqcons562x;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtimmovpropinadeqcons562x = value;
				temp = _txtimmovpropinadeqcons562x;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtimmovpropinadeqcons562x;

		internal virtual TextBox txtimmovpropwithoutcons562x
		{
			get
			{
				return _txtimmovpropwithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				EventHandler val2 = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				TextBox temp = _txtimmovpropwithoutcons562x;
				if (temp != null)
				{
					temp.TextChanged -= val;
					temp.TextChanged -= val2;
				}
				_txtimmovpropwithoutcons562x = value;
				temp = _txtimmovpropwithoutcons562x;
				if (temp != null)
				{
					temp.TextChanged += val;
					temp.TextChanged += val2;
				}
			}
		}
		private TextBox _txtimmovpropwithoutcons562x;

		internal virtual TextBox txtOSaggrtvaluewithoutcons562x
		{
			get
			{
				return _txtOSaggrtvaluewithoutcons562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOSaggrtvaluewithoutcons562x_TextChanged);
				TextBox temp = _txtOSaggrtvaluewithoutcons562x;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtOSaggrtvaluewithoutcons562x = value;
				temp = _txtOSaggrtvaluewithoutcons562x;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtOSaggrtvaluewithoutcons562x;

		internal virtual TextBox txtTot562x
		{
			get
			{
				return _txtTot562x;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtDividendsIncome_TextChanged);
				TextBox temp = _txtTot562x;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtTot562x = value;
				temp = _txtTot562x;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtTot562x;

		internal virtual TextBox txtOS68
		{
			get
			{
				return _txtOS68;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOS68_TextChanged);
				EventHandler val2 = new EventHandler(txtOS68_TextChanged);
				TextBox temp = _txtOS68;
				if (temp != null)
				{
					temp.TextChanged -= val;
					temp.TextChanged -= val2;
				}
				_txtOS68 = value;
				temp = _txtOS68;
				if (temp != null)
				{
					temp.TextChanged += val;
					temp.TextChanged += val2;
				}
			}
		}
		private TextBox _txtOS68;

		internal virtual TextBox txtOS69
		{
			get
			{
				return _txtOS69;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOS68_TextChanged);
				TextBox temp = _txtOS69;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtOS69 = value;
				temp = _txtOS69;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtOS69;

		internal virtual TextBox txtOS69A
		{
			get
			{
				return _txtOS69A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOS68_TextChanged);
				TextBox temp = _txtOS69A;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtOS69A = value;
				temp = _txtOS69A;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtOS69A;

		internal virtual TextBox txtOS69B
		{
			get
			{
				return _txtOS69B;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOS68_TextChanged);
				TextBox temp = _txtOS69B;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtOS69B = value;
				temp = _txtOS69B;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtOS69B;

		internal virtual TextBox txtOS69C
		{
			get
			{
				return _txtOS69C;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtOS68_TextChanged);
				TextBox temp = _txtOS69C;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtOS69C = value;
				temp = _txtOS69C;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtOS69C;

		internal virtual TextBox txtOSTot115BBE
		{
			get
			{
				return _txtOSTot115BBE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler val = new EventHandler(txtWinningFromLotteries_TextChanged);
				TextBox temp = _txtOSTot115BBE;
				if (temp != null)
				{
					temp.TextChanged -= val;
				}
				_txtOSTot115BBE = value;
				temp = _txtOSTot115BBE;
				if (temp != null)
				{
					temp.TextChanged += val;
				}
			}
		}
		private TextBox _txtOSTot115BBE;
		#endregion
	}
}
