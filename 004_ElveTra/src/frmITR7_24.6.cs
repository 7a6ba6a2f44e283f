/*
 * Holds a set of the form's controls as private backing fields, each exposed through an internal
 * virtual property. Properties for labels, combo boxes, tab pages, sheet views, the panel, the
 * masked box and most text boxes only store and return their field. Properties for the spread
 * grids, the button and four text boxes also move the form's event handlers: the setter detaches
 * them from the control it replaces, stores the new control and attaches them to it. Every setter
 * is marked Synchronized, so concurrent assignments on one form instance run one at a time.
 */
#pragma warning disable IDE0052
#pragma warning disable IDE0017
#pragma warning disable IDE0028
#pragma warning disable IDE0036
#pragma warning disable IDE0074
#pragma warning disable IDE0090
#pragma warning disable IDE1006
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data.Common;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR7_24 : System.Windows.Forms.Form
	{

		/// <summary>
		/// Backing field for the property below; code inside the form that writes this field
		/// directly bypasses both the setter's lock and any handler wiring.
		/// </summary>
		private System.Windows.Forms.ComboBox _cboFreshRegGrantedUs12AA;
		/// <summary>
		/// Being internal and virtual, the property can be reached from anywhere in the assembly
		/// and overridden by a derived form.
		/// </summary>
		internal virtual System.Windows.Forms.ComboBox cboFreshRegGrantedUs12AA
		{
			// The getter takes no lock, so a read made while another thread is inside the setter
			// may see either the old control or the new one.
			get
			{
				return _cboFreshRegGrantedUs12AA;
			}

			// Synchronized makes the runtime lock on this form instance for the whole setter,
			// which is the same lock every other setter here takes.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboFreshRegGrantedUs12AA = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboFreshRegSec12A;
		internal virtual System.Windows.Forms.ComboBox cboFreshRegSec12A
		{
			get
			{
				return _cboFreshRegSec12A;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboFreshRegSec12A = value;
			}
		}

		private System.Windows.Forms.MaskedTextBox _mskDateOfChange;
		internal virtual System.Windows.Forms.MaskedTextBox mskDateOfChange
		{
			get
			{
				return _mskDateOfChange;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_mskDateOfChange = value;
			}
		}

		private System.Windows.Forms.ComboBox _cboChangeInActivitiesDuringYr;
		internal virtual System.Windows.Forms.ComboBox cboChangeInActivitiesDuringYr
		{
			get
			{
				return _cboChangeInActivitiesDuringYr;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboChangeInActivitiesDuringYr = value;
			}
		}

		/// <summary>
		/// Labels carry no wiring; replacing one only swaps the stored reference.
		/// </summary>
		private System.Windows.Forms.Label _Label707;
		internal virtual System.Windows.Forms.Label Label707
		{
			get
			{
				return _Label707;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label707 = value;
			}
		}

		private System.Windows.Forms.Label _Label706;
		internal virtual System.Windows.Forms.Label Label706
		{
			get
			{
				return _Label706;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label706 = value;
			}
		}

		private System.Windows.Forms.Label _Label705;
		internal virtual System.Windows.Forms.Label Label705
		{
			get
			{
				return _Label705;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label705 = value;
			}
		}

		private System.Windows.Forms.Label _Label704;
		internal virtual System.Windows.Forms.Label Label704
		{
			get
			{
				return _Label704;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label704 = value;
			}
		}

		private System.Windows.Forms.Label _Label690;
		internal virtual System.Windows.Forms.Label Label690
		{
			get
			{
				return _Label690;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label690 = value;
			}
		}

		private System.Windows.Forms.Label _Label681;
		internal virtual System.Windows.Forms.Label Label681
		{
			get
			{
				return _Label681;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label681 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtUniqueNumNoticeUs;
		internal virtual System.Windows.Forms.TextBox txtUniqueNumNoticeUs
		{
			get
			{
				return _txtUniqueNumNoticeUs;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtUniqueNumNoticeUs = value;
			}
		}

		private System.Windows.Forms.Label _Label739;
		internal virtual System.Windows.Forms.Label Label739
		{
			get
			{
				return _Label739;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label739 = value;
			}
		}

		/// <summary>
		/// Grid whose Change, Advance and MouseDown events are routed to the form's handlers
		/// through the setter below.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSchjA2;

		internal virtual FarPoint.Win.Spread.FpSpread sprSchjA2
		{
			get
			{
				return _sprSchjA2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The current grid is copied to a local before the field is overwritten, so its
				// handlers can still be removed from it; without this the replaced grid would keep
				// calling sprSchjA2_Change and the other handlers.
				var withEventsField_sprSchjA2 = _sprSchjA2;
				// Null when no grid has been assigned yet, in which case there is nothing to
				// detach.
				if (withEventsField_sprSchjA2 != null)
				{
					withEventsField_sprSchjA2.Change -= sprSchjA2_Change;
					withEventsField_sprSchjA2.Advance -= sprSchjA2_Advance;
					withEventsField_sprSchjA2.MouseDown -= sprSchjA2_MouseDown;
				}

				// The field is written first and then re-read into the local, so the attach step
				// works on exactly the control now stored.
				_sprSchjA2 = value;
				withEventsField_sprSchjA2 = _sprSchjA2;
				// Assigning null leaves the property empty, with the handlers detached from the
				// old grid and attached to nothing.
				if (withEventsField_sprSchjA2 != null)
				{
					// Each += here matches a -= above. Example: assigning the same grid twice
					// gives one subscription per event after the first call, and the second call
					// removes and re-adds it, still leaving one; if the two lists differed, the
					// second call would leave a handler attached twice.
					withEventsField_sprSchjA2.Change += sprSchjA2_Change;
					withEventsField_sprSchjA2.Advance += sprSchjA2_Advance;
					withEventsField_sprSchjA2.MouseDown += sprSchjA2_MouseDown;
				}
			}
		}

		private System.Windows.Forms.TextBox _txtSchJBTot;
		internal virtual System.Windows.Forms.TextBox txtSchJBTot
		{
			get
			{
				return _txtSchJBTot;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSchJBTot = value;
			}
		}

		/// <summary>
		/// Grid with four routed events; besides the three it shares with sprSchjA2, it sends
		/// ComboCloseUp to sprschJB_ComboCloseUp.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprschJB;

		internal virtual FarPoint.Win.Spread.FpSpread sprschJB
		{
			get
			{
				return _sprschJB;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same capture-detach-store-attach sequence as sprSchjA2, with the four sprschJB_
				// handlers.
				var withEventsField_sprschJB = _sprschJB;
				if (withEventsField_sprschJB != null)
				{
					withEventsField_sprschJB.Change -= sprschJB_Change;
					withEventsField_sprschJB.Advance -= sprschJB_Advance;
					withEventsField_sprschJB.ComboCloseUp -= sprschJB_ComboCloseUp;
					withEventsField_sprschJB.MouseDown -= sprschJB_MouseDown;
				}

				_sprschJB = value;
				withEventsField_sprschJB = _sprschJB;
				if (withEventsField_sprschJB != null)
				{
					withEventsField_sprschJB.Change += sprschJB_Change;
					withEventsField_sprschJB.Advance += sprschJB_Advance;
					withEventsField_sprschJB.ComboCloseUp += sprschJB_ComboCloseUp;
					withEventsField_sprschJB.MouseDown += sprschJB_MouseDown;
				}
			}
		}

		/// <summary>
		/// Sheet views are stored apart from their grids: setting sprschJB does not touch this
		/// field, so the two references must be kept consistent by the code that assigns them.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprschJB_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprschJB_Sheet1
		{
			get
			{
				return _sprschJB_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprschJB_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label756;
		internal virtual System.Windows.Forms.Label Label756
		{
			get
			{
				return _Label756;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label756 = value;
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSchjA2_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSchjA2_Sheet1
		{
			get
			{
				return _sprSchjA2_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSchjA2_Sheet1 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtoutofdeemed;
		internal virtual System.Windows.Forms.TextBox txtoutofdeemed
		{
			get
			{
				return _txtoutofdeemed;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtoutofdeemed = value;
			}
		}

		private System.Windows.Forms.TextBox _txtAmtEalierAY;
		internal virtual System.Windows.Forms.TextBox txtAmtEalierAY
		{
			get
			{
				return _txtAmtEalierAY;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtAmtEalierAY = value;
			}
		}

		private System.Windows.Forms.Label _Label740;
		internal virtual System.Windows.Forms.Label Label740
		{
			get
			{
				return _Label740;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label740 = value;
			}
		}

		/// <summary>
		/// Tab page stored without event wiring.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage16;
		internal virtual System.Windows.Forms.TabPage TabPage16
		{
			get
			{
				return _TabPage16;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage16 = value;
			}
		}

		/// <summary>
		/// Only ButtonClicked is routed for this grid; edits to its cells reach no handler through
		/// this property.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprBalanceSheet;

		internal virtual FarPoint.Win.Spread.FpSpread sprBalanceSheet
		{
			get
			{
				return _sprBalanceSheet;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// One handler to move, using the same sequence as the other grids.
				var withEventsField_sprBalanceSheet = _sprBalanceSheet;
				if (withEventsField_sprBalanceSheet != null)
				{
					withEventsField_sprBalanceSheet.ButtonClicked -= sprBalanceSheet_ButtonClicked;
				}

				_sprBalanceSheet = value;
				withEventsField_sprBalanceSheet = _sprBalanceSheet;
				if (withEventsField_sprBalanceSheet != null)
				{
					withEventsField_sprBalanceSheet.ButtonClicked += sprBalanceSheet_ButtonClicked;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprBalanceSheet_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprBalanceSheet_Sheet1
		{
			get
			{
				return _sprBalanceSheet_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprBalanceSheet_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _lblBS;
		internal virtual System.Windows.Forms.Label lblBS
		{
			get
			{
				return _lblBS;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_lblBS = value;
			}
		}

		/// <summary>
		/// Text box whose TextChanged event goes to txtCorpusFundDonationUS80G2b_TextChanged.
		/// </summary>
		private System.Windows.Forms.TextBox _txtCorpusFundDonationUS80G2b;

		internal virtual System.Windows.Forms.TextBox txtCorpusFundDonationUS80G2b
		{
			get
			{
				return _txtCorpusFundDonationUS80G2b;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField_txtCorpusFundDonationUS80G2b = _txtCorpusFundDonationUS80G2b;
				if (withEventsField_txtCorpusFundDonationUS80G2b != null)
				{
					withEventsField_txtCorpusFundDonationUS80G2b.TextChanged -= txtCorpusFundDonationUS80G2b_TextChanged;
				}

				_txtCorpusFundDonationUS80G2b = value;
				withEventsField_txtCorpusFundDonationUS80G2b = _txtCorpusFundDonationUS80G2b;
				if (withEventsField_txtCorpusFundDonationUS80G2b != null)
				{
					withEventsField_txtCorpusFundDonationUS80G2b.TextChanged += txtCorpusFundDonationUS80G2b_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label742;
		internal virtual System.Windows.Forms.Label Label742
		{
			get
			{
				return _Label742;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label742 = value;
			}
		}

		private System.Windows.Forms.Label _Label741;
		internal virtual System.Windows.Forms.Label Label741
		{
			get
			{
				return _Label741;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label741 = value;
			}
		}

		/// <summary>
		/// Text box with two handlers on the same TextChanged event.
		/// </summary>
		private System.Windows.Forms.TextBox _txtCorpusFundDonation;

		internal virtual System.Windows.Forms.TextBox txtCorpusFundDonation
		{
			get
			{
				return _txtCorpusFundDonation;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField_txtCorpusFundDonation = _txtCorpusFundDonation;
				if (withEventsField_txtCorpusFundDonation != null)
				{
					withEventsField_txtCorpusFundDonation.TextChanged -= txtCorpusFundDonation_TextChanged;
					// Removal lists both handlers so neither stays on the replaced box.
					withEventsField_txtCorpusFundDonation.TextChanged -= txtTotalContriFund_TextChanged;
				}

				_txtCorpusFundDonation = value;
				withEventsField_txtCorpusFundDonation = _txtCorpusFundDonation;
				if (withEventsField_txtCorpusFundDonation != null)
				{
					// Handlers on one event run in the order they were added, so on each edit
					// txtCorpusFundDonation_TextChanged finishes before
					// txtTotalContriFund_TextChanged starts; swapping these two lines swaps that
					// order.
					withEventsField_txtCorpusFundDonation.TextChanged += txtCorpusFundDonation_TextChanged;
					withEventsField_txtCorpusFundDonation.TextChanged += txtTotalContriFund_TextChanged;
				}
			}
		}

		/// <summary>
		/// TextChanged on this box runs txtFOtherThanCorpusFund_TextChanged and then
		/// txtTotalContriFund_TextChanged.
		/// </summary>
		private System.Windows.Forms.TextBox _txtFCorpusFundDonation;

		internal virtual System.Windows.Forms.TextBox txtFCorpusFundDonation
		{
			get
			{
				return _txtFCorpusFundDonation;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField_txtFCorpusFundDonation = _txtFCorpusFundDonation;
				if (withEventsField_txtFCorpusFundDonation != null)
				{
					withEventsField_txtFCorpusFundDonation.TextChanged -= txtFOtherThanCorpusFund_TextChanged;
					withEventsField_txtFCorpusFundDonation.TextChanged -= txtTotalContriFund_TextChanged;
				}

				_txtFCorpusFundDonation = value;
				withEventsField_txtFCorpusFundDonation = _txtFCorpusFundDonation;
				if (withEventsField_txtFCorpusFundDonation != null)
				{
					withEventsField_txtFCorpusFundDonation.TextChanged += txtFOtherThanCorpusFund_TextChanged;
					// txtTotalContriFund_TextChanged is attached to txtCorpusFundDonation as well,
					// so an edit in either box reaches it once, raised by whichever box changed.
					withEventsField_txtFCorpusFundDonation.TextChanged += txtTotalContriFund_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label744;
		internal virtual System.Windows.Forms.Label Label744
		{
			get
			{
				return _Label744;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label744 = value;
			}
		}

		/// <summary>
		/// TextChanged here goes to txtFCorpusFundDonationOther80G2b_TextChanged, the handler named
		/// as written.
		/// </summary>
		private System.Windows.Forms.TextBox _txtFCorpusFundDonationUS80G2b;

		internal virtual System.Windows.Forms.TextBox txtFCorpusFundDonationUS80G2b
		{
			get
			{
				return _txtFCorpusFundDonationUS80G2b;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField_txtFCorpusFundDonationUS80G2b = _txtFCorpusFundDonationUS80G2b;
				if (withEventsField_txtFCorpusFundDonationUS80G2b != null)
				{
					withEventsField_txtFCorpusFundDonationUS80G2b.TextChanged -= txtFCorpusFundDonationOther80G2b_TextChanged;
				}

				_txtFCorpusFundDonationUS80G2b = value;
				withEventsField_txtFCorpusFundDonationUS80G2b = _txtFCorpusFundDonationUS80G2b;
				if (withEventsField_txtFCorpusFundDonationUS80G2b != null)
				{
					withEventsField_txtFCorpusFundDonationUS80G2b.TextChanged += txtFCorpusFundDonationOther80G2b_TextChanged;
				}
			}
		}

		private System.Windows.Forms.Label _Label569;
		internal virtual System.Windows.Forms.Label Label569
		{
			get
			{
				return _Label569;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label569 = value;
			}
		}

		private System.Windows.Forms.Label _Label743;
		internal virtual System.Windows.Forms.Label Label743
		{
			get
			{
				return _Label743;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label743 = value;
			}
		}

		/// <summary>
		/// Tab page held like the labels, with no events wired through its setter.
		/// </summary>
		private System.Windows.Forms.TabPage _TabPage21;
		internal virtual System.Windows.Forms.TabPage TabPage21
		{
			get
			{
				return _TabPage21;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage21 = value;
			}
		}

		private System.Windows.Forms.TabPage _TabPage26;
		internal virtual System.Windows.Forms.TabPage TabPage26
		{
			get
			{
				return _TabPage26;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage26 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotalCGSTCG;
		internal virtual System.Windows.Forms.TextBox txtTotalCGSTCG
		{
			get
			{
				return _txtTotalCGSTCG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalCGSTCG = value;
			}
		}

		private System.Windows.Forms.Label _Label754;
		internal virtual System.Windows.Forms.Label Label754
		{
			get
			{
				return _Label754;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label754 = value;
			}
		}

		/// <summary>
		/// Grid routing ButtonClicked and Change; these are separate events, so the order of the
		/// two subscriptions does not affect which handler runs.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSTCGLand;

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCGLand
		{
			get
			{
				return _sprSTCGLand;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField_sprSTCGLand = _sprSTCGLand;
				if (withEventsField_sprSTCGLand != null)
				{
					withEventsField_sprSTCGLand.ButtonClicked -= sprSTCGLand_ButtonClicked;
					withEventsField_sprSTCGLand.Change -= sprSTCGLand_Change;
				}

				_sprSTCGLand = value;
				withEventsField_sprSTCGLand = _sprSTCGLand;
				if (withEventsField_sprSTCGLand != null)
				{
					withEventsField_sprSTCGLand.ButtonClicked += sprSTCGLand_ButtonClicked;
					withEventsField_sprSTCGLand.Change += sprSTCGLand_Change;
				}
			}
		}

		/// <summary>
		/// Sheet view for sprSTCGLand, assigned independently of the grid.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprSTCGLand_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSTCGLand_Sheet1
		{
			get
			{
				return _sprSTCGLand_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCGLand_Sheet1 = value;
			}
		}

		private System.Windows.Forms.Label _Label632;
		internal virtual System.Windows.Forms.Label Label632
		{
			get
			{
				return _Label632;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label632 = value;
			}
		}

		/// <summary>
		/// Panel stored without event wiring.
		/// </summary>
		private System.Windows.Forms.Panel _pnlSTCG4;
		internal virtual System.Windows.Forms.Panel pnlSTCG4
		{
			get
			{
				return _pnlSTCG4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_pnlSTCG4 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtTotalSTCGDTAA;
		internal virtual System.Windows.Forms.TextBox txtTotalSTCGDTAA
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

		private System.Windows.Forms.Label _Label752;
		internal virtual System.Windows.Forms.Label Label752
		{
			get
			{
				return _Label752;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label752 = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSTCGSpecialRateIndiaDTAA;
		internal virtual System.Windows.Forms.TextBox txtSTCGSpecialRateIndiaDTAA
		{
			get
			{
				return _txtSTCGSpecialRateIndiaDTAA;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtSTCGSpecialRateIndiaDTAA = value;
			}
		}

		private System.Windows.Forms.TextBox _txtSTCGNotChargeableToTaxDTAA;
		internal virtual System.Windows.Forms.TextBox txtSTCGNotChargeableToTaxDTAA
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

		private System.Windows.Forms.Label _Label753;
		internal virtual System.Windows.Forms.Label Label753
		{
			get
			{
				return _Label753;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label753 = value;
			}
		}

		private System.Windows.Forms.Label _Label755;
		internal virtual System.Windows.Forms.Label Label755
		{
			get
			{
				return _Label755;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label755 = value;
			}
		}

		/// <summary>
		/// Only ComboCloseUp is routed for this grid, to sprSTCG4_ComboCloseUp.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSTCG4;

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG4
		{
			get
			{
				return _sprSTCG4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// With a single event, the detach and attach blocks each hold one line that must
				// name the same handler.
				var withEventsField_sprSTCG4 = _sprSTCG4;
				if (withEventsField_sprSTCG4 != null)
				{
					withEventsField_sprSTCG4.ComboCloseUp -= sprSTCG4_ComboCloseUp;
				}

				_sprSTCG4 = value;
				withEventsField_sprSTCG4 = _sprSTCG4;
				if (withEventsField_sprSTCG4 != null)
				{
					withEventsField_sprSTCG4.ComboCloseUp += sprSTCG4_ComboCloseUp;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSTCG4_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSTCG4_Sheet1
		{
			get
			{
				return _sprSTCG4_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCG4_Sheet1 = value;
			}
		}

		/// <summary>
		/// Button whose Click goes to btnSTCG4_Click; replacing the button moves that single
		/// subscription to the new one.
		/// </summary>
		private System.Windows.Forms.Button _btnSTCG4;

		internal virtual System.Windows.Forms.Button btnSTCG4
		{
			get
			{
				return _btnSTCG4;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField_btnSTCG4 = _btnSTCG4;
				if (withEventsField_btnSTCG4 != null)
				{
					withEventsField_btnSTCG4.Click -= btnSTCG4_Click;
				}

				_btnSTCG4 = value;
				withEventsField_btnSTCG4 = _btnSTCG4;
				if (withEventsField_btnSTCG4 != null)
				{
					withEventsField_btnSTCG4.Click += btnSTCG4_Click;
				}
			}
		}

		/// <summary>
		/// Same ButtonClicked and Change pairing as sprSTCGLand, with its own sprSTCG_ handlers.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprSTCG;

		internal virtual FarPoint.Win.Spread.FpSpread sprSTCG
		{
			get
			{
				return _sprSTCG;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				var withEventsField_sprSTCG = _sprSTCG;
				if (withEventsField_sprSTCG != null)
				{
					withEventsField_sprSTCG.ButtonClicked -= sprSTCG_ButtonClicked;
					withEventsField_sprSTCG.Change -= sprSTCG_Change;
				}

				_sprSTCG = value;
				withEventsField_sprSTCG = _sprSTCG;
				if (withEventsField_sprSTCG != null)
				{
					withEventsField_sprSTCG.ButtonClicked += sprSTCG_ButtonClicked;
					withEventsField_sprSTCG.Change += sprSTCG_Change;
				}
			}
		}

		private FarPoint.Win.Spread.SheetView _sprSTCG_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprSTCG_Sheet1
		{
			get
			{
				return _sprSTCG_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprSTCG_Sheet1 = value;
			}
		}

		/// <summary>
		/// Subscribes Change before ButtonClicked, the reverse of sprSTCGLand; since the events
		/// differ, that order changes nothing.
		/// </summary>
		private FarPoint.Win.Spread.FpSpread _sprLTCGLand;

		internal virtual FarPoint.Win.Spread.FpSpread sprLTCGLand
		{
			get
			{
				return _sprLTCGLand;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Removal order likewise does not matter; what matters is that each handler
				// removed here is one added below.
				var withEventsField_sprLTCGLand = _sprLTCGLand;
				if (withEventsField_sprLTCGLand != null)
				{
					withEventsField_sprLTCGLand.Change -= sprLTCGLand_Change;
					withEventsField_sprLTCGLand.ButtonClicked -= sprLTCGLand_ButtonClicked;
				}

				_sprLTCGLand = value;
				withEventsField_sprLTCGLand = _sprLTCGLand;
				if (withEventsField_sprLTCGLand != null)
				{
					withEventsField_sprLTCGLand.Change += sprLTCGLand_Change;
					withEventsField_sprLTCGLand.ButtonClicked += sprLTCGLand_ButtonClicked;
				}
			}
		}

		/// <summary>
		/// Sheet view for sprLTCGLand, stored separately like the other sheet fields.
		/// </summary>
		private FarPoint.Win.Spread.SheetView _sprLTCGLand_Sheet1;
		internal virtual FarPoint.Win.Spread.SheetView sprLTCGLand_Sheet1
		{
			get
			{
				return _sprLTCGLand_Sheet1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprLTCGLand_Sheet1 = value;
			}
		}

		/// <summary>
		/// Last plain label; its setter only stores the reference under the instance lock.
		/// </summary>
		private System.Windows.Forms.Label _Label749;
		internal virtual System.Windows.Forms.Label Label749
		{
			get
			{
				return _Label749;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label749 = value;
			}
		}
	}
}
