/*
 * Holds part of a Windows Forms form's controls (labels, text boxes, a combo box and spreadsheet
 * grids) in private fields, each exposed through an internal virtual property. Most setters only
 * store the reference. The rest keep event subscriptions tied to whichever control is currently
 * assigned: the setter detaches the form's handlers from the outgoing control, stores the new one,
 * then attaches the same handlers to it. Every setter carries MethodImplOptions.Synchronized and
 * so locks on the form instance, while getters take no lock. Several fields share one handler, so
 * a change in any of them funnels into the same recalculation method.
 */
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using ElvaTec;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
namespace ElveTra;

public partial class frmITR2U_25 : Form
{
	/// <summary>
	/// AccessedThroughProperty records that this backing field is meant to be reached through the
	/// property of the given name, so code that assigns the control should go through Label273 and
	/// not touch the field directly; the same holds for every field below.
	/// </summary>
	[AccessedThroughProperty("Label273")]
	private Label _Label273;

	[AccessedThroughProperty("Label274")]
	private Label _Label274;

	[AccessedThroughProperty("Label275")]
	private Label _Label275;

	[AccessedThroughProperty("Label276")]
	private Label _Label276;

	[AccessedThroughProperty("Label277")]
	private Label _Label277;

	[AccessedThroughProperty("Label278")]
	private Label _Label278;

	[AccessedThroughProperty("Label283")]
	private Label _Label283;

	[AccessedThroughProperty("Label288")]
	private Label _Label288;

	[AccessedThroughProperty("Label290")]
	private Label _Label290;

	[AccessedThroughProperty("Label291")]
	private Label _Label291;

	[AccessedThroughProperty("Label292")]
	private Label _Label292;

	[AccessedThroughProperty("txtScheduleAL")]
	private TextBox _txtScheduleAL;

	[AccessedThroughProperty("Label296")]
	private Label _Label296;

	[AccessedThroughProperty("sprImmovableAsset")]
	private FpSpread _sprImmovableAsset;

	[AccessedThroughProperty("sprImmovableAsset_Sheet1")]
	private SheetView _sprImmovableAsset_Sheet1;

	[AccessedThroughProperty("sprSchAL17")]
	private FpSpread _sprSchAL17;

	[AccessedThroughProperty("sprSchAL17_Sheet1")]
	private SheetView _sprSchAL17_Sheet1;

	[AccessedThroughProperty("Label300")]
	private Label _Label300;

	[AccessedThroughProperty("Label301")]
	private Label _Label301;

	[AccessedThroughProperty("txtInt234F")]
	private TextBox _txtInt234F;

	[AccessedThroughProperty("sprSetOffCY")]
	private FpSpread _sprSetOffCY;

	[AccessedThroughProperty("sprSetOffCY_Sheet1")]
	private SheetView _sprSetOffCY_Sheet1;

	[AccessedThroughProperty("Label299")]
	private Label _Label299;

	[AccessedThroughProperty("sprBankForeign")]
	private FpSpread _sprBankForeign;

	[AccessedThroughProperty("sprBankForeign_Sheet1")]
	private SheetView _sprBankForeign_Sheet1;

	[AccessedThroughProperty("txtZipCode")]
	private TextBox _txtZipCode;

	[AccessedThroughProperty("Label302")]
	private Label _Label302;

	[AccessedThroughProperty("txtAadharId")]
	private TextBox _txtAadharId;

	[AccessedThroughProperty("Label303")]
	private Label _Label303;

	[AccessedThroughProperty("cboBenefitUs115HFlg")]
	private ComboBox _cboBenefitUs115HFlg;

	[AccessedThroughProperty("Label304")]
	private Label _Label304;

	[AccessedThroughProperty("Label142")]
	private Label _Label142;

	[AccessedThroughProperty("Label164")]
	private Label _Label164;

	[AccessedThroughProperty("txtOSDed59")]
	private TextBox _txtOSDed59;

	[AccessedThroughProperty("txtOSDed58")]
	private TextBox _txtOSDed58;

	[AccessedThroughProperty("Label165")]
	private Label _Label165;

	[AccessedThroughProperty("txtOSDed59RaceHor")]
	private TextBox _txtOSDed59RaceHor;

	[AccessedThroughProperty("txtOSDed58RaceHor")]
	private TextBox _txtOSDed58RaceHor;

	[AccessedThroughProperty("Label167")]
	private Label _Label167;

	[AccessedThroughProperty("Label168")]
	private Label _Label168;

	[AccessedThroughProperty("txtMobileNoCountryCode1")]
	private TextBox _txtMobileNoCountryCode1;

	[AccessedThroughProperty("txtMobileNoCountryCode2")]
	private TextBox _txtMobileNoCountryCode2;

	[AccessedThroughProperty("txtSTCGSpecialRateDTAA")]
	private TextBox _txtSTCGSpecialRateDTAA;

	[AccessedThroughProperty("Label169")]
	private Label _Label169;

	[AccessedThroughProperty("txtLTCGSpecialRateDTAA")]
	private TextBox _txtLTCGSpecialRateDTAA;

	[AccessedThroughProperty("Label170")]
	private Label _Label170;

	[AccessedThroughProperty("sprOtherAllowanceDetails")]
	private FpSpread _sprOtherAllowanceDetails;

	[AccessedThroughProperty("sprOtherAllowanceDetails_Sheet1")]
	private SheetView _sprOtherAllowanceDetails_Sheet1;

	[AccessedThroughProperty("txtTotalOtherAllowance")]
	private TextBox _txtTotalOtherAllowance;

	[AccessedThroughProperty("Label201")]
	private Label _Label201;

	[AccessedThroughProperty("txtSTCGSpecialRateIndiaDTAA")]
	private TextBox _txtSTCGSpecialRateIndiaDTAA;

	[AccessedThroughProperty("txtSTCGNotChargeableToTaxDTAA")]
	private TextBox _txtSTCGNotChargeableToTaxDTAA;

	[AccessedThroughProperty("Label205")]
	private Label _Label205;

	[AccessedThroughProperty("txtTotalSTCGDTAA")]
	private TextBox _txtTotalSTCGDTAA;

	[AccessedThroughProperty("Label305")]
	private Label _Label305;

	[AccessedThroughProperty("txtLTCGSpecialRateIndiaDTAA")]
	private TextBox _txtLTCGSpecialRateIndiaDTAA;

	[AccessedThroughProperty("Label308")]
	private Label _Label308;

	[AccessedThroughProperty("txtLTCGNotChargeableTaxDTAA")]
	private TextBox _txtLTCGNotChargeableTaxDTAA;

	[AccessedThroughProperty("Label307")]
	private Label _Label307;

	/// <summary>
	/// Plain pass-through property: the setter only swaps the stored reference under the instance
	/// lock and wires no events, so replacing this label needs nothing else to stay consistent.
	/// </summary>
	internal virtual Label Label273
	{
		get
		{
			return _Label273;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label273 = value;
		}
	}

	internal virtual Label Label274
	{
		get
		{
			return _Label274;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label274 = value;
		}
	}

	internal virtual Label Label275
	{
		get
		{
			return _Label275;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label275 = value;
		}
	}

	internal virtual Label Label276
	{
		get
		{
			return _Label276;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label276 = value;
		}
	}

	internal virtual Label Label277
	{
		get
		{
			return _Label277;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label277 = value;
		}
	}

	internal virtual Label Label278
	{
		get
		{
			return _Label278;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label278 = value;
		}
	}

	internal virtual Label Label283
	{
		get
		{
			return _Label283;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label283 = value;
		}
	}

	internal virtual Label Label288
	{
		get
		{
			return _Label288;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label288 = value;
		}
	}

	internal virtual Label Label290
	{
		get
		{
			return _Label290;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label290 = value;
		}
	}

	internal virtual Label Label291
	{
		get
		{
			return _Label291;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label291 = value;
		}
	}

	internal virtual Label Label292
	{
		get
		{
			return _Label292;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label292 = value;
		}
	}

	internal virtual TextBox txtScheduleAL
	{
		get
		{
			return _txtScheduleAL;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtScheduleAL = value;
		}
	}

	internal virtual Label Label296
	{
		get
		{
			return _Label296;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label296 = value;
		}
	}

	/// <summary>
	/// The setter keeps four handlers (Enter, Leave, Advance, MouseDown) attached to whichever grid
	/// is current; assigning a new grid moves all of them, and assigning null just detaches them
	/// from the old one.
	/// </summary>
	internal virtual FpSpread sprImmovableAsset
	{
		get
		{
			return _sprImmovableAsset;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// Fresh delegates are built on every call, but removal still works because delegate
			// equality compares target object and method, not the delegate instance.
			EventHandler value2 = sprImmovableAsset_Enter;
			EventHandler value3 = sprImmovableAsset_Leave;
			AdvanceEventHandler value4 = sprImmovableAsset_Advance;
			MouseEventHandler value5 = sprImmovableAsset_MouseDown;
			// Detaching first matters: without it the replaced grid would keep calling into this
			// form, and setting the same grid twice would subscribe each handler twice, so every
			// event would run the handler twice.
			FpSpread fpSpread = _sprImmovableAsset;
			if (fpSpread != null)
			{
				((Control)fpSpread).Enter -= value2;
				((Control)fpSpread).Leave -= value3;
				fpSpread.Advance -= value4;
				((Control)fpSpread).MouseDown -= value5;
			}
			// Store first, then re-read the field, so the subscriptions below always go to the
			// control that is actually held.
			_sprImmovableAsset = value;
			fpSpread = _sprImmovableAsset;
			// A null assignment skips this block, leaving the form with no grid and no live
			// subscriptions.
			if (fpSpread != null)
			{
				((Control)fpSpread).Enter += value2;
				((Control)fpSpread).Leave += value3;
				fpSpread.Advance += value4;
				((Control)fpSpread).MouseDown += value5;
			}
		}
	}

	/// <summary>
	/// Pure storage for the sheet object; changing it here wires nothing and does not touch the
	/// grid stored in sprImmovableAsset.
	/// </summary>
	internal virtual SheetView sprImmovableAsset_Sheet1
	{
		get
		{
			return _sprImmovableAsset_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprImmovableAsset_Sheet1 = value;
		}
	}

	/// <summary>
	/// Unlike sprImmovableAsset, this grid gets no handlers through its setter, so clicks and edits
	/// in it reach no code of this form by way of this property.
	/// </summary>
	internal virtual FpSpread sprSchAL17
	{
		get
		{
			return _sprSchAL17;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSchAL17 = value;
		}
	}

	internal virtual SheetView sprSchAL17_Sheet1
	{
		get
		{
			return _sprSchAL17_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSchAL17_Sheet1 = value;
		}
	}

	internal virtual Label Label300
	{
		get
		{
			return _Label300;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label300 = value;
		}
	}

	internal virtual Label Label301
	{
		get
		{
			return _Label301;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label301 = value;
		}
	}

	/// <summary>
	/// This box is wired to the handler named txtInt234A_TextChanged, so edits here trigger the
	/// same method as any other control attached to that handler.
	/// </summary>
	internal virtual TextBox txtInt234F
	{
		get
		{
			return _txtInt234F;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// TextChanged also fires when code assigns Text, so filling this box programmatically
			// runs the shared handler too.
			EventHandler value2 = txtInt234A_TextChanged;
			TextBox txtInt234F = _txtInt234F;
			if (txtInt234F != null)
			{
				txtInt234F.TextChanged -= value2;
			}
			_txtInt234F = value;
			txtInt234F = _txtInt234F;
			if (txtInt234F != null)
			{
				txtInt234F.TextChanged += value2;
			}
		}
	}

	/// <summary>
	/// Stored without any event wiring; the setter only replaces the reference.
	/// </summary>
	internal virtual FpSpread sprSetOffCY
	{
		get
		{
			return _sprSetOffCY;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSetOffCY = value;
		}
	}

	internal virtual SheetView sprSetOffCY_Sheet1
	{
		get
		{
			return _sprSetOffCY_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprSetOffCY_Sheet1 = value;
		}
	}

	internal virtual Label Label299
	{
		get
		{
			return _Label299;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label299 = value;
		}
	}

	/// <summary>
	/// Same detach, store, reattach sequence as sprImmovableAsset, but only MouseDown and Advance
	/// are moved to the new grid.
	/// </summary>
	internal virtual FpSpread sprBankForeign
	{
		get
		{
			return _sprBankForeign;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// If the previous grid is null, the removal block is skipped and only the attach step
			// runs.
			MouseEventHandler value2 = sprBankForeign_MouseDown;
			AdvanceEventHandler value3 = sprBankForeign_Advance;
			FpSpread fpSpread = _sprBankForeign;
			if (fpSpread != null)
			{
				((Control)fpSpread).MouseDown -= value2;
				fpSpread.Advance -= value3;
			}
			_sprBankForeign = value;
			fpSpread = _sprBankForeign;
			if (fpSpread != null)
			{
				((Control)fpSpread).MouseDown += value2;
				fpSpread.Advance += value3;
			}
		}
	}

	internal virtual SheetView sprBankForeign_Sheet1
	{
		get
		{
			return _sprBankForeign_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprBankForeign_Sheet1 = value;
		}
	}

	/// <summary>
	/// Plain reference property with no handler; typing here triggers nothing through this setter.
	/// </summary>
	internal virtual TextBox txtZipCode
	{
		get
		{
			return _txtZipCode;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtZipCode = value;
		}
	}

	internal virtual Label Label302
	{
		get
		{
			return _Label302;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label302 = value;
		}
	}

	internal virtual TextBox txtAadharId
	{
		get
		{
			return _txtAadharId;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtAadharId = value;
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

	/// <summary>
	/// No SelectedIndexChanged or similar handler is attached here, so changing the selection runs
	/// no code through this property.
	/// </summary>
	internal virtual ComboBox cboBenefitUs115HFlg
	{
		get
		{
			return _cboBenefitUs115HFlg;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboBenefitUs115HFlg = value;
		}
	}

	internal virtual Label Label304
	{
		get
		{
			return _Label304;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label304 = value;
		}
	}

	internal virtual Label Label142
	{
		get
		{
			return _Label142;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label142 = value;
		}
	}

	internal virtual Label Label164
	{
		get
		{
			return _Label164;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label164 = value;
		}
	}

	/// <summary>
	/// txtOSDed59 and txtOSDed58 both feed txtOtherGrossIncome_TextChanged, so an edit in either
	/// box runs the same handler.
	/// </summary>
	internal virtual TextBox txtOSDed59
	{
		get
		{
			return _txtOSDed59;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherGrossIncome_TextChanged;
			// The old control is captured before the field is overwritten; reading the field after
			// the assignment would detach from the wrong object.
			TextBox txtOSDed = _txtOSDed59;
			if (txtOSDed != null)
			{
				txtOSDed.TextChanged -= value2;
			}
			_txtOSDed59 = value;
			txtOSDed = _txtOSDed59;
			if (txtOSDed != null)
			{
				txtOSDed.TextChanged += value2;
			}
		}
	}

	/// <summary>
	/// Mirrors txtOSDed59 exactly; replacing one box leaves the other box's subscription untouched
	/// because each setter only touches its own field.
	/// </summary>
	internal virtual TextBox txtOSDed58
	{
		get
		{
			return _txtOSDed58;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtOtherGrossIncome_TextChanged;
			TextBox txtOSDed = _txtOSDed58;
			if (txtOSDed != null)
			{
				txtOSDed.TextChanged -= value2;
			}
			_txtOSDed58 = value;
			txtOSDed = _txtOSDed58;
			if (txtOSDed != null)
			{
				txtOSDed.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label165
	{
		get
		{
			return _Label165;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label165 = value;
		}
	}

	/// <summary>
	/// Attached to txtReceiptRaceHorse_TextChanged, the handler shared with txtOSDed58RaceHor.
	/// </summary>
	internal virtual TextBox txtOSDed59RaceHor
	{
		get
		{
			return _txtOSDed59RaceHor;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtReceiptRaceHorse_TextChanged;
			TextBox txtOSDed59RaceHor = _txtOSDed59RaceHor;
			if (txtOSDed59RaceHor != null)
			{
				txtOSDed59RaceHor.TextChanged -= value2;
			}
			_txtOSDed59RaceHor = value;
			txtOSDed59RaceHor = _txtOSDed59RaceHor;
			if (txtOSDed59RaceHor != null)
			{
				txtOSDed59RaceHor.TextChanged += value2;
			}
		}
	}

	/// <summary>
	/// Same shared handler as txtOSDed59RaceHor; swapping either box keeps both feeding that one
	/// method.
	/// </summary>
	internal virtual TextBox txtOSDed58RaceHor
	{
		get
		{
			return _txtOSDed58RaceHor;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtReceiptRaceHorse_TextChanged;
			TextBox txtOSDed58RaceHor = _txtOSDed58RaceHor;
			if (txtOSDed58RaceHor != null)
			{
				txtOSDed58RaceHor.TextChanged -= value2;
			}
			_txtOSDed58RaceHor = value;
			txtOSDed58RaceHor = _txtOSDed58RaceHor;
			if (txtOSDed58RaceHor != null)
			{
				txtOSDed58RaceHor.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label167
	{
		get
		{
			return _Label167;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label167 = value;
		}
	}

	internal virtual Label Label168
	{
		get
		{
			return _Label168;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label168 = value;
		}
	}

	/// <summary>
	/// Both country-code boxes are plain storage with no change handlers wired by their setters.
	/// </summary>
	internal virtual TextBox txtMobileNoCountryCode1
	{
		get
		{
			return _txtMobileNoCountryCode1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtMobileNoCountryCode1 = value;
		}
	}

	internal virtual TextBox txtMobileNoCountryCode2
	{
		get
		{
			return _txtMobileNoCountryCode2;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtMobileNoCountryCode2 = value;
		}
	}

	/// <summary>
	/// Wired to txtSTCG15Per_TextChanged, so this box and every other control on that handler
	/// trigger the same code.
	/// </summary>
	internal virtual TextBox txtSTCGSpecialRateDTAA
	{
		get
		{
			return _txtSTCGSpecialRateDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSTCG15Per_TextChanged;
			TextBox txtSTCGSpecialRateDTAA = _txtSTCGSpecialRateDTAA;
			if (txtSTCGSpecialRateDTAA != null)
			{
				txtSTCGSpecialRateDTAA.TextChanged -= value2;
			}
			_txtSTCGSpecialRateDTAA = value;
			txtSTCGSpecialRateDTAA = _txtSTCGSpecialRateDTAA;
			if (txtSTCGSpecialRateDTAA != null)
			{
				txtSTCGSpecialRateDTAA.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label169
	{
		get
		{
			return _Label169;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label169 = value;
		}
	}

	/// <summary>
	/// Routed into txtLTCGwithIndex_TextChanged; an edit here causes the same work as an edit in
	/// any other box on that handler.
	/// </summary>
	internal virtual TextBox txtLTCGSpecialRateDTAA
	{
		get
		{
			return _txtLTCGSpecialRateDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtLTCGwithIndex_TextChanged;
			TextBox txtLTCGSpecialRateDTAA = _txtLTCGSpecialRateDTAA;
			if (txtLTCGSpecialRateDTAA != null)
			{
				txtLTCGSpecialRateDTAA.TextChanged -= value2;
			}
			_txtLTCGSpecialRateDTAA = value;
			txtLTCGSpecialRateDTAA = _txtLTCGSpecialRateDTAA;
			if (txtLTCGSpecialRateDTAA != null)
			{
				txtLTCGSpecialRateDTAA.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label170
	{
		get
		{
			return _Label170;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label170 = value;
		}
	}

	/// <summary>
	/// Moves Advance, Change and MouseDown from the old grid to the new one; Change is the only
	/// grid handler in this set that reacts to cell edits.
	/// </summary>
	internal virtual FpSpread sprOtherAllowanceDetails
	{
		get
		{
			return _sprOtherAllowanceDetails;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = sprOtherAllowanceDetails_Advance;
			ChangeEventHandler value3 = sprOtherAllowanceDetails_Change;
			MouseEventHandler value4 = sprOtherAllowanceDetails_MouseDown;
			// Removal happens before the field is overwritten, so each handler is attached at most
			// once to the grid held after the call.
			FpSpread fpSpread = _sprOtherAllowanceDetails;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				fpSpread.Change -= value3;
				((Control)fpSpread).MouseDown -= value4;
			}
			_sprOtherAllowanceDetails = value;
			fpSpread = _sprOtherAllowanceDetails;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				fpSpread.Change += value3;
				((Control)fpSpread).MouseDown += value4;
			}
		}
	}

	internal virtual SheetView sprOtherAllowanceDetails_Sheet1
	{
		get
		{
			return _sprOtherAllowanceDetails_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_sprOtherAllowanceDetails_Sheet1 = value;
		}
	}

	/// <summary>
	/// An edit in this total box fires txtTotalGrossSalary_TextChanged, so anything that writes the
	/// total here also runs that handler.
	/// </summary>
	internal virtual TextBox txtTotalOtherAllowance
	{
		get
		{
			return _txtTotalOtherAllowance;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtTotalGrossSalary_TextChanged;
			TextBox txtTotalOtherAllowance = _txtTotalOtherAllowance;
			if (txtTotalOtherAllowance != null)
			{
				txtTotalOtherAllowance.TextChanged -= value2;
			}
			_txtTotalOtherAllowance = value;
			txtTotalOtherAllowance = _txtTotalOtherAllowance;
			if (txtTotalOtherAllowance != null)
			{
				txtTotalOtherAllowance.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label201
	{
		get
		{
			return _Label201;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label201 = value;
		}
	}

	/// <summary>
	/// Unlike most boxes here, this one has a handler named after itself,
	/// txtSTCGSpecialRateIndiaDTAA_TextChanged.
	/// </summary>
	internal virtual TextBox txtSTCGSpecialRateIndiaDTAA
	{
		get
		{
			return _txtSTCGSpecialRateIndiaDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtSTCGSpecialRateIndiaDTAA_TextChanged;
			TextBox txtSTCGSpecialRateIndiaDTAA = _txtSTCGSpecialRateIndiaDTAA;
			if (txtSTCGSpecialRateIndiaDTAA != null)
			{
				txtSTCGSpecialRateIndiaDTAA.TextChanged -= value2;
			}
			_txtSTCGSpecialRateIndiaDTAA = value;
			txtSTCGSpecialRateIndiaDTAA = _txtSTCGSpecialRateIndiaDTAA;
			if (txtSTCGSpecialRateIndiaDTAA != null)
			{
				txtSTCGSpecialRateIndiaDTAA.TextChanged += value2;
			}
		}
	}

	/// <summary>
	/// Stored with no TextChanged wiring, so edits here run no handler through this property.
	/// </summary>
	internal virtual TextBox txtSTCGNotChargeableToTaxDTAA
	{
		get
		{
			return _txtSTCGNotChargeableToTaxDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtSTCGNotChargeableToTaxDTAA = value;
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

	/// <summary>
	/// The total box takes no handler through its setter; writing a value into it triggers nothing
	/// by way of this property.
	/// </summary>
	internal virtual TextBox txtTotalSTCGDTAA
	{
		get
		{
			return _txtTotalSTCGDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalSTCGDTAA = value;
		}
	}

	internal virtual Label Label305
	{
		get
		{
			return _Label305;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label305 = value;
		}
	}

	/// <summary>
	/// Unlike txtSTCGSpecialRateIndiaDTAA, this box gets no TextChanged handler from its setter, so
	/// edits here run no recalculation through this property.
	/// </summary>
	internal virtual TextBox txtLTCGSpecialRateIndiaDTAA
	{
		get
		{
			return _txtLTCGSpecialRateIndiaDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtLTCGSpecialRateIndiaDTAA = value;
		}
	}

	internal virtual Label Label308
	{
		get
		{
			return _Label308;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label308 = value;
		}
	}

	/// <summary>
	/// Plain storage; the setter only swaps the reference under the instance lock.
	/// </summary>
	internal virtual TextBox txtLTCGNotChargeableTaxDTAA
	{
		get
		{
			return _txtLTCGNotChargeableTaxDTAA;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtLTCGNotChargeableTaxDTAA = value;
		}
	}

	internal virtual Label Label307
	{
		get
		{
			return _Label307;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label307 = value;
		}
	}
}
