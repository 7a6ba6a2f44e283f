using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR3U_25 : Form
	{
		internal virtual Label Label499
		{
			get { return _Label499; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label499 = value; }
		}

		internal virtual TextBox txtForm10IEAAckNo1
		{
			get { return _txtForm10IEAAckNo1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtForm10IEAAckNo1 = value; }
		}

		internal virtual MaskedTextBox mskForm10IEADate1
		{
			get { return _mskForm10IEADate1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _mskForm10IEADate1 = value; }
		}

		internal virtual Label Label500
		{
			get { return _Label500; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label500 = value; }
		}

		internal virtual ComboBox cbo1
		{
			get { return _cbo1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cbo1 = value; }
		}

		internal virtual Label Label501
		{
			get { return _Label501; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label501 = value; }
		}

		internal virtual Label Label502
		{
			get { return _Label502; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label502 = value; }
		}

		internal virtual Label Label503
		{
			get { return _Label503; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label503 = value; }
		}

		internal virtual Label Label504
		{
			get { return _Label504; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label504 = value; }
		}

		internal virtual ComboBox cboOutNewTax1
		{
			get { return _cboOutNewTax1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboOutNewTax1 = value; }
		}

		internal virtual Label Label465
		{
			get { return _Label465; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label465 = value; }
		}

		internal virtual Label Label467
		{
			get { return _Label467; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label467 = value; }
		}

		internal virtual TextBox txtTotalExcessTax
		{
			get { return _txtTotalExcessTax; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTotalExcessTax = value; }
		}

		internal virtual TextBox txtTotalAfter23July
		{
			get { return _txtTotalAfter23July; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChanged = new EventHandler(txtTotalBefore23July_TextChanged);
				if (_txtTotalAfter23July != null)
					_txtTotalAfter23July.TextChanged -= textChanged;
				_txtTotalAfter23July = value;
				if (_txtTotalAfter23July != null)
					_txtTotalAfter23July.TextChanged += textChanged;
			}
		}

		internal virtual TextBox txtTotalBefore23July
		{
			get { return _txtTotalBefore23July; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChanged = new EventHandler(txtTotalBefore23July_TextChanged);
				if (_txtTotalBefore23July != null)
					_txtTotalBefore23July.TextChanged -= textChanged;
				_txtTotalBefore23July = value;
				if (_txtTotalBefore23July != null)
					_txtTotalBefore23July.TextChanged += textChanged;
			}
		}

		internal virtual Label Label507
		{
			get { return _Label507; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label507 = value; }
		}

		internal virtual Label Label506
		{
			get { return _Label506; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label506 = value; }
		}

		internal virtual Label Label505
		{
			get { return _Label505; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label505 = value; }
		}

		internal virtual Label Label468
		{
			get { return _Label468; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label468 = value; }
		}

		internal virtual TextBox txtTot112A
		{
			get { return _txtTot112A; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot112A = value; }
		}

		internal virtual TextBox txtTot112AAft23July
		{
			get { return _txtTot112AAft23July; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot112AAft23July = value; }
		}

		internal virtual TextBox txtTot112ABef23July
		{
			get { return _txtTot112ABef23July; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot112ABef23July = value; }
		}

		internal virtual Label Label510
		{
			get { return _Label510; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label510 = value; }
		}

		internal virtual Label Label509
		{
			get { return _Label509; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label509 = value; }
		}

		internal virtual Label Label508
		{
			get { return _Label508; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label508 = value; }
		}

		internal virtual TextBox txtTot115AD
		{
			get { return _txtTot115AD; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot115AD = value; }
		}

		internal virtual TextBox txtTot115ADAft23July
		{
			get { return _txtTot115ADAft23July; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot115ADAft23July = value; }
		}

		internal virtual TextBox txtTot115ADBef23July
		{
			get { return _txtTot115ADBef23July; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot115ADBef23July = value; }
		}

		internal virtual Label Label512
		{
			get { return _Label512; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label512 = value; }
		}

		internal virtual Label Label514
		{
			get { return _Label514; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label514 = value; }
		}

		internal virtual Label Label515
		{
			get { return _Label515; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label515 = value; }
		}

		internal virtual TextBox txtDividend22f
		{
			get { return _txtDividend22f; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChanged = new EventHandler(txtDividendOthThan22e_TextChanged);
				if (_txtDividend22f != null)
					_txtDividend22f.TextChanged -= textChanged;
				_txtDividend22f = value;
				if (_txtDividend22f != null)
					_txtDividend22f.TextChanged += textChanged;
			}
		}

		internal virtual Label Label516
		{
			get { return _Label516; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label516 = value; }
		}

		internal virtual Label Label518
		{
			get { return _Label518; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label518 = value; }
		}

		internal virtual TextBox txtLTCG125Per
		{
			get { return _txtLTCG125Per; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChanged = new EventHandler(txtLTCG15Per_TextChanged);
				if (_txtLTCG125Per != null)
					_txtLTCG125Per.TextChanged -= textChanged;
				_txtLTCG125Per = value;
				if (_txtLTCG125Per != null)
					_txtLTCG125Per.TextChanged += textChanged;
			}
		}

		internal virtual Label Label517
		{
			get { return _Label517; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label517 = value; }
		}

		internal virtual TextBox txtSTCG20Per
		{
			get { return _txtSTCG20Per; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler textChanged = new EventHandler(txtSTCG15Per_TextChanged);
				if (_txtSTCG20Per != null)
					_txtSTCG20Per.TextChanged -= textChanged;
				_txtSTCG20Per = value;
				if (_txtSTCG20Per != null)
					_txtSTCG20Per.TextChanged += textChanged;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHRACalculation
		{
			get { return _sprHRACalculation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler change = new FarPoint.Win.Spread.ChangeEventHandler(sprHRACalculation_Change);
				if (_sprHRACalculation != null)
					_sprHRACalculation.Change -= change;
				_sprHRACalculation = value;
				if (_sprHRACalculation != null)
					_sprHRACalculation.Change += change;
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHRACalculation_Sheet1
		{
			get { return _sprHRACalculation_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprHRACalculation_Sheet1 = value; }
		}

		internal virtual Label Label519
		{
			get { return _Label519; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label519 = value; }
		}

		internal virtual Label Label520
		{
			get { return _Label520; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label520 = value; }
		}

		internal virtual TextBox txttotHPInt
		{
			get { return _txttotHPInt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txttotHPInt = value; }
		}

		internal virtual Label Label521
		{
			get { return _Label521; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label521 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprHPInterest
		{
			get { return _sprHPInterest; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.ChangeEventHandler change = new FarPoint.Win.Spread.ChangeEventHandler(sprHPInterest_Change);
				FarPoint.Win.Spread.AdvanceEventHandler advance = new FarPoint.Win.Spread.AdvanceEventHandler(sprHPInterest_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(sprHPInterest_MouseDown);
				if (_sprHPInterest != null)
				{
					_sprHPInterest.Change -= change;
					_sprHPInterest.Advance -= advance;
					((Control)_sprHPInterest).MouseDown -= mouseDown;
				}
				_sprHPInterest = value;
				if (_sprHPInterest != null)
				{
					_sprHPInterest.Change += change;
					_sprHPInterest.Advance += advance;
					((Control)_sprHPInterest).MouseDown += mouseDown;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView sprHPInterest_Sheet1
		{
			get { return _sprHPInterest_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprHPInterest_Sheet1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2a
		{
			get { return _spr80DHealthIns2a; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advance = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DHealthIns2a_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(spr80DHealthIns2a_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler change = new FarPoint.Win.Spread.ChangeEventHandler(spr80DHealthIns2a_Change);
				if (_spr80DHealthIns2a != null)
				{
					_spr80DHealthIns2a.Advance -= advance;
					((Control)_spr80DHealthIns2a).MouseDown -= mouseDown;
					_spr80DHealthIns2a.Change -= change;
				}
				_spr80DHealthIns2a = value;
				if (_spr80DHealthIns2a != null)
				{
					_spr80DHealthIns2a.Advance += advance;
					((Control)_spr80DHealthIns2a).MouseDown += mouseDown;
					_spr80DHealthIns2a.Change += change;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2a_Sheet1
		{
			get { return _spr80DHealthIns2a_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _spr80DHealthIns2a_Sheet1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1a
		{
			get { return _spr80DHealthIns1a; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advance = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DHealthIns1a_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(spr80DHealthIns1a_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler change = new FarPoint.Win.Spread.ChangeEventHandler(spr80DHealthIns1a_Change);
				if (_spr80DHealthIns1a != null)
				{
					_spr80DHealthIns1a.Advance -= advance;
					((Control)_spr80DHealthIns1a).MouseDown -= mouseDown;
					_spr80DHealthIns1a.Change -= change;
				}
				_spr80DHealthIns1a = value;
				if (_spr80DHealthIns1a != null)
				{
					_spr80DHealthIns1a.Advance += advance;
					((Control)_spr80DHealthIns1a).MouseDown += mouseDown;
					_spr80DHealthIns1a.Change += change;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1a_Sheet1
		{
			get { return _spr80DHealthIns1a_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _spr80DHealthIns1a_Sheet1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns1b
		{
			get { return _spr80DHealthIns1b; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advance = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DHealthIns1b_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(spr80DHealthIns1b_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler change = new FarPoint.Win.Spread.ChangeEventHandler(spr80DHealthIns1b_Change);
				if (_spr80DHealthIns1b != null)
				{
					_spr80DHealthIns1b.Advance -= advance;
					((Control)_spr80DHealthIns1b).MouseDown -= mouseDown;
					_spr80DHealthIns1b.Change -= change;
				}
				_spr80DHealthIns1b = value;
				if (_spr80DHealthIns1b != null)
				{
					_spr80DHealthIns1b.Advance += advance;
					((Control)_spr80DHealthIns1b).MouseDown += mouseDown;
					_spr80DHealthIns1b.Change += change;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns1b_Sheet1
		{
			get { return _spr80DHealthIns1b_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _spr80DHealthIns1b_Sheet1 = value; }
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80DHealthIns2b
		{
			get { return _spr80DHealthIns2b; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				FarPoint.Win.Spread.AdvanceEventHandler advance = new FarPoint.Win.Spread.AdvanceEventHandler(spr80DHealthIns2b_Advance);
				MouseEventHandler mouseDown = new MouseEventHandler(spr80DHealthIns2b_MouseDown);
				FarPoint.Win.Spread.ChangeEventHandler change = new FarPoint.Win.Spread.ChangeEventHandler(spr80DHealthIns2b_Change);
				if (_spr80DHealthIns2b != null)
				{
					_spr80DHealthIns2b.Advance -= advance;
					((Control)_spr80DHealthIns2b).MouseDown -= mouseDown;
					_spr80DHealthIns2b.Change -= change;
				}
				_spr80DHealthIns2b = value;
				if (_spr80DHealthIns2b != null)
				{
					_spr80DHealthIns2b.Advance += advance;
					((Control)_spr80DHealthIns2b).MouseDown += mouseDown;
					_spr80DHealthIns2b.Change += change;
				}
			}
		}

		internal virtual FarPoint.Win.Spread.SheetView spr80DHealthIns2b_Sheet1
		{
			get { return _spr80DHealthIns2b_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _spr80DHealthIns2b_Sheet1 = value; }
		}

		internal virtual Label Label522
		{
			get { return _Label522; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label522 = value; }
		}

		internal virtual TextBox txtTot80EE
		{
			get { return _txtTot80EE; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot80EE = value; }
		}

		internal virtual Label Label523
		{
			get { return _Label523; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label523 = value; }
		}

		internal virtual TextBox txtTot80E
		{
			get { return _txtTot80E; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtTot80E = value; }
		}

		internal virtual Label Label524
		{
			get { return _Label524; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label524 = value; }
		}

		internal virtual Label Label525
		{
			get { return _Label525; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label525 = value; }
		}
	}
}
