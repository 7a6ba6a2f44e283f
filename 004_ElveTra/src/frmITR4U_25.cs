/*
 * Holds the form's labels, text boxes, one masked date box, two FarPoint spreadsheet grids and one
 * sheet view, each in a private field with an internal virtual property. The properties are the
 * only place these controls are wired to their event handlers. A setter whose control needs events
 * first detaches its handlers from the control it currently holds, stores the new control, then
 * attaches the same handlers to it. Several text boxes share one handler, so a change in any box
 * of a group runs the same method. Label, sheet view and plain text box properties only store and
 * return the field.
 */
namespace ElveTra
{
	public partial class frmITR4U_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// The backing fields start out null; every control reaches them only through the matching
		/// property below, so that event wiring follows each assignment.
		/// </summary>
		private global::System.Windows.Forms.Label _Label36;
		/// <summary>
		/// Backing field for txtBusinessIncome; its property hooks TextChanged to
		/// txtBusinessIncome_TextChanged.
		/// </summary>
		private global::System.Windows.Forms.TextBox _txtBusinessIncome;
		private global::System.Windows.Forms.Label _Label33;
		private global::System.Windows.Forms.Label _Label41;
		private global::System.Windows.Forms.Label _Label40;
		/// <summary>
		/// The three fields from _txtInterest234C to _txtInterest234A all get the same TextChanged
		/// handler, txtInterest234A_TextChanged, through their properties.
		/// </summary>
		private global::System.Windows.Forms.TextBox _txtInterest234C;
		private global::System.Windows.Forms.TextBox _txtInterest234B;
		private global::System.Windows.Forms.TextBox _txtInterest234A;
		private global::System.Windows.Forms.TextBox _txtTotIntrstPayable;
		private global::System.Windows.Forms.TextBox _txtBalanceTaxPayable;
		/// <summary>
		/// _txtRelief89 shares the txtTaxPlusSCEduCess_TextChanged handler with
		/// _txtTaxPlusSCEduCess, so editing either box runs the same method.
		/// </summary>
		private global::System.Windows.Forms.TextBox _txtRelief89;
		private global::System.Windows.Forms.TextBox _txtTaxPlusSCEduCess;
		private global::System.Windows.Forms.TextBox _txtEducationCess;
		private global::System.Windows.Forms.TextBox _txtTaxPayableIncome;
		private global::System.Windows.Forms.Label _Label44;
		private global::System.Windows.Forms.Label _Label43;
		private global::System.Windows.Forms.Label _Label42;
		private global::System.Windows.Forms.Label _Label39;
		private global::System.Windows.Forms.Label _Label38;
		private global::System.Windows.Forms.Label _Label37;
		private global::System.Windows.Forms.Label _Label48;
		/// <summary>
		/// _txtTaxPayable has a plain property, so no TextChanged handler is attached to it by this
		/// code.
		/// </summary>
		private global::System.Windows.Forms.TextBox _txtTaxPayable;
		private global::System.Windows.Forms.TextBox _txtTotalTaxPaid;
		/// <summary>
		/// _txtSATaxPaid, _txtTDSPaid and _txtAdvTaxPaid form one group: each property attaches
		/// txtAdvTaxPaid_TextChanged.
		/// </summary>
		private global::System.Windows.Forms.TextBox _txtSATaxPaid;
		private global::System.Windows.Forms.TextBox _txtTDSPaid;
		private global::System.Windows.Forms.TextBox _txtAdvTaxPaid;
		private global::System.Windows.Forms.Label _Label56;
		private global::System.Windows.Forms.Label _Label55;
		private global::System.Windows.Forms.Label _Label54;
		private global::System.Windows.Forms.Label _Label53;
		private global::System.Windows.Forms.Label _Label52;
		private global::System.Windows.Forms.Label _Label51;
		/// <summary>
		/// These TRP, verification, place, name and date controls have plain properties, so no
		/// events are wired to them here.
		/// </summary>
		private global::System.Windows.Forms.TextBox _txtRefund;
		private global::System.Windows.Forms.Label _Label58;
		private global::System.Windows.Forms.TextBox _txtTRPAmount;
		private global::System.Windows.Forms.TextBox _txtNameOfTRP;
		private global::System.Windows.Forms.TextBox _txtTRPIDNo;
		private global::System.Windows.Forms.Label _Label78;
		private global::System.Windows.Forms.Label _Label77;
		private global::System.Windows.Forms.Label _Label76;
		private global::System.Windows.Forms.Label _Label75;
		private global::System.Windows.Forms.MaskedTextBox _mskFormDate;
		private global::System.Windows.Forms.TextBox _txtVerificationPAN;
		private global::System.Windows.Forms.TextBox _txtFormPlace;
		private global::System.Windows.Forms.Label _Label73;
		private global::System.Windows.Forms.Label _Label72;
		private global::System.Windows.Forms.Label _Label71;
		private global::System.Windows.Forms.TextBox _txtFatherName;
		private global::System.Windows.Forms.TextBox _txtFullName;
		/// <summary>
		/// Both spreadsheet grids hook MouseDown; the nature-of-business grid also hooks Advance
		/// and ComboCloseUp.
		/// </summary>
		private global::FarPoint.Win.Spread.FpSpread _spr44ADBuss;
		private global::FarPoint.Win.Spread.FpSpread _sprNatureOfBusiness;
		/// <summary>
		/// Sheet view of the nature-of-business grid; its property wires no events.
		/// </summary>
		private global::FarPoint.Win.Spread.SheetView _sprNatureOfBusiness_Sheet1;
		private global::System.Windows.Forms.Label _Label90;
		private global::System.Windows.Forms.Label _Label88;
		private global::System.Windows.Forms.Label _Label84;
		private global::System.Windows.Forms.Label _Label99;
		/// <summary>
		/// The last three text boxes each get a TextChanged handler, and the two GTO boxes share
		/// txtGTOother_TextChanged.
		/// </summary>
		private global::System.Windows.Forms.TextBox _txtPIncFrmHVehicles;
		private global::System.Windows.Forms.TextBox _txtGTOother;
		private global::System.Windows.Forms.TextBox _txtGTOaccount;

		/// <summary>
		/// Labels only show text. Their properties store and return the field with no event wiring.
		/// </summary>
		internal virtual global::System.Windows.Forms.Label Label36
		{
			get { return _Label36; }
			// Synchronized on an instance setter locks the form instance for the call, so setters
			// on one form run one at a time; the getter above takes no lock.
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label36 = value; }
		}

		/// <summary>
		/// Gives access to the business income box and keeps its TextChanged subscription on
		/// whichever box is assigned.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtBusinessIncome
		{
			get { return _txtBusinessIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// A new delegate is built on each call. Removal still works, because delegates
				// bound to the same target and method compare equal.
				global::System.EventHandler handler = txtBusinessIncome_TextChanged;
				// On the first assignment the field is still null, so there is nothing to detach.
				if (_txtBusinessIncome != null)
				{
					// The handler is detached before the field is overwritten. Otherwise the
					// replaced box would keep calling txtBusinessIncome_TextChanged after it
					// leaves the form's field.
					_txtBusinessIncome.TextChanged -= handler;
				}
				// Example: if box A is held and box B is assigned, A loses the handler here and B
				// gains it below. If A is assigned again, the -= and += leave exactly one
				// subscription.
				_txtBusinessIncome = value;
				// Assigning null only detaches, so the property then holds no box and no handler
				// is attached.
				if (_txtBusinessIncome != null)
				{
					_txtBusinessIncome.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label33
		{
			get { return _Label33; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label33 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label41
		{
			get { return _Label41; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label41 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label40
		{
			get { return _Label40; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label40 = value; }
		}

		/// <summary>
		/// This box is subscribed to txtInterest234A_TextChanged, the same method as the other two
		/// interest boxes.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtInterest234C
		{
			get { return _txtInterest234C; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The handler is named after the 234A box but is used for this box too.
				global::System.EventHandler handler = txtInterest234A_TextChanged;
				if (_txtInterest234C != null)
				{
					_txtInterest234C.TextChanged -= handler;
				}
				_txtInterest234C = value;
				if (_txtInterest234C != null)
				{
					_txtInterest234C.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Same pattern as txtInterest234C: the setter rewires the shared
		/// txtInterest234A_TextChanged handler.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtInterest234B
		{
			get { return _txtInterest234B; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtInterest234A_TextChanged;
				if (_txtInterest234B != null)
				{
					_txtInterest234B.TextChanged -= handler;
				}
				_txtInterest234B = value;
				if (_txtInterest234B != null)
				{
					_txtInterest234B.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Owner of the handler name shared with the 234B and 234C boxes. A change in any of the
		/// three calls it once per change.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtInterest234A
		{
			get { return _txtInterest234A; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtInterest234A_TextChanged;
				if (_txtInterest234A != null)
				{
					_txtInterest234A.TextChanged -= handler;
				}
				_txtInterest234A = value;
				if (_txtInterest234A != null)
				{
					_txtInterest234A.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Rewires txtTotIntrstPayable_TextChanged to the assigned total interest box.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtTotIntrstPayable
		{
			get { return _txtTotIntrstPayable; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtTotIntrstPayable_TextChanged;
				if (_txtTotIntrstPayable != null)
				{
					_txtTotIntrstPayable.TextChanged -= handler;
				}
				_txtTotIntrstPayable = value;
				if (_txtTotIntrstPayable != null)
				{
					_txtTotIntrstPayable.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Rewires txtBalanceTaxPayable_TextChanged to the assigned balance box, detaching it from
		/// the previous one first.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtBalanceTaxPayable
		{
			get { return _txtBalanceTaxPayable; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtBalanceTaxPayable_TextChanged;
				if (_txtBalanceTaxPayable != null)
				{
					_txtBalanceTaxPayable.TextChanged -= handler;
				}
				_txtBalanceTaxPayable = value;
				if (_txtBalanceTaxPayable != null)
				{
					_txtBalanceTaxPayable.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Uses txtTaxPlusSCEduCess_TextChanged instead of a handler of its own, so a change here
		/// runs the same method as a change in txtTaxPlusSCEduCess.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtRelief89
		{
			get { return _txtRelief89; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The delegate is built from the shared method, so it matches the one attached by
				// txtTaxPlusSCEduCess's setter, but each control is subscribed on its own.
				global::System.EventHandler handler = txtTaxPlusSCEduCess_TextChanged;
				if (_txtRelief89 != null)
				{
					_txtRelief89.TextChanged -= handler;
				}
				_txtRelief89 = value;
				if (_txtRelief89 != null)
				{
					_txtRelief89.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Second member of the pair that shares txtTaxPlusSCEduCess_TextChanged with txtRelief89.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtTaxPlusSCEduCess
		{
			get { return _txtTaxPlusSCEduCess; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtTaxPlusSCEduCess_TextChanged;
				if (_txtTaxPlusSCEduCess != null)
				{
					_txtTaxPlusSCEduCess.TextChanged -= handler;
				}
				_txtTaxPlusSCEduCess = value;
				if (_txtTaxPlusSCEduCess != null)
				{
					_txtTaxPlusSCEduCess.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Rewires txtEducationCess_TextChanged so only the currently held cess box raises it.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtEducationCess
		{
			get { return _txtEducationCess; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtEducationCess_TextChanged;
				if (_txtEducationCess != null)
				{
					_txtEducationCess.TextChanged -= handler;
				}
				_txtEducationCess = value;
				if (_txtEducationCess != null)
				{
					_txtEducationCess.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Rewires txtTaxPayableIncome_TextChanged to the assigned box.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtTaxPayableIncome
		{
			get { return _txtTaxPayableIncome; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtTaxPayableIncome_TextChanged;
				if (_txtTaxPayableIncome != null)
				{
					_txtTaxPayableIncome.TextChanged -= handler;
				}
				_txtTaxPayableIncome = value;
				if (_txtTaxPayableIncome != null)
				{
					_txtTaxPayableIncome.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label44
		{
			get { return _Label44; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label44 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label43
		{
			get { return _Label43; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label43 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label42
		{
			get { return _Label42; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label42 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label39
		{
			get { return _Label39; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label39 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label38
		{
			get { return _Label38; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label38 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label37
		{
			get { return _Label37; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label37 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label48
		{
			get { return _Label48; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label48 = value; }
		}

		/// <summary>
		/// Plain property: a new box assigned here gets no TextChanged handler from this code.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtTaxPayable
		{
			get { return _txtTaxPayable; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtTaxPayable = value; }
		}

		/// <summary>
		/// Rewires txtTotalTaxPaid_TextChanged to the assigned total paid box.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtTotalTaxPaid
		{
			get { return _txtTotalTaxPaid; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtTotalTaxPaid_TextChanged;
				if (_txtTotalTaxPaid != null)
				{
					_txtTotalTaxPaid.TextChanged -= handler;
				}
				_txtTotalTaxPaid = value;
				if (_txtTotalTaxPaid != null)
				{
					_txtTotalTaxPaid.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Subscribed to txtAdvTaxPaid_TextChanged, like txtTDSPaid and txtAdvTaxPaid.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtSATaxPaid
		{
			get { return _txtSATaxPaid; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The shared handler runs once for each change in any of the three boxes that hold
				// it.
				global::System.EventHandler handler = txtAdvTaxPaid_TextChanged;
				if (_txtSATaxPaid != null)
				{
					_txtSATaxPaid.TextChanged -= handler;
				}
				_txtSATaxPaid = value;
				if (_txtSATaxPaid != null)
				{
					_txtSATaxPaid.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Same shared-handler pattern as txtSATaxPaid. Replacing this box only moves this box's
		/// subscription; the other two boxes keep theirs.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtTDSPaid
		{
			get { return _txtTDSPaid; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtAdvTaxPaid_TextChanged;
				if (_txtTDSPaid != null)
				{
					_txtTDSPaid.TextChanged -= handler;
				}
				_txtTDSPaid = value;
				if (_txtTDSPaid != null)
				{
					_txtTDSPaid.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Owner of the handler name used by the three paid boxes.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtAdvTaxPaid
		{
			get { return _txtAdvTaxPaid; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				global::System.EventHandler handler = txtAdvTaxPaid_TextChanged;
				if (_txtAdvTaxPaid != null)
				{
					_txtAdvTaxPaid.TextChanged -= handler;
				}
				_txtAdvTaxPaid = value;
				if (_txtAdvTaxPaid != null)
				{
					_txtAdvTaxPaid.TextChanged += handler;
				}
			}
		}

		internal virtual global::System.Windows.Forms.Label Label56
		{
			get { return _Label56; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label56 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label55
		{
			get { return _Label55; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label55 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label54
		{
			get { return _Label54; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label54 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label53
		{
			get { return _Label53; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label53 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label52
		{
			get { return _Label52; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label52 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label51
		{
			get { return _Label51; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label51 = value; }
		}

		/// <summary>
		/// Plain property for the refund box, with no handler wiring.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtRefund
		{
			get { return _txtRefund; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtRefund = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label58
		{
			get { return _Label58; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label58 = value; }
		}

		/// <summary>
		/// The TRP amount, name and ID boxes all use plain properties with no event wiring.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtTRPAmount
		{
			get { return _txtTRPAmount; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtTRPAmount = value; }
		}

		internal virtual global::System.Windows.Forms.TextBox txtNameOfTRP
		{
			get { return _txtNameOfTRP; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtNameOfTRP = value; }
		}

		internal virtual global::System.Windows.Forms.TextBox txtTRPIDNo
		{
			get { return _txtTRPIDNo; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtTRPIDNo = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label78
		{
			get { return _Label78; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label78 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label77
		{
			get { return _Label77; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label77 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label76
		{
			get { return _Label76; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label76 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label75
		{
			get { return _Label75; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label75 = value; }
		}

		/// <summary>
		/// Masked date box with a plain property; no events are attached.
		/// </summary>
		internal virtual global::System.Windows.Forms.MaskedTextBox mskFormDate
		{
			get { return _mskFormDate; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _mskFormDate = value; }
		}

		/// <summary>
		/// Plain properties for the verification PAN and place boxes.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtVerificationPAN
		{
			get { return _txtVerificationPAN; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtVerificationPAN = value; }
		}

		internal virtual global::System.Windows.Forms.TextBox txtFormPlace
		{
			get { return _txtFormPlace; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtFormPlace = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label73
		{
			get { return _Label73; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label73 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label72
		{
			get { return _Label72; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label72 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label71
		{
			get { return _Label71; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label71 = value; }
		}

		/// <summary>
		/// Plain properties for the two name boxes.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtFatherName
		{
			get { return _txtFatherName; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtFatherName = value; }
		}

		internal virtual global::System.Windows.Forms.TextBox txtFullName
		{
			get { return _txtFullName; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _txtFullName = value; }
		}

		/// <summary>
		/// Keeps spr44ADBuss_MouseDown attached to whichever grid is assigned.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread spr44ADBuss
		{
			get { return _spr44ADBuss; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// The handler uses the MouseEventHandler signature because the subscription goes
				// through Control.MouseDown, which the casts on the unnumbered lines select.
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = spr44ADBuss_MouseDown;
				// Detaching from the old grid before replacing it stops a replaced grid from still
				// calling spr44ADBuss_MouseDown.
				if (_spr44ADBuss != null)
				{
					((global::System.Windows.Forms.Control)_spr44ADBuss).MouseDown -= mouseDownHandler;
				}
				// Reassigning the same grid does -= then +=, so it ends with one MouseDown
				// subscription.
				_spr44ADBuss = value;
				if (_spr44ADBuss != null)
				{
					((global::System.Windows.Forms.Control)_spr44ADBuss).MouseDown += mouseDownHandler;
				}
			}
		}

		/// <summary>
		/// Wires three handlers to the nature-of-business grid: Advance, ComboCloseUp and MouseDown
		/// through Control.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.FpSpread sprNatureOfBusiness
		{
			get { return _sprNatureOfBusiness; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// All three delegates are built before any change, so the same set is removed from
				// the old grid and added to the new one.
				global::FarPoint.Win.Spread.AdvanceEventHandler advanceHandler = sprNatureOfBusiness_Advance;
				global::FarPoint.Win.Spread.EditorNotifyEventHandler comboCloseUpHandler = sprNatureOfBusiness_ComboCloseUp;
				global::System.Windows.Forms.MouseEventHandler mouseDownHandler = sprNatureOfBusiness_MouseDown;
				// Old grid first, all three handlers removed, so no event from the replaced grid
				// reaches the form.
				if (_sprNatureOfBusiness != null)
				{
					// Advance and ComboCloseUp are FarPoint grid events; their delegate types
					// differ from the MouseDown handler's.
					_sprNatureOfBusiness.Advance -= advanceHandler;
					_sprNatureOfBusiness.ComboCloseUp -= comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprNatureOfBusiness).MouseDown -= mouseDownHandler;
				}
				// Only after detaching is the field overwritten; reversing this order would leave
				// the old grid subscribed.
				_sprNatureOfBusiness = value;
				if (_sprNatureOfBusiness != null)
				{
					// With null assigned this block is skipped, so the property holds nothing and
					// no handlers stay attached.
					_sprNatureOfBusiness.Advance += advanceHandler;
					_sprNatureOfBusiness.ComboCloseUp += comboCloseUpHandler;
					((global::System.Windows.Forms.Control)_sprNatureOfBusiness).MouseDown += mouseDownHandler;
				}
			}
		}

		/// <summary>
		/// Sheet view of the nature-of-business grid, stored separately with no event wiring.
		/// </summary>
		internal virtual global::FarPoint.Win.Spread.SheetView sprNatureOfBusiness_Sheet1
		{
			get { return _sprNatureOfBusiness_Sheet1; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _sprNatureOfBusiness_Sheet1 = value; }
		}

		/// <summary>
		/// The remaining labels follow the same plain pattern as the others.
		/// </summary>
		internal virtual global::System.Windows.Forms.Label Label90
		{
			get { return _Label90; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label90 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label88
		{
			get { return _Label88; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label88 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label84
		{
			get { return _Label84; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label84 = value; }
		}

		internal virtual global::System.Windows.Forms.Label Label99
		{
			get { return _Label99; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set { _Label99 = value; }
		}

		/// <summary>
		/// Rewires txtPIncFrmHVehicles_TextChanged to the assigned box.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtPIncFrmHVehicles
		{
			get { return _txtPIncFrmHVehicles; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Fresh delegate each call; it equals the attached one by target and method, so
				// removal succeeds.
				global::System.EventHandler handler = txtPIncFrmHVehicles_TextChanged;
				if (_txtPIncFrmHVehicles != null)
				{
					_txtPIncFrmHVehicles.TextChanged -= handler;
				}
				_txtPIncFrmHVehicles = value;
				if (_txtPIncFrmHVehicles != null)
				{
					_txtPIncFrmHVehicles.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// One of two boxes subscribed to txtGTOother_TextChanged; txtGTOaccount is the other.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtGTOother
		{
			get { return _txtGTOother; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Detach, store, attach, as in the other handler-bearing setters.
				global::System.EventHandler handler = txtGTOother_TextChanged;
				if (_txtGTOother != null)
				{
					_txtGTOother.TextChanged -= handler;
				}
				_txtGTOother = value;
				if (_txtGTOother != null)
				{
					_txtGTOother.TextChanged += handler;
				}
			}
		}

		/// <summary>
		/// Uses txtGTOother_TextChanged, not a handler of its own, so editing either GTO box runs
		/// the same method.
		/// </summary>
		internal virtual global::System.Windows.Forms.TextBox txtGTOaccount
		{
			get { return _txtGTOaccount; }
			[global::System.Runtime.CompilerServices.MethodImpl(global::System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				// Shares the method with txtGTOother, but this box's subscription is added and
				// removed separately, so replacing it leaves txtGTOother's wiring untouched.
				global::System.EventHandler handler = txtGTOother_TextChanged;
				if (_txtGTOaccount != null)
				{
					_txtGTOaccount.TextChanged -= handler;
				}
				_txtGTOaccount = value;
				if (_txtGTOaccount != null)
				{
					_txtGTOaccount.TextChanged += handler;
				}
			}
		}
	}
}
