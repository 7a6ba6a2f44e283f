/*
 * Holds references to many controls of a Windows Forms data-entry form, each in a private field
 * exposed through an internal virtual property. Most setters only store the new control. Some
 * setters for text boxes, spreadsheets, link labels and combo boxes also move an event
 * subscription: they detach this form's handler from the control being replaced, then attach it to
 * the new one. A control is therefore connected to its handler only when it is assigned through
 * its property, not through the backing field. Every setter is marked Synchronized, so it holds a
 * lock on the form instance while it swaps the field and the subscriptions.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR5U_25 : Form
	{
		/// <summary>
		/// Writing this field directly instead of the txtTotLTCGBF23July property skips the
		/// TextChanged wiring in its setter, so the new box would raise no handler and the old one
		/// would keep its subscription.
		/// </summary>
		private TextBox _txtTotLTCGBF23July;

		private Label _Label573;

		private Label _Label572;

		private Label _Label568;

		private Label _Label427;

		private Label _Label574;

		private Label _Label575;

		private Label _Label578;

		private Label _Label577;

		private Label _Label576;

		private TextBox _txtTot112A;

		private TextBox _txtTot112AAft23July;

		private TextBox _txtTot112ABef23July;

		private Label _Label579;

		private Label _Label580;

		private Label _Label581;

		private TextBox _txtTot115AD;

		private TextBox _txtTot115ADAft23July;

		private TextBox _txtTot115ADBef23July;

		private Label _Label582;

		private TextBox _txtDividend22f;

		private Label _Label583;

		private Label _Label584;

		private ComboBox _cboNewtax115BAEYes;

		private Label _Label585;

		private ComboBox _cboNewtax115BAENo;

		private Label _Label586;

		private TextBox _txtTotalLTCGImmblPrprty;

		private Label _Label498;

		private TextBox _txttotHPInt;

		private Label _Label499;

		private FpSpread _sprHPInterest;

		private SheetView _sprHPInterest_Sheet1;

		private Label _Label587;

		private LinkLabel _LinkLabel1;

		private LinkLabel _LinkRefBFLA;

		private ComboBox _cboSec115UB;

		private GroupBox _PanelNewTR;

		private CheckBox _ChkManual;

		private TabPage _TabPage32;

		private TabPage _TabPage33;

		private Label _Label365;

		private MaskedTextBox _mskITRUpan;

		private Label _Label419;

		private ComboBox _cboITRUITRType;

		private FpSpread _sprITRUReturn;

		private SheetView _sprITRUReturn_Sheet1;

		private ComboBox _cboITRUTaxReturn;

		private FpSpread _sprITRUReasons;

		private SheetView _sprITRUReasons_Sheet1;

		private ComboBox _cboITRUTaxcredit;

		private Label _Label549;

		private ComboBox _cboITRUAssyr;

		private Label _Label550;

		private Label _Label551;

		private ComboBox _cboITRUField139;

		private Label _Label552;

		private TextBox _txtITRUAssesseeName;

		private Label _Label560;

		private Label _Label588;

		private Label _Label589;

		private Label _Label590;

		private ComboBox _cboITRUpdatingInc;

		private Label _Label591;

		private ComboBox _cboITRUfill139;

		/// <summary>
		/// The getter returns the field with no lock or check, so it yields null until a control
		/// has been assigned.
		/// </summary>
		internal virtual TextBox txtTotLTCGBF23July
		{
			get
			{
				return _txtTotLTCGBF23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on each call, but removal still works because delegates
				// to the same instance method on the same object compare equal, so -= drops the
				// one added by the earlier assignment.
				EventHandler value2 = txtTotLTCGBF23July_TextChanged;
				TextBox textBox = _txtTotLTCGBF23July;
				// On the first assignment the field is still null, so there is nothing to detach
				// and only the attach step below runs.
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				// The field is replaced before the attach step. Assigning null therefore leaves
				// the handler detached from the old box and attached to nothing.
				_txtTotLTCGBF23July = value;
				// The field is read again so the attach step acts on the control just stored
				// rather than on the one that was detached.
				textBox = _txtTotLTCGBF23July;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Plain label properties like this one only replace the field. The setter neither adds the
		/// label to any Controls collection nor removes the old label from one, so placing it on
		/// the form depends on code outside this setter.
		/// </summary>
		internal virtual Label Label573
		{
			get
			{
				return _Label573;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label573 = value;
			}
		}

		internal virtual Label Label572
		{
			get
			{
				return _Label572;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label572 = value;
			}
		}

		internal virtual Label Label568
		{
			get
			{
				return _Label568;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label568 = value;
			}
		}

		internal virtual Label Label427
		{
			get
			{
				return _Label427;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label427 = value;
			}
		}

		internal virtual Label Label574
		{
			get
			{
				return _Label574;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label574 = value;
			}
		}

		internal virtual Label Label575
		{
			get
			{
				return _Label575;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label575 = value;
			}
		}

		internal virtual Label Label578
		{
			get
			{
				return _Label578;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label578 = value;
			}
		}

		internal virtual Label Label577
		{
			get
			{
				return _Label577;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label577 = value;
			}
		}

		internal virtual Label Label576
		{
			get
			{
				return _Label576;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label576 = value;
			}
		}

		/// <summary>
		/// No handler is wired here, so text changes in this box trigger nothing through this
		/// property.
		/// </summary>
		internal virtual TextBox txtTot112A
		{
			get
			{
				return _txtTot112A;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot112A = value;
			}
		}

		internal virtual TextBox txtTot112AAft23July
		{
			get
			{
				return _txtTot112AAft23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot112AAft23July = value;
			}
		}

		internal virtual TextBox txtTot112ABef23July
		{
			get
			{
				return _txtTot112ABef23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot112ABef23July = value;
			}
		}

		internal virtual Label Label579
		{
			get
			{
				return _Label579;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label579 = value;
			}
		}

		internal virtual Label Label580
		{
			get
			{
				return _Label580;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label580 = value;
			}
		}

		internal virtual Label Label581
		{
			get
			{
				return _Label581;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label581 = value;
			}
		}

		internal virtual TextBox txtTot115AD
		{
			get
			{
				return _txtTot115AD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot115AD = value;
			}
		}

		internal virtual TextBox txtTot115ADAft23July
		{
			get
			{
				return _txtTot115ADAft23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot115ADAft23July = value;
			}
		}

		internal virtual TextBox txtTot115ADBef23July
		{
			get
			{
				return _txtTot115ADBef23July;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTot115ADBef23July = value;
			}
		}

		internal virtual Label Label582
		{
			get
			{
				return _Label582;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label582 = value;
			}
		}

		internal virtual TextBox txtDividend22f
		{
			get
			{
				return _txtDividend22f;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler attached to this box is txtDividendOthThan22e_TextChanged, so an
				// edit in txtDividend22f runs that method. A rename of either member has to keep
				// the two in step.
				EventHandler value2 = txtDividendOthThan22e_TextChanged;
				TextBox textBox = _txtDividend22f;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				// Detach, store, reattach: the same order as the other wired setters, so at most
				// one subscription of this handler exists across old and new boxes.
				_txtDividend22f = value;
				textBox = _txtDividend22f;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label583
		{
			get
			{
				return _Label583;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label583 = value;
			}
		}

		internal virtual Label Label584
		{
			get
			{
				return _Label584;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label584 = value;
			}
		}

		/// <summary>
		/// Both cboNewtax115BAEYes and cboNewtax115BAENo are plain properties. Selecting in either
		/// raises no handler through these setters.
		/// </summary>
		internal virtual ComboBox cboNewtax115BAEYes
		{
			get
			{
				return _cboNewtax115BAEYes;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboNewtax115BAEYes = value;
			}
		}

		internal virtual Label Label585
		{
			get
			{
				return _Label585;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label585 = value;
			}
		}

		internal virtual ComboBox cboNewtax115BAENo
		{
			get
			{
				return _cboNewtax115BAENo;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboNewtax115BAENo = value;
			}
		}

		internal virtual Label Label586
		{
			get
			{
				return _Label586;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label586 = value;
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

		/// <summary>
		/// This spreadsheet is the most heavily wired control here: its setter moves three handlers
		/// at once.
		/// </summary>
		internal virtual FpSpread sprHPInterest
		{
			get
			{
				return _sprHPInterest;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Three delegates are prepared up front so the same set is used for both removal
				// from the old spreadsheet and addition to the new one.
				ChangeEventHandler value2 = sprHPInterest_Change;
				AdvanceEventHandler value3 = sprHPInterest_Advance;
				MouseEventHandler value4 = sprHPInterest_MouseDown;
				FpSpread fpSpread = _sprHPInterest;
				// All three subscriptions are removed from the outgoing spreadsheet before the
				// field changes. If one were skipped, the old control would keep calling into this
				// form after replacement.
				if (fpSpread != null)
				{
					fpSpread.Change -= value2;
					fpSpread.Advance -= value3;
					((Control)fpSpread).MouseDown -= value4;
				}
				_sprHPInterest = value;
				fpSpread = _sprHPInterest;
				// With a null value this block is skipped and the form ends with no spreadsheet
				// subscribed to the three handlers.
				if (fpSpread != null)
				{
					fpSpread.Change += value2;
					fpSpread.Advance += value3;
					((Control)fpSpread).MouseDown += value4;
				}
			}
		}

		/// <summary>
		/// The sheet property is separate from the spreadsheet property. Replacing sprHPInterest
		/// does not update this field, so the two must be assigned together to stay matched.
		/// </summary>
		internal virtual SheetView sprHPInterest_Sheet1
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

		internal virtual Label Label587
		{
			get
			{
				return _Label587;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label587 = value;
			}
		}

		internal virtual LinkLabel LinkLabel1
		{
			get
			{
				return _LinkLabel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// LinkClicked on the assigned link label runs LinkLabel1_LinkClicked. Only the
				// control held in the field at any moment is subscribed.
				LinkLabelLinkClickedEventHandler value2 = LinkLabel1_LinkClicked;
				LinkLabel linkLabel = _LinkLabel1;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				_LinkLabel1 = value;
				linkLabel = _LinkLabel1;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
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
				// The same detach-then-attach pattern ties LinkRefBFLA to LinkRefBFLA_LinkClicked.
				LinkLabelLinkClickedEventHandler value2 = LinkRefBFLA_LinkClicked;
				LinkLabel linkLabel = _LinkRefBFLA;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				_LinkRefBFLA = value;
				linkLabel = _LinkRefBFLA;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
				}
			}
		}

		internal virtual ComboBox cboSec115UB
		{
			get
			{
				return _cboSec115UB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// SelectedIndexChanged on a ComboBox fires when SelectedIndex changes in code as
				// well as by the user. Any code that sets the index on cboSec115UB after this
				// wiring will run cboSec115UB_SelectedIndexChanged.
				EventHandler value2 = cboSec115UB_SelectedIndexChanged;
				ComboBox comboBox = _cboSec115UB;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= value2;
				}
				_cboSec115UB = value;
				comboBox = _cboSec115UB;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += value2;
				}
			}
		}

		internal virtual GroupBox PanelNewTR
		{
			get
			{
				return _PanelNewTR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_PanelNewTR = value;
			}
		}

		/// <summary>
		/// ChkManual has no handler here, so toggling the check box raises nothing through this
		/// property.
		/// </summary>
		internal virtual CheckBox ChkManual
		{
			get
			{
				return _ChkManual;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ChkManual = value;
			}
		}

		internal virtual TabPage TabPage32
		{
			get
			{
				return _TabPage32;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage32 = value;
			}
		}

		internal virtual TabPage TabPage33
		{
			get
			{
				return _TabPage33;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage33 = value;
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

		/// <summary>
		/// The masked text box is stored as is. Any input mask it carries is set elsewhere, not in
		/// this setter.
		/// </summary>
		internal virtual MaskedTextBox mskITRUpan
		{
			get
			{
				return _mskITRUpan;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskITRUpan = value;
			}
		}

		internal virtual Label Label419
		{
			get
			{
				return _Label419;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label419 = value;
			}
		}

		internal virtual ComboBox cboITRUITRType
		{
			get
			{
				return _cboITRUITRType;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboITRUITRType = value;
			}
		}

		/// <summary>
		/// Only Advance is wired for this spreadsheet, to sprReturn_Advance. The handler name does
		/// not carry the ITRU part of the property name.
		/// </summary>
		internal virtual FpSpread sprITRUReturn
		{
			get
			{
				return _sprITRUReturn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				AdvanceEventHandler value2 = sprReturn_Advance;
				FpSpread fpSpread = _sprITRUReturn;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
				}
				// Assigning the same spreadsheet again first removes and then re-adds
				// sprReturn_Advance, leaving exactly one subscription rather than two.
				_sprITRUReturn = value;
				fpSpread = _sprITRUReturn;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
				}
			}
		}

		/// <summary>
		/// The sheet reference for sprITRUReturn is kept separately, with no link to the
		/// spreadsheet field above.
		/// </summary>
		internal virtual SheetView sprITRUReturn_Sheet1
		{
			get
			{
				return _sprITRUReturn_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITRUReturn_Sheet1 = value;
			}
		}

		internal virtual ComboBox cboITRUTaxReturn
		{
			get
			{
				return _cboITRUTaxReturn;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Changing the selection in this combo, by user or code, runs
				// cboITRUTaxReturn_SelectedIndexChanged once the combo has been assigned through
				// this property.
				EventHandler value2 = cboITRUTaxReturn_SelectedIndexChanged;
				ComboBox comboBox = _cboITRUTaxReturn;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= value2;
				}
				_cboITRUTaxReturn = value;
				comboBox = _cboITRUTaxReturn;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += value2;
				}
			}
		}

		internal virtual FpSpread sprITRUReasons
		{
			get
			{
				return _sprITRUReasons;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The reasons spreadsheet is wired to sprReasons_Advance, a different handler from
				// the one used for sprITRUReturn. The two spreadsheets therefore do not share
				// advance handling.
				AdvanceEventHandler value2 = sprReasons_Advance;
				FpSpread fpSpread = _sprITRUReasons;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
				}
				_sprITRUReasons = value;
				fpSpread = _sprITRUReasons;
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
				}
			}
		}

		/// <summary>
		/// Like the other sheet properties, this holds its own reference. It must be set alongside
		/// sprITRUReasons if the spreadsheet is replaced.
		/// </summary>
		internal virtual SheetView sprITRUReasons_Sheet1
		{
			get
			{
				return _sprITRUReasons_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprITRUReasons_Sheet1 = value;
			}
		}

		/// <summary>
		/// cboITRUTaxcredit has no handler wired. Its selection is only observed by code that reads
		/// it.
		/// </summary>
		internal virtual ComboBox cboITRUTaxcredit
		{
			get
			{
				return _cboITRUTaxcredit;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboITRUTaxcredit = value;
			}
		}

		internal virtual Label Label549
		{
			get
			{
				return _Label549;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label549 = value;
			}
		}

		internal virtual ComboBox cboITRUAssyr
		{
			get
			{
				return _cboITRUAssyr;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Among the ITRU combo boxes, only this one and cboITRUTaxReturn have a
				// SelectedIndexChanged handler attached in this class.
				EventHandler value2 = cboITRUAssyr_SelectedIndexChanged;
				ComboBox comboBox = _cboITRUAssyr;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged -= value2;
				}
				// Store happens between detach and attach, so during the swap neither combo is
				// subscribed. The Synchronized lock keeps another setter call on this form from
				// interleaving.
				_cboITRUAssyr = value;
				comboBox = _cboITRUAssyr;
				if (comboBox != null)
				{
					comboBox.SelectedIndexChanged += value2;
				}
			}
		}

		internal virtual Label Label550
		{
			get
			{
				return _Label550;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label550 = value;
			}
		}

		internal virtual Label Label551
		{
			get
			{
				return _Label551;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label551 = value;
			}
		}

		/// <summary>
		/// cboITRUField139 and cboITRUfill139 are distinct controls with separate fields. Assigning
		/// one has no effect on the other.
		/// </summary>
		internal virtual ComboBox cboITRUField139
		{
			get
			{
				return _cboITRUField139;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboITRUField139 = value;
			}
		}

		internal virtual Label Label552
		{
			get
			{
				return _Label552;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label552 = value;
			}
		}

		/// <summary>
		/// The assessee name box is a plain property. Text typed here triggers no handler through
		/// this setter.
		/// </summary>
		internal virtual TextBox txtITRUAssesseeName
		{
			get
			{
				return _txtITRUAssesseeName;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtITRUAssesseeName = value;
			}
		}

		internal virtual Label Label560
		{
			get
			{
				return _Label560;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label560 = value;
			}
		}

		internal virtual Label Label588
		{
			get
			{
				return _Label588;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label588 = value;
			}
		}

		internal virtual Label Label589
		{
			get
			{
				return _Label589;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label589 = value;
			}
		}

		internal virtual Label Label590
		{
			get
			{
				return _Label590;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label590 = value;
			}
		}

		/// <summary>
		/// No handler is wired for this combo, so a selection change here has no side effect
		/// through this property.
		/// </summary>
		internal virtual ComboBox cboITRUpdatingInc
		{
			get
			{
				return _cboITRUpdatingInc;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboITRUpdatingInc = value;
			}
		}

		internal virtual Label Label591
		{
			get
			{
				return _Label591;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label591 = value;
			}
		}

		/// <summary>
		/// As with the other plain properties, replacing this combo just swaps the reference. The
		/// previous control stays wherever it was placed and keeps any subscriptions made
		/// elsewhere.
		/// </summary>
		internal virtual ComboBox cboITRUfill139
		{
			get
			{
				return _cboITRUfill139;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboITRUfill139 = value;
			}
		}
	}
}
