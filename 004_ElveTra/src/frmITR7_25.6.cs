/*
 * Holds the backing fields and wrapping properties for the text boxes, labels, tab pages, combo
 * box, check box, masked date box and three FpSpread grids of frmITR7_25. Every setter is marked
 * Synchronized, so it runs under a lock on the form instance. Setters for controls that carry
 * event handlers unhook those handlers from the control being replaced, store the new control, and
 * then hook the handlers to it, so events always follow whichever control the property currently
 * holds. Several text boxes share one TextChanged handler, so a change in any of them runs the
 * same method.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win;
using FarPoint.Win.Spread;

namespace ElveTra;

public partial class frmITR7_25 : Form
{
		/// <summary>
		/// The properties below wrap these backing fields; writing a field directly instead of
		/// through its property skips any handler wiring that the property's setter performs.
		/// </summary>
		private TextBox _txtTotAmtDepositedBack;

		private TextBox _txtTotAppliedPY;

		private TextBox _txtTotReceivedCorpus;

		private TextBox _txtTotOpeningBlc;

		private TextBox _txtA2TotClosingBlc;

		private TextBox _txtA2TotRepayment;

		private TextBox _txtA2TotAppliedPY;

		private TextBox _txtA2TotLoanBorrow;

		private TextBox _txtA2TotOpeningBlc;

		/// <summary>
		/// _txtAccumulate14 has a plain setter, while _txtAccumulate15 below carries a TextChanged
		/// handler, so only the second box's edits reach code wired here.
		/// </summary>
		private TextBox _txtAccumulate14;

		private TextBox _txtAccumulate15;

		private Label _lblITR7;

		private ComboBox _cbo22provisionFlag;

		private Label _Label2;

		private TabPage _TabPage25;

		private Label _Label73;

		/// <summary>
		/// The grid and its sheet are stored separately in _sprSchDA and _sprSchDA_Sheet1, and
		/// neither setter updates the other, so replacing one leaves the other unchanged.
		/// </summary>
		private FpSpread _sprSchDA;

		private SheetView _sprSchDA_Sheet1;

		private Label _Label510;

		private FpSpread _sprSchIA;

		private SheetView _sprSchIA_Sheet1;

		private Label _Label645;

		private TabPage _TabPage27;

		private Label _Label797;

		private TextBox _txtTotalVDACG;

		private Label _Label811;

		private TextBox _txtTotalVDABP;

		private Label _Label812;

		/// <summary>
		/// _sprVDA wires four events, one more than the two schedule grids.
		/// </summary>
		private FpSpread _sprVDA;

		private SheetView _sprVDA_Sheet1;

		private Label _Label369;

		private TextBox _txtpartB1CGd;

		private Label _Label368;

		private TextBox _txtPartB1CGe;

		private Label _Label370;

		private TextBox _txtIncExp1BUS80G;

		private TextBox _txtIncExp3BUS80G;

		private Label _Label778;

		private Label _Label777;

		private TextBox _txt7Total;

		private TextBox _txtAmtDsllwblUs111RWS40AIA;

		private Label _Label364;

		private TextBox _txtAmtExemption11D2017;

		private Label _Label365;

		private Label _Label366;

		private TextBox _txtTotalAddition;

		private TextBox _txtBusinessTrustIncome;

		private Label _Label367;

		/// <summary>
		/// _chkAuto6 is the only check box here, and its setter hooks CheckedChanged rather than
		/// TextChanged.
		/// </summary>
		private CheckBox _chkAuto6;

		private MaskedTextBox _mskDate9A;

		private Label _Label640;

		private Label _Label355;

		private TextBox _txtTotalDed;

		private Label _Label356;

		private Label _Label357;

		private Label _Label358;

		private Label _Label359;

		/// <summary>
		/// Plain setter: the control is stored with no event wiring, so replacing it leaves no
		/// handler to clean up.
		/// </summary>
		internal virtual TextBox txtTotAmtDepositedBack
	{
		get
		{
			return _txtTotAmtDepositedBack;
		}
		// Synchronized takes a lock on the form instance while the setter runs, so assignments
		// through these properties from different threads run one at a time.
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotAmtDepositedBack = value;
		}
	}

	internal virtual TextBox txtTotAppliedPY
	{
		get
		{
			return _txtTotAppliedPY;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotAppliedPY = value;
		}
	}

	internal virtual TextBox txtTotReceivedCorpus
	{
		get
		{
			return _txtTotReceivedCorpus;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotReceivedCorpus = value;
		}
	}

	internal virtual TextBox txtTotOpeningBlc
	{
		get
		{
			return _txtTotOpeningBlc;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotOpeningBlc = value;
		}
	}

	internal virtual TextBox txtA2TotClosingBlc
	{
		get
		{
			return _txtA2TotClosingBlc;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtA2TotClosingBlc = value;
		}
	}

	internal virtual TextBox txtA2TotRepayment
	{
		get
		{
			return _txtA2TotRepayment;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtA2TotRepayment = value;
		}
	}

	internal virtual TextBox txtA2TotAppliedPY
	{
		get
		{
			return _txtA2TotAppliedPY;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtA2TotAppliedPY = value;
		}
	}

	internal virtual TextBox txtA2TotLoanBorrow
	{
		get
		{
			return _txtA2TotLoanBorrow;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtA2TotLoanBorrow = value;
		}
	}

	internal virtual TextBox txtA2TotOpeningBlc
	{
		get
		{
			return _txtA2TotOpeningBlc;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtA2TotOpeningBlc = value;
		}
	}

	internal virtual TextBox txtAccumulate14
	{
		get
		{
			return _txtAccumulate14;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtAccumulate14 = value;
		}
	}

	internal virtual TextBox txtAccumulate15
	{
		get
		{
			return _txtAccumulate15;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// One delegate serves both the remove and the add. Delegates with the same target and
			// method compare equal, so -= removes the subscription an earlier call of this setter
			// added.
			EventHandler value2 = txtAccumulate15_TextChanged;
			TextBox txtAccumulate = _txtAccumulate15;
			// Unhooking first keeps a replaced box from still running txtAccumulate15_TextChanged
			// if it stays alive. Assigning the same box twice still ends with one subscription,
			// because the handler is removed before it is added again.
			if (txtAccumulate != null)
			{
				((Control)txtAccumulate).TextChanged -= value2;
			}
			_txtAccumulate15 = value;
			txtAccumulate = _txtAccumulate15;
			// A null value only detaches: nothing is hooked, and the property then returns null.
			if (txtAccumulate != null)
			{
				((Control)txtAccumulate).TextChanged += value2;
			}
		}
	}

	internal virtual Label lblITR7
	{
		get
		{
			return _lblITR7;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblITR7 = value;
		}
	}

	/// <summary>
	/// No SelectedIndexChanged or other handler is wired to this combo box in its setter.
	/// </summary>
	internal virtual ComboBox cbo22provisionFlag
	{
		get
		{
			return _cbo22provisionFlag;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cbo22provisionFlag = value;
		}
	}

	internal virtual Label Label2
	{
		get
		{
			return _Label2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label2 = value;
		}
	}

	internal virtual TabPage TabPage25
	{
		get
		{
			return _TabPage25;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TabPage25 = value;
		}
	}

	internal virtual Label Label73
	{
		get
		{
			return _Label73;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label73 = value;
		}
	}

	internal virtual FpSpread sprSchDA
	{
		get
		{
			return _sprSchDA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Advance and Change are FpSpread events, and MouseDown is the standard Control event
			// reached through the cast.
			AdvanceEventHandler value2 = sprSchDA_Advance;
			ChangeEventHandler value3 = sprSchDA_Change;
			MouseEventHandler value4 = sprSchDA_MouseDown;
			// This local shadows the property of the same name, so inside the setter sprSchDA
			// means the captured control: first the old grid, then the new one.
			FpSpread sprSchDA = _sprSchDA;
			if (sprSchDA != null)
			{
				sprSchDA.Advance -= value2;
				sprSchDA.Change -= value3;
				((Control)sprSchDA).MouseDown -= value4;
			}
			// The order is detach, store, then reattach. Storing before detaching would lose the
			// reference to the old grid, which would then keep raising events into
			// sprSchDA_Advance, sprSchDA_Change and sprSchDA_MouseDown.
			_sprSchDA = value;
			sprSchDA = _sprSchDA;
			if (sprSchDA != null)
			{
				sprSchDA.Advance += value2;
				sprSchDA.Change += value3;
				((Control)sprSchDA).MouseDown += value4;
			}
		}
	}

	internal virtual SheetView sprSchDA_Sheet1
	{
		get
		{
			return _sprSchDA_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSchDA_Sheet1 = value;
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

	internal virtual FpSpread sprSchIA
	{
		get
		{
			return _sprSchIA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Same pattern as sprSchDA, but this grid is wired to its own sprSchIA_ handlers.
			AdvanceEventHandler value2 = sprSchIA_Advance;
			ChangeEventHandler value3 = sprSchIA_Change;
			MouseEventHandler value4 = sprSchIA_MouseDown;
			FpSpread sprSchIA = _sprSchIA;
			if (sprSchIA != null)
			{
				sprSchIA.Advance -= value2;
				sprSchIA.Change -= value3;
				((Control)sprSchIA).MouseDown -= value4;
			}
			_sprSchIA = value;
			sprSchIA = _sprSchIA;
			if (sprSchIA != null)
			{
				sprSchIA.Advance += value2;
				sprSchIA.Change += value3;
				((Control)sprSchIA).MouseDown += value4;
			}
		}
	}

	internal virtual SheetView sprSchIA_Sheet1
	{
		get
		{
			return _sprSchIA_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSchIA_Sheet1 = value;
		}
	}

	internal virtual Label Label645
	{
		get
		{
			return _Label645;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label645 = value;
		}
	}

	internal virtual TabPage TabPage27
	{
		get
		{
			return _TabPage27;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_TabPage27 = value;
		}
	}

	internal virtual Label Label797
	{
		get
		{
			return _Label797;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label797 = value;
		}
	}

	internal virtual TextBox txtTotalVDACG
	{
		get
		{
			return _txtTotalVDACG;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// txtCGC2_TextChanged is also hooked to txtpartB1CGd, so editing either box runs the
			// same handler.
			EventHandler value2 = txtCGC2_TextChanged;
			TextBox txtTotalVDACG = _txtTotalVDACG;
			if (txtTotalVDACG != null)
			{
				((Control)txtTotalVDACG).TextChanged -= value2;
			}
			_txtTotalVDACG = value;
			txtTotalVDACG = _txtTotalVDACG;
			if (txtTotalVDACG != null)
			{
				((Control)txtTotalVDACG).TextChanged += value2;
			}
		}
	}

	internal virtual Label Label811
	{
		get
		{
			return _Label811;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label811 = value;
		}
	}

	internal virtual TextBox txtTotalVDABP
	{
		get
		{
			return _txtTotalVDABP;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// txtTotalVDABP has a plain setter, unlike txtTotalVDACG, so its text changes run
			// nothing wired here.
			_txtTotalVDABP = value;
		}
	}

	internal virtual Label Label812
	{
		get
		{
			return _Label812;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label812 = value;
		}
	}

	internal virtual FpSpread sprVDA
	{
		get
		{
			return _sprVDA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// To the three events the schedule grids use, sprVDA adds ComboCloseUp, an FpSpread
			// editor notification raised when a cell's combo list closes.
			AdvanceEventHandler value2 = sprVDA_Advance;
			ChangeEventHandler value3 = sprVDA_Change;
			EditorNotifyEventHandler value4 = sprVDA_ComboCloseUp;
			MouseEventHandler value5 = sprVDA_MouseDown;
			FpSpread sprVDA = _sprVDA;
			if (sprVDA != null)
			{
				sprVDA.Advance -= value2;
				sprVDA.Change -= value3;
				sprVDA.ComboCloseUp -= value4;
				((Control)sprVDA).MouseDown -= value5;
			}
			_sprVDA = value;
			sprVDA = _sprVDA;
			if (sprVDA != null)
			{
				sprVDA.Advance += value2;
				sprVDA.Change += value3;
				sprVDA.ComboCloseUp += value4;
				((Control)sprVDA).MouseDown += value5;
			}
		}
	}

	internal virtual SheetView sprVDA_Sheet1
	{
		get
		{
			return _sprVDA_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprVDA_Sheet1 = value;
		}
	}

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

	internal virtual TextBox txtpartB1CGd
	{
		get
		{
			return _txtpartB1CGd;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Two TextChanged handlers sit on one box. A multicast event calls its handlers in the
			// order they were added, so txtCGC2_TextChanged runs before txtPartB1CGe_TextChanged
			// on each change.
			EventHandler value2 = txtCGC2_TextChanged;
			EventHandler value3 = txtPartB1CGe_TextChanged;
			TextBox txtpartB1CGd = _txtpartB1CGd;
			if (txtpartB1CGd != null)
			{
				((Control)txtpartB1CGd).TextChanged -= value2;
				((Control)txtpartB1CGd).TextChanged -= value3;
			}
			// Both handlers are removed from the old box before the store, so a replaced box keeps
			// neither subscription.
			_txtpartB1CGd = value;
			txtpartB1CGd = _txtpartB1CGd;
			if (txtpartB1CGd != null)
			{
				((Control)txtpartB1CGd).TextChanged += value2;
				((Control)txtpartB1CGd).TextChanged += value3;
			}
		}
	}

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

	internal virtual TextBox txtPartB1CGe
	{
		get
		{
			return _txtPartB1CGe;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// On this box txtHPIncome_TextChanged runs before txtPartB1CGe_TextChanged.
			// txtPartB1CGe_TextChanged is also hooked to txtpartB1CGd, so an edit in either box
			// reaches it.
			EventHandler value2 = txtHPIncome_TextChanged;
			EventHandler value3 = txtPartB1CGe_TextChanged;
			TextBox txtPartB1CGe = _txtPartB1CGe;
			if (txtPartB1CGe != null)
			{
				((Control)txtPartB1CGe).TextChanged -= value2;
				((Control)txtPartB1CGe).TextChanged -= value3;
			}
			_txtPartB1CGe = value;
			txtPartB1CGe = _txtPartB1CGe;
			if (txtPartB1CGe != null)
			{
				((Control)txtPartB1CGe).TextChanged += value2;
				((Control)txtPartB1CGe).TextChanged += value3;
			}
		}
	}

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

	internal virtual TextBox txtIncExp1BUS80G
	{
		get
		{
			return _txtIncExp1BUS80G;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// In this file txtIncomeChargeable11B_TextChanged is hooked to four boxes:
			// txtIncExp1BUS80G, txtIncExp3BUS80G, txtAmtDsllwblUs111RWS40AIA and
			// txtAmtExemption11D2017. An edit in any of them runs it.
			EventHandler value2 = txtIncomeChargeable11B_TextChanged;
			TextBox txtIncExp1BUS80G = _txtIncExp1BUS80G;
			if (txtIncExp1BUS80G != null)
			{
				((Control)txtIncExp1BUS80G).TextChanged -= value2;
			}
			_txtIncExp1BUS80G = value;
			txtIncExp1BUS80G = _txtIncExp1BUS80G;
			if (txtIncExp1BUS80G != null)
			{
				((Control)txtIncExp1BUS80G).TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtIncExp3BUS80G
	{
		get
		{
			return _txtIncExp3BUS80G;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Same shared handler as txtIncExp1BUS80G.
			EventHandler value2 = txtIncomeChargeable11B_TextChanged;
			TextBox txtIncExp3BUS80G = _txtIncExp3BUS80G;
			if (txtIncExp3BUS80G != null)
			{
				((Control)txtIncExp3BUS80G).TextChanged -= value2;
			}
			_txtIncExp3BUS80G = value;
			txtIncExp3BUS80G = _txtIncExp3BUS80G;
			if (txtIncExp3BUS80G != null)
			{
				((Control)txtIncExp3BUS80G).TextChanged += value2;
			}
		}
	}

	internal virtual Label Label778
	{
		get
		{
			return _Label778;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label778 = value;
		}
	}

	internal virtual Label Label777
	{
		get
		{
			return _Label777;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label777 = value;
		}
	}

	internal virtual TextBox txt7Total
	{
		get
		{
			return _txt7Total;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// txt7Total is hooked to txtGrossIncome_TextChanged, a handler named after another
			// box, so its text changes run that method.
			EventHandler value2 = txtGrossIncome_TextChanged;
			TextBox txt7Total = _txt7Total;
			if (txt7Total != null)
			{
				((Control)txt7Total).TextChanged -= value2;
			}
			_txt7Total = value;
			txt7Total = _txt7Total;
			if (txt7Total != null)
			{
				((Control)txt7Total).TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtAmtDsllwblUs111RWS40AIA
	{
		get
		{
			return _txtAmtDsllwblUs111RWS40AIA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Third of the four boxes that share txtIncomeChargeable11B_TextChanged.
			EventHandler value2 = txtIncomeChargeable11B_TextChanged;
			TextBox txtAmtDsllwblUs111RWS40AIA = _txtAmtDsllwblUs111RWS40AIA;
			if (txtAmtDsllwblUs111RWS40AIA != null)
			{
				((Control)txtAmtDsllwblUs111RWS40AIA).TextChanged -= value2;
			}
			_txtAmtDsllwblUs111RWS40AIA = value;
			txtAmtDsllwblUs111RWS40AIA = _txtAmtDsllwblUs111RWS40AIA;
			if (txtAmtDsllwblUs111RWS40AIA != null)
			{
				((Control)txtAmtDsllwblUs111RWS40AIA).TextChanged += value2;
			}
		}
	}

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

	internal virtual TextBox txtAmtExemption11D2017
	{
		get
		{
			return _txtAmtExemption11D2017;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtIncomeChargeable11B_TextChanged;
			// The local name drops the 2017 suffix, but it still holds _txtAmtExemption11D2017,
			// first old and then new.
			TextBox txtAmtExemption11D = _txtAmtExemption11D2017;
			if (txtAmtExemption11D != null)
			{
				((Control)txtAmtExemption11D).TextChanged -= value2;
			}
			_txtAmtExemption11D2017 = value;
			txtAmtExemption11D = _txtAmtExemption11D2017;
			if (txtAmtExemption11D != null)
			{
				((Control)txtAmtExemption11D).TextChanged += value2;
			}
		}
	}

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

	internal virtual TextBox txtTotalAddition
	{
		get
		{
			return _txtTotalAddition;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// txtBusinessTrustIncome_TextChanged is hooked here and also on txtBusinessTrustIncome
			// and txtTotalDed, so editing any of the three runs it.
			EventHandler value2 = txtBusinessTrustIncome_TextChanged;
			TextBox txtTotalAddition = _txtTotalAddition;
			if (txtTotalAddition != null)
			{
				((Control)txtTotalAddition).TextChanged -= value2;
			}
			_txtTotalAddition = value;
			txtTotalAddition = _txtTotalAddition;
			if (txtTotalAddition != null)
			{
				((Control)txtTotalAddition).TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtBusinessTrustIncome
	{
		get
		{
			return _txtBusinessTrustIncome;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// This box is wired to the handler named after it, which it shares with
			// txtTotalAddition and txtTotalDed.
			EventHandler value2 = txtBusinessTrustIncome_TextChanged;
			TextBox txtBusinessTrustIncome = _txtBusinessTrustIncome;
			if (txtBusinessTrustIncome != null)
			{
				((Control)txtBusinessTrustIncome).TextChanged -= value2;
			}
			_txtBusinessTrustIncome = value;
			txtBusinessTrustIncome = _txtBusinessTrustIncome;
			if (txtBusinessTrustIncome != null)
			{
				((Control)txtBusinessTrustIncome).TextChanged += value2;
			}
		}
	}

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

	internal virtual CheckBox chkAuto6
	{
		get
		{
			return _chkAuto6;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = chkAuto6_CheckedChanged;
			CheckBox chkAuto = _chkAuto6;
			if (chkAuto != null)
			{
				// CheckedChanged fires whenever Checked changes, including changes made from code,
				// so chkAuto6_CheckedChanged runs on programmatic toggles as well as clicks.
				chkAuto.CheckedChanged -= value2;
			}
			_chkAuto6 = value;
			chkAuto = _chkAuto6;
			if (chkAuto != null)
			{
				chkAuto.CheckedChanged += value2;
			}
		}
	}

	internal virtual MaskedTextBox mskDate9A
	{
		get
		{
			return _mskDate9A;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// No event is hooked for the date box, so swapping it needs no handler cleanup.
			_mskDate9A = value;
		}
	}

	internal virtual Label Label640
	{
		get
		{
			return _Label640;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label640 = value;
		}
	}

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

	internal virtual TextBox txtTotalDed
	{
		get
		{
			return _txtTotalDed;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Third box that shares txtBusinessTrustIncome_TextChanged, so its edits run the same
			// code as txtTotalAddition's.
			EventHandler value2 = txtBusinessTrustIncome_TextChanged;
			TextBox txtTotalDed = _txtTotalDed;
			if (txtTotalDed != null)
			{
				((Control)txtTotalDed).TextChanged -= value2;
			}
			_txtTotalDed = value;
			txtTotalDed = _txtTotalDed;
			if (txtTotalDed != null)
			{
				((Control)txtTotalDed).TextChanged += value2;
			}
		}
	}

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

	internal virtual Label Label359
	{
		get
		{
			return _Label359;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Like every label setter in this file, this only stores the control, so swapping a
			// label leaves no subscription behind.
			_Label359 = value;
		}
	}
}
