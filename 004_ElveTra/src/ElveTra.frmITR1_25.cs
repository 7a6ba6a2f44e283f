/*
 * Holds the form's child controls (labels, text boxes, a combo box, a button, a picture box, and
 * four FarPoint spread grids with their sheet views). Each control lives in a private field that
 * is reached through an internal virtual property of the same name. For controls that react to
 * input, the property setter does the event wiring: assigning a control unsubscribes the form's
 * handler from the control stored before and subscribes it to the new one, so the handler always
 * follows the field. Several text boxes share one handler, so edits in any of them run the same
 * method; for example, four boxes all run txtHPAnnu_TextChanged. Controls with no handler only
 * store the value. Every setter takes the instance lock, while every getter reads the field
 * without it.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR1_25 : Form
{
	/// <summary>
	/// Like every field below, this one is read and written through the property named in its
	/// AccessedThroughProperty attribute. For controls that carry handlers, assigning the field
	/// directly would skip the unsubscribe and subscribe steps in that property's setter, so the
	/// old control would keep its handler and the new one would get none.
	/// </summary>
	[CompilerGenerated]
	[AccessedThroughProperty("Label109")]
	private Label _Label109;

	[CompilerGenerated]
	[AccessedThroughProperty("Label108")]
	private Label _Label108;

	/// <summary>
	/// Its property wires txtHPRent_TextChanged, not a handler named after this box, so text
	/// changes here run the method of that name.
	/// </summary>
	[CompilerGenerated]
	[AccessedThroughProperty("txtHPMuncipal")]
	private TextBox _txtHPMuncipal;

	/// <summary>
	/// This box and the next two (txtHP30 and txtHpInterest) share txtHPAnnu_TextChanged with
	/// txtHPUnrealiseRent further down.
	/// </summary>
	[CompilerGenerated]
	[AccessedThroughProperty("txtHPAnnu")]
	private TextBox _txtHPAnnu;

	[CompilerGenerated]
	[AccessedThroughProperty("txtHP30")]
	private TextBox _txtHP30;

	[CompilerGenerated]
	[AccessedThroughProperty("txtHpInterest")]
	private TextBox _txtHpInterest;

	[CompilerGenerated]
	[AccessedThroughProperty("lblHeader")]
	private Label _lblHeader;

	[CompilerGenerated]
	[AccessedThroughProperty("Label285")]
	private Label _Label285;

	/// <summary>
	/// The picture box is the only control here wired to mouse-enter as well as click.
	/// </summary>
	[CompilerGenerated]
	[AccessedThroughProperty("PicPrint")]
	private PictureBox _PicPrint;

	[CompilerGenerated]
	[AccessedThroughProperty("txtSalLieu")]
	private TextBox _txtSalLieu;

	[CompilerGenerated]
	[AccessedThroughProperty("Label69")]
	private Label _Label69;

	/// <summary>
	/// The grid and its sheet view are stored in separate fields. Only the grid's property moves
	/// event handlers; the sheet's property just stores the reference.
	/// </summary>
	[CompilerGenerated]
	[AccessedThroughProperty("sprTCS")]
	private FarPoint.Win.Spread.FpSpread _sprTCS;

	[CompilerGenerated]
	[AccessedThroughProperty("sprTCS_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprTCS_Sheet1;

	[CompilerGenerated]
	[AccessedThroughProperty("txtTotalTCS")]
	private TextBox _txtTotalTCS;

	[CompilerGenerated]
	[AccessedThroughProperty("Label172")]
	private Label _Label172;

	[CompilerGenerated]
	[AccessedThroughProperty("txtExemptOth")]
	private TextBox _txtExemptOth;

	[CompilerGenerated]
	[AccessedThroughProperty("Label7")]
	private Label _Label7;

	[CompilerGenerated]
	[AccessedThroughProperty("Label21")]
	private Label _Label21;

	[CompilerGenerated]
	[AccessedThroughProperty("Label18")]
	private Label _Label18;

	[CompilerGenerated]
	[AccessedThroughProperty("sprTDS26QC")]
	private FarPoint.Win.Spread.FpSpread _sprTDS26QC;

	[CompilerGenerated]
	[AccessedThroughProperty("sprTDS26QC_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprTDS26QC_Sheet1;

	[CompilerGenerated]
	[AccessedThroughProperty("txtTDS26QC")]
	private TextBox _txtTDS26QC;

	[CompilerGenerated]
	[AccessedThroughProperty("Label158")]
	private Label _Label158;

	[CompilerGenerated]
	[AccessedThroughProperty("Label25")]
	private Label _Label25;

	[CompilerGenerated]
	[AccessedThroughProperty("Label26")]
	private Label _Label26;

	[CompilerGenerated]
	[AccessedThroughProperty("Label19")]
	private Label _Label19;

	[CompilerGenerated]
	[AccessedThroughProperty("cboCapacity")]
	private ComboBox _cboCapacity;

	[CompilerGenerated]
	[AccessedThroughProperty("btnSaveToComputation")]
	private Button _btnSaveToComputation;

	[CompilerGenerated]
	[AccessedThroughProperty("Label30")]
	private Label _Label30;

	[CompilerGenerated]
	[AccessedThroughProperty("Label85")]
	private Label _Label85;

	[CompilerGenerated]
	[AccessedThroughProperty("Label63")]
	private Label _Label63;

	[CompilerGenerated]
	[AccessedThroughProperty("txtSal16iiDed")]
	private TextBox _txtSal16iiDed;

	[CompilerGenerated]
	[AccessedThroughProperty("txtSal16iiiDed")]
	private TextBox _txtSal16iiiDed;

	[CompilerGenerated]
	[AccessedThroughProperty("Label95")]
	private Label _Label95;

	[CompilerGenerated]
	[AccessedThroughProperty("txtSalNet")]
	private TextBox _txtSalNet;

	[CompilerGenerated]
	[AccessedThroughProperty("Label96")]
	private Label _Label96;

	[CompilerGenerated]
	[AccessedThroughProperty("txtHPUnrealiseRent")]
	private TextBox _txtHPUnrealiseRent;

	[CompilerGenerated]
	[AccessedThroughProperty("Label97")]
	private Label _Label97;

	[CompilerGenerated]
	[AccessedThroughProperty("txtDed57iia")]
	private TextBox _txtDed57iia;

	[CompilerGenerated]
	[AccessedThroughProperty("sprSalAllowance")]
	private FarPoint.Win.Spread.FpSpread _sprSalAllowance;

	[CompilerGenerated]
	[AccessedThroughProperty("sprSalAllowance_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprSalAllowance_Sheet1;

	[CompilerGenerated]
	[AccessedThroughProperty("sprOS")]
	private FarPoint.Win.Spread.FpSpread _sprOS;

	[CompilerGenerated]
	[AccessedThroughProperty("sprOS_Sheet1")]
	private FarPoint.Win.Spread.SheetView _sprOS_Sheet1;

	[CompilerGenerated]
	[AccessedThroughProperty("txtOthDonationA")]
	private TextBox _txtOthDonationA;

	[CompilerGenerated]
	[AccessedThroughProperty("txtCashDonationA")]
	private TextBox _txtCashDonationA;

	[CompilerGenerated]
	[AccessedThroughProperty("txtCashDonationB")]
	private TextBox _txtCashDonationB;

	[CompilerGenerated]
	[AccessedThroughProperty("txtOthDonationB")]
	private TextBox _txtOthDonationB;

	[CompilerGenerated]
	[AccessedThroughProperty("txtOthDonationC")]
	private TextBox _txtOthDonationC;

	[CompilerGenerated]
	[AccessedThroughProperty("txtCashDonationC")]
	private TextBox _txtCashDonationC;

	[CompilerGenerated]
	[AccessedThroughProperty("txtTotalOthDonat80G")]
	private TextBox _txtTotalOthDonat80G;

	/// <summary>
	/// A plain pass-through: the getter returns the field and the setter only replaces the
	/// reference. No handler is involved, so swapping or clearing the label has no side effect
	/// beyond the assignment.
	/// </summary>
	internal virtual Label Label109
	{
		get
		{
			return _Label109;
		}
		// MethodImplOptions.Synchronized on an instance accessor makes the runtime lock on the
		// form object for the whole setter, so two threads assigning properties of the same form
		// run one at a time. The getter carries no such attribute and is not locked.
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label109 = value;
		}
	}

	internal virtual Label Label108
	{
		get
		{
			return _Label108;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label108 = value;
		}
	}

	internal virtual TextBox txtHPMuncipal
	{
		get
		{
			return _txtHPMuncipal;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// The same delegate value is used for both removal and addition. Removal matches on
			// target object and method, so it detaches the handler even when it was attached by an
			// earlier call with a different delegate object.
			EventHandler value2 = txtHPRent_TextChanged;
			TextBox textBox = _txtHPMuncipal;
			// This null check covers the first assignment, when no control is stored yet, and also
			// the case where the property was cleared earlier.
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			// The order is: detach from the old box, store the new one, attach to it. If the same
			// box is assigned again, the -= then += leaves exactly one subscription rather than
			// two. If null is assigned, the old box is detached and nothing is attached.
			_txtHPMuncipal = value;
			textBox = _txtHPMuncipal;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	/// <summary>
	/// txtHPAnnu_TextChanged is subscribed by four boxes: txtHPAnnu, txtHP30, txtHpInterest and
	/// txtHPUnrealiseRent. Typing in any one of them runs the same method, and only the sender
	/// argument tells which box fired.
	/// </summary>
	internal virtual TextBox txtHPAnnu
	{
		get
		{
			return _txtHPAnnu;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtHPAnnu_TextChanged;
			TextBox textBox = _txtHPAnnu;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtHPAnnu = value;
			textBox = _txtHPAnnu;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	/// <summary>
	/// This box uses txtHPAnnu_TextChanged, not a handler of its own; see txtHPAnnu for the full
	/// list of boxes sharing it.
	/// </summary>
	internal virtual TextBox txtHP30
	{
		get
		{
			return _txtHP30;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtHPAnnu_TextChanged;
			TextBox textBox = _txtHP30;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtHP30 = value;
			textBox = _txtHP30;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual TextBox txtHpInterest
	{
		get
		{
			return _txtHpInterest;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtHPAnnu_TextChanged;
			TextBox textBox = _txtHpInterest;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtHpInterest = value;
			textBox = _txtHpInterest;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual Label lblHeader
	{
		get
		{
			return _lblHeader;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_lblHeader = value;
		}
	}

	internal virtual Label Label285
	{
		get
		{
			return _Label285;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label285 = value;
		}
	}

	/// <summary>
	/// Two handlers travel with the picture box, MouseEnter and Click. Both are removed from the
	/// previous box before the field changes and both are added to the new one, so the pair never
	/// ends up split across two boxes.
	/// </summary>
	internal virtual PictureBox PicPrint
	{
		get
		{
			return _PicPrint;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = PicPrint_MouseEnter;
			EventHandler value3 = PicPrint_Click;
			PictureBox pictureBox = _PicPrint;
			if (pictureBox != null)
			{
				pictureBox.MouseEnter -= value2;
				pictureBox.Click -= value3;
			}
			_PicPrint = value;
			pictureBox = _PicPrint;
			if (pictureBox != null)
			{
				pictureBox.MouseEnter += value2;
				pictureBox.Click += value3;
			}
		}
	}

	/// <summary>
	/// This box is wired to txtSal_TextChanged, a handler no other property in this part of the
	/// class uses.
	/// </summary>
	internal virtual TextBox txtSalLieu
	{
		get
		{
			return _txtSalLieu;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSal_TextChanged;
			TextBox textBox = _txtSalLieu;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtSalLieu = value;
			textBox = _txtSalLieu;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label69
	{
		get
		{
			return _Label69;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label69 = value;
		}
	}

	/// <summary>
	/// The grid carries three FarPoint events: Advance, Change and MouseDown. All three are removed
	/// from the old grid before the new grid is stored, then all three are added back. If the same
	/// grid is reassigned, each event ends up with exactly one subscription.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprTCS
	{
		get
		{
			return _sprTCS;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.AdvanceEventHandler value2 = sprTCS_Advance;
			FarPoint.Win.Spread.ChangeEventHandler value3 = sprTCS_Change;
			MouseEventHandler value4 = sprTCS_MouseDown;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprTCS;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				fpSpread.Change -= value3;
				fpSpread.MouseDown -= value4;
			}
			_sprTCS = value;
			fpSpread = _sprTCS;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				fpSpread.Change += value3;
				fpSpread.MouseDown += value4;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprTCS_Sheet1
	{
		get
		{
			return _sprTCS_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprTCS_Sheet1 = value;
		}
	}

	/// <summary>
	/// This box has its own handler, txtTotalTCS_TextChanged, so changes to the displayed total run
	/// that method as well.
	/// </summary>
	internal virtual TextBox txtTotalTCS
	{
		get
		{
			return _txtTotalTCS;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtTotalTCS_TextChanged;
			TextBox textBox = _txtTotalTCS;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtTotalTCS = value;
			textBox = _txtTotalTCS;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label172
	{
		get
		{
			return _Label172;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label172 = value;
		}
	}

	/// <summary>
	/// No handler is wired here. Text changes in this box run none of the form's methods through
	/// this property, unlike its text-box neighbours with handlers.
	/// </summary>
	internal virtual TextBox txtExemptOth
	{
		get
		{
			return _txtExemptOth;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtExemptOth = value;
		}
	}

	internal virtual Label Label7
	{
		get
		{
			return _Label7;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label7 = value;
		}
	}

	internal virtual Label Label21
	{
		get
		{
			return _Label21;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label21 = value;
		}
	}

	internal virtual Label Label18
	{
		get
		{
			return _Label18;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label18 = value;
		}
	}

	/// <summary>
	/// This grid has the same three events as sprTCS but its own handlers. The subscription order
	/// differs, which has no effect because each delegate goes to a different event.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprTDS26QC
	{
		get
		{
			return _sprTDS26QC;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.ChangeEventHandler value2 = sprTDS26QC_Change;
			MouseEventHandler value3 = sprTDS26QC_MouseDown;
			FarPoint.Win.Spread.AdvanceEventHandler value4 = sprTDS26QC_Advance;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprTDS26QC;
			if (fpSpread != null)
			{
				fpSpread.Change -= value2;
				fpSpread.MouseDown -= value3;
				fpSpread.Advance -= value4;
			}
			_sprTDS26QC = value;
			fpSpread = _sprTDS26QC;
			if (fpSpread != null)
			{
				fpSpread.Change += value2;
				fpSpread.MouseDown += value3;
				fpSpread.Advance += value4;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprTDS26QC_Sheet1
	{
		get
		{
			return _sprTDS26QC_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprTDS26QC_Sheet1 = value;
		}
	}

	/// <summary>
	/// Unlike its grid, this text box gets no handler, so only other code reading or writing it
	/// connects the two.
	/// </summary>
	internal virtual TextBox txtTDS26QC
	{
		get
		{
			return _txtTDS26QC;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTDS26QC = value;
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

	internal virtual Label Label25
	{
		get
		{
			return _Label25;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label25 = value;
		}
	}

	internal virtual Label Label26
	{
		get
		{
			return _Label26;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label26 = value;
		}
	}

	internal virtual Label Label19
	{
		get
		{
			return _Label19;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label19 = value;
		}
	}

	/// <summary>
	/// No SelectedIndexChanged or similar event is wired here, so picking an item runs no form
	/// method through this property.
	/// </summary>
	internal virtual ComboBox cboCapacity
	{
		get
		{
			return _cboCapacity;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboCapacity = value;
		}
	}

	/// <summary>
	/// The button's Click is the only event moved. Replacing the button detaches
	/// btnSaveToComputation_Click from the old one, so clicks on a removed button no longer run it.
	/// </summary>
	internal virtual Button btnSaveToComputation
	{
		get
		{
			return _btnSaveToComputation;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = btnSaveToComputation_Click;
			Button button = _btnSaveToComputation;
			if (button != null)
			{
				button.Click -= value2;
			}
			_btnSaveToComputation = value;
			button = _btnSaveToComputation;
			if (button != null)
			{
				button.Click += value2;
			}
		}
	}

	internal virtual Label Label30
	{
		get
		{
			return _Label30;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label30 = value;
		}
	}

	internal virtual Label Label85
	{
		get
		{
			return _Label85;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label85 = value;
		}
	}

	internal virtual Label Label63
	{
		get
		{
			return _Label63;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label63 = value;
		}
	}

	/// <summary>
	/// txtSalNet_TextChanged is shared by three boxes: txtSal16iiDed, txtSal16iiiDed and txtSalNet
	/// itself. A change in any of the three runs the same method.
	/// </summary>
	internal virtual TextBox txtSal16iiDed
	{
		get
		{
			return _txtSal16iiDed;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSalNet_TextChanged;
			TextBox textBox = _txtSal16iiDed;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtSal16iiDed = value;
			textBox = _txtSal16iiDed;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	/// <summary>
	/// Same wiring as txtSal16iiDed; this is the second of the three boxes feeding
	/// txtSalNet_TextChanged.
	/// </summary>
	internal virtual TextBox txtSal16iiiDed
	{
		get
		{
			return _txtSal16iiiDed;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSalNet_TextChanged;
			TextBox textBox = _txtSal16iiiDed;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtSal16iiiDed = value;
			textBox = _txtSal16iiiDed;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label95
	{
		get
		{
			return _Label95;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label95 = value;
		}
	}

	/// <summary>
	/// This box subscribes to the handler named after it, the same one the two deduction boxes
	/// above use.
	/// </summary>
	internal virtual TextBox txtSalNet
	{
		get
		{
			return _txtSalNet;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSalNet_TextChanged;
			TextBox textBox = _txtSalNet;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtSalNet = value;
			textBox = _txtSalNet;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label96
	{
		get
		{
			return _Label96;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label96 = value;
		}
	}

	/// <summary>
	/// This is the fourth box wired to txtHPAnnu_TextChanged, together with txtHPAnnu, txtHP30 and
	/// txtHpInterest.
	/// </summary>
	internal virtual TextBox txtHPUnrealiseRent
	{
		get
		{
			return _txtHPUnrealiseRent;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtHPAnnu_TextChanged;
			TextBox textBox = _txtHPUnrealiseRent;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtHPUnrealiseRent = value;
			textBox = _txtHPUnrealiseRent;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label97
	{
		get
		{
			return _Label97;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label97 = value;
		}
	}

	/// <summary>
	/// Wired to txtDed57iia_TextChanged alone; no other property here shares that handler.
	/// </summary>
	internal virtual TextBox txtDed57iia
	{
		get
		{
			return _txtDed57iia;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtDed57iia_TextChanged;
			TextBox textBox = _txtDed57iia;
			if (textBox != null)
			{
				textBox.TextChanged -= value2;
			}
			_txtDed57iia = value;
			textBox = _txtDed57iia;
			if (textBox != null)
			{
				textBox.TextChanged += value2;
			}
		}
	}

	/// <summary>
	/// This grid carries five events: Change, Enter, Leave, MouseDown and Advance. Enter and Leave
	/// are ordinary EventHandler delegates, while Change and Advance use FarPoint's own delegate
	/// types. All five are detached together and reattached together, so a swap never leaves part
	/// of the set on the old grid.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprSalAllowance
	{
		get
		{
			return _sprSalAllowance;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			FarPoint.Win.Spread.ChangeEventHandler value2 = sprSalAllowance_Change;
			EventHandler value3 = sprSalAllowance_Enter;
			EventHandler value4 = sprSalAllowance_Leave;
			MouseEventHandler value5 = sprSalAllowance_MouseDown;
			FarPoint.Win.Spread.AdvanceEventHandler value6 = sprSalAllowance_Advance;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprSalAllowance;
			if (fpSpread != null)
			{
				fpSpread.Change -= value2;
				fpSpread.Enter -= value3;
				fpSpread.Leave -= value4;
				fpSpread.MouseDown -= value5;
				fpSpread.Advance -= value6;
			}
			_sprSalAllowance = value;
			fpSpread = _sprSalAllowance;
			if (fpSpread != null)
			{
				fpSpread.Change += value2;
				fpSpread.Enter += value3;
				fpSpread.Leave += value4;
				fpSpread.MouseDown += value5;
				fpSpread.Advance += value6;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprSalAllowance_Sheet1
	{
		get
		{
			return _sprSalAllowance_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSalAllowance_Sheet1 = value;
		}
	}

	/// <summary>
	/// This grid carries six events, the most of any control here: Enter, Leave, MouseDown, Change,
	/// Advance and ComboCloseUp. ComboCloseUp uses FarPoint's EditorNotifyEventHandler, so
	/// sprOS_ComboCloseUp must match that delegate's signature rather than EventHandler's. Removal
	/// and addition follow the same fixed order.
	/// </summary>
	internal virtual FarPoint.Win.Spread.FpSpread sprOS
	{
		get
		{
			return _sprOS;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = sprOS_Enter;
			EventHandler value3 = sprOS_Leave;
			MouseEventHandler value4 = sprOS_MouseDown;
			FarPoint.Win.Spread.ChangeEventHandler value5 = sprOS_Change;
			FarPoint.Win.Spread.AdvanceEventHandler value6 = sprOS_Advance;
			FarPoint.Win.Spread.EditorNotifyEventHandler value7 = sprOS_ComboCloseUp;
			FarPoint.Win.Spread.FpSpread fpSpread = _sprOS;
			if (fpSpread != null)
			{
				fpSpread.Enter -= value2;
				fpSpread.Leave -= value3;
				fpSpread.MouseDown -= value4;
				fpSpread.Change -= value5;
				fpSpread.Advance -= value6;
				fpSpread.ComboCloseUp -= value7;
			}
			_sprOS = value;
			fpSpread = _sprOS;
			if (fpSpread != null)
			{
				fpSpread.Enter += value2;
				fpSpread.Leave += value3;
				fpSpread.MouseDown += value4;
				fpSpread.Change += value5;
				fpSpread.Advance += value6;
				fpSpread.ComboCloseUp += value7;
			}
		}
	}

	internal virtual FarPoint.Win.Spread.SheetView sprOS_Sheet1
	{
		get
		{
			return _sprOS_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprOS_Sheet1 = value;
		}
	}

	/// <summary>
	/// txtOthDonationA_TextChanged is shared by txtOthDonationA, txtOthDonationB and
	/// txtOthDonationC. An edit in any of the three runs this one handler.
	/// </summary>
	internal virtual TextBox txtOthDonationA
	{
		get
		{
			return _txtOthDonationA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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

	/// <summary>
	/// txtCashDonationA_TextChanged is likewise shared by txtCashDonationA, txtCashDonationB and
	/// txtCashDonationC. This keeps the cash group and the other-donation group on separate
	/// handlers.
	/// </summary>
	internal virtual TextBox txtCashDonationA
	{
		get
		{
			return _txtCashDonationA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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

	/// <summary>
	/// Although named B, this box subscribes to the A handler, like the other two cash-donation
	/// boxes.
	/// </summary>
	internal virtual TextBox txtCashDonationB
	{
		get
		{
			return _txtCashDonationB;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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

	/// <summary>
	/// Subscribes to txtOthDonationA_TextChanged, matching the A and C boxes of the same group.
	/// </summary>
	internal virtual TextBox txtOthDonationB
	{
		get
		{
			return _txtOthDonationB;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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

	internal virtual TextBox txtOthDonationC
	{
		get
		{
			return _txtOthDonationC;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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

	internal virtual TextBox txtCashDonationC
	{
		get
		{
			return _txtCashDonationC;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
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

	/// <summary>
	/// No handler is wired here. Text changes in this box trigger nothing through this property, in
	/// contrast to the six donation boxes above.
	/// </summary>
	internal virtual TextBox txtTotalOthDonat80G
	{
		get
		{
			return _txtTotalOthDonat80G;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalOthDonat80G = value;
		}
	}
}
