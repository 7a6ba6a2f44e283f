/*
 * Exposes the form's labels, check boxes, combo boxes, text boxes, FarPoint spreads and sheet
 * views as properties over private backing fields, so that assigning a control also moves this
 * form's event handlers onto it. A setter that carries handlers first detaches them from the
 * control it currently holds, stores the new value, then attaches the same handlers to whatever is
 * now stored. Replacing a control, or setting it to null, therefore leaves the old control
 * unsubscribed, as far as these setters are concerned. Setters without handlers only store the
 * value. Every setter is synchronized on the form instance, while every getter reads its field
 * without taking that lock.
 */
using System;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;

namespace ElveTra;

public partial class frmITR3_26 : Form
{

	/// <summary>
	/// The sheet's CellChanged event is routed to spr80GC_Sheet1_CellChanged. Assigning a different
	/// sheet moves that subscription from the old sheet to the new one.
	/// </summary>
	internal virtual SheetView spr80GC_Sheet1
	{
		get
		{
			return _spr80GC_Sheet1;
		}
		// MethodImplOptions.Synchronized locks on this form instance for the whole setter, so two
		// concurrent assignments cannot interleave the detach and attach steps; the getter above
		// does not take the lock.
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// One delegate serves both the -= and the += below. Removal would still match with a
			// fresh delegate, because delegates with the same target and method compare equal.
			SheetViewEventHandler value2 = spr80GC_Sheet1_CellChanged;
			SheetView spr80GC_Sheet = _spr80GC_Sheet1;
			// On the first assignment no sheet is held yet, so this check skips the unsubscribe.
			// Assigning null later detaches from the old sheet and attaches nothing.
			if (spr80GC_Sheet != null)
			{
				spr80GC_Sheet.CellChanged -= value2;
			}
			_spr80GC_Sheet1 = value;
			// The field is re-read after it is stored, so the handler is attached to exactly the
			// object now held by the property.
			spr80GC_Sheet = _spr80GC_Sheet1;
			if (spr80GC_Sheet != null)
			{
				spr80GC_Sheet.CellChanged += value2;
			}
		}
	}

	/// <summary>
	/// Plain label property: the setter only stores the value, so replacing the label moves no
	/// events.
	/// </summary>
	internal virtual Label Label185
	{
		get
		{
			return _Label185;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label185 = value;
		}
	}

	/// <summary>
	/// Four events of this spread are wired: Advance, MouseDown, Change and EditChange, each to the
	/// spr80GB_ method of the same name.
	/// </summary>
	internal virtual FpSpread spr80GB
	{
		get
		{
			return _spr80GB;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = spr80GB_Advance;
			MouseEventHandler value3 = spr80GB_MouseDown;
			ChangeEventHandler value4 = spr80GB_Change;
			EditorNotifyEventHandler value5 = spr80GB_EditChange;
			// MouseDown is reached through a cast to Control, so the subscription is made on the
			// Control event of the spread.
			FpSpread fpSpread = _spr80GB;
			if (fpSpread != null)
			{
				// Each -= here pairs with a += further down. If a handler is added to one list and
				// not the other, a replaced spread keeps calling into this form, or the new spread
				// misses that event.
				fpSpread.Advance -= value2;
				((Control)fpSpread).MouseDown -= value3;
				fpSpread.Change -= value4;
				fpSpread.EditChange -= value5;
			}
			// The old spread is unhooked before this store, so during the store neither spread is
			// subscribed through this property.
			_spr80GB = value;
			fpSpread = _spr80GB;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				((Control)fpSpread).MouseDown += value3;
				fpSpread.Change += value4;
				fpSpread.EditChange += value5;
			}
		}
	}

	/// <summary>
	/// Same pattern as spr80GC_Sheet1, routed to spr80GB_Sheet1_CellChanged. The spread spr80GB and
	/// this sheet are assigned separately, so replacing one does not rewire the other.
	/// </summary>
	internal virtual SheetView spr80GB_Sheet1
	{
		get
		{
			return _spr80GB_Sheet1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			SheetViewEventHandler value2 = spr80GB_Sheet1_CellChanged;
			SheetView spr80GB_Sheet = _spr80GB_Sheet1;
			if (spr80GB_Sheet != null)
			{
				spr80GB_Sheet.CellChanged -= value2;
			}
			_spr80GB_Sheet1 = value;
			spr80GB_Sheet = _spr80GB_Sheet1;
			if (spr80GB_Sheet != null)
			{
				spr80GB_Sheet.CellChanged += value2;
			}
		}
	}

	internal virtual Label Label184
	{
		get
		{
			return _Label184;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label184 = value;
		}
	}

	internal virtual Label Label183
	{
		get
		{
			return _Label183;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label183 = value;
		}
	}

	internal virtual Label Label182
	{
		get
		{
			return _Label182;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label182 = value;
		}
	}

	/// <summary>
	/// The check boxes from here on have no handlers in their setters, so a change to their Checked
	/// state raises nothing through this code.
	/// </summary>
	internal virtual CheckBox chkprintdate
	{
		get
		{
			return _chkprintdate;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkprintdate = value;
		}
	}

	internal virtual CheckBox ChkuploadITR
	{
		get
		{
			return _ChkuploadITR;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_ChkuploadITR = value;
		}
	}

	internal virtual Label Label28
	{
		get
		{
			return _Label28;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label28 = value;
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

	/// <summary>
	/// FpSpread1 and SheetView1 get no handlers from their setters, unlike spr80GB,
	/// sprHRACalculation, sprHPInterest and the spr80DHealthIns spreads.
	/// </summary>
	internal virtual FpSpread FpSpread1
	{
		get
		{
			return _FpSpread1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_FpSpread1 = value;
		}
	}

	internal virtual SheetView SheetView1
	{
		get
		{
			return _SheetView1;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_SheetView1 = value;
		}
	}

	internal virtual Label Label483
	{
		get
		{
			return _Label483;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label483 = value;
		}
	}

	internal virtual TextBox txtESOPDpiit
	{
		get
		{
			return _txtESOPDpiit;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtESOPDpiit = value;
		}
	}

	internal virtual Label Label485
	{
		get
		{
			return _Label485;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label485 = value;
		}
	}

	internal virtual TextBox txtESOPPan
	{
		get
		{
			return _txtESOPPan;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtESOPPan = value;
		}
	}

	internal virtual Label Label484
	{
		get
		{
			return _Label484;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label484 = value;
		}
	}

	/// <summary>
	/// The two combo boxes here store only the value; no SelectedIndexChanged or similar event is
	/// wired by these setters.
	/// </summary>
	internal virtual ComboBox cboCYLAFlag
	{
		get
		{
			return _cboCYLAFlag;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboCYLAFlag = value;
		}
	}

	internal virtual Label Label486
	{
		get
		{
			return _Label486;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label486 = value;
		}
	}

	internal virtual ComboBox cboAuditAct
	{
		get
		{
			return _cboAuditAct;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_cboAuditAct = value;
		}
	}

	internal virtual Label Label102
	{
		get
		{
			return _Label102;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label102 = value;
		}
	}

	internal virtual Label Label491
	{
		get
		{
			return _Label491;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label491 = value;
		}
	}

	internal virtual Label Label490
	{
		get
		{
			return _Label490;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label490 = value;
		}
	}

	internal virtual Label Label489
	{
		get
		{
			return _Label489;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label489 = value;
		}
	}

	internal virtual Label Label488
	{
		get
		{
			return _Label488;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label488 = value;
		}
	}

	internal virtual Label Label487
	{
		get
		{
			return _Label487;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label487 = value;
		}
	}

	internal virtual Label Label492
	{
		get
		{
			return _Label492;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label492 = value;
		}
	}

	internal virtual CheckBox ChkMultipleIncomeFromFirm
	{
		get
		{
			return _ChkMultipleIncomeFromFirm;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_ChkMultipleIncomeFromFirm = value;
		}
	}

	internal virtual CheckBox chkEditGCSetoff
	{
		get
		{
			return _chkEditGCSetoff;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkEditGCSetoff = value;
		}
	}

	internal virtual CheckBox chkPDF
	{
		get
		{
			return _chkPDF;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_chkPDF = value;
		}
	}

	internal virtual TextBox txtTotalExcessTax
	{
		get
		{
			return _txtTotalExcessTax;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_txtTotalExcessTax = value;
		}
	}

	internal virtual Label Label507
	{
		get
		{
			return _Label507;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label507 = value;
		}
	}

	internal virtual Label Label468
	{
		get
		{
			return _Label468;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label468 = value;
		}
	}

	/// <summary>
	/// The handler wired to this box is txtDividendOthThan22e_TextChanged rather than one named
	/// after txtDividend22f, so every text edit in this box runs that method.
	/// </summary>
	internal virtual TextBox txtDividend22f
	{
		get
		{
			return _txtDividend22f;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// The local variable shadows the property name; inside the setter it refers to the
			// captured control, not to the property.
			EventHandler value2 = txtDividendOthThan22e_TextChanged;
			TextBox txtDividend22f = _txtDividend22f;
			if (txtDividend22f != null)
			{
				txtDividend22f.TextChanged -= value2;
			}
			_txtDividend22f = value;
			txtDividend22f = _txtDividend22f;
			if (txtDividend22f != null)
			{
				txtDividend22f.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label516
	{
		get
		{
			return _Label516;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label516 = value;
		}
	}

	internal virtual Label Label518
	{
		get
		{
			return _Label518;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label518 = value;
		}
	}

	/// <summary>
	/// Every text change in this box is routed to txtLTCG125Per_TextChanged. The setter detaches
	/// that handler from the previous box and attaches it to the new one.
	/// </summary>
	internal virtual TextBox txtLTCG125Per
	{
		get
		{
			return _txtLTCG125Per;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			EventHandler value2 = txtLTCG125Per_TextChanged;
			TextBox txtLTCG125Per = _txtLTCG125Per;
			if (txtLTCG125Per != null)
			{
				txtLTCG125Per.TextChanged -= value2;
			}
			_txtLTCG125Per = value;
			txtLTCG125Per = _txtLTCG125Per;
			if (txtLTCG125Per != null)
			{
				txtLTCG125Per.TextChanged += value2;
			}
		}
	}

	internal virtual Label Label517
	{
		get
		{
			return _Label517;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label517 = value;
		}
	}

	internal virtual TextBox txtSTCG20Per
	{
		get
		{
			return _txtSTCG20Per;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			// This box is wired to txtSTCGAppRate_TextChanged, not to a handler named after
			// txtSTCG20Per.
			EventHandler value2 = txtSTCGAppRate_TextChanged;
			TextBox txtSTCG20Per = _txtSTCG20Per;
			if (txtSTCG20Per != null)
			{
				txtSTCG20Per.TextChanged -= value2;
			}
			_txtSTCG20Per = value;
			txtSTCG20Per = _txtSTCG20Per;
			if (txtSTCG20Per != null)
			{
				txtSTCG20Per.TextChanged += value2;
			}
		}
	}

	/// <summary>
	/// Only the Change event is wired for this spread; its sheet property below stores the value
	/// and wires nothing.
	/// </summary>
	internal virtual FpSpread sprHRACalculation
	{
		get
		{
			return _sprHRACalculation;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			ChangeEventHandler value2 = sprHRACalculation_Change;
			FpSpread sprHRACalculation = _sprHRACalculation;
			if (sprHRACalculation != null)
			{
				sprHRACalculation.Change -= value2;
			}
			_sprHRACalculation = value;
			sprHRACalculation = _sprHRACalculation;
			if (sprHRACalculation != null)
			{
				sprHRACalculation.Change += value2;
			}
		}
	}

	/// <summary>
	/// No CellChanged handler here, so cell edits on this sheet reach the form only through the
	/// spread's Change event above.
	/// </summary>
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

	internal virtual Label Label519
	{
		get
		{
			return _Label519;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label519 = value;
		}
	}

	internal virtual Label Label520
	{
		get
		{
			return _Label520;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label520 = value;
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

	internal virtual Label Label521
	{
		get
		{
			return _Label521;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			_Label521 = value;
		}
	}

	/// <summary>
	/// Change, Advance and MouseDown are routed to the sprHPInterest_ methods. The detach block and
	/// the attach block list the same three handlers, which keeps a replaced spread from firing
	/// into this form.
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
			ChangeEventHandler value2 = sprHPInterest_Change;
			AdvanceEventHandler value3 = sprHPInterest_Advance;
			MouseEventHandler value4 = sprHPInterest_MouseDown;
			FpSpread fpSpread = _sprHPInterest;
			if (fpSpread != null)
			{
				fpSpread.Change -= value2;
				fpSpread.Advance -= value3;
				((Control)fpSpread).MouseDown -= value4;
			}
			_sprHPInterest = value;
			fpSpread = _sprHPInterest;
			if (fpSpread != null)
			{
				fpSpread.Change += value2;
				fpSpread.Advance += value3;
				((Control)fpSpread).MouseDown += value4;
			}
		}
	}

	/// <summary>
	/// The sheet setter wires nothing; the spread property above owns all event wiring for
	/// sprHPInterest.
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

	/// <summary>
	/// Each of the four spr80DHealthIns spreads wires Advance, MouseDown and Change to its own
	/// handlers. None of their sheet properties wire CellChanged, unlike spr80GB_Sheet1 and
	/// spr80GC_Sheet1.
	/// </summary>
	internal virtual FpSpread spr80DHealthIns2a
	{
		get
		{
			return _spr80DHealthIns2a;
		}
		[MethodImpl(MethodImplOptions.Synchronized)]
		set
		{
			AdvanceEventHandler value2 = spr80DHealthIns2a_Advance;
			MouseEventHandler value3 = spr80DHealthIns2a_MouseDown;
			ChangeEventHandler value4 = spr80DHealthIns2a_Change;
			// Capturing the current field into a local before the null check lets the detach and
			// the later attach each work on one consistent reference.
			FpSpread fpSpread = _spr80DHealthIns2a;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				((Control)fpSpread).MouseDown -= value3;
				fpSpread.Change -= value4;
			}
			// After this store, the lines below attach the same three delegates that were just
			// removed from the previous spread.
			_spr80DHealthIns2a = value;
			fpSpread = _spr80DHealthIns2a;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				((Control)fpSpread).MouseDown += value3;
				fpSpread.Change += value4;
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

	/// <summary>
	/// Same three-event wiring as spr80DHealthIns2a, with its own spr80DHealthIns1a_ handlers, so
	/// each grid's events stay separate.
	/// </summary>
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
			MouseEventHandler value3 = spr80DHealthIns1a_MouseDown;
			ChangeEventHandler value4 = spr80DHealthIns1a_Change;
			FpSpread fpSpread = _spr80DHealthIns1a;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				((Control)fpSpread).MouseDown -= value3;
				fpSpread.Change -= value4;
			}
			_spr80DHealthIns1a = value;
			fpSpread = _spr80DHealthIns1a;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				((Control)fpSpread).MouseDown += value3;
				fpSpread.Change += value4;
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

	/// <summary>
	/// Same wiring again for spr80DHealthIns1b; changing which events one of these four spreads
	/// listens to means editing both its detach and its attach block.
	/// </summary>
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
			MouseEventHandler value3 = spr80DHealthIns1b_MouseDown;
			ChangeEventHandler value4 = spr80DHealthIns1b_Change;
			FpSpread fpSpread = _spr80DHealthIns1b;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				((Control)fpSpread).MouseDown -= value3;
				fpSpread.Change -= value4;
			}
			_spr80DHealthIns1b = value;
			fpSpread = _spr80DHealthIns1b;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				((Control)fpSpread).MouseDown += value3;
				fpSpread.Change += value4;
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

	/// <summary>
	/// Last of the four spreads: Advance, MouseDown and Change go to the spr80DHealthIns2b_
	/// handlers.
	/// </summary>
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
			MouseEventHandler value3 = spr80DHealthIns2b_MouseDown;
			ChangeEventHandler value4 = spr80DHealthIns2b_Change;
			FpSpread fpSpread = _spr80DHealthIns2b;
			if (fpSpread != null)
			{
				fpSpread.Advance -= value2;
				((Control)fpSpread).MouseDown -= value3;
				fpSpread.Change -= value4;
			}
			_spr80DHealthIns2b = value;
			fpSpread = _spr80DHealthIns2b;
			if (fpSpread != null)
			{
				fpSpread.Advance += value2;
				((Control)fpSpread).MouseDown += value3;
				fpSpread.Change += value4;
			}
		}
	}

	/// <summary>
	/// Like the other spr80DHealthIns sheets, this setter only stores the value.
	/// </summary>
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
}
