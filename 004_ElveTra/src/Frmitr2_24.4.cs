/*
 * Holds the controls of one part of a partial Windows Forms form as private fields, each exposed
 * through an internal virtual property. For most of them the property simply returns or stores the
 * field. For the three spread grids and most of the text boxes, the setter moves the form's event
 * handlers from the previous control instance to the new one. Events therefore reach the form only
 * for a control assigned through its property, not through its field. Several text boxes share one
 * TextChanged handler, so an edit in any box of a group runs the same form method.
 */
using ElvaTec;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR2_24 : System.Windows.Forms.Form
	{
		/// <summary>
		/// Backing fields for the properties below. Writing a field directly skips the setter, so a
		/// control stored that way gets none of the handler wiring the setter does.
		/// </summary>
		private GroupBox _grbnonResident;
		private TextBox _txtNonResPeriod;
		private Label _Label355;
		private Label _Label356;
		private TextBox _txtNonResTIN2;
		private Label _Label357;
		/// <summary>
		/// The grid fields are the ones whose setters attach the most handlers, four or five events
		/// each.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprDirector;
		private FarPoint.Win.Spread.SheetView _sprDirector_Sheet1;
		private Label _Label358;
		private Label _Label359;
		private FarPoint.Win.Spread.FpSpread _sprUnlisted;
		private FarPoint.Win.Spread.SheetView _sprUnlisted_Sheet1;
		private Label _Label360;
		private Label _Label361;
		private Label _Label368;
		private Label _Label367;
		private Label _Label365;
		private Label _Label364;
		private Label _Label363;
		private Label _Label362;
		private Label _Label373;
		private Label _Label372;
		private Label _Label371;
		private Label _Label370;
		private Label _Label369;
		private Label _Label366;
		private Label _Label374;
		private Label _Label375;
		private Label _Label377;
		private Label _Label376;
		/// <summary>
		/// Text box fields for the OSPF values; only the income box among them has a handler wired
		/// by its setter.
		/// </summary>
		private TextBox _txtOSPFTax;
		private TextBox _txtOSPFIncome;
		private TextBox _txtOSPFAY;
		private Label _Label378;
		private FarPoint.Win.Spread.FpSpread _sprOSSI;
		private FarPoint.Win.Spread.SheetView _sprOSSI_Sheet1;
		private Label _Label163;
		/// <summary>
		/// The five 562x fields below are all wired to the same TextChanged handler by their
		/// setters.
		/// </summary>
		private TextBox _txtanyotherpropinadeqcons562x;
		private TextBox _txtanyotherpropwithoutcons562x;
		private TextBox _txtimmovpropinadeqcons562x;
		private TextBox _txtimmovpropwithoutcons562x;
		private TextBox _txtOSaggrtvaluewithoutcons562x;
		private TextBox _txtTot562x;
		/// <summary>
		/// The txtOS68 through txtOS69D fields share one TextChanged handler.
		/// </summary>
		private TextBox _txtOS68;
		private TextBox _txtOS69;
		private TextBox _txtOS69A;
		private TextBox _txtOS69B;
		private TextBox _txtOS69C;
		private TextBox _txtOSTot115BBE;
		private TextBox _txtOSTotSI;
		private TextBox _txtOS69D;
		private TextBox _txtOS_SI_PassIncome;
		private TextBox _txtOSOthers;
		/// <summary>
		/// Plain pass-through: the getter returns the field and the setter stores it, with no
		/// events involved.
		/// </summary>
		internal virtual GroupBox grbnonResident
		{
			get
			{
				return _grbnonResident;
			}
			// Synchronized on an instance member locks on the form object itself, so setters on
			// one form run one at a time; the getters take no lock.
			[MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                _grbnonResident = value;
            }
        }
    	/// <summary>
    	/// Same plain store-and-return shape as the group box; no handler moves with this text box.
    	/// </summary>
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
    	/// <summary>
    	/// Label properties like this one only store and return their field.
    	/// </summary>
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
    	/// <summary>
    	/// The setter keeps the form's Advance, Enter, Leave and MouseDown handlers attached to
    	/// whichever grid the property currently holds.
    	/// </summary>
    	internal virtual FarPoint.Win.Spread.FpSpread sprDirector
		{
			get
			{
				return _sprDirector;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Captures the outgoing grid before the field is overwritten, since after the
				// assignment there is no way left to reach it and unhook its handlers.
				var withBlock = _sprDirector;
				if (withBlock != null)
				{
					// Unhooking stops the replaced grid from still calling into this form after it
					// has been swapped out.
					withBlock.Advance -= sprDirector_Advance;
					withBlock.Enter -= sprDirector_Enter;
					withBlock.Leave -= sprDirector_Leave;
					withBlock.MouseDown -= sprDirector_MouseDown;
				}
				_sprDirector = value;
				// A null value leaves no handlers attached. Assigning the same grid again removes
				// then re-adds each handler, giving a net single subscription.
				if (_sprDirector != null)
				{
					_sprDirector.Advance += sprDirector_Advance;
					_sprDirector.Enter += sprDirector_Enter;
					_sprDirector.Leave += sprDirector_Leave;
					_sprDirector.MouseDown += sprDirector_MouseDown;
				}
            }
        }
    	/// <summary>
    	/// The sheet view is stored with no event wiring, so replacing it needs nothing more than
    	/// the assignment.
    	/// </summary>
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
                _Label359 = value;
            }
        }
    	/// <summary>
    	/// Same swap pattern as the director grid, with the same four events. Here they are removed
    	/// in the order Enter, Leave, Advance, MouseDown, which does not change the result.
    	/// </summary>
    	internal virtual FarPoint.Win.Spread.FpSpread sprUnlisted
		{
			get
			{
				return _sprUnlisted;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Old instance first, so its four subscriptions can be removed before the field
				// points elsewhere.
				var withBlock = _sprUnlisted;
				if (withBlock != null)
				{
					withBlock.Enter -= sprUnlisted_Enter;
					withBlock.Leave -= sprUnlisted_Leave;
					withBlock.Advance -= sprUnlisted_Advance;
					withBlock.MouseDown -= sprUnlisted_MouseDown;
				}
				_sprUnlisted = value;
				// Attach only to a non-null grid; subscribing to null would throw.
				if (_sprUnlisted != null)
				{
					_sprUnlisted.Enter += sprUnlisted_Enter;
					_sprUnlisted.Leave += sprUnlisted_Leave;
					_sprUnlisted.Advance += sprUnlisted_Advance;
					_sprUnlisted.MouseDown += sprUnlisted_MouseDown;
				}
            }
        }
    	/// <summary>
    	/// Stored only; no handlers follow this sheet view.
    	/// </summary>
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
    	/// <summary>
    	/// Plain label property; the numeric suffixes do not follow the declaration order.
    	/// </summary>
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
    	/// <summary>
    	/// Stored without handlers, so changing the text of this box raises no form handler through
    	/// this property.
    	/// </summary>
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
    	/// <summary>
    	/// Wires TextChanged to txtWinningFromLotteries_TextChanged, the same handler used by
    	/// txtOSTot115BBE and txtOS_SI_PassIncome, so edits in any of the three run that one
    	/// method.
    	/// </summary>
    	internal virtual TextBox txtOSPFIncome
		{
			get
			{
				return _txtOSPFIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The old box loses its single subscription before the field is replaced.
				var withBlock = _txtOSPFIncome;
				if (withBlock != null)
					withBlock.TextChanged -= txtWinningFromLotteries_TextChanged;
				_txtOSPFIncome = value;
				if (_txtOSPFIncome != null)
					_txtOSPFIncome.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }
    	/// <summary>
    	/// Stored without handlers, like the tax box above.
    	/// </summary>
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
    	/// <summary>
    	/// The only grid here that also wires Change, giving five events in total: Change, Advance,
    	/// Enter, Leave and MouseDown.
    	/// </summary>
    	internal virtual FarPoint.Win.Spread.FpSpread sprOSSI
		{
			get
			{
				return _sprOSSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Removal must mirror the five additions below, or the old grid would keep calling
				// the form's handlers.
				var withBlock = _sprOSSI;
				if (withBlock != null)
				{
					withBlock.Change -= sprOSSI_Change;
					withBlock.Advance -= sprOSSI_Advance;
					withBlock.Enter -= sprOSSI_Enter;
					withBlock.Leave -= sprOSSI_Leave;
					withBlock.MouseDown -= sprOSSI_MouseDown;
				}
				_sprOSSI = value;
				// Handlers are attached only when a non-null grid is assigned.
				if (_sprOSSI != null)
				{
					_sprOSSI.Change += sprOSSI_Change;
					_sprOSSI.Advance += sprOSSI_Advance;
					_sprOSSI.Enter += sprOSSI_Enter;
					_sprOSSI.Leave += sprOSSI_Leave;
					_sprOSSI.MouseDown += sprOSSI_MouseDown;
				}
            }
        }
    	/// <summary>
    	/// Stored with no event wiring.
    	/// </summary>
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
    	/// <summary>
    	/// First of five boxes whose TextChanged runs txtOSaggrtvaluewithoutcons562x_TextChanged.
    	/// The others are txtanyotherpropwithoutcons562x, txtimmovpropinadeqcons562x,
    	/// txtimmovpropwithoutcons562x and txtOSaggrtvaluewithoutcons562x itself.
    	/// </summary>
    	internal virtual TextBox txtanyotherpropinadeqcons562x
		{
			get
			{
				return _txtanyotherpropinadeqcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Detach from the outgoing box before the field changes, so only the current box
				// feeds the shared handler.
				var withBlock = _txtanyotherpropinadeqcons562x;
				if (withBlock != null)
					withBlock.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				_txtanyotherpropinadeqcons562x = value;
				if (_txtanyotherpropinadeqcons562x != null)
					_txtanyotherpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
            }
        }
    	/// <summary>
    	/// Joins the same shared 562x handler as the box above.
    	/// </summary>
    	internal virtual TextBox txtanyotherpropwithoutcons562x
		{
			get
			{
				return _txtanyotherpropwithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withBlock = _txtanyotherpropwithoutcons562x;
				if (withBlock != null)
					withBlock.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				_txtanyotherpropwithoutcons562x = value;
				if (_txtanyotherpropwithoutcons562x != null)
					_txtanyotherpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
            }
        }
    	/// <summary>
    	/// Also wired to the shared 562x handler.
    	/// </summary>
    	internal virtual TextBox txtimmovpropinadeqcons562x
		{
			get
			{
				return _txtimmovpropinadeqcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withBlock = _txtimmovpropinadeqcons562x;
				if (withBlock != null)
					withBlock.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				_txtimmovpropinadeqcons562x = value;
				if (_txtimmovpropinadeqcons562x != null)
					_txtimmovpropinadeqcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
            }
        }
    	/// <summary>
    	/// Wired to the shared 562x handler through the same swap pattern.
    	/// </summary>
    	internal virtual TextBox txtimmovpropwithoutcons562x
		{
			get
			{
				return _txtimmovpropwithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withBlock = _txtimmovpropwithoutcons562x;
				if (withBlock != null)
				{
					withBlock.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
					withBlock.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
				_txtimmovpropwithoutcons562x = value;
				if (_txtimmovpropwithoutcons562x != null)
				{
					_txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
					_txtimmovpropwithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
				}
            }
        }
    	/// <summary>
    	/// The box whose name matches the shared handler is itself one of its five sources.
    	/// </summary>
    	internal virtual TextBox txtOSaggrtvaluewithoutcons562x
		{
			get
			{
				return _txtOSaggrtvaluewithoutcons562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same detach-then-attach sequence as the other 562x boxes.
				var withBlock = _txtOSaggrtvaluewithoutcons562x;
				if (withBlock != null)
					withBlock.TextChanged -= txtOSaggrtvaluewithoutcons562x_TextChanged;
				_txtOSaggrtvaluewithoutcons562x = value;
				if (_txtOSaggrtvaluewithoutcons562x != null)
					_txtOSaggrtvaluewithoutcons562x.TextChanged += txtOSaggrtvaluewithoutcons562x_TextChanged;
            }
        }
    	/// <summary>
    	/// Wires TextChanged to txtDividendsIncome_TextChanged, which txtOSOthers also uses, so an
    	/// edit in either box runs that handler.
    	/// </summary>
    	internal virtual TextBox txtTot562x
		{
			get
			{
				return _txtTot562x;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Old box unhooked first; a null value leaves the handler unattached.
				var withBlock = _txtTot562x;
				if (withBlock != null)
					withBlock.TextChanged -= txtDividendsIncome_TextChanged;
				_txtTot562x = value;
				if (_txtTot562x != null)
					_txtTot562x.TextChanged += txtDividendsIncome_TextChanged;
            }
        }
    	/// <summary>
    	/// First of six boxes wired to txtOS68_TextChanged; the others are txtOS69, txtOS69A,
    	/// txtOS69B, txtOS69C and txtOS69D.
    	/// </summary>
    	internal virtual TextBox txtOS68
		{
			get
			{
				return _txtOS68;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withBlock = _txtOS68;
				if (withBlock != null)
				{
					withBlock.TextChanged -= txtOS68_TextChanged;
					withBlock.TextChanged -= txtOS68_TextChanged;
				}
				_txtOS68 = value;
				if (_txtOS68 != null)
				{
					_txtOS68.TextChanged += txtOS68_TextChanged;
					_txtOS68.TextChanged += txtOS68_TextChanged;
				}
            }
        }
    	/// <summary>
    	/// Shares txtOS68_TextChanged with the other txtOS69 boxes.
    	/// </summary>
    	internal virtual TextBox txtOS69
		{
			get
			{
				return _txtOS69;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Standard single detach and attach for this box.
				var withBlock = _txtOS69;
				if (withBlock != null)
					withBlock.TextChanged -= txtOS68_TextChanged;
				_txtOS69 = value;
				if (_txtOS69 != null)
					_txtOS69.TextChanged += txtOS68_TextChanged;
            }
        }
    	/// <summary>
    	/// Wired to txtOS68_TextChanged like its neighbours.
    	/// </summary>
    	internal virtual TextBox txtOS69A
		{
			get
			{
				return _txtOS69A;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withBlock = _txtOS69A;
				if (withBlock != null)
					withBlock.TextChanged -= txtOS68_TextChanged;
				_txtOS69A = value;
				if (_txtOS69A != null)
					_txtOS69A.TextChanged += txtOS68_TextChanged;
            }
        }
    	/// <summary>
    	/// Another source for txtOS68_TextChanged.
    	/// </summary>
    	internal virtual TextBox txtOS69B
		{
			get
			{
				return _txtOS69B;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withBlock = _txtOS69B;
				if (withBlock != null)
					withBlock.TextChanged -= txtOS68_TextChanged;
				_txtOS69B = value;
				if (_txtOS69B != null)
					_txtOS69B.TextChanged += txtOS68_TextChanged;
            }
        }
    	/// <summary>
    	/// Same shared handler and the same swap pattern.
    	/// </summary>
    	internal virtual TextBox txtOS69C
		{
			get
			{
				return _txtOS69C;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withBlock = _txtOS69C;
				if (withBlock != null)
					withBlock.TextChanged -= txtOS68_TextChanged;
				_txtOS69C = value;
				if (_txtOS69C != null)
					_txtOS69C.TextChanged += txtOS68_TextChanged;
            }
        }
    	/// <summary>
    	/// One of three boxes feeding txtWinningFromLotteries_TextChanged, alongside txtOSPFIncome
    	/// and txtOS_SI_PassIncome.
    	/// </summary>
    	internal virtual TextBox txtOSTot115BBE
		{
			get
			{
				return _txtOSTot115BBE;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Removes the handler from the old box so it no longer runs when that box changes.
				var withBlock = _txtOSTot115BBE;
				if (withBlock != null)
					withBlock.TextChanged -= txtWinningFromLotteries_TextChanged;
				_txtOSTot115BBE = value;
				if (_txtOSTot115BBE != null)
					_txtOSTot115BBE.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }
    	/// <summary>
    	/// The only box here wired to txtIncomeFrmOthSrc_TextChanged.
    	/// </summary>
    	internal virtual TextBox txtOSTotSI
		{
			get
			{
				return _txtOSTotSI;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Old box unhooked before replacement, same as the others.
				var withBlock = _txtOSTotSI;
				if (withBlock != null)
					withBlock.TextChanged -= txtIncomeFrmOthSrc_TextChanged;
				_txtOSTotSI = value;
				if (_txtOSTotSI != null)
					_txtOSTotSI.TextChanged += txtIncomeFrmOthSrc_TextChanged;
            }
        }
    	/// <summary>
    	/// The sixth and last source for txtOS68_TextChanged.
    	/// </summary>
    	internal virtual TextBox txtOS69D
		{
			get
			{
				return _txtOS69D;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withBlock = _txtOS69D;
				if (withBlock != null)
					withBlock.TextChanged -= txtOS68_TextChanged;
				_txtOS69D = value;
				if (_txtOS69D != null)
					_txtOS69D.TextChanged += txtOS68_TextChanged;
            }
        }
    	/// <summary>
    	/// Third box sharing txtWinningFromLotteries_TextChanged.
    	/// </summary>
    	internal virtual TextBox txtOS_SI_PassIncome
		{
			get
			{
				return _txtOS_SI_PassIncome;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Detach from the outgoing box, then attach to the new one if it is not null.
				var withBlock = _txtOS_SI_PassIncome;
				if (withBlock != null)
					withBlock.TextChanged -= txtWinningFromLotteries_TextChanged;
				_txtOS_SI_PassIncome = value;
				if (_txtOS_SI_PassIncome != null)
					_txtOS_SI_PassIncome.TextChanged += txtWinningFromLotteries_TextChanged;
            }
        }
    	/// <summary>
    	/// Second box sharing txtDividendsIncome_TextChanged with txtTot562x.
    	/// </summary>
    	internal virtual TextBox txtOSOthers
		{
			get
			{
				return _txtOSOthers;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same ordering rule as every wired setter here: unhook the old instance, store
				// the new one, then hook it if it is non-null.
				var withBlock = _txtOSOthers;
				if (withBlock != null)
					withBlock.TextChanged -= txtDividendsIncome_TextChanged;
				_txtOSOthers = value;
				if (_txtOSOthers != null)
					_txtOSOthers.TextChanged += txtDividendsIncome_TextChanged;
            }
        }
    }
}
