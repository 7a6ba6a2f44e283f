using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR2_26 : Form
	{
		/// <summary>
		/// This grid carries three subscriptions that must stay paired with the control stored in
		/// the field. Always assign through this property, not the backing field, or the handlers
		/// will not follow the control.
		/// </summary>
		internal virtual FpSpread sprInt80E
		{
			get
			{
				return _sprInt80E;
			}
			// Synchronized locks on this form instance for the setter only. The getter takes no
			// lock, so a read may happen while a swap is still in progress.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Each handler delegate is built once and used for both removal and addition.
				// Removal works because delegates to the same method on the same instance compare
				// equal. A fresh delegate made at the removal site would also match.
				AdvanceEventHandler value2 = sprInt80E_Advance;
				MouseEventHandler mouseEventHandler = sprInt80E_MouseDown;
				ChangeEventHandler value3 = sprInt80E_Change;
				// The handlers are detached from the outgoing control before the field is
				// replaced. Skipping this would leave the old control raising Advance, MouseDown
				// and Change into this form after it is swapped out.
				FpSpread fpSpread = _sprInt80E;
				// A null field means nothing was ever attached, so there is nothing to remove.
				// This is the case on the first assignment.
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				// If the same control is assigned again, it is detached and then reattached. Each
				// handler therefore stays subscribed exactly once, never twice.
				_sprInt80E = value;
				fpSpread = _sprInt80E;
				// Assigning null leaves the grid with no handlers. Any later non-null assignment
				// rewires all three.
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		/// <summary>
		/// The sheet has no handlers of its own. Its events reach this form only through the owning
		/// FpSpread's handlers. Replacing the sheet does not touch any wiring.
		/// </summary>
		internal virtual SheetView sprInt80E_Sheet1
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

		internal virtual Label Label497
		{
			get
			{
				return _Label497;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label497 = value;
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

		internal virtual Label Label498
		{
			get
			{
				return _Label498;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label498 = value;
			}
		}

		internal virtual Label Label499
		{
			get
			{
				return _Label499;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label499 = value;
			}
		}

		internal virtual FpSpread sprInt80EEA
		{
			get
			{
				return _sprInt80EEA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// This follows the same detach-then-attach order as sprInt80E. Each of the three
				// events must be paired with its own sprInt80EEA_ handler. If an EEB handler were
				// wired here, edits to one grid would update the other.
				AdvanceEventHandler value2 = sprInt80EEA_Advance;
				MouseEventHandler mouseEventHandler = sprInt80EEA_MouseDown;
				ChangeEventHandler value3 = sprInt80EEA_Change;
				FpSpread fpSpread = _sprInt80EEA;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_sprInt80EEA = value;
				fpSpread = _sprInt80EEA;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		internal virtual SheetView sprInt80EEA_Sheet1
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

		internal virtual Label Label500
		{
			get
			{
				return _Label500;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label500 = value;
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

		internal virtual FpSpread sprInt80EEB
		{
			get
			{
				return _sprInt80EEB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The same rule applies to sprInt80EEB. The handler names must match this grid, or
				// the wrong totals would react to its edits.
				AdvanceEventHandler value2 = sprInt80EEB_Advance;
				MouseEventHandler mouseEventHandler = sprInt80EEB_MouseDown;
				ChangeEventHandler value3 = sprInt80EEB_Change;
				FpSpread fpSpread = _sprInt80EEB;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_sprInt80EEB = value;
				fpSpread = _sprInt80EEB;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		internal virtual SheetView sprInt80EEB_Sheet1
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

		internal virtual FpSpread spr80DHealthIns2a
		{
			get
			{
				return _spr80DHealthIns2a;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The four 80D health-insurance grids (1a, 1b, 2a, 2b) each wire their own set of
				// handlers. Swapping one grid never affects the subscriptions of the others.
				AdvanceEventHandler value2 = spr80DHealthIns2a_Advance;
				MouseEventHandler mouseEventHandler = spr80DHealthIns2a_MouseDown;
				ChangeEventHandler value3 = spr80DHealthIns2a_Change;
				FpSpread fpSpread = _spr80DHealthIns2a;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_spr80DHealthIns2a = value;
				fpSpread = _spr80DHealthIns2a;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		internal virtual SheetView spr80DHealthIns2a_Sheet1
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

		internal virtual FpSpread spr80DHealthIns1a
		{
			get
			{
				return _spr80DHealthIns1a;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = spr80DHealthIns1a_Advance;
				MouseEventHandler mouseEventHandler = spr80DHealthIns1a_MouseDown;
				ChangeEventHandler value3 = spr80DHealthIns1a_Change;
				FpSpread fpSpread = _spr80DHealthIns1a;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_spr80DHealthIns1a = value;
				fpSpread = _spr80DHealthIns1a;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		internal virtual SheetView spr80DHealthIns1a_Sheet1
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

		internal virtual FpSpread spr80DHealthIns1b
		{
			get
			{
				return _spr80DHealthIns1b;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = spr80DHealthIns1b_Advance;
				MouseEventHandler mouseEventHandler = spr80DHealthIns1b_MouseDown;
				ChangeEventHandler value3 = spr80DHealthIns1b_Change;
				FpSpread fpSpread = _spr80DHealthIns1b;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_spr80DHealthIns1b = value;
				fpSpread = _spr80DHealthIns1b;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		internal virtual SheetView spr80DHealthIns1b_Sheet1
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

		internal virtual FpSpread spr80DHealthIns2b
		{
			get
			{
				return _spr80DHealthIns2b;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = spr80DHealthIns2b_Advance;
				MouseEventHandler mouseEventHandler = spr80DHealthIns2b_MouseDown;
				ChangeEventHandler value3 = spr80DHealthIns2b_Change;
				FpSpread fpSpread = _spr80DHealthIns2b;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.MouseDown -= mouseEventHandler;
					fpSpread.Change -= value3;
				}
				_spr80DHealthIns2b = value;
				fpSpread = _spr80DHealthIns2b;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.MouseDown += mouseEventHandler;
					fpSpread.Change += value3;
				}
			}
		}

		internal virtual SheetView spr80DHealthIns2b_Sheet1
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

		internal virtual ComboBox cbo80DDBDiseaseName
		{
			get
			{
				return _cbo80DDBDiseaseName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cbo80DDBDiseaseName = value;
			}
		}

		internal virtual Label Label501
		{
			get
			{
				return _Label501;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label501 = value;
			}
		}

		internal virtual FpSpread sprHRACalculation
		{
			get
			{
				return _sprHRACalculation;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Only Change is wired for this grid. Advance and MouseDown on it raise nothing in
				// this form, unlike the deduction grids above.
				ChangeEventHandler value2 = sprHRACalculation_Change;
				FpSpread fpSpread = _sprHRACalculation;
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
				}
				_sprHRACalculation = value;
				fpSpread = _sprHRACalculation;
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
				}
			}
		}

		internal virtual SheetView sprHRACalculation_Sheet1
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

		internal virtual TextBox txt80GG10BAAckNo
		{
			get
			{
				return _txt80GG10BAAckNo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80GG10BAAckNo = value;
			}
		}

		internal virtual Label Label502
		{
			get
			{
				return _Label502;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label502 = value;
			}
		}

		internal virtual TextBox txtTotalLTCGImmblPrprty
		{
			get
			{
				return _txtTotalLTCGImmblPrprty;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalLTCGImmblPrprty = value;
			}
		}

		internal virtual TextBox txtForm10CCEAckno
		{
			get
			{
				return _txtForm10CCEAckno;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10CCEAckno = value;
			}
		}

		internal virtual Label Label504
		{
			get
			{
				return _Label504;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label504 = value;
			}
		}

		internal virtual TextBox txtForm10CCDAckno
		{
			get
			{
				return _txtForm10CCDAckno;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtForm10CCDAckno = value;
			}
		}

		internal virtual Label Label503
		{
			get
			{
				return _Label503;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label503 = value;
			}
		}

		internal virtual CheckBox ChkMaxMin
		{
			get
			{
				return _ChkMaxMin;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// CheckedChanged fires on programmatic changes to Checked as well as user clicks.
				// Setting Checked while this handler is attached will run
				// ChkMaxMin_CheckedChanged.
				EventHandler value2 = ChkMaxMin_CheckedChanged;
				CheckBox chkMaxMin = _ChkMaxMin;
				if (chkMaxMin != null)
				{
					chkMaxMin.CheckedChanged -= value2;
				}
				_ChkMaxMin = value;
				chkMaxMin = _ChkMaxMin;
				if (chkMaxMin != null)
				{
					chkMaxMin.CheckedChanged += value2;
				}
			}
		}

		internal virtual LinkLabel LinkRefBFLA
		{
			get
			{
				return _LinkRefBFLA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The link handler is moved across on replacement. Without that, a new LinkLabel
				// assigned here would show a link that does nothing when clicked.
				LinkLabelLinkClickedEventHandler value2 = LinkRefBFLA_LinkClicked;
				LinkLabel linkRefBFLA = _LinkRefBFLA;
				if (linkRefBFLA != null)
				{
					linkRefBFLA.LinkClicked -= value2;
				}
				_LinkRefBFLA = value;
				linkRefBFLA = _LinkRefBFLA;
				if (linkRefBFLA != null)
				{
					linkRefBFLA.LinkClicked += value2;
				}
			}
		}

		internal virtual PictureBox piclocknewregime
		{
			get
			{
				return _piclocknewregime;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The Click handler follows the picture box across reassignment. Assigning null
				// leaves no Click handler on any picture box.
				EventHandler value2 = piclocknewregime_Click;
				PictureBox pictureBox = _piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
				}
				_piclocknewregime = value;
				pictureBox = _piclocknewregime;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
				}
			}
		}

		internal virtual Label Label512
		{
			get
			{
				return _Label512;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label512 = value;
			}
		}

		internal virtual Label Label511
		{
			get
			{
				return _Label511;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label511 = value;
			}
		}

		internal virtual Label Label510
		{
			get
			{
				return _Label510;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label510 = value;
			}
		}

		internal virtual Label Label509
		{
			get
			{
				return _Label509;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label509 = value;
			}
		}

		internal virtual Label Label508
		{
			get
			{
				return _Label508;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label508 = value;
			}
		}

		internal virtual LinkLabel LinkLabel2
		{
			get
			{
				return _LinkLabel2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// LinkLabel2 uses the same detach-then-attach order. The handler runs only for the
				// control currently held in the field.
				LinkLabelLinkClickedEventHandler value2 = LinkLabel2_LinkClicked;
				LinkLabel linkLabel = _LinkLabel2;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				_LinkLabel2 = value;
				linkLabel = _LinkLabel2;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
				}
			}
		}

		internal virtual Button btnRecal87A
		{
			get
			{
				return _btnRecal87A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The recalculation runs only through this Click subscription. If the button is
				// replaced without going through this setter, the new button will not recalculate.
				EventHandler value2 = btnRecal87A_Click;
				Button button = _btnRecal87A;
				if (button != null)
				{
					button.Click -= value2;
				}
				_btnRecal87A = value;
				button = _btnRecal87A;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual CheckBox ChkManual
		{
			get
			{
				return _ChkManual;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// No handler is attached here. Toggling ChkManual raises nothing in this form, and
				// its state is only seen where code reads Checked.
				_ChkManual = value;
			}
		}

		internal virtual Label Label303
		{
			get
			{
				return _Label303;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label303 = value;
			}
		}

		internal virtual TextBox txtSecAddress2
		{
			get
			{
				return _txtSecAddress2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSecAddress2 = value;
			}
		}

		internal virtual Label Label514
		{
			get
			{
				return _Label514;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label514 = value;
			}
		}

		internal virtual ComboBox cboState1
		{
			get
			{
				return _cboState1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboState1 = value;
			}
		}

		internal virtual TextBox txtSecAddress4
		{
			get
			{
				return _txtSecAddress4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSecAddress4 = value;
			}
		}

		internal virtual TextBox txtPIN1
		{
			get
			{
				return _txtPIN1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtPIN1 = value;
			}
		}

		internal virtual TextBox txtCity1
		{
			get
			{
				return _txtCity1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtCity1 = value;
			}
		}

		internal virtual TextBox txtSecAddress3
		{
			get
			{
				return _txtSecAddress3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSecAddress3 = value;
			}
		}

		internal virtual TextBox txtSecAddress1
		{
			get
			{
				return _txtSecAddress1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSecAddress1 = value;
			}
		}
	}
}
