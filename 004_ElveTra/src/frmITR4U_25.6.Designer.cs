using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR4U_25 : Form
	{
		[AccessedThroughProperty("mskForm10IEADate1")]
		private MaskedTextBox _mskForm10IEADate1;

		[AccessedThroughProperty("Label194")]
		private Label _Label194;

		[AccessedThroughProperty("cbo1")]
		private ComboBox _cbo1;

		[AccessedThroughProperty("Label195")]
		private Label _Label195;

		[AccessedThroughProperty("spr80DHealthIns1b")]
		private FarPoint.Win.Spread.FpSpread _spr80DHealthIns1b;

		[AccessedThroughProperty("spr80DHealthIns1b_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80DHealthIns1b_Sheet1;

		[AccessedThroughProperty("spr80DHealthIns2a")]
		private FarPoint.Win.Spread.FpSpread _spr80DHealthIns2a;

		[AccessedThroughProperty("spr80DHealthIns2a_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80DHealthIns2a_Sheet1;

		[AccessedThroughProperty("spr80DHealthIns2b")]
		private FarPoint.Win.Spread.FpSpread _spr80DHealthIns2b;

		[AccessedThroughProperty("spr80DHealthIns2b_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80DHealthIns2b_Sheet1;

		[AccessedThroughProperty("spr80DHealthIns1a")]
		private FarPoint.Win.Spread.FpSpread _spr80DHealthIns1a;

		[AccessedThroughProperty("spr80DHealthIns1a_Sheet1")]
		private FarPoint.Win.Spread.SheetView _spr80DHealthIns1a_Sheet1;

		[AccessedThroughProperty("TabPage9")]
		private TabPage _TabPage9;

		[AccessedThroughProperty("sprHRACalculation")]
		private FarPoint.Win.Spread.FpSpread _sprHRACalculation;

		[AccessedThroughProperty("sprHRACalculation_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprHRACalculation_Sheet1;

		[AccessedThroughProperty("Label209")]
		private Label _Label209;

		[AccessedThroughProperty("txtTot80EEB")]
		private TextBox _txtTot80EEB;

		[AccessedThroughProperty("Label208")]
		private Label _Label208;

		[AccessedThroughProperty("txtTot80EE")]
		private TextBox _txtTot80EE;

		[AccessedThroughProperty("Label207")]
		private Label _Label207;

		[AccessedThroughProperty("txtTot80E")]
		private TextBox _txtTot80E;

		[AccessedThroughProperty("Label206")]
		private Label _Label206;

		[AccessedThroughProperty("Label205")]
		private Label _Label205;

		[AccessedThroughProperty("Label204")]
		private Label _Label204;

		[AccessedThroughProperty("Label203")]
		private Label _Label203;

		[AccessedThroughProperty("sprInt80EEA")]
		private FarPoint.Win.Spread.FpSpread _sprInt80EEA;

		[AccessedThroughProperty("sprInt80EEA_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprInt80EEA_Sheet1;

		[AccessedThroughProperty("sprInt80EE")]
		private FarPoint.Win.Spread.FpSpread _sprInt80EE;

		[AccessedThroughProperty("sprInt80EE_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprInt80EE_Sheet1;

		[AccessedThroughProperty("sprInt80E")]
		private FarPoint.Win.Spread.FpSpread _sprInt80E;

		[AccessedThroughProperty("sprInt80E_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprInt80E_Sheet1;

		[AccessedThroughProperty("txt80EEAStampValue")]
		private TextBox _txt80EEAStampValue;

		[AccessedThroughProperty("lbl80EEA")]
		private Label _lbl80EEA;

		[AccessedThroughProperty("Label202")]
		private Label _Label202;

		[AccessedThroughProperty("txtTot80EEA")]
		private TextBox _txtTot80EEA;

		[AccessedThroughProperty("sprInt80EEB")]
		private FarPoint.Win.Spread.FpSpread _sprInt80EEB;

		[AccessedThroughProperty("sprInt80EEB_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprInt80EEB_Sheet1;

		[AccessedThroughProperty("Label210")]
		private Label _Label210;

		[AccessedThroughProperty("txttotHPInt")]
		private TextBox _txttotHPInt;

		[AccessedThroughProperty("Label211")]
		private Label _Label211;

		[AccessedThroughProperty("sprHPInterest")]
		private FarPoint.Win.Spread.FpSpread _sprHPInterest;

		[AccessedThroughProperty("sprHPInterest_Sheet1")]
		private FarPoint.Win.Spread.SheetView _sprHPInterest_Sheet1;

		[AccessedThroughProperty("Label212")]
		private Label _Label212;

		[AccessedThroughProperty("txtTot80C")]
		private TextBox _txtTot80C;

		[AccessedThroughProperty("Label213")]
		private Label _Label213;

		[AccessedThroughProperty("spr80CDetails")]
		private FarPoint.Win.Spread.FpSpread _spr80CDetails;

		internal virtual MaskedTextBox mskForm10IEADate1
		{
			get
			{
				return _mskForm10IEADate1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskForm10IEADate1 = value;
			}
		}

		internal virtual Label Label194
		{
			get
			{
				return _Label194;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label194 = value;
			}
		}

		internal virtual ComboBox cbo1
		{
			get
			{
				return _cbo1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo1 = value;
			}
		}

		internal virtual Label Label195
		{
			get
			{
				return _Label195;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label195 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1b
		{
			get
			{
				return _spr80DHealthIns1b;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = spr80DHealthIns1b_Advance;
				MouseEventHandler mouseDownHandler = spr80DHealthIns1b_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = spr80DHealthIns1b_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = spr80DHealthIns1b_EditChange;
				FarPoint.Win.Spread.FpSpread spread = _spr80DHealthIns1b;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					spread.Change -= changeHandler;
					spread.EditChange -= editChangeHandler;
				}
				_spr80DHealthIns1b = value;
				spread = _spr80DHealthIns1b;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					spread.Change += changeHandler;
					spread.EditChange += editChangeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1
		{
			get
			{
				return _spr80DHealthIns1b_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80DHealthIns1b_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2a
		{
			get
			{
				return _spr80DHealthIns2a;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = spr80DHealthIns2a_Advance;
				MouseEventHandler mouseDownHandler = spr80DHealthIns2a_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = spr80DHealthIns2a_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = spr80DHealthIns2a_EditChange;
				FarPoint.Win.Spread.FpSpread spread = _spr80DHealthIns2a;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					spread.Change -= changeHandler;
					spread.EditChange -= editChangeHandler;
				}
				_spr80DHealthIns2a = value;
				spread = _spr80DHealthIns2a;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					spread.Change += changeHandler;
					spread.EditChange += editChangeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1
		{
			get
			{
				return _spr80DHealthIns2a_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80DHealthIns2a_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2b
		{
			get
			{
				return _spr80DHealthIns2b;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = spr80DHealthIns2b_Advance;
				MouseEventHandler mouseDownHandler = spr80DHealthIns2b_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = spr80DHealthIns2b_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = spr80DHealthIns2b_EditChange;
				FarPoint.Win.Spread.FpSpread spread = _spr80DHealthIns2b;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					spread.Change -= changeHandler;
					spread.EditChange -= editChangeHandler;
				}
				_spr80DHealthIns2b = value;
				spread = _spr80DHealthIns2b;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					spread.Change += changeHandler;
					spread.EditChange += editChangeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1
		{
			get
			{
				return _spr80DHealthIns2b_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80DHealthIns2b_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1a
		{
			get
			{
				return _spr80DHealthIns1a;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = spr80DHealthIns1a_Advance;
				MouseEventHandler mouseDownHandler = spr80DHealthIns1a_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = spr80DHealthIns1a_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = spr80DHealthIns1a_EditChange;
				FarPoint.Win.Spread.FpSpread spread = _spr80DHealthIns1a;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					spread.Change -= changeHandler;
					spread.EditChange -= editChangeHandler;
				}
				_spr80DHealthIns1a = value;
				spread = _spr80DHealthIns1a;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					spread.Change += changeHandler;
					spread.EditChange += editChangeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1
		{
			get
			{
				return _spr80DHealthIns1a_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80DHealthIns1a_Sheet1 = value;
			}
		}

		internal virtual TabPage TabPage9
		{
			get
			{
				return _TabPage9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage9 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHRACalculation
		{
			get
			{
				return _sprHRACalculation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprHRACalculation_Change;
				FarPoint.Win.Spread.FpSpread spread = _sprHRACalculation;
				if (spread != null)
				{
					spread.Change -= changeHandler;
				}
				_sprHRACalculation = value;
				spread = _sprHRACalculation;
				if (spread != null)
				{
					spread.Change += changeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1
		{
			get
			{
				return _sprHRACalculation_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprHRACalculation_Sheet1 = value;
			}
		}

		internal virtual Label Label209
		{
			get
			{
				return _Label209;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label209 = value;
			}
		}

		internal virtual TextBox txtTot80EEB
		{
			get
			{
				return _txtTot80EEB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80EEB = value;
			}
		}

		internal virtual Label Label208
		{
			get
			{
				return _Label208;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label208 = value;
			}
		}

		internal virtual TextBox txtTot80EE
		{
			get
			{
				return _txtTot80EE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80EE = value;
			}
		}

		internal virtual Label Label207
		{
			get
			{
				return _Label207;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label207 = value;
			}
		}

		internal virtual TextBox txtTot80E
		{
			get
			{
				return _txtTot80E;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80E = value;
			}
		}

		internal virtual Label Label206
		{
			get
			{
				return _Label206;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label206 = value;
			}
		}

		internal virtual Label Label205
		{
			get
			{
				return _Label205;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label205 = value;
			}
		}

		internal virtual Label Label204
		{
			get
			{
				return _Label204;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label204 = value;
			}
		}

		internal virtual Label Label203
		{
			get
			{
				return _Label203;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label203 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEA
		{
			get
			{
				return _sprInt80EEA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprInt80EEA_Advance;
				MouseEventHandler mouseDownHandler = sprInt80EEA_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprInt80EEA_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = sprInt80EEA_EditChange;
				FarPoint.Win.Spread.FpSpread spread = _sprInt80EEA;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					spread.Change -= changeHandler;
					spread.EditChange -= editChangeHandler;
				}
				_sprInt80EEA = value;
				spread = _sprInt80EEA;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					spread.Change += changeHandler;
					spread.EditChange += editChangeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprInt80EEA_Sheet1
		{
			get
			{
				return _sprInt80EEA_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80EEA_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80EE
		{
			get
			{
				return _sprInt80EE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprInt80EE_Advance;
				MouseEventHandler mouseDownHandler = sprInt80EE_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprInt80EE_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = sprInt80EE_EditChange;
				FarPoint.Win.Spread.FpSpread spread = _sprInt80EE;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					spread.Change -= changeHandler;
					spread.EditChange -= editChangeHandler;
				}
				_sprInt80EE = value;
				spread = _sprInt80EE;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					spread.Change += changeHandler;
					spread.EditChange += editChangeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprInt80EE_Sheet1
		{
			get
			{
				return _sprInt80EE_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80EE_Sheet1 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80E
		{
			get
			{
				return _sprInt80E;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprInt80E_Advance;
				MouseEventHandler mouseDownHandler = sprInt80E_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprInt80E_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = sprInt80E_EditChange;
				FarPoint.Win.Spread.FpSpread spread = _sprInt80E;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					spread.Change -= changeHandler;
					spread.EditChange -= editChangeHandler;
				}
				_sprInt80E = value;
				spread = _sprInt80E;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					spread.Change += changeHandler;
					spread.EditChange += editChangeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprInt80E_Sheet1
		{
			get
			{
				return _sprInt80E_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80E_Sheet1 = value;
			}
		}

		internal virtual TextBox txt80EEAStampValue
		{
			get
			{
				return _txt80EEAStampValue;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80EEAStampValue = value;
			}
		}

		internal virtual Label lbl80EEA
		{
			get
			{
				return _lbl80EEA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lbl80EEA = value;
			}
		}

		internal virtual Label Label202
		{
			get
			{
				return _Label202;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label202 = value;
			}
		}

		internal virtual TextBox txtTot80EEA
		{
			get
			{
				return _txtTot80EEA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80EEA = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprInt80EEB
		{
			get
			{
				return _sprInt80EEB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprInt80EEB_Advance;
				MouseEventHandler mouseDownHandler = sprInt80EEB_MouseDown;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprInt80EEB_Change;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = sprInt80EEB_EditChange;
				FarPoint.Win.Spread.FpSpread spread = _sprInt80EEB;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					spread.Change -= changeHandler;
					spread.EditChange -= editChangeHandler;
				}
				_sprInt80EEB = value;
				spread = _sprInt80EEB;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					spread.Change += changeHandler;
					spread.EditChange += editChangeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprInt80EEB_Sheet1
		{
			get
			{
				return _sprInt80EEB_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprInt80EEB_Sheet1 = value;
			}
		}

		internal virtual Label Label210
		{
			get
			{
				return _Label210;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label210 = value;
			}
		}

		internal virtual TextBox txttotHPInt
		{
			get
			{
				return _txttotHPInt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txttotHPInt = value;
			}
		}

		internal virtual Label Label211
		{
			get
			{
				return _Label211;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label211 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
		{
			get
			{
				return _sprHPInterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = sprHPInterest_Change;
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprHPInterest_Advance;
				MouseEventHandler mouseDownHandler = sprHPInterest_MouseDown;
				FarPoint.Win.Spread.EditorNotifyEventHandler editChangeHandler = sprHPInterest_EditChange;
				FarPoint.Win.Spread.FpSpread spread = _sprHPInterest;
				if (spread != null)
				{
					spread.Change -= changeHandler;
					spread.Advance -= advanceHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
					spread.EditChange -= editChangeHandler;
				}
				_sprHPInterest = value;
				spread = _sprHPInterest;
				if (spread != null)
				{
					spread.Change += changeHandler;
					spread.Advance += advanceHandler;
					((Control)spread).MouseDown += mouseDownHandler;
					spread.EditChange += editChangeHandler;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
		{
			get
			{
				return _sprHPInterest_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprHPInterest_Sheet1 = value;
			}
		}

		internal virtual Label Label212
		{
			get
			{
				return _Label212;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label212 = value;
			}
		}

		internal virtual TextBox txtTot80C
		{
			get
			{
				return _txtTot80C;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot80C = value;
			}
		}

		internal virtual Label Label213
		{
			get
			{
				return _Label213;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label213 = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80CDetails
		{
			get
			{
				return _spr80CDetails;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = spr80CDetails_Advance;
				FarPoint.Win.Spread.ChangeEventHandler changeHandler = spr80CDetails_Change;
				MouseEventHandler mouseDownHandler = spr80CDetails_MouseDown;
				FarPoint.Win.Spread.FpSpread spread = _spr80CDetails;
				if (spread != null)
				{
					spread.Advance -= advanceHandler;
					spread.Change -= changeHandler;
					((Control)spread).MouseDown -= mouseDownHandler;
				}
				_spr80CDetails = value;
				spread = _spr80CDetails;
				if (spread != null)
				{
					spread.Advance += advanceHandler;
					spread.Change += changeHandler;
					((Control)spread).MouseDown += mouseDownHandler;
				}
			}
		}
	}
}
