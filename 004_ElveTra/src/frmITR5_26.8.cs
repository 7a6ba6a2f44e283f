/*
 * Exposes the form's controls as virtual properties over private backing fields, and wires their
 * events as the controls are assigned. Each setter carries MethodImpl(Synchronized), so an
 * assignment locks on the form instance, while the getters take no lock. Text boxes are grouped by
 * shared TextChanged handler: seven go to txtINDSRTL_ASSAM_TextChanged, four to
 * txtINDSTRL_SIKKIM_TextChanged, five to txtINDSRTL_JK_TextChanged and two to
 * txtINFRAFAC_POWER_PLNT_TextChanged. Editing any box in a group runs that group's one handler.
 * The two spreads, spr80P and sprDeduction, each get Advance, Change and MouseDown handlers of
 * their own. Every wiring setter first detaches from the control it replaces and then attaches to
 * the new one, so a subscription follows whichever control the field holds.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
namespace ElveTra
{
	public partial class frmITR5_26 : Form
	{
		/// <summary>
		/// Plain accessor with no event wiring, so assigning a ComboBox here subscribes nothing to
		/// its selection events.
		/// </summary>
		internal virtual ComboBox cboNewTaxRegime
		{
			get
			{
				return _cboNewTaxRegime;
			}
			// For an instance member, Synchronized takes a lock on this form object for the whole
			// setter, so two threads assigning controls are serialized. The getter above has no
			// attribute, so a read is not held back by a write in progress.
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_cboNewTaxRegime = value;
			}
		}

		internal virtual TabPage TabPage22
		{
			get
			{
				return _TabPage22;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage22 = value;
			}
		}

		/// <summary>
		/// Plain accessor, like txtTotSchedule80_IB and txtTotSchedule80_IA further down; this
		/// setter attaches no TextChanged handler.
		/// </summary>
		internal virtual TextBox txtTotSchedule80_IC
		{
			get
			{
				return _txtTotSchedule80_IC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotSchedule80_IC = value;
			}
		}

		internal virtual TextBox txtTotDeductInNorthEast
		{
			get
			{
				return _txtTotDeductInNorthEast;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// This box shares txtINDSTRL_SIKKIM_TextChanged with txtINDSTRL_SIKKIM,
				// txtINDSRTL_HP and txtINDSRTL_UTTARANCHAL, not the handler of the
				// txtINDSRTL_ASSAM group. An edit here therefore runs the same handler as an edit
				// in those three boxes.
				EventHandler value2 = txtINDSTRL_SIKKIM_TextChanged;
				// The control currently stored is read before the field is overwritten, because
				// only that reference lets the handler be removed from it. Without this step a
				// replaced text box would keep raising the handler after it left the field.
				TextBox txtTotDeductInNorthEast2 = _txtTotDeductInNorthEast;
				if (txtTotDeductInNorthEast2 != null)
				{
					// A new delegate built from the same method on the same form compares equal to
					// the one added earlier, so this -= removes that subscription even though
					// value2 is a fresh object.
					txtTotDeductInNorthEast2.TextChanged -= value2;
				}
				_txtTotDeductInNorthEast = value;
				// The field is read back after the store, so a null value leaves no subscription.
				// Example: assigning null detaches the old box, stores null, and the getter then
				// returns null.
				txtTotDeductInNorthEast2 = _txtTotDeductInNorthEast;
				if (txtTotDeductInNorthEast2 != null)
				{
					// Assigning the same TextBox twice first removes and then re-adds the handler,
					// leaving exactly one subscription, so the handler runs once per edit rather
					// than twice.
					txtTotDeductInNorthEast2.TextChanged += value2;
				}
			}
		}

		/// <summary>
		/// Label accessors such as this one only store and return the field; they wire no events.
		/// </summary>
		internal virtual Label Label473
		{
			get
			{
				return _Label473;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label473 = value;
			}
		}

		internal virtual TextBox txtINDSRTL_TRIPURA
		{
			get
			{
				return _txtINDSRTL_TRIPURA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// This box is one of seven wired to txtINDSRTL_ASSAM_TextChanged: TRIPURA,
				// MEGHALAYA, MIZORAM, MANIPUR, ARUNPRADESH, ASSAM and NAGALND. Moving a box to
				// another group means changing which handler method is named here.
				EventHandler value2 = txtINDSRTL_ASSAM_TextChanged;
				TextBox txtINDSRTL_TRIPURA2 = _txtINDSRTL_TRIPURA;
				if (txtINDSRTL_TRIPURA2 != null)
				{
					txtINDSRTL_TRIPURA2.TextChanged -= value2;
				}
				_txtINDSRTL_TRIPURA = value;
				txtINDSRTL_TRIPURA2 = _txtINDSRTL_TRIPURA;
				if (txtINDSRTL_TRIPURA2 != null)
				{
					txtINDSRTL_TRIPURA2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label472
		{
			get
			{
				return _Label472;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label472 = value;
			}
		}

		internal virtual Label Label471
		{
			get
			{
				return _Label471;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label471 = value;
			}
		}

		internal virtual TextBox txtINDSRTL_MEGHALAYA
		{
			get
			{
				return _txtINDSRTL_MEGHALAYA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same detach-then-attach pattern with the txtINDSRTL_ASSAM handler. The whole
				// sequence runs under the form lock, so no other synchronized setter can
				// interleave between the -= and the +=.
				EventHandler value2 = txtINDSRTL_ASSAM_TextChanged;
				TextBox txtINDSRTL_MEGHALAYA2 = _txtINDSRTL_MEGHALAYA;
				if (txtINDSRTL_MEGHALAYA2 != null)
				{
					txtINDSRTL_MEGHALAYA2.TextChanged -= value2;
				}
				_txtINDSRTL_MEGHALAYA = value;
				txtINDSRTL_MEGHALAYA2 = _txtINDSRTL_MEGHALAYA;
				if (txtINDSRTL_MEGHALAYA2 != null)
				{
					txtINDSRTL_MEGHALAYA2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label470
		{
			get
			{
				return _Label470;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label470 = value;
			}
		}

		internal virtual TextBox txtINDSRTL_MIZORAM
		{
			get
			{
				return _txtINDSRTL_MIZORAM;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same group handler as the boxes above; a null old value skips the detach, which
				// is the path taken the first time the field is assigned.
				EventHandler value2 = txtINDSRTL_ASSAM_TextChanged;
				TextBox txtINDSRTL_MIZORAM2 = _txtINDSRTL_MIZORAM;
				if (txtINDSRTL_MIZORAM2 != null)
				{
					txtINDSRTL_MIZORAM2.TextChanged -= value2;
				}
				_txtINDSRTL_MIZORAM = value;
				txtINDSRTL_MIZORAM2 = _txtINDSRTL_MIZORAM;
				if (txtINDSRTL_MIZORAM2 != null)
				{
					txtINDSRTL_MIZORAM2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label469
		{
			get
			{
				return _Label469;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label469 = value;
			}
		}

		internal virtual TextBox txtINDSRTL_MANIPUR
		{
			get
			{
				return _txtINDSRTL_MANIPUR;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Shares txtINDSRTL_ASSAM_TextChanged, so all seven boxes of that group raise one
				// handler, not one handler per box.
				EventHandler value2 = txtINDSRTL_ASSAM_TextChanged;
				TextBox txtINDSRTL_MANIPUR2 = _txtINDSRTL_MANIPUR;
				if (txtINDSRTL_MANIPUR2 != null)
				{
					txtINDSRTL_MANIPUR2.TextChanged -= value2;
				}
				_txtINDSRTL_MANIPUR = value;
				txtINDSRTL_MANIPUR2 = _txtINDSRTL_MANIPUR;
				if (txtINDSRTL_MANIPUR2 != null)
				{
					txtINDSRTL_MANIPUR2.TextChanged += value2;
				}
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

		internal virtual TextBox txtINDSRTL_ARUNPRADESH
		{
			get
			{
				return _txtINDSRTL_ARUNPRADESH;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same wiring; if value is the control already stored, the handler count on it
				// stays at one after the setter returns.
				EventHandler value2 = txtINDSRTL_ASSAM_TextChanged;
				TextBox txtINDSRTL_ARUNPRADESH2 = _txtINDSRTL_ARUNPRADESH;
				if (txtINDSRTL_ARUNPRADESH2 != null)
				{
					txtINDSRTL_ARUNPRADESH2.TextChanged -= value2;
				}
				_txtINDSRTL_ARUNPRADESH = value;
				txtINDSRTL_ARUNPRADESH2 = _txtINDSRTL_ARUNPRADESH;
				if (txtINDSRTL_ARUNPRADESH2 != null)
				{
					txtINDSRTL_ARUNPRADESH2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label467
		{
			get
			{
				return _Label467;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label467 = value;
			}
		}

		internal virtual TextBox txtINDSRTL_ASSAM
		{
			get
			{
				return _txtINDSRTL_ASSAM;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The box whose name the shared handler carries is wired exactly like the other
				// six members of its group.
				EventHandler value2 = txtINDSRTL_ASSAM_TextChanged;
				TextBox txtINDSRTL_ASSAM2 = _txtINDSRTL_ASSAM;
				if (txtINDSRTL_ASSAM2 != null)
				{
					txtINDSRTL_ASSAM2.TextChanged -= value2;
				}
				_txtINDSRTL_ASSAM = value;
				txtINDSRTL_ASSAM2 = _txtINDSRTL_ASSAM;
				if (txtINDSRTL_ASSAM2 != null)
				{
					txtINDSRTL_ASSAM2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label466
		{
			get
			{
				return _Label466;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label466 = value;
			}
		}

		internal virtual Label Label465
		{
			get
			{
				return _Label465;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label465 = value;
			}
		}

		internal virtual TextBox txtINDSRTL_UTTARANCHAL
		{
			get
			{
				return _txtINDSRTL_UTTARANCHAL;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Joins the txtINDSTRL_SIKKIM group, which has four members counting
				// txtTotDeductInNorthEast.
				EventHandler value2 = txtINDSTRL_SIKKIM_TextChanged;
				TextBox txtINDSRTL_UTTARANCHAL2 = _txtINDSRTL_UTTARANCHAL;
				if (txtINDSRTL_UTTARANCHAL2 != null)
				{
					txtINDSRTL_UTTARANCHAL2.TextChanged -= value2;
				}
				_txtINDSRTL_UTTARANCHAL = value;
				txtINDSRTL_UTTARANCHAL2 = _txtINDSRTL_UTTARANCHAL;
				if (txtINDSRTL_UTTARANCHAL2 != null)
				{
					txtINDSRTL_UTTARANCHAL2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label464
		{
			get
			{
				return _Label464;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label464 = value;
			}
		}

		internal virtual TextBox txtINDSRTL_HP
		{
			get
			{
				return _txtINDSRTL_HP;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same handler as txtINDSTRL_SIKKIM; the old box is detached before the new one is
				// stored.
				EventHandler value2 = txtINDSTRL_SIKKIM_TextChanged;
				TextBox txtINDSRTL_HP2 = _txtINDSRTL_HP;
				if (txtINDSRTL_HP2 != null)
				{
					txtINDSRTL_HP2.TextChanged -= value2;
				}
				_txtINDSRTL_HP = value;
				txtINDSRTL_HP2 = _txtINDSRTL_HP;
				if (txtINDSRTL_HP2 != null)
				{
					txtINDSRTL_HP2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label463
		{
			get
			{
				return _Label463;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label463 = value;
			}
		}

		internal virtual TextBox txtINDSTRL_SIKKIM
		{
			get
			{
				return _txtINDSTRL_SIKKIM;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Wires the box after which the shared handler is named; the setter has no special
				// treatment for it.
				EventHandler value2 = txtINDSTRL_SIKKIM_TextChanged;
				TextBox txtINDSTRL_SIKKIM2 = _txtINDSTRL_SIKKIM;
				if (txtINDSTRL_SIKKIM2 != null)
				{
					txtINDSTRL_SIKKIM2.TextChanged -= value2;
				}
				_txtINDSTRL_SIKKIM = value;
				txtINDSTRL_SIKKIM2 = _txtINDSTRL_SIKKIM;
				if (txtINDSTRL_SIKKIM2 != null)
				{
					txtINDSTRL_SIKKIM2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label462
		{
			get
			{
				return _Label462;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label462 = value;
			}
		}

		internal virtual TextBox txtINDSRTL_NAGALND
		{
			get
			{
				return _txtINDSRTL_NAGALND;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The seventh and last member of the txtINDSRTL_ASSAM group; its spelling differs
				// from the other field names but the wiring is identical.
				EventHandler value2 = txtINDSRTL_ASSAM_TextChanged;
				TextBox txtINDSRTL_NAGALND2 = _txtINDSRTL_NAGALND;
				if (txtINDSRTL_NAGALND2 != null)
				{
					txtINDSRTL_NAGALND2.TextChanged -= value2;
				}
				_txtINDSRTL_NAGALND = value;
				txtINDSRTL_NAGALND2 = _txtINDSRTL_NAGALND;
				if (txtINDSRTL_NAGALND2 != null)
				{
					txtINDSRTL_NAGALND2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label460
		{
			get
			{
				return _Label460;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label460 = value;
			}
		}

		internal virtual TextBox txtFRIUTS_VEGTBLE
		{
			get
			{
				return _txtFRIUTS_VEGTBLE;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The first of five boxes wired to txtINDSRTL_JK_TextChanged: FRIUTS_VEGTBLE,
				// STOR_TRANS, JK, COMM_PROD and HOUSING_PROJECT.
				EventHandler value2 = txtINDSRTL_JK_TextChanged;
				TextBox txtFRIUTS_VEGTBLE2 = _txtFRIUTS_VEGTBLE;
				if (txtFRIUTS_VEGTBLE2 != null)
				{
					txtFRIUTS_VEGTBLE2.TextChanged -= value2;
				}
				_txtFRIUTS_VEGTBLE = value;
				txtFRIUTS_VEGTBLE2 = _txtFRIUTS_VEGTBLE;
				if (txtFRIUTS_VEGTBLE2 != null)
				{
					txtFRIUTS_VEGTBLE2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label461
		{
			get
			{
				return _Label461;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label461 = value;
			}
		}

		internal virtual TextBox txtSTOR_TRANS
		{
			get
			{
				return _txtSTOR_TRANS;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same txtINDSRTL_JK handler; replacing this box moves its subscription to the new
				// control.
				EventHandler value2 = txtINDSRTL_JK_TextChanged;
				TextBox txtSTOR_TRANS2 = _txtSTOR_TRANS;
				if (txtSTOR_TRANS2 != null)
				{
					txtSTOR_TRANS2.TextChanged -= value2;
				}
				_txtSTOR_TRANS = value;
				txtSTOR_TRANS2 = _txtSTOR_TRANS;
				if (txtSTOR_TRANS2 != null)
				{
					txtSTOR_TRANS2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label457
		{
			get
			{
				return _Label457;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label457 = value;
			}
		}

		internal virtual TextBox txtINDSRTL_JK
		{
			get
			{
				return _txtINDSRTL_JK;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Wires the box whose name the JK group handler carries, using the same pattern as
				// the other four members.
				EventHandler value2 = txtINDSRTL_JK_TextChanged;
				TextBox txtINDSRTL_JK2 = _txtINDSRTL_JK;
				if (txtINDSRTL_JK2 != null)
				{
					txtINDSRTL_JK2.TextChanged -= value2;
				}
				_txtINDSRTL_JK = value;
				txtINDSRTL_JK2 = _txtINDSRTL_JK;
				if (txtINDSRTL_JK2 != null)
				{
					txtINDSRTL_JK2.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtCOMM_PROD
		{
			get
			{
				return _txtCOMM_PROD;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Fourth member of the JK group; a null value detaches from the old box and adds
				// nothing.
				EventHandler value2 = txtINDSRTL_JK_TextChanged;
				TextBox txtCOMM_PROD2 = _txtCOMM_PROD;
				if (txtCOMM_PROD2 != null)
				{
					txtCOMM_PROD2.TextChanged -= value2;
				}
				_txtCOMM_PROD = value;
				txtCOMM_PROD2 = _txtCOMM_PROD;
				if (txtCOMM_PROD2 != null)
				{
					txtCOMM_PROD2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label453
		{
			get
			{
				return _Label453;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label453 = value;
			}
		}

		internal virtual TextBox txtHOUSING_PROJECT
		{
			get
			{
				return _txtHOUSING_PROJECT;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Last JK-group member; any edit here runs the same handler as the other four
				// boxes in that group.
				EventHandler value2 = txtINDSRTL_JK_TextChanged;
				TextBox txtHOUSING_PROJECT2 = _txtHOUSING_PROJECT;
				if (txtHOUSING_PROJECT2 != null)
				{
					txtHOUSING_PROJECT2.TextChanged -= value2;
				}
				_txtHOUSING_PROJECT = value;
				txtHOUSING_PROJECT2 = _txtHOUSING_PROJECT;
				if (txtHOUSING_PROJECT2 != null)
				{
					txtHOUSING_PROJECT2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label454
		{
			get
			{
				return _Label454;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label454 = value;
			}
		}

		/// <summary>
		/// Plain accessor with no event wiring.
		/// </summary>
		internal virtual TextBox txtTotSchedule80_IB
		{
			get
			{
				return _txtTotSchedule80_IB;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotSchedule80_IB = value;
			}
		}

		internal virtual Label Label455
		{
			get
			{
				return _Label455;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label455 = value;
			}
		}

		internal virtual Label Label456
		{
			get
			{
				return _Label456;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label456 = value;
			}
		}

		internal virtual TextBox txtINFRAFAC
		{
			get
			{
				return _txtINFRAFAC;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// txtINFRAFAC and txtPOWER are the only two boxes sharing
				// txtINFRAFAC_POWER_PLNT_TextChanged.
				EventHandler value2 = txtINFRAFAC_POWER_PLNT_TextChanged;
				TextBox txtINFRAFAC2 = _txtINFRAFAC;
				if (txtINFRAFAC2 != null)
				{
					txtINFRAFAC2.TextChanged -= value2;
				}
				_txtINFRAFAC = value;
				txtINFRAFAC2 = _txtINFRAFAC;
				if (txtINFRAFAC2 != null)
				{
					txtINFRAFAC2.TextChanged += value2;
				}
			}
		}

		internal virtual TextBox txtPOWER
		{
			get
			{
				return _txtPOWER;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Second member of the INFRAFAC/POWER pair, wired in the same way.
				EventHandler value2 = txtINFRAFAC_POWER_PLNT_TextChanged;
				TextBox txtPOWER2 = _txtPOWER;
				if (txtPOWER2 != null)
				{
					txtPOWER2.TextChanged -= value2;
				}
				_txtPOWER = value;
				txtPOWER2 = _txtPOWER;
				if (txtPOWER2 != null)
				{
					txtPOWER2.TextChanged += value2;
				}
			}
		}

		internal virtual Label Label448
		{
			get
			{
				return _Label448;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label448 = value;
			}
		}

		/// <summary>
		/// Plain accessor; the setter attaches no handler.
		/// </summary>
		internal virtual TextBox txtTotSchedule80_IA
		{
			get
			{
				return _txtTotSchedule80_IA;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotSchedule80_IA = value;
			}
		}

		internal virtual Label Label433
		{
			get
			{
				return _Label433;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label433 = value;
			}
		}

		internal virtual Label Label268
		{
			get
			{
				return _Label268;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label268 = value;
			}
		}

		/// <summary>
		/// Plain accessors for txt80PEligiAmt and txt80PTotal; their setters subscribe to nothing.
		/// </summary>
		internal virtual TextBox txt80PEligiAmt
		{
			get
			{
				return _txt80PEligiAmt;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80PEligiAmt = value;
			}
		}

		internal virtual TextBox txt80PTotal
		{
			get
			{
				return _txt80PTotal;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txt80PTotal = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread spr80P
		{
			get
			{
				return _spr80P;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Three delegates are built up front so the same instances serve both the removal
				// from the old spread and the addition to the new one.
				FarPoint.Win.Spread.AdvanceEventHandler value2 = spr80P_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = spr80P_Change;
				MouseEventHandler value4 = spr80P_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _spr80P;
				if (fpSpread != null)
				{
					// All three events are detached together, so after the assignment the old
					// spread raises none of Advance, Change or MouseDown into this form.
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseDown -= value4;
				}
				_spr80P = value;
				fpSpread = _spr80P;
				// A null spread gets no handlers. A non-null spread receives all three, so there
				// is no assignment that leaves it partly wired.
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.MouseDown += value4;
				}
			}
		}

		/// <summary>
		/// Plain accessor assigned on its own: replacing spr80P does not replace spr80P_Sheet1, and
		/// each must be set separately to refer to a matching pair.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView spr80P_Sheet1
		{
			get
			{
				return _spr80P_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_spr80P_Sheet1 = value;
			}
		}

		internal virtual Label Label266
		{
			get
			{
				return _Label266;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label266 = value;
			}
		}

		/// <summary>
		/// Plain accessors for txtTotalDeductionAllowable and txtTotalDeduction, with no handlers
		/// attached here.
		/// </summary>
		internal virtual TextBox txtTotalDeductionAllowable
		{
			get
			{
				return _txtTotalDeductionAllowable;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalDeductionAllowable = value;
			}
		}

		internal virtual TextBox txtTotalDeduction
		{
			get
			{
				return _txtTotalDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_txtTotalDeduction = value;
			}
		}

		internal virtual FarPoint.Win.Spread.FpSpread sprDeduction
		{
			get
			{
				return _sprDeduction;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same three-event pattern as spr80P, bound to the sprDeduction handlers, so each
				// spread drives its own set of methods.
				FarPoint.Win.Spread.AdvanceEventHandler value2 = sprDeduction_Advance;
				FarPoint.Win.Spread.ChangeEventHandler value3 = sprDeduction_Change;
				MouseEventHandler value4 = sprDeduction_MouseDown;
				FarPoint.Win.Spread.FpSpread fpSpread = _sprDeduction;
				if (fpSpread != null)
				{
					fpSpread.Advance -= value2;
					fpSpread.Change -= value3;
					fpSpread.MouseDown -= value4;
				}
				_sprDeduction = value;
				fpSpread = _sprDeduction;
				// The handlers are attached to whatever spread the field now holds. Setting the
				// same FpSpread again keeps one subscription per event.
				if (fpSpread != null)
				{
					fpSpread.Advance += value2;
					fpSpread.Change += value3;
					fpSpread.MouseDown += value4;
				}
			}
		}

		/// <summary>
		/// Plain accessor; it is not tied to sprDeduction by this code and is assigned
		/// independently of it.
		/// </summary>
		internal virtual FarPoint.Win.Spread.SheetView sprDeduction_Sheet1
		{
			get
			{
				return _sprDeduction_Sheet1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_sprDeduction_Sheet1 = value;
			}
		}

		/// <summary>
		/// Last accessor of the partial class; it stores and returns the label without wiring any
		/// events.
		/// </summary>
		internal virtual Label Label211
		{
			get
			{
				return _Label211;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label211 = value;
			}
		}
	}
}
