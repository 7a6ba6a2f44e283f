/*
 * Keeps a batch of this form's controls wired to the form's event handlers through properties
 * whose setters move each subscription from the old control to the new one. Each setter unhooks
 * the handler from the control in the backing field, stores the new control, then hooks the
 * handler onto it when it is not null. Text boxes share one handler per group: every Allowable box
 * feeds txt80CAllowable_TextChanged, every Amt box feeds txt80CAmt_TextChanged, and the four txtOS
 * boxes feed txtOSbnksaving_TextChanged, so an edit in any member of a group runs the same
 * handler. The spread sheet and one button get their own handlers, while labels, combo boxes and a
 * few text boxes only store the reference. Setters carry MethodImplOptions.Synchronized, which
 * locks on the form instance while the swap runs.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;


namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Every event-bearing property below follows this pattern: detach from the previous box,
		/// swap the field, attach to the new box. The null checks let the property be set for the
		/// first time, or cleared with null, without dereferencing a null field.
		/// </summary>
		internal virtual TextBox txt80DDBAllowable
		{
			get { return _txt80DDBAllowable; }
			// Synchronized on an instance member locks on the form object itself, so two sets on
			// the same form cannot interleave their detach and attach steps.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Unsubscribing must happen before the field is overwritten. After the swap the
				// old box can no longer be reached from here, and it would go on calling the
				// handler whenever its text changed.
				if (_txt80DDBAllowable != null) _txt80DDBAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80DDBAllowable = value;
				// Removing and then adding keeps exactly one subscription per box. If box A is
				// assigned twice, the -= drops the first hookup and the += adds one back, so A
				// raises the handler once per change, not twice.
				if (_txt80DDBAllowable != null) _txt80DDBAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		/// <summary>
		/// Amt boxes share txt80CAmt_TextChanged, a separate handler from the Allowable group. A
		/// shared handler can tell which box fired only through its sender argument.
		/// </summary>
		internal virtual TextBox txt80DDBAmt
		{
			get { return _txt80DDBAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80DDBAmt != null) _txt80DDBAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80DDBAmt = value;
				if (_txt80DDBAmt != null) _txt80DDBAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		/// <summary>
		/// No handler is attached to this combo box, so changing its selection triggers nothing
		/// through this property.
		/// </summary>
		internal virtual ComboBox cbo80DDBType
		{
			get { return _cbo80DDBType; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cbo80DDBType = value; }
		}

		/// <summary>
		/// Labels only store the reference, and the same holds for every Label property in this
		/// file.
		/// </summary>
		internal virtual Label Label338
		{
			get { return _Label338; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label338 = value; }
		}

		/// <summary>
		/// A newly added Allowable box joins the shared group only if its setter hooks
		/// txt80CAllowable_TextChanged the same way.
		/// </summary>
		internal virtual TextBox txt80EEAllowable
		{
			get { return _txt80EEAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80EEAllowable != null) _txt80EEAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80EEAllowable = value;
				if (_txt80EEAllowable != null) _txt80EEAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		/// <summary>
		/// Same detach, swap and attach sequence as the other Amt boxes, feeding the shared Amt
		/// handler.
		/// </summary>
		internal virtual TextBox txt80EEAmt
		{
			get { return _txt80EEAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80EEAmt != null) _txt80EEAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80EEAmt = value;
				if (_txt80EEAmt != null) _txt80EEAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		internal virtual Label Label340
		{
			get { return _Label340; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label340 = value; }
		}

		/// <summary>
		/// Part of the Allowable group, so an edit here runs the same handler as every other
		/// Allowable box.
		/// </summary>
		internal virtual TextBox txt80GGAllowable
		{
			get { return _txt80GGAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80GGAllowable != null) _txt80GGAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80GGAllowable = value;
				if (_txt80GGAllowable != null) _txt80GGAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		internal virtual TextBox txt80GGAmt
		{
			get { return _txt80GGAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80GGAmt != null) _txt80GGAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80GGAmt = value;
				if (_txt80GGAmt != null) _txt80GGAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		internal virtual Label Label342
		{
			get { return _Label342; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label342 = value; }
		}

		/// <summary>
		/// Allowable box hooked to the shared Allowable handler.
		/// </summary>
		internal virtual TextBox txt80GAllowable
		{
			get { return _txt80GAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80GAllowable != null) _txt80GAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80GAllowable = value;
				if (_txt80GAllowable != null) _txt80GAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		internal virtual TextBox txt80GAmt
		{
			get { return _txt80GAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80GAmt != null) _txt80GAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80GAmt = value;
				if (_txt80GAmt != null) _txt80GAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		internal virtual Label Label341
		{
			get { return _Label341; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label341 = value; }
		}

		/// <summary>
		/// Allowable box hooked to the shared Allowable handler.
		/// </summary>
		internal virtual TextBox txt80GGCAllowable
		{
			get { return _txt80GGCAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80GGCAllowable != null) _txt80GGCAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80GGCAllowable = value;
				if (_txt80GGCAllowable != null) _txt80GGCAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		internal virtual TextBox txt80GGCAmt
		{
			get { return _txt80GGCAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80GGCAmt != null) _txt80GGCAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80GGCAmt = value;
				if (_txt80GGCAmt != null) _txt80GGCAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		internal virtual Label Label344
		{
			get { return _Label344; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label344 = value; }
		}

		/// <summary>
		/// Allowable box hooked to the shared Allowable handler.
		/// </summary>
		internal virtual TextBox txt80GGAAllowable
		{
			get { return _txt80GGAAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80GGAAllowable != null) _txt80GGAAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80GGAAllowable = value;
				if (_txt80GGAAllowable != null) _txt80GGAAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		internal virtual TextBox txt80GGAAmt
		{
			get { return _txt80GGAAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80GGAAmt != null) _txt80GGAAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80GGAAmt = value;
				if (_txt80GGAAmt != null) _txt80GGAAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		internal virtual Label Label343
		{
			get { return _Label343; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label343 = value; }
		}

		internal virtual Label Label347
		{
			get { return _Label347; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label347 = value; }
		}

		/// <summary>
		/// Allowable box hooked to the shared Allowable handler, with its Amt partner below feeding
		/// the Amt handler.
		/// </summary>
		internal virtual TextBox txt80QQBAllowable
		{
			get { return _txt80QQBAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80QQBAllowable != null) _txt80QQBAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80QQBAllowable = value;
				if (_txt80QQBAllowable != null) _txt80QQBAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		internal virtual TextBox txt80QQBAmt
		{
			get { return _txt80QQBAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80QQBAmt != null) _txt80QQBAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80QQBAmt = value;
				if (_txt80QQBAmt != null) _txt80QQBAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		internal virtual Label Label346
		{
			get { return _Label346; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label346 = value; }
		}

		internal virtual Label Label345
		{
			get { return _Label345; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label345 = value; }
		}

		/// <summary>
		/// The Allowable and Amt boxes come in pairs, and each half of a pair goes to a different
		/// shared handler.
		/// </summary>
		internal virtual TextBox txt80RRBAllowable
		{
			get { return _txt80RRBAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80RRBAllowable != null) _txt80RRBAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80RRBAllowable = value;
				if (_txt80RRBAllowable != null) _txt80RRBAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		internal virtual TextBox txt80RRBAmt
		{
			get { return _txt80RRBAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80RRBAmt != null) _txt80RRBAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80RRBAmt = value;
				if (_txt80RRBAmt != null) _txt80RRBAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		/// <summary>
		/// Allowable box hooked to the shared Allowable handler.
		/// </summary>
		internal virtual TextBox txt80UAllowable
		{
			get { return _txt80UAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80UAllowable != null) _txt80UAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80UAllowable = value;
				if (_txt80UAllowable != null) _txt80UAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		internal virtual TextBox txt80UAmt
		{
			get { return _txt80UAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80UAmt != null) _txt80UAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80UAmt = value;
				if (_txt80UAmt != null) _txt80UAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		/// <summary>
		/// Like cbo80DDBType, this combo box gets no handler here.
		/// </summary>
		internal virtual ComboBox cbo80UType
		{
			get { return _cbo80UType; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cbo80UType = value; }
		}

		internal virtual Label Label349
		{
			get { return _Label349; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label349 = value; }
		}

		/// <summary>
		/// Allowable box hooked to the shared Allowable handler.
		/// </summary>
		internal virtual TextBox txt80TTAAllowable
		{
			get { return _txt80TTAAllowable; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80TTAAllowable != null) _txt80TTAAllowable.TextChanged -= txt80CAllowable_TextChanged;
				_txt80TTAAllowable = value;
				if (_txt80TTAAllowable != null) _txt80TTAAllowable.TextChanged += txt80CAllowable_TextChanged;
			}
		}

		/// <summary>
		/// Amt box hooked to the shared Amt handler.
		/// </summary>
		internal virtual TextBox txt80TTAAmt
		{
			get { return _txt80TTAAmt; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txt80TTAAmt != null) _txt80TTAAmt.TextChanged -= txt80CAmt_TextChanged;
				_txt80TTAAmt = value;
				if (_txt80TTAAmt != null) _txt80TTAAmt.TextChanged += txt80CAmt_TextChanged;
			}
		}

		internal virtual Label Label348
		{
			get { return _Label348; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label348 = value; }
		}

		internal virtual Label Label180
		{
			get { return _Label180; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label180 = value; }
		}

		/// <summary>
		/// Three events are swapped together: Advance, Change and MouseDown. The cast makes
		/// MouseDown bind to the Control base-class event, whatever members FpSpread itself
		/// declares under that name.
		/// </summary>
		internal virtual FpSpread sprOtherExemptDetails
		{
			get { return _sprOtherExemptDetails; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_sprOtherExemptDetails != null)
				{
					// The unhook block must list the same events as the hook block below. If an
					// event is added to only one of them, replacing the spread leaves either a
					// stale subscription on the old control or no subscription on the new one.
					_sprOtherExemptDetails.Advance -= sprOtherExemptDetails_Advance;
					_sprOtherExemptDetails.Change -= sprOtherExemptDetails_Change;
					((Control)_sprOtherExemptDetails).MouseDown -= sprOtherExemptDetails_MouseDown;
				}
				_sprOtherExemptDetails = value;
				if (_sprOtherExemptDetails != null)
				{
					_sprOtherExemptDetails.Advance += sprOtherExemptDetails_Advance;
					_sprOtherExemptDetails.Change += sprOtherExemptDetails_Change;
					((Control)_sprOtherExemptDetails).MouseDown += sprOtherExemptDetails_MouseDown;
				}
			}
		}

		/// <summary>
		/// The sheet view is stored without events, and all spread events come through the FpSpread
		/// control above.
		/// </summary>
		internal virtual SheetView sprOtherExemptDetails_Sheet1
		{
			get { return _sprOtherExemptDetails_Sheet1; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _sprOtherExemptDetails_Sheet1 = value; }
		}

		/// <summary>
		/// The combo box is stored only, with no handler.
		/// </summary>
		internal virtual ComboBox cboCapacity
		{
			get { return _cboCapacity; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboCapacity = value; }
		}

		internal virtual Label Label350
		{
			get { return _Label350; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label350 = value; }
		}

		internal virtual Label Label297
		{
			get { return _Label297; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label297 = value; }
		}

		internal virtual Label Label177
		{
			get { return _Label177; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label177 = value; }
		}

		internal virtual Label Label138
		{
			get { return _Label138; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label138 = value; }
		}

		/// <summary>
		/// txtOSotherinterest, txtOSTaxRefund, txtOSTermDeposit and txtOSbnksaving itself all feed
		/// txtOSbnksaving_TextChanged, so the four boxes behave as one group.
		/// </summary>
		internal virtual TextBox txtOSotherinterest
		{
			get { return _txtOSotherinterest; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtOSotherinterest != null) _txtOSotherinterest.TextChanged -= txtOSbnksaving_TextChanged;
				_txtOSotherinterest = value;
				if (_txtOSotherinterest != null) _txtOSotherinterest.TextChanged += txtOSbnksaving_TextChanged;
			}
		}

		internal virtual TextBox txtOSTaxRefund
		{
			get { return _txtOSTaxRefund; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtOSTaxRefund != null) _txtOSTaxRefund.TextChanged -= txtOSbnksaving_TextChanged;
				_txtOSTaxRefund = value;
				if (_txtOSTaxRefund != null) _txtOSTaxRefund.TextChanged += txtOSbnksaving_TextChanged;
			}
		}

		/// <summary>
		/// Member of the txtOS group, feeding the shared txtOSbnksaving_TextChanged handler.
		/// </summary>
		internal virtual TextBox txtOSTermDeposit
		{
			get { return _txtOSTermDeposit; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtOSTermDeposit != null) _txtOSTermDeposit.TextChanged -= txtOSbnksaving_TextChanged;
				_txtOSTermDeposit = value;
				if (_txtOSTermDeposit != null) _txtOSTermDeposit.TextChanged += txtOSbnksaving_TextChanged;
			}
		}

		/// <summary>
		/// The box whose name the group handler carries is hooked exactly like the other three, so
		/// it gets no special treatment here.
		/// </summary>
		internal virtual TextBox txtOSbnksaving
		{
			get { return _txtOSbnksaving; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtOSbnksaving != null) _txtOSbnksaving.TextChanged -= txtOSbnksaving_TextChanged;
				_txtOSbnksaving = value;
				if (_txtOSbnksaving != null) _txtOSbnksaving.TextChanged += txtOSbnksaving_TextChanged;
			}
		}

		/// <summary>
		/// This box feeds txtSITAXTotal_TextChanged, a handler named after a different control, so
		/// edits here run that handler.
		/// </summary>
		internal virtual TextBox txtSIincTot
		{
			get { return _txtSIincTot; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_txtSIincTot != null) _txtSIincTot.TextChanged -= txtSITAXTotal_TextChanged;
				_txtSIincTot = value;
				if (_txtSIincTot != null) _txtSIincTot.TextChanged += txtSITAXTotal_TextChanged;
			}
		}

		/// <summary>
		/// Click is the only event wired for this button. Replacing the button moves the click
		/// handler across with the same detach-then-attach order.
		/// </summary>
		internal virtual Button btnSaveToComputation
		{
			get { return _btnSaveToComputation; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				if (_btnSaveToComputation != null) _btnSaveToComputation.Click -= btnSaveToComputation_Click;
				_btnSaveToComputation = value;
				if (_btnSaveToComputation != null) _btnSaveToComputation.Click += btnSaveToComputation_Click;
			}
		}

		/// <summary>
		/// The combo box is stored without a handler, so selection changes trigger nothing through
		/// this property.
		/// </summary>
		internal virtual ComboBox cboSubResident
		{
			get { return _cboSubResident; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cboSubResident = value; }
		}

		internal virtual Label Label351
		{
			get { return _Label351; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label351 = value; }
		}

		internal virtual Label Label352
		{
			get { return _Label352; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label352 = value; }
		}

		internal virtual Label Label354
		{
			get { return _Label354; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label354 = value; }
		}

		/// <summary>
		/// Unlike the amount boxes, this text box has no TextChanged handler. Editing it runs no
		/// handler through this property.
		/// </summary>
		internal virtual TextBox txtNonResTIN
		{
			get { return _txtNonResTIN; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _txtNonResTIN = value; }
		}

		/// <summary>
		/// The label is stored only.
		/// </summary>
		internal virtual Label Label353
		{
			get { return _Label353; }
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label353 = value; }
		}
	}
}
